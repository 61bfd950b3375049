' Wraps one named stored-procedure argument and turns each typed value into a string before the
' base RequestParameter stores it. The constructors chain: the protected parameterless one sets
' the defaults, the name constructor builds on it, value constructors assign ParameterValue, and
' direction constructors set the direction last. The ParameterValue override routes each boxed
' value by runtime type to a matching SetParameterValue overload. Those overloads write straight
' to the base property, so they skip the type dispatch. The direction lives in a private field
' that every value path leaves untouched.
Imports System.Globalization

Namespace SqlObjects

    ''' <summary>
    ''' Argument for a stored procedure call. Booleans, numbers, characters and dates are converted
    ''' to strings before they are stored.
    ''' </summary>
    <Serializable()>
    Public Class StoredProcedureParameterItem
        Inherits RequestParameter
        Implements IStoredProcedureParameterItem

        ''' <summary>
        ''' Backing field for ParameterDirection. Nothing in this class validates it, so any enum
        ''' value passed in is kept as given.
        ''' </summary>
        Private _val_ParameterDirection As ParameterDirection = ParameterDirection.Input

        ''' <summary>
        ''' Protected, so only derived types can build an item without a name. Every public
        ''' constructor reaches this one, so the name, value and direction defaults are always set
        ''' before any argument is applied.
        ''' </summary>
        Protected Sub New()
            MyBase.New()
            ' An empty name makes SQLParameterName return "".
            ParameterName = ""
            ' Nothing takes the fallback branch of the ParameterValue setter and is stored as
            ' Nothing.
            ParameterValue = Nothing
            ParameterDirection = ParameterDirection.Input
        End Sub

        ''' <summary>
        ''' Every other public constructor chains to this one, so the name is set before the value
        ''' is converted.
        ''' </summary>
        Public Sub New(ParameterName As String)
            Me.New()
            Me.ParameterName = ParameterName
        End Sub

        Public Sub New(ParameterName As String, ParameterValue As String)
            Me.New(ParameterName)
            ' A String reaches the String branch of the setter unchanged. Nothing is not a String,
            ' so it falls to the final branch and is stored as Nothing.
            Me.ParameterValue = ParameterValue
        End Sub

        Public Sub New(ParameterName As String, ParameterValue As String, ParameterDirection As ParameterDirection)
            Me.New(ParameterName, ParameterValue)
            Me.ParameterDirection = ParameterDirection
        End Sub

        Public Sub New(ParameterName As String, ParameterValue As Short)
            Me.New(ParameterName)
            ' Single and Double values go through their SetParameterValue overloads, which format
            ' them in the invariant culture, so 1.5 stays "1.5" under a culture with a decimal comma.
            Me.ParameterValue = ParameterValue.ToString
        End Sub

        Public Sub New(ParameterName As String, ParameterValue As Short, ParameterDirection As ParameterDirection)
            ' The direction is assigned after the chained call because the parameterless
            ' constructor has already reset it to Input. Each direction overload below relies on
            ' the same order.
            Me.New(ParameterName, ParameterValue)
            Me.ParameterDirection = ParameterDirection
        End Sub

        Public Sub New(ParameterName As String, ParameterValue As Integer)
            Me.New(ParameterName)
            ' The integer is already a string here, so the setter's String branch stores it as is.
            ' For example, 12345 becomes "12345" with no group separators.
            Me.ParameterValue = ParameterValue.ToString
        End Sub

        Public Sub New(ParameterName As String, ParameterValue As Integer, ParameterDirection As ParameterDirection)
            Me.New(ParameterName, ParameterValue)
            Me.ParameterDirection = ParameterDirection
        End Sub

        Public Sub New(ParameterName As String, ParameterValue As Long)
            Me.New(ParameterName)
            Me.ParameterValue = ParameterValue.ToString
        End Sub

        Public Sub New(ParameterName As String, ParameterValue As Long, ParameterDirection As ParameterDirection)
            Me.New(ParameterName, ParameterValue)
            Me.ParameterDirection = ParameterDirection
        End Sub

        Public Sub New(ParameterName As String, ParameterValue As Single)
            Me.New(ParameterName)
            ' The Single is boxed into the Object property, so the setter's Single branch formats
            ' it.
            Me.ParameterValue = ParameterValue
        End Sub

        Public Sub New(ParameterName As String, ParameterValue As Single, ParameterDirection As ParameterDirection)
            Me.New(ParameterName, ParameterValue)
            Me.ParameterDirection = ParameterDirection
        End Sub

        Public Sub New(ParameterName As String, ParameterValue As Double)
            Me.New(ParameterName)
            Me.ParameterValue = ParameterValue
        End Sub

        Public Sub New(ParameterName As String, ParameterValue As Double, ParameterDirection As ParameterDirection)
            Me.New(ParameterName, ParameterValue)
            Me.ParameterDirection = ParameterDirection
        End Sub

        Public Sub New(ParameterName As String, ParameterValue As DateTime)
            Me.New(ParameterName)
            ' The setter stores dates in the sortable pattern yyyy-MM-ddTHH:mm:ss, dropping
            ' fractional seconds.
            Me.ParameterValue = ParameterValue
        End Sub

        Public Sub New(ParameterName As String, ParameterValue As DateTime, ParameterDirection As ParameterDirection)
            ' If the date is DateTime.MinValue, the setter ignores it and the value stays Nothing
            ' from the parameterless constructor.
            Me.New(ParameterName, ParameterValue)
            Me.ParameterDirection = ParameterDirection
        End Sub

        Public Sub New(ParameterName As String, ParameterValue As Boolean)
            Me.New(ParameterName)
            ' This constructor stores "Y" or "N", whereas assigning a Boolean through
            ' ParameterValue stores "1" or "0".
            Me.ParameterValue = BooleanToBit(ParameterValue, BooleanToSQLConversionTypes.YesNoString)
        End Sub

        Public Sub New(ParameterName As String, ParameterValue As Boolean, ParameterDirection As ParameterDirection)
            Me.New(ParameterName, ParameterValue)
            Me.ParameterDirection = ParameterDirection
        End Sub

        Public Sub New(ParameterName As String, ParameterValue As Boolean, ConvertToSQLType As BooleanToSQLConversionTypes)
            Me.New(ParameterName)
            ' The ToString call returns the same string. An unknown conversion type throws from
            ' BooleanToBit, so no item is created.
            Me.ParameterValue = BooleanToBit(ParameterValue, ConvertToSQLType).ToString
        End Sub

        Public Sub New(ParameterName As String, ParameterValue As Boolean, ConvertToSQLType As BooleanToSQLConversionTypes, ParameterDirection As ParameterDirection)
            Me.New(ParameterName, ParameterValue, ConvertToSQLType)
            Me.ParameterDirection = ParameterDirection
        End Sub

        Public Property ParameterDirection As ParameterDirection _
            Implements IStoredProcedureParameterItem.ParameterDirection
            Get
                Return _val_ParameterDirection
            End Get
            Set(value As ParameterDirection)
                _val_ParameterDirection = value
            End Set
        End Property

        Public ReadOnly Property SQLParameterName As String _
            Implements IStoredProcedureParameterItem.SQLParameterName
            Get
                ' Both a Nothing name and an empty name come out as "". Callers of
                ' SQLParameterName therefore never receive Nothing.
                If ParameterName IsNot Nothing AndAlso ParameterName.Length > 0 Then
                    Return ParameterName
                Else
                    Return ""
                End If
            End Get
        End Property

        ''' <summary>
        ''' Dispatches on the runtime type so each kind of value goes through its SetParameterValue
        ''' conversion before it reaches the base property.
        ''' </summary>
        Public Overrides Property ParameterValue As Object
            Get
                Return MyBase.ParameterValue
            End Get
            Set(value As Object)
                ' Each TypeOf test matches only that exact boxed type, so a Decimal or Byte fails
                ' every check and reaches the final branch unconverted. A boxed Boolean goes to
                ' the Bit overload and is stored as "1" or "0".
                If TypeOf value Is Boolean Then
                    SetParameterValue(CBool(value))
                ElseIf TypeOf value Is Double Then
                    SetParameterValue(CDbl(value))
                ElseIf TypeOf value Is Integer Then
                    SetParameterValue(CInt(value))
                ElseIf TypeOf value Is Long Then
                    SetParameterValue(CLng(value))
                ElseIf TypeOf value Is Short Then
                    SetParameterValue(CShort(value))
                ElseIf TypeOf value Is Single Then
                    SetParameterValue(CSng(value))
                ElseIf TypeOf value Is String Then
                    SetParameterValue(CStr(value))
                ElseIf TypeOf value Is Char Then
                    SetParameterValue(CChar(value))
                Else
                    ' Other values are stored unchanged unless they are dates, which are stored
                    ' in sortable form.
                    If TypeOf value Is DateTime Then
                        ' DateTime.MinValue is ignored, leaving the previous value in place.
                        If CDate(value) <> DateTime.MinValue Then SetParameterValue(CDate(value))
                    Else
                        ' This branch stores Nothing and any type not tested above, such as
                        ' Decimal, as the object itself, not as a string.
                        MyBase.ParameterValue = value
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Defaults to the Bit form, "1" or "0".
        ''' </summary>
        Public Sub SetParameterValue(Value As Boolean) _
            Implements IStoredProcedureParameterItem.SetParameterValue
            ' The Catch block rethrows with Throw, which keeps the original stack trace.
            ' Exceptions therefore reach the caller exactly as if there were no handler. The same
            ' pattern appears in every overload below.
            Try
                SetParameterValue(Value, BooleanToSQLConversionTypes.Bit)
            Catch ex As Exception
                Throw
            End Try
        End Sub

        Public Sub SetParameterValue(Value As Boolean, ConvertToSQLType As BooleanToSQLConversionTypes) _
            Implements IStoredProcedureParameterItem.SetParameterValue
            Try
                ' The value is written to the base property directly. The dispatch in the
                ' ParameterValue setter does not run again, and the string is stored as returned.
                MyBase.ParameterValue = BooleanToBit(Value, ConvertToSQLType)
            Catch ex As Exception
                Throw
            End Try
        End Sub

        Public Sub SetParameterValue(Value As DateTime) _
            Implements IStoredProcedureParameterItem.SetParameterValue
            Try
                ' The pattern has no time zone or offset part. A UTC time and a local time with
                ' the same clock reading therefore produce the same string. DateTime.MinValue is
                ' stored here if this overload is called directly; only the ParameterValue setter
                ' filters it out.
                MyBase.ParameterValue = Value.ToString(DateTimeFormatInfo.InvariantInfo.SortableDateTimePattern)
            Catch ex As Exception
                Throw
            End Try
        End Sub

        ''' <summary>
        ''' Uses the general date and time pattern of the given provider instead of the sortable
        ''' one.
        ''' </summary>
        Public Sub SetParameterValue(Value As DateTime, Format As IFormatProvider) _
            Implements IStoredProcedureParameterItem.SetParameterValue
            Try
                ' This overload does not filter DateTime.MinValue. A Nothing provider falls back
                ' to the current culture, which is standard DateTime.ToString behaviour.
                MyBase.ParameterValue = Value.ToString(Format)
            Catch ex As Exception
                Throw
            End Try
        End Sub

        Public Sub SetParameterValue(Value As Double) _
            Implements IStoredProcedureParameterItem.SetParameterValue
            Try
                ' The invariant culture always uses "." as the decimal separator and no group
                ' separators. For example, 1234.5 is stored as "1234.5" whatever the thread
                ' culture is.
                MyBase.ParameterValue = Value.ToString(CultureInfo.InvariantCulture)
            Catch ex As Exception
                Throw
            End Try
        End Sub

        Public Sub SetParameterValue(Value As Integer) _
            Implements IStoredProcedureParameterItem.SetParameterValue
            Try
                MyBase.ParameterValue = Value.ToString
            Catch ex As Exception
                Throw
            End Try
        End Sub

        Public Sub SetParameterValue(Value As Long) _
            Implements IStoredProcedureParameterItem.SetParameterValue
            Try
                ' Unlike Double and Single, the integer overloads call ToString without a
                ' provider.
                MyBase.ParameterValue = Value.ToString
            Catch ex As Exception
                Throw
            End Try
        End Sub

        Public Sub SetParameterValue(Value As Short) _
            Implements IStoredProcedureParameterItem.SetParameterValue
            Try
                MyBase.ParameterValue = Value.ToString
            Catch ex As Exception
                Throw
            End Try
        End Sub

        Public Sub SetParameterValue(Value As Single) _
            Implements IStoredProcedureParameterItem.SetParameterValue
            Try
                ' This uses the same invariant formatting as the Double overload. For example,
                ' 0.25F becomes "0.25".
                MyBase.ParameterValue = Value.ToString(CultureInfo.InvariantCulture)
            Catch ex As Exception
                Throw
            End Try
        End Sub

        Public Sub SetParameterValue(Value As String) _
            Implements IStoredProcedureParameterItem.SetParameterValue
            Try
                ' A Nothing string passed directly here throws NullReferenceException. Through the
                ' ParameterValue setter, Nothing never reaches this overload.
                MyBase.ParameterValue = Value.ToString
            Catch ex As Exception
                Throw
            End Try
        End Sub

        Public Sub SetParameterValue(Value As Char) _
            Implements IStoredProcedureParameterItem.SetParameterValue
            Try
                ' A Char becomes a one-character string.
                MyBase.ParameterValue = Value.ToString
            Catch ex As Exception
                Throw
            End Try
        End Sub

        ''' <summary>
        ''' Bit gives "1"/"0", TrueFalseString gives "T"/"F" and YesNoString gives "Y"/"N". Any
        ''' other enum value throws ApplicationException.
        ''' </summary>
        Private Function BooleanToBit(InputValue As Boolean, ConvertToSQLType As BooleanToSQLConversionTypes) As String
            ' The result depends only on the conversion type and the Boolean. For example, True
            ' with TrueFalseString returns "T".
            Select Case ConvertToSQLType
                Case BooleanToSQLConversionTypes.Bit
                    If InputValue Then
                        Return "1"
                    Else
                        Return "0"
                    End If
                Case BooleanToSQLConversionTypes.TrueFalseString
                    If InputValue Then
                        Return "T"
                    Else
                        Return "F"
                    End If
                Case BooleanToSQLConversionTypes.YesNoString
                    If InputValue Then
                        Return "Y"
                    Else
                        Return "N"
                    End If
                Case Else
                    ' This case is reached only by an enum value outside the three named members,
                    ' for example one produced by a cast from an integer.
                    Throw New ApplicationException("The value cannot be resolved.")
            End Select
        End Function

    End Class

End Namespace
