Namespace Core.Validation

    ''' <summary>
    ''' The issues raised on one business object or collection, each filed under its key.
    ''' </summary>
    Public Interface IIssuesCollection
        Inherits IEnumerable

        ReadOnly Property Count() As Integer
        ''' <summary>
        ''' The issue filed under Key, or Nothing.
        ''' </summary>
        Default ReadOnly Property Item(ByVal Key As String) As IssueBase
        Default ReadOnly Property Item(ByVal Index As Integer) As IssueBase
        ''' <summary>
        ''' Files the issue under its key, in the place of one already filed there.
        ''' </summary>
        Sub Add(ByVal Issue As IssueBase)
        Sub Remove(ByVal Key As String)
        Function Contains(ByVal Key As String) As Boolean
        ''' <summary>
        ''' Adds the issue when Expression is True, removes the issue filed under its key when False.
        ''' </summary>
        Sub Assert(ByVal Expression As Boolean, ByVal Issue As IssueBase)

    End Interface

    <Serializable()>
    Public Class IssuesCollection
        Implements IIssuesCollection

        Private ReadOnly _Items As New List(Of IssueBase)
        Private ReadOnly _Validated As New List(Of IssueBase)

        Public ReadOnly Property Count As Integer Implements IIssuesCollection.Count
            Get
                Return _Items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Key As String) As IssueBase Implements IIssuesCollection.Item
            Get
                Dim Index As Integer = IndexOf(Key)
                If Index < 0 Then Return Nothing
                Return _Items(Index)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Integer) As IssueBase Implements IIssuesCollection.Item
            Get
                Return _Items(Index)
            End Get
        End Property

        Public Sub Add(ByVal Issue As IssueBase) Implements IIssuesCollection.Add
            Dim Index As Integer = IndexOf(Issue.Key)
            If Index < 0 Then
                _Items.Add(Issue)
            Else
                _Items(Index) = Issue
            End If
            If RaisedByValidate(Issue) Then _Validated.Add(Issue)
        End Sub

        Public Sub Remove(ByVal Key As String) Implements IIssuesCollection.Remove
            Dim Index As Integer = IndexOf(Key)
            If Index >= 0 Then _Items.RemoveAt(Index)
        End Sub

        Public Function Contains(ByVal Key As String) As Boolean Implements IIssuesCollection.Contains
            Return IndexOf(Key) >= 0
        End Function

        Public Sub Assert(ByVal Expression As Boolean, ByVal Issue As IssueBase) Implements IIssuesCollection.Assert
            If Expression Then
                Add(Issue)
            Else
                Remove(Issue.Key)
            End If
        End Sub

        Public Sub Clear()
            _Items.Clear()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _Items.ToArray().GetEnumerator()
        End Function

        ''' <summary>
        ''' As a Validate of the object begins: takes out the issues its last Validate filed that nothing has
        ''' filed again since, so that only those its rules raise again come back. Issues filed elsewhere stay.
        ''' </summary>
        Friend Sub BeginValidate()
            For Each Issue As IssueBase In _Validated
                _Items.Remove(Issue)
            Next
            _Validated.Clear()
        End Sub

        ''' <summary>
        ''' True when Issue is filed on its own object while a Validate of that object (its class's or one it
        ''' inherits) runs.
        ''' </summary>
        Private Function RaisedByValidate(ByVal Issue As IssueBase) As Boolean
            If Issue.BusinessObject Is Nothing OrElse Issue.BusinessObject.ValidationIssues IsNot Me Then Return False
            For Each Frame As Global.System.Diagnostics.StackFrame In New Global.System.Diagnostics.StackTrace().GetFrames()
                Dim Method As Global.System.Reflection.MethodInfo = TryCast(Frame.GetMethod(), Global.System.Reflection.MethodInfo)
                If Method IsNot Nothing AndAlso Method.Name = "Validate" AndAlso Method.GetBaseDefinition().DeclaringType Is GetType(BusinessObject) AndAlso
                    Method.DeclaringType.IsInstanceOfType(Issue.BusinessObject) Then Return True
            Next
            Return False
        End Function

        Private Function IndexOf(ByVal Key As String) As Integer
            Return _Items.FindIndex(Function(i) String.Equals(i.Key, Key, StringComparison.Ordinal))
        End Function

    End Class

    ''' <summary>
    ''' A property holds a value its object does not accept.
    ''' </summary>
    <Serializable()>
    Public Class InvalidPropertyValue
        Inherits IssueBase

        Public Sub New(ByVal BusinessObject As IBusinessObject, ByVal PropertyName As String)
            MyBase.New(BusinessObject, PropertyName, IssueSeverityEnum.Error, PropertyName, False)
            Caption = "Invalid Value"
            Message = String.Format("The value of {0} is not valid.", PropertyName)
        End Sub

    End Class

    ''' <summary>
    ''' A property that must have a value has none.
    ''' </summary>
    <Serializable()>
    Public Class BusinessObjectPropertyMissingIssue
        Inherits IssueBase

        Public Sub New(ByVal BusinessObject As IBusinessObject, ByVal PropertyName As String)
            MyBase.New(BusinessObject, PropertyName, IssueSeverityEnum.Error, PropertyName, False)
            Caption = "Missing Value"
            Message = String.Format("{0} is required.", PropertyName)
        End Sub

    End Class

End Namespace
