' Provides the shared base for SQL object types: a name and alias that can be wrapped in square
' brackets on demand, and mappings from a query operator to its SQL text and to a
' wildcard-adjusted parameter value. It also supplies tab indentation through a TabHelper and
' change events for the name and alias. Handler lists are kept outside serialization and rebuilt
' after deserialization. Each setter notifies handlers before storing the new value.
Imports System.Runtime.Serialization

Namespace SqlObjects
    <Serializable()>
    Public MustInherit Class BaseSQLObject
        Implements IBaseSQLObject

        ''' <summary>
        ''' Handlers receive the value before the change and the value being assigned.
        ''' </summary>
        Public Delegate Sub NameOrAliasChangedEventHandler(ByVal OldName As String, ByVal NewName As String)

        Protected C_TAB_CHAR As Short = 9
        Private _Name As String
        Private _Alias As String
        Private _SQL As String
        Private _DebugSQL As String

        Protected Property IndentLevel As Short
        Friend Property TabHelper As TabHelper = New TabHelper

        ''' <summary>
        ''' Plain lists instead of field-backed events, so they can be excluded from serialization;
        ''' the custom events at the end of the class read and write these lists.
        ''' </summary>
        <NonSerialized()> Private _nameChangedHandlers As New List(Of NameOrAliasChangedEventHandler)
        <NonSerialized()> Private _aliasChangedHandlers As New List(Of NameOrAliasChangedEventHandler)

        Protected Sub New()
        End Sub

        ''' <summary>
        ''' Field initializers do not run during serializer deserialization. Without this step both
        ''' lists would be Nothing, and the next AddHandler, Name assignment or Alias assignment
        ''' would throw.
        ''' </summary>
        <OnDeserialized()>
        Private Sub RestoreHandlerLists(ByVal context As StreamingContext)
            _nameChangedHandlers = New List(Of NameOrAliasChangedEventHandler)
            _aliasChangedHandlers = New List(Of NameOrAliasChangedEventHandler)
        End Sub

        Public Property Name As String Implements IBaseSQLObject.Name
            Get
                Return _Name
            End Get
            Set(ByVal value As String)
                ' Raised before the assignment, so a handler reading Name still sees the old
                ' value; if a handler throws, the stored name stays unchanged.
                RaiseEvent NameChanged(_Name, value)
                _Name = value
            End Set
        End Property

        Public Property [Alias] As String Implements IBaseSQLObject.Alias
            Get
                Return _Alias
            End Get
            Set(ByVal value As String)
                RaiseEvent AliasChanged(_Alias, value)
                _Alias = value
            End Set
        End Property

        Public ReadOnly Property QualifiedAlias As String Implements IBaseSQLObject.QualifiedAlias
            Get
                Return QualifiedObjectName(_Alias)
            End Get
        End Property

        Public ReadOnly Property QualifiedName As String Implements IBaseSQLObject.QualifiedName
            Get
                Return QualifiedObjectName(_Name)
            End Get
        End Property

        ''' <summary>
        ''' Adds square brackets unless the name is blank, already bracketed at both ends, or starts
        ''' with sys. or information_schema. in any letter case. For example "Orders" gives
        ''' "[Orders]", "[Orders" gives "[Orders]", "dbo.Orders" gives "[dbo.Orders]", "SYS.tables"
        ''' is returned as is, and "   " gives "".
        ''' </summary>
        Protected Function QualifiedObjectName(ByVal ObjectName As String) As String
            Dim Result As String = ObjectName
            If ObjectName.Trim.Length = 0 Then
                Return ""
            ElseIf ObjectName.Trim.StartsWith("[") AndAlso ObjectName.Trim.EndsWith("]") Then
                Return ObjectName
            Else
                If Not ObjectName.ToLower.StartsWith("sys.") AndAlso Not ObjectName.ToLower.StartsWith("information_schema.") Then
                    If Not ObjectName.StartsWith("[") Then
                        Result = "[" & ObjectName
                    End If
                    ' Only the missing side is added, so a half-bracketed name is completed rather
                    ' than double-bracketed.
                    If Not ObjectName.Trim.EndsWith("]") Then
                        Result = Result & "]"
                    End If
                Else
                    Result = ObjectName
                End If
                Return Result
            End If
        End Function

        ''' <summary>
        ''' Each operator text carries its own surrounding spaces, so it can be concatenated
        ''' directly between a column and a value. StartsWith, EndsWith and Contains all map to
        ''' Like, and any unlisted operator falls back to " = ".
        ''' </summary>
        Protected Function QueryOperatorStringValue(ByVal [Operator] As QueryOperatorType) As String
            Select Case [Operator]
                Case QueryOperatorType.Equals
                    Return " = "
                Case QueryOperatorType.StartsWith, QueryOperatorType.EndsWith, QueryOperatorType.Contains
                    Return " Like "
                Case QueryOperatorType.GreaterThan
                    Return " > "
                Case QueryOperatorType.GreaterThanorEqual
                    Return " >= "
                Case QueryOperatorType.IsNull
                    Return " Is Null "
                Case QueryOperatorType.LessThan
                    Return " < "
                Case QueryOperatorType.LessThanorEqual
                    Return " <= "
                Case QueryOperatorType.NotEqualTo
                    Return " <> "
                Case QueryOperatorType.NotNull
                    Return " Is Not Null "
                Case Else
                    Return " = "
            End Select
        End Function

        ''' <summary>
        ''' Only StartsWith and EndsWith change the value, turning it into text with % appended or
        ''' prepended, so "Ab" becomes "Ab%" or "%Ab". Every other operator returns the value
        ''' unchanged and keeps its original type.
        ''' </summary>
        Protected Function DelimitParameterForQuery(ByVal QueryOperator As QueryOperatorType, ByVal ParameterValue As Object) As Object
            Select Case QueryOperator
                Case QueryOperatorType.Equals
                    Return ParameterValue
                Case QueryOperatorType.EndsWith
                    Return "%" & ParameterValue.ToString
                Case QueryOperatorType.GreaterThan
                    Return ParameterValue
                Case QueryOperatorType.GreaterThanorEqual
                    Return ParameterValue
                Case QueryOperatorType.IsNull
                    Return ParameterValue
                Case QueryOperatorType.LessThan
                    Return ParameterValue
                Case QueryOperatorType.LessThanorEqual
                    Return ParameterValue
                Case QueryOperatorType.NotEqualTo
                    Return ParameterValue
                Case QueryOperatorType.NotNull
                    Return ParameterValue
                Case QueryOperatorType.StartsWith
                    Return ParameterValue.ToString & "%"
                Case Else
                    Return ParameterValue
            End Select
        End Function

        ''' <summary>
        ''' An override of zero or less is ignored, so the call uses TabHelper's parameterless
        ''' GetTabs instead of an explicit level.
        ''' </summary>
        Protected Function InsertTabs(Optional ByVal OverrideIndentLevel As Short = 0) As String
            If OverrideIndentLevel > 0 Then
                Return Me.TabHelper.GetTabs(OverrideIndentLevel)
            Else
                Return Me.TabHelper.GetTabs()
            End If
        End Function

        ''' <summary>
        ''' Handlers run in the order they were added. Adding the same delegate twice calls it
        ''' twice, and each Remove call drops one occurrence.
        ''' </summary>
        Public Custom Event NameChanged As NameOrAliasChangedEventHandler
            AddHandler(ByVal value As NameOrAliasChangedEventHandler)
                _nameChangedHandlers.Add(value)
            End AddHandler
            RemoveHandler(ByVal value As NameOrAliasChangedEventHandler)
                _nameChangedHandlers.Remove(value)
            End RemoveHandler
            RaiseEvent(ByVal OldName As String, ByVal NewName As String)
                Dim Handler As NameOrAliasChangedEventHandler
                For Each Handler In _nameChangedHandlers
                    Handler.Invoke(OldName, NewName)
                Next
            End RaiseEvent
        End Event

        Public Custom Event AliasChanged As NameOrAliasChangedEventHandler
            AddHandler(ByVal value As NameOrAliasChangedEventHandler)
                _aliasChangedHandlers.Add(value)
            End AddHandler
            RemoveHandler(ByVal value As NameOrAliasChangedEventHandler)
                _aliasChangedHandlers.Remove(value)
            End RemoveHandler
            RaiseEvent(ByVal OldName As String, ByVal NewName As String)
                Dim Handler As NameOrAliasChangedEventHandler
                For Each Handler In _aliasChangedHandlers
                    Handler.Invoke(OldName, NewName)
                Next
            End RaiseEvent
        End Event

    End Class
End Namespace
