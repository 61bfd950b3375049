Namespace Core.Validation

    ''' <summary>
    ''' One answer to an issue: its code, a value handed on with it, and its text.
    ''' </summary>
    <Serializable()>
    Public Class IssueResponse

        Private ReadOnly _Response As StandardResponseEnum
        Private ReadOnly _Value As Object
        Private ReadOnly _Caption As String

        Public Sub New(ByVal Response As StandardResponseEnum, ByVal Value As Object, ByVal Caption As String)
            _Response = Response
            _Value = Value
            _Caption = Caption
        End Sub

        Public ReadOnly Property Response As StandardResponseEnum
            Get
                Return _Response
            End Get
        End Property

        Public ReadOnly Property Value As Object
            Get
                Return _Value
            End Get
        End Property

        Public ReadOnly Property Caption As String
            Get
                Return _Caption
            End Get
        End Property

    End Class

    ''' <summary>
    ''' The answers an issue offers, one per response code, in the order they were first added.
    ''' </summary>
    <Serializable()>
    Public Class IssueResponses
        Implements IEnumerable

        Private ReadOnly _Items As New List(Of IssueResponse)
        Private _DefaultResponse As IssueResponse

        ''' <summary>
        ''' Adds the response, or puts it in the place of the one with the same code.
        ''' </summary>
        Public Sub Add(ByVal Response As IssueResponse)
            Dim Index As Integer = _Items.FindIndex(Function(r) r.Response = Response.Response)
            If Index < 0 Then
                _Items.Add(Response)
            Else
                If _DefaultResponse Is _Items(Index) Then _DefaultResponse = Response
                _Items(Index) = Response
            End If
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _Items.Count
            End Get
        End Property

        ''' <summary>
        ''' The response at a position.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal Index As Integer) As IssueResponse
            Get
                Return _Items(Index)
            End Get
        End Property

        ''' <summary>
        ''' The response with a code, or Nothing.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal Response As StandardResponseEnum) As IssueResponse
            Get
                Return _Items.Find(Function(r) r.Response = Response)
            End Get
        End Property

        Public Property DefaultResponse As IssueResponse
            Get
                Return _DefaultResponse
            End Get
            Set(ByVal value As IssueResponse)
                _DefaultResponse = value
            End Set
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _Items.GetEnumerator()
        End Function

    End Class

End Namespace
