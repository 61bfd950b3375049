' Gives SQL-producing requests a shared home for parameters, row limit and isolation level, so
' subclasses only supply BuildSQL. SQL returns BuildSQL's text directly, while DebugSQL goes
' through BuildDebugSQL, which lists the current parameters after that same text.
Namespace SqlObjects
    ''' <summary>
    ''' Base for requests that render SQL. SQL and DebugSQL call BuildSQL again on every read;
    ''' nothing is cached.
    ''' </summary>
    <Serializable()>
    Public MustInherit Class BaseRequest
        Inherits BaseSQLObject
        Implements IBaseRequest

        Public Property RequiredIsolationLevel As System.Data.IsolationLevel = System.Data.IsolationLevel.Unspecified Implements IBaseRequest.RequiredIsolationLevel

        ''' <summary>
        ''' Created once per instance; Parameters returns this same collection, so callers fill it
        ''' in place.
        ''' </summary>
        Private _QueryParameters As IParameterItems = New ParameterItems
        ''' <summary>
        ''' Holds -1 until a caller sets MaxRows; the setter stores any Long unchecked.
        ''' </summary>
        Private _MaxRows As Long = -1

        Protected MustOverride Function BuildSQL() As String

        Protected Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal Name As String)
            ' Runs the parameterless constructor first, so base setup happens before Name is
            ' assigned.
            MyClass.New()
            Me.Name = Name
        End Sub

        Public Overridable ReadOnly Property Parameters As IParameterItems Implements IBaseRequest.Parameters
            Get
                Return _QueryParameters
            End Get
        End Property

        Public Overridable Property MaxRows As Long Implements IBaseRequest.MaxRows
            Get
                Return _MaxRows
            End Get
            Set(ByVal value As Long)
                _MaxRows = value
            End Set
        End Property

        Public ReadOnly Property DebugSQL As String Implements IBaseRequest.DebugSQL
            Get
                Return BuildDebugSQL()
            End Get
        End Property

        Public Overridable ReadOnly Property SQL As String Implements IBaseRequest.SQL
            <System.Diagnostics.DebuggerStepThrough()>
            Get
                Return BuildSQL()
            End Get
        End Property

        ''' <summary>
        ''' Produces the SQL, a "Parameter Values" heading, a rule of 30 '=' characters, then one
        ''' line per parameter: name, operator text and value. Convert.ToString turns a Nothing
        ''' value into an empty string. With no parameters, the output ends after the rule.
        ''' </summary>
        Protected Overridable Function BuildDebugSQL() As String
            Dim Result As New System.Text.StringBuilder
            Dim Parameter As IParameterItem
            With Result
                .Append(BuildSQL())
                .Append(Environment.NewLine)
                .Append("Parameter Values")
                .Append(Environment.NewLine)
                .Append("="c, 30)
                .Append(Environment.NewLine)
                For Each Parameter In Parameters
                    .Append(Parameter.ParameterName)
                    .Append(QueryOperatorStringValue(Parameter.QueryOperator))
                    .Append(Convert.ToString(Parameter.ParameterValue))
                    .Append(Environment.NewLine)
                Next
            End With
            Return Result.ToString
        End Function

    End Class
End Namespace
