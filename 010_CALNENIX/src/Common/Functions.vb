Imports System
Imports System.Data
Imports System.Windows.Forms

Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Channels
Imports System.Text
Imports System.Text.RegularExpressions
Imports CALNENIX.Enumerations
Imports CALNENIX.Enumerations.UserInterface
Imports CALNENIX.Exceptions
Imports System.Globalization
Imports System.Web
Namespace Common
	''' <summary>
	''' Shared helpers only; the single piece of state is the currency format cached in
	''' _FormatCurrency.
	''' </summary>
	Public Class Functions
		Public Const C_MASK_CHAR As String = "*"
		Public Const C_START_DIGITS As Integer = 6
		Public Const C_END_DIGITS As Integer = 4

        Private Shared _FormatCurrency As String = String.Empty
        ''' <summary>
        ''' Nothing and DBNull both come back as an empty string, so callers cannot tell them apart
        ''' from a real empty value.
        ''' </summary>
        Public Shared Function NVLString(ByVal pvntField As System.Object) As String
			Dim str As String

			If pvntField Is Nothing Then
				Return ""

			ElseIf IsDBNull(pvntField) = True Then
				Return ""

			Else
				' Any other value goes through Visual Basic's implicit string conversion, so
				' numbers and dates come back as text.
				str = pvntField
			End If
			Return str
		End Function

        Public Shared Function SubsystemEnumerationToString(Subsystem As Enumerations.Subsystems) As String
            Select Case Subsystem
                Case Subsystems.APP_SubSystem
                    Return "APP"
                Case Subsystems.ADR_SubSystem
                    Return "ADR"
                Case Subsystems.CCP_SubSystem
                    Return "CCP"
                Case Subsystems.COM_SubSystem
                    Return "COM"
                Case Subsystems.CRT_SubSystem
                    Return "CRT"
                Case Subsystems.CUS_SubSystem
                    Return "CUS"
                Case Subsystems.FAC_SubSystem
                    Return "FAC"
                Case Subsystems.FAR_SubSystem
                    Return "FAR"
                Case Subsystems.FGL_SubSystem
                    Return "FGL"
                Case Subsystems.FND_SubSystem
                    Return "FND"
                Case Subsystems.INV_SubSystem
                    Return "INV"
                Case Subsystems.MBR_SubSystem
                    Return "MBR"
                Case Subsystems.META_SubSystem
                    Return "META"
                Case Subsystems.MISC_SubSystem
                    Return "MISC"
                Case Subsystems.MKT_SubSystem
                    Return "MKT"
                Case Subsystems.MRM_SubSystem
                    Return "MRM"
                Case Subsystems.MTG_SubSystem
                    Return "MTG"
                Case Subsystems.ORD_SubSystem
                    Return "ORD"
                Case Subsystems.PCK_SubSystem
                    Return "PCK"
                Case Subsystems.SEC_SubSystem
                    Return "SEC"
                Case Subsystems.SUB_SubSystem
                    Return "SUB"
                Case Subsystems.TRN_SubSystem
                    Return "TRN"
                Case Subsystems.TRS_SubSystem
                    Return "TRS"
                Case Subsystems.XBT_SubSystem
                    Return "XBT"
                Case Subsystems.SFA_Subsystem
                    Return "SFA"
                ' Any member not listed here throws, so a new Subsystems value needs a case in
                ' both this method and SubsystemStringToEnum.
                Case Else
                    Throw New ArgumentException("Invalid Argument passed to method " &
                                                "SubsystemEnumerationToString Method", "Subsystem")
            End Select
        End Function

        ''' <summary>
        ''' Matching ignores case through ToUpper; a Nothing argument fails at that call before any
        ''' case is tried.
        ''' </summary>
        Public Shared Function SubsystemStringToEnum(SubSystem As String) As Subsystems

            '-----------------------------------
            'Convert to Enumeration
            '-----------------------------------
            Select Case SubSystem.ToUpper
                Case "APP"
                    Return Subsystems.APP_SubSystem

                Case "ADR"
                    Return Subsystems.ADR_SubSystem

                Case "CCP"
                    Return Subsystems.CCP_SubSystem

                Case "COM"
                    Return Subsystems.COM_SubSystem

                Case "CRT"
                    Return Subsystems.CRT_SubSystem

                Case "CUS"
                    Return Subsystems.CUS_SubSystem

                Case "FAC"
                    Return Subsystems.FAC_SubSystem

                Case "FAR"
                    Return Subsystems.FAR_SubSystem

                Case "FGL"
                    Return Subsystems.FGL_SubSystem

                Case "FND"
                    Return Subsystems.FND_SubSystem

                Case "INV"
                    Return Subsystems.INV_SubSystem

                Case "MBR"
                    Return Subsystems.MBR_SubSystem

                Case "META"
                    Return Subsystems.META_SubSystem

                Case "MISC"
                    Return Subsystems.MISC_SubSystem

                Case "MKT"
                    Return Subsystems.MKT_SubSystem

                Case "MRM"
                    Return Subsystems.MRM_SubSystem

                Case "MTG"
                    Return Subsystems.MTG_SubSystem

                Case "ORD"
                    Return Subsystems.ORD_SubSystem

                Case "PCK"
                    Return Subsystems.PCK_SubSystem

                Case "SEC"
                    Return Subsystems.SEC_SubSystem

                Case "SUB"
                    Return Subsystems.SUB_SubSystem

                Case "TRN"
                    Return Subsystems.TRN_SubSystem

                Case "TRS"
                    Return Subsystems.TRS_SubSystem

                Case "XBT"
                    Return Subsystems.XBT_SubSystem

                Case "SFA"
                    Return Subsystems.SFA_Subsystem

                Case Else
                    Throw New ArgumentException("Invalid Argument passed to method " &
                                                "SubsystemStringToEnum.", SubSystem)
            End Select

        End Function

		''' <summary>
		''' Checks to see if the zip code passed in is valid.  I can handle both 5 and 9(xxxxx-xxxx) digits
		''' </summary>
		''' <param name="pstrZipCode">Zip Code which needs to be checked for validity. 5 or 9 (xxxxx-xxxx) digits</param>
		''' <returns>TRUE (zip is valid) OR FALSE (zip is not valid)</returns>
		''' <remarks>ONLY formats that are currently working are 5 and 9(xxxxx-xxxx) digits.</remarks>
		Public Shared Function IsZipCodeValid(ByVal pstrZipCode As String) As Boolean

			Dim theRegEx As System.Text.RegularExpressions.Regex

			Try
				' The presence of a hyphen picks the pattern, so "12345" and "12345-6789" pass but
				' "123456789" does not.
				If InStr(pstrZipCode, "-") = 0 Then
					theRegEx = New Regex("^\d{5}$")
				Else
					theRegEx = New System.Text.RegularExpressions.Regex("^\d{5}-\d{4}$")
				End If

				Return theRegEx.IsMatch(pstrZipCode)

			Catch ex As Exception
				' Any failure, including a Nothing argument reaching IsMatch, is rethrown as a
				' warning-level CalnenixException carrying only the message.
				Throw New CalnenixException(ex.Message.ToString, CALNENIXExceptionSeverityLevel.Warning)
			Finally
				theRegEx = Nothing
			End Try

		End Function

        <Obsolete("This method is deprecated, use API.Core.Functions.IsEmailAddressValid instead.")>
        Public Shared Function IsEmailAddressValid(ByVal pstrEmailAddr As String) As Boolean

			'check to see if email address format is good
			'MUST return a true or false for valid email address

			Dim EmailAddrIsValid As Boolean
			' Uses And, not AndAlso, so a Nothing address throws. "@" must not be the first
			' character, and a "." anywhere after the first character counts, so "a.b@c" passes
			' and "a@b" fails.
			If pstrEmailAddr.IndexOf("@") > 0 And pstrEmailAddr.IndexOf(".") > 0 Then
				'further verification is in order
				If Right(pstrEmailAddr, 1) = "." Or Right(pstrEmailAddr, 1) = "@" Then
					'an email address which ends at @ or . will not pass
					EmailAddrIsValid = False
				Else
					EmailAddrIsValid = True

				End If

			Else

			End If
			' The flag starts False, so a missing "@" or "." returns False.
			IsEmailAddressValid = EmailAddrIsValid

		End Function

		''' <summary>
		''' Embedded quotes are doubled: O'Brien becomes 'O''Brien'. A Nothing or empty input gives
		''' ''.
		''' </summary>
		Public Shared Function QuoteString(ByVal pstrString As String) As String
			'will take the passed in string returns a string common delimited single quotes applied
			'vvv for SQL to adhere to singles quotes and avoid errors with certain letters like ' in work of names vvv
			Return ("'" & Replace(pstrString, "'", "''") & "'")
		End Function
        ''' <summary>
        ''' Converts a string to Date format required by SQL
        ''' </summary>
        ''' <param name="Value"></param>
        ''' <returns>A string representing invariant date time pattern (ISO8601)
        ''' COMMENT: THIS_DATE_FORMAT_SPANISH_ISSUE
        '''      Made an Invariant Culture Format date Override to Avoid Invalid Date Format On the Database Server that runs in English</returns>
        Public Shared Function InvariantDateFormat(Value As Object) As String
            If Value Is Nothing OrElse Value Is DBNull.Value Then
                Return String.Empty
            Else

				'Parse symbolic date/time or ISO8601 date/time, ignoring the minimum date.
				Dim dtDate As Date
				' TryParse reads the text in the current culture. A value equal to Date.MinValue
				' returns empty rather than a year-1 date string.
				If Date.TryParse(CStr(Value), dtDate) AndAlso (Value <> Date.MinValue) Then
					' The sortable pattern is yyyy-MM-ddTHH:mm:ss, which the database reads the
					' same whatever its language.
					Return dtDate.ToString(DateTimeFormatInfo.InvariantInfo.SortableDateTimePattern)
				End If

                ' Unparseable text also returns empty instead of throwing.
                Return String.Empty

            End If
        End Function

        ''' <summary>
        ''' Converts date to Sortable format ISO 8061 format
        ''' </summary>
        ''' <param name="Year"></param>
        ''' <param name="Month"></param>
        ''' <param name="Day"></param>
        ''' <returns></returns>
        ''' <remarks>COMMENT: THIS_DATE_FORMAT_SPANISH_ISSUE</remarks>
        Public Shared Function InvariantDateFormat(ByVal Year As String, Month As String, Day As String) As String

			' A three-letter month name is turned into its number by parsing it in the current
			' culture, so the name must match that culture's abbreviations.
			If Month.Length = 3 Then
				Dim strMonth As String
				strMonth = CDate(String.Format("{0}-{1}-{2}", "1900", Month, "01")).Month.ToString.PadLeft(2, "0"c)
				Return String.Format("{0}-{1}-{2}T00:00:00", Year, strMonth, Day.PadLeft(2, "0"c))
			Else
				'return ISO8601 format
				Return String.Format("{0}-{1}-{2}T00:00:00", Year, Month.PadLeft(2, "0"c), Day.PadLeft(2, "0"c))
			End If

		End Function


        ''' <summary>
        ''' Retrieves the Current Working Directory for the application.
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function GetCurrentWorkingDirectory() As String
			Try

                ' This is the application base directory, where assemblies load from, not
                ' Environment.CurrentDirectory.
                Return System.AppDomain.CurrentDomain.BaseDirectory.ToString()

            Catch ex As Exception
				' The original exception is not attached; only this fixed message reaches the
				' caller.
				Throw New CalnenixException("An Error Occured attempting to retrieve Working Directory.", CALNENIXExceptionSeverityLevel.Warning)
			Finally

			End Try
		End Function
		''' <summary>
		''' Return the system Username
		''' </summary>
		Public Shared Function GetOSSystemUserName() As String

			Try

				Return System.Environment.UserName.ToString()
            Catch ex As Exception
                Throw New CalnenixException("An Error Occured attempting to retrieve system user id.", CALNENIXExceptionSeverityLevel.Warning)
            Finally

            End Try
        End Function

		Public Shared Function GetOSDomainName() As String
			Try

				Return System.Environment.UserDomainName.ToString()
			Catch ex As Exception
				Throw New CalnenixException("An Error Occured attempting to retrieve system domain name.", CALNENIXExceptionSeverityLevel.Warning)
			Finally

			End Try
		End Function

		Public Shared Function IsObjectNothing(ByVal pObject As Object) As Boolean
			If pObject Is Nothing Then
				Return True
			Else
				Return False
			End If
		End Function

		Public Shared Sub GetCustomizedSchema(ByRef pDS As DataSet, ByVal pColumnLlist As String)

			Dim strFind As String

			Try
				' An empty or Nothing list leaves the DataSet untouched.
				If Functions.NVLString(pColumnLlist) = "" Then
					Exit Sub

				Else
					' The SELECT branch runs when "SELECT " starts at index 0 or 1; any other
					' text is taken as a plain column list. For " SELECT a,b FROM
					' t", FROM is at 12, so Substring(8, 4) gives "a,b ".
					If pColumnLlist.IndexOf("SELECT ") = 0 OrElse pColumnLlist.IndexOf("SELECT ") = 1 Then
						'Take the column names between SELECT and FROM
						strFind = pColumnLlist.Substring(pColumnLlist.IndexOf("SELECT ") + 7, (pColumnLlist.IndexOf("FROM") - pColumnLlist.IndexOf("SELECT ")) - 7)
					Else
						strFind = pColumnLlist
					End If

					' Wrapping in commas lets each column match only as a whole token: "ID, Name"
					' becomes ",ID,NAME,", so a column NAM does not match.
					strFind = "," & strFind.Replace(" ", "") & ","
					strFind = strFind.ToUpper
				End If


				'Loop through columns and remove those columns not in list.
				Dim oDataSet As DataSet
				' The loop runs over a copy because removing columns from the collection being
				' enumerated would throw.
				oDataSet = pDS.Copy
				' Only the first table is trimmed.
				For Each column As DataColumn In oDataSet.Tables(0).Columns
					If strFind.IndexOf("," & column.ColumnName.ToUpper & ",") < 0 Then
						pDS.Tables(0).Columns.Remove(column.ColumnName)
					End If

				Next

			Catch ex As Exception
				Throw
			End Try
		End Sub

        ''' <summary>
        ''' Creates, Configures and returns an instance of the CALNENIX Application domain
        ''' </summary>
        ''' <param name="ApplicationName">The Application Name for the domain.</param>
        ''' <returns>The Intializes App Domain</returns>
        ''' <remarks></remarks>
        Public Shared Function InitializeApplicationDomain(Optional ApplicationName As String = "CALNENIX7") As System.AppDomain
            Dim objCALNENIXDomain As CALNENIXDomain = New CALNENIXDomain
            Return objCALNENIXDomain.ApplicationDomain
        End Function

		Public Shared Function NewLine() As String
			Return System.Environment.NewLine
		End Function

        Public Shared Function IsDate(ByVal Expression As Object) As Boolean
            ' Only Date and String values can pass; numbers and other types return False.
            If Expression Is Nothing OrElse Expression.ToString = "" Then Return False
            If Expression Is DBNull.Value Then Return False
            If TypeOf Expression Is Date Then Return True

            If TypeOf Expression Is String Then
                Try
                    ' Visual Basic IsDate parses in the current culture, so the same text can pass
                    ' on one machine and fail on another.
                    Return Microsoft.VisualBasic.Information.IsDate(Expression)
                Catch ex As Exception
                    Return False
                End Try
            End If
            Return False
        End Function

        Public Shared Function IsNullDate(ByVal Value As Object) As Boolean
            If Value Is Nothing Then Return True
            If TypeOf Value Is DBNull Then Return True
            If TypeOf Value Is Date Then
                ' A default Date is Date.MinValue, so an unset Date counts as null, as do Nothing
                ' and DBNull. Strings, even empty ones, return False.
                If Value = Nothing OrElse Value = Date.MinValue Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If

        End Function

        Public Shared Function IsNumeric(ByVal Expression As Object) As Boolean

            ' Boxed numeric types pass before any null check. Other numeric types such as Byte
            ' fall through to the text test.
            If (TypeOf Expression Is Int16) OrElse (TypeOf Expression Is Int32) OrElse (TypeOf Expression Is Int64) OrElse (TypeOf Expression Is Decimal) _
             OrElse (TypeOf Expression Is Single) OrElse (TypeOf Expression Is Double) Then

                Return True
            End If

            If Expression Is Nothing Then Return False
            If Expression Is DBNull.Value Then Return False
            If String.Compare(Expression.ToString, String.Empty) = 0 Then
                Return False
            Else
                ' One optional leading minus sign and at most one dot are accepted, with at least one digit.
                ' Group separators and a decimal comma do not, so "1,5" fails.
                If Regex.IsMatch(Expression.ToString, "^-?(\d+\.?\d*|\.\d+)$") Then
                    Return True
                End If
                Return False
            End If

        End Function

        ''' <summary>
        ''' Extract the Last 4 Digits of the Credit Card
        ''' </summary>
        ''' <param name="CreditCardNumber"></param>
        ''' <returns>The Last 4 digits of the credit card</returns>
        ''' <remarks></remarks>
        Public Shared Function GetPartialCreditCardNo(CreditCardNumber As String) As String
            ' Return The Last 4 Digits of the Credit Card
            ' Returns String.Empty if the length of the creditcard number is less than 5.
            ' Based on the Credit Card Standard PCI requirements
            Return GetPartialCreditCardNo(CreditCardNumber, 4)
        End Function
        ''' <summary>
        ''' Extract the Last Maskcount digits of the Credit Card
        ''' </summary>
        ''' <param name="CreditCardNumber"></param>
        ''' <param name="NumberOfEndDigits"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function GetPartialCreditCardNo(CreditCardNumber As String, NumberOfEndDigits As Integer) As String

            Return GetPartialCreditCardNo(CreditCardNumber, NumberOfEndDigits, "*"c)
        End Function
        ''' <summary>
        ''' Extract the Last maskcount digits of the Credit Card
        ''' </summary>
        ''' <param name="CreditCardNumber"></param>
        ''' <param name="NumberOfEndDigits"></param>
        ''' <param name="MaskCharacter"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function GetPartialCreditCardNo(CreditCardNumber As String, NumberOfEndDigits As Integer, MaskCharacter As Char) As String
            ' At least one character must be left to mask: with 4 end digits, "1234" returns empty
            ' and "12345" returns "*2345".
            If (String.IsNullOrEmpty(CreditCardNumber) OrElse CreditCardNumber.Length < NumberOfEndDigits + 1) Then
                Return String.Empty
            End If

            ' Padding to the full length keeps the original length, so 16 characters give 12 mask
            ' characters and the last 4.
            Return GetCreditCardEndDigits(CreditCardNumber, NumberOfEndDigits).PadLeft(CreditCardNumber.Length, MaskCharacter)
        End Function
        ''' <summary>
        ''' Extract the Last Number of EndDigits of the passed in Credit Card String
        ''' </summary>
        ''' <param name="CreditCardNumber"></param>
        ''' <param name="NumberOfDigits"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Shared Function GetCreditCardEndDigits(CreditCardNumber As String, NumberOfDigits As Integer) As String
            Return CreditCardNumber.Substring(CreditCardNumber.Length - NumberOfDigits)
        End Function
        ''' <summary>
        ''' Extracts the Default Digits from the Credit Card and Returns a MASKED CreditCardNumber
        ''' </summary>
        ''' <param name="CreditCardNumber"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function GetMaskedCreditCardNo(CreditCardNumber As String) As String
            ' These literals equal C_START_DIGITS and C_END_DIGITS, but changing the constants
            ' does not change this default.
            Return GetMaskedCreditCardNo(CreditCardNumber, 6, 4)
        End Function
        ''' <summary>
        ''' Accepts the Credit Card, gets the Start and End Digits
        ''' </summary>
        ''' <param name="CreditCardNumber"></param>
        ''' <param name="NumberOfStartDigits"></param>
        ''' <param name="NumberOfEndDigits"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function GetMaskedCreditCardNo(CreditCardNumber As String, NumberOfStartDigits As Integer, NumberOfEndDigits As Integer) As String
            Return GetMaskedCreditCardNo(CreditCardNumber, NumberOfStartDigits, NumberOfEndDigits, "*"c)
        End Function

        Public Shared Function GetMaskedCreditCardNo(CreditCardNumber As String, NumberOfStartDigits As Integer, NumberOfEndDigits As Integer, MaskCharacter As Char) As String
            'Check for number of digits remaining that should be masked
            If (String.IsNullOrEmpty(CreditCardNumber) OrElse CreditCardNumber.Length < NumberOfStartDigits + NumberOfEndDigits + 1) Then
                Return String.Empty
            End If

            ' For 16 characters: the first 6, then the last 4 padded to 10 with 6 mask characters.
            Return GetCreditCardStartDigits(CreditCardNumber, NumberOfStartDigits) & GetCreditCardEndDigits(CreditCardNumber, NumberOfEndDigits).PadLeft(CreditCardNumber.Length - NumberOfStartDigits, MaskCharacter)
        End Function

        Private Shared Function GetCreditCardStartDigits(CreditCardNumber As String, NumberOfStartDigits As Integer) As String
            Return CreditCardNumber.Substring(0, NumberOfStartDigits)
        End Function

        Public Shared Function GetMilerelSSOInterfaceObject() As IMilerelSSOInterface
            ' Define the assembly
            Dim MilerelSSOAssembly As System.Reflection.Assembly
            Dim MilerelSSOInterfaceObj As IMilerelSSOInterface = Nothing
            Dim Path As String = AppDomain.CurrentDomain.BaseDirectory
            Try

                ' The DLL is looked for only in the application base directory.
                MilerelSSOAssembly = System.Reflection.Assembly.LoadFrom(System.IO.Path.Combine(Path, "MilerelSSOInterface.dll"))
                ' Read all assemblies and add this reference in to enable the 
                ' quick resolveing of these assembly during serialization.
                MilerelSSOAssembly = AppDomain.CurrentDomain.Load(MilerelSSOAssembly.GetName())
                ' DirectCast throws InvalidCastException if the created type does not implement
                ' IMilerelSSOInterface.
                MilerelSSOInterfaceObj = DirectCast(AppDomain.CurrentDomain.CreateInstanceAndUnwrap(MilerelSSOAssembly.FullName, "MilerelSSOInterface.clsMilerelSSOInterface"), IMilerelSSOInterface)
            Catch ex As Exception
                ' A bare Throw keeps the original stack trace.
                Throw
            End Try
            Return MilerelSSOInterfaceObj
        End Function

        Public Shared Function CurrencyFormat(CurrencySymbol As String, CurrencyPrecision As Integer) As String
            Dim sbCurrencyFormat As String = String.Empty    'as the currency format must follow the net format structure
            Dim CurrencyGroupCounter As Integer
            Dim CurrencyGroupSize As Integer
            Dim CurrentFormatValue As Decimal
            Dim CurrencyDigitCounter As Integer
            ' The integer part is built once from the culture current at the first call and then
            ' reused by every call, so a later culture change is not picked up. Symbol and
            ' precision are applied on every call.
            If String.IsNullOrEmpty(_FormatCurrency) Then ' if already set, dont set again
                ' Nine digit placeholders. With group sizes {3} the loop yields "###,###,##0";
                ' with {3,2} it yields "##,##,##,##0".
                CurrentFormatValue = 9 ' set for loop check default
                CurrencyGroupCounter = 0  'when to enable the group separator
                ' at least 1 currency group size is always present (default = 3)
                CurrencyGroupSize = CultureInfo.CurrentCulture.NumberFormat.CurrencyGroupSizes(CurrencyGroupCounter)
                For CurrencyDigitCounter = 1 To CurrentFormatValue
                    If CurrencyGroupSize = 0 Then
                        ' Invariant "," and "." are used because in a .NET custom format string
                        ' they stand for the formatting culture's own separators.
                        _FormatCurrency = CultureInfo.InvariantCulture.NumberFormat.CurrencyGroupSeparator & _FormatCurrency
                        CurrencyGroupSize = CultureInfo.CurrentCulture.NumberFormat.CurrencyGroupSizes(CurrencyGroupCounter)
                    End If
                    If CurrencyDigitCounter = 1 Then
                        _FormatCurrency = "0"
                    Else
                        _FormatCurrency = "#"c & _FormatCurrency
                    End If
                    CurrencyGroupSize -= 1
                    ' Moves to the next group size only while more remain, so the last size
                    ' repeats for the higher groups.
                    If CurrencyGroupSize = 0 And CurrencyGroupCounter < CultureInfo.CurrentCulture.NumberFormat.CurrencyGroupSizes.Length - 1 Then
                        CurrencyGroupCounter += 1
                    End If
                Next
            End If
            sbCurrencyFormat = _FormatCurrency
            If CurrencyPrecision > 0 Then
                ' A precision of 2 pads "." to ".00". Zero or a negative precision adds no decimal
                ' part.
                sbCurrencyFormat = sbCurrencyFormat & CultureInfo.InvariantCulture.NumberFormat.CurrencyDecimalSeparator.PadRight(1 + CurrencyPrecision, "0"c)
            End If
            ' Patterns 0 to 3 are symbol-first, symbol-last, symbol-first with a space and
            ' symbol-last with a space. Other values leave the symbol off.
            Select Case CultureInfo.CurrentCulture.NumberFormat.CurrencyPositivePattern
                Case 0
                    sbCurrencyFormat = CurrencySymbol & sbCurrencyFormat
                Case 1
                    sbCurrencyFormat = sbCurrencyFormat & CurrencySymbol
                Case 2
                    sbCurrencyFormat = CurrencySymbol & " " & sbCurrencyFormat
                Case 3
                    sbCurrencyFormat = sbCurrencyFormat & " " & CurrencySymbol
            End Select
            Return sbCurrencyFormat
        End Function
        ''' <summary>
        ''' Converts a string to decimal format with '.' as the decimal separator,irrespectively of the current culture settings
        ''' </summary>
        ''' <param name="Value"></param>
        ''' <returns>A string with '.' as the decimal separator</returns>
        Public Shared Function InvariantDecimal(Value As Object) As String
            If Value Is Nothing OrElse Value Is DBNull.Value Then
                ' Returns the SQL literal null, not an empty string.
                Return "null"
            Else
                ' CDec parses a string in the current culture, but the output always uses "." as
                ' the decimal separator: 1234.5 gives "1234.5".
                Return CDec(Value).ToString(NumberFormatInfo.InvariantInfo)
            End If
        End Function

#Region "Text Parsing"
        ''' <summary>
        ''' Remove All the Tags from Text
        ''' </summary>
        ''' <param name="html"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function UnHtml(html As String) As String
            ' URL-decoding runs first, which also turns "+" into a space. HTML-decoding comes
            ' second, so encoded tags such as &lt;script&gt; become real tags before they are
            ' removed.
            html = HttpUtility.UrlDecode(html)
            Dim sanitizedHtml As String = HttpUtility.HtmlDecode(html)

            ' These blocks are removed with their content before the general tag strip, which
            ' would otherwise keep script and style text.
            sanitizedHtml = RemoveTag(sanitizedHtml, "<!--", "-->")
            sanitizedHtml = RemoveTag(sanitizedHtml, "<script", "</script>")
            sanitizedHtml = RemoveTag(sanitizedHtml, "<noscript", "</noscript>")
            sanitizedHtml = RemoveTag(sanitizedHtml, "<style", "</style>")

            ' Remaining tags are dropped but their inner text is kept.
            sanitizedHtml = _tags.Replace(sanitizedHtml, "")
            ' Any character outside the allowed set is removed, including commas, quotes, CR, LF
            ' and tabs.
            sanitizedHtml = _notOkCharacter.Replace(sanitizedHtml, "")
            ' Runs of spaces collapse to one; a space at either end is kept, not trimmed.
            sanitizedHtml = SingleSpacedTrim(sanitizedHtml)

            Return sanitizedHtml
        End Function

		' multiple replace spaces with one space
        Private Shared Function SingleSpacedTrim(strInput As String) As String
            Dim sb As StringBuilder = New StringBuilder()
            Dim inBlanks As Boolean = False

            For Each c As Char In strInput

                Select Case c

                    ' Any mix of CR, LF, tab and space in a row becomes a single space.
                    Case ControlChars.Cr, ControlChars.Lf, ControlChars.Tab, " "c
                        If Not inBlanks Then
                            inBlanks = True
                            sb.Append(" "c)
                        End If

                        Continue For

                    Case Else
                        inBlanks = False
                        sb.Append(c)
                        Exit Select
                End Select
            Next

            Return sb.ToString()
        End Function

        Private Shared Function RemoveTag(html As String, startTag As String, endTag As String) As String
            Dim bAgain As Boolean

            ' Each pass removes the first start and end pair, ignoring case, and repeats until
            ' none is left. Continue Do reaches the While test with bAgain False, which ends the
            ' loop.
            Do
                bAgain = False
                Dim startTagPos As Integer = html.IndexOf(startTag, 0, StringComparison.CurrentCultureIgnoreCase)

                If startTagPos < 0 Then
                    Continue Do
                End If

                Dim endTagPos As Integer = html.IndexOf(endTag, startTagPos + 1, StringComparison.CurrentCultureIgnoreCase)

                ' A start tag with no end after it leaves the rest of the text unchanged.
                If endTagPos <= startTagPos Then
                    Continue Do
                End If

                ' Removes through the end of the end tag, so "a<!--x-->b" becomes "ab".
                html = html.Remove(startTagPos, endTagPos - startTagPos + endTag.Length)
                bAgain = True
            Loop While bAgain

            Return html
        End Function

        ''' <summary>
        ''' [^&gt;] also matches line breaks, so a tag split across lines is still removed;
        ''' Multiline has no effect without ^ or $.
        ''' </summary>
        Private Shared ReadOnly _tags As Regex = New Regex("<[^>]+?>", RegexOptions.Multiline Or RegexOptions.Compiled)
        Private Shared ReadOnly _notOkCharacter As Regex = New Regex("[^\w;&#@.:/\\?=|%!() -]", RegexOptions.Compiled)

#End Region

    End Class

	Public Class SubRoutines

		''' <summary>
		''' Set Mouse Cursor Icon per Current Application Window.
		''' <example>This sets the cursor style to busy.
		''' <code>
		'''    SubRoutines.ApplicationMouseCursor(theCurrentForm, Cursors.WaitCursor)
		''' </code>
		''' </example>
		''' </summary>
        Public Shared Sub ApplicationMouseCursor(ByVal CurrentWindow As Form, _
                ByVal NewMouseCursor As Cursor, Optional WindowCursorStyle As ScreenCursorStyle = ScreenCursorStyle.ActiveWindow)

            ' set the mouse cursor based on the application window

            Select Case WindowCursorStyle
                ' Any other style value leaves the cursor unchanged.
                Case ScreenCursorStyle.ActiveWindow
                    CurrentWindow.Cursor = NewMouseCursor

                ' CurrentWindow must be an MDI child; otherwise MdiParent is Nothing and the loop
                ' throws.
                Case ScreenCursorStyle.ApplicationWindow

                    ' change the mouse pointer on all MDI child forms

                    Dim applicationWindow As Form = CurrentWindow.MdiParent

                    Dim mdiChildWindow As Form

                    For Each mdiChildWindow In applicationWindow.MdiChildren
                        mdiChildWindow.Cursor = NewMouseCursor
                    Next

                    CurrentWindow.Cursor = NewMouseCursor

            End Select

        End Sub

        ''' <summary>
        ''' Displays any summary message text to the User.
        ''' </summary>
        ''' <param name="MessageToDisplay">message text</param>
        Public Shared Sub DisplayMessageToUser(ByVal MessageToDisplay As String)
			' The Error icon is always shown, whatever the message.
			MessageBox.Show(MessageToDisplay, _
			"CALNENIX7", _
			MessageBoxButtons.OK, _
			MessageBoxIcon.Error, _
			MessageBoxDefaultButton.Button1)
		End Sub

	End Class

End Namespace
