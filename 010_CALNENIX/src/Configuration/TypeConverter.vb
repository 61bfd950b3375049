' Converts string setting values into the typed value chosen by a SettingsPropertyTypeEnum,
' falling back to a default on empty or unparsable input. ConvertStringValue passes the string
' DefaultValue through the same helper as the value, so the fallback is already typed. The helpers
' are shared and can be called on their own, and the protected constructor keeps callers from
' creating instances.
Imports CALNENIX.Enumerations.Configuration

Namespace Configuration
Public Class TypeConverter

    ' Constructor
    '
    ' Used solely by the factory method ConvertStringValue
    Protected Sub New()
    End Sub


    ' ConvertStringValue Is a Factory method
    ' That converts a string to a type appropriate
    ' Type Instance
    Public Shared Function ConvertStringValue( _
     ByVal Value As String, _
     ByVal PropertyType As SettingsPropertyTypeEnum, _
     Optional ByVal DefaultValue As String = "") As Object

        ' For example, ("", Integer, "5") returns 5 through ToInteger("5"), while ("abc", Integer,
        ' "x") returns 0 because the default itself fails to parse.
        Select Case PropertyType
            Case SettingsPropertyTypeEnum.String
                Return ToStringValue(Value, DefaultValue)
            Case SettingsPropertyTypeEnum.Boolean
                Return ToBoolean(Value, ToBoolean(DefaultValue, False))
            Case SettingsPropertyTypeEnum.Integer
                Return ToInteger(Value, ToInteger(DefaultValue))
            Case SettingsPropertyTypeEnum.Decimal
                Return ToDecimal(Value, ToDecimal(DefaultValue))
            Case SettingsPropertyTypeEnum.DateTime
                Dim ParsedDate As DateTime
                ' TryParse uses the current culture, and a failure falls back to
                ' ToDateTime(DefaultValue), which gives DateTime.MinValue when the default is
                ' empty or unparsable.
                If Not Date.TryParse(Value, ParsedDate) Then Return ToDateTime(DefaultValue)
                Return ParsedDate
            Case Else
                ' Any type not listed returns Nothing.
                Return Nothing
        End Select

    End Function

    '
    ' Methods to handle conversions fromm string to other
    ' data types
    '

        Public Shared Function ToStringValue(ByVal Value As String, Optional ByVal DefaultValue As String = "") As String
            ' Nothing and the empty string both return the default.
            If Value Is Nothing OrElse Value = "" Then Return DefaultValue
            Return Value
        End Function

        Public Shared Function ToInteger(ByVal Value As String, Optional ByVal DefaultValue As Integer = 0) As Integer

        ' In VB, comparing Nothing with "" is True, so a null value also returns the default.
        ' Overflow such as "3000000000" throws, and the catch returns the default.
        If Value = "" Then
            Return DefaultValue
        End If

        Try
            Return Integer.Parse(Value)
        Catch ex As Exception
            Return DefaultValue
        End Try

    End Function

    Public Shared Function ToBoolean(ByVal Value As String, Optional ByVal DefaultValue As Boolean = False) As Boolean

        If Value = "" Then
            Return DefaultValue
        End If

        ' Matching ignores case. Any other non-empty text, such as "false" or "abc", gives False,
        ' so DefaultValue applies only to empty input.
        Select Case Value.ToLower()
            Case "true", "t", "yes", "y", "1"
                Return True
        End Select
        Return False

    End Function

    Public Shared Function ToDecimal(ByVal Value As String, Optional ByVal DefaultValue As Decimal = 0) As Decimal

        If Value = "" Then
            Return DefaultValue
        End If

        Try
            'Decimal constants must be entered in US format
            'because the compiler's parsing of decimal constants
            'in code does not take into account the user's locale.
            If Value.IndexOf("%") > 0 Then
                Return Decimal.Parse(Value.Replace("%", ""), System.Globalization.CultureInfo.InvariantCulture) / 100
            Else
                Return Decimal.Parse(Value, System.Globalization.CultureInfo.InvariantCulture)
            End If

        Catch ex As Exception
            Return DefaultValue
        End Try

    End Function

    ''' <summary>
    ''' Returning Nothing from a DateTime function yields DateTime.MinValue. Date.Parse uses the
    ''' current culture.
    ''' </summary>
    Public Shared Function ToDateTime(ByVal Value As String) As DateTime

        If Value = "" Then
            Return Nothing
        End If

        Try
            Return Date.Parse(Value)
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Enum.Parse matches names with case sensitivity and also accepts numeric strings. Any parse
    ''' failure returns DefaultValue as given, without converting it.
    ''' </summary>
    Public Shared Function ToEnum(ByVal Value As String, _
                                      ByVal EnumType As Type, _
                                      ByVal DefaultValue As Object) As Object

        Try
            If String.IsNullOrEmpty(Value) Then
                Return DefaultValue
            Else
                Return [Enum].Parse(EnumType, Value)
            End If
        Catch ex As Exception
            Return DefaultValue
        End Try

    End Function


End Class
End Namespace
