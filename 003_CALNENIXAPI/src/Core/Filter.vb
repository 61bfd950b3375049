Imports CALNENIX.Enumerations

Namespace Core

    ''' <summary>
    ''' One condition of a filter: a property, an operator and a value.
    ''' </summary>
    <Serializable()>
    Public Class FilterItem

        Private ReadOnly _PropertyName As String
        Private ReadOnly _QueryOperator As QueryOperatorEnum
        Private ReadOnly _Value As Object

        Public Sub New(ByVal PropertyName As String, ByVal QueryOperator As QueryOperatorEnum, ByVal Value As Object)
            _PropertyName = PropertyName
            _QueryOperator = QueryOperator
            _Value = Value
        End Sub

        Public ReadOnly Property PropertyName As String
            Get
                Return _PropertyName
            End Get
        End Property

        Public ReadOnly Property QueryOperator As QueryOperatorEnum
            Get
                Return _QueryOperator
            End Get
        End Property

        Public ReadOnly Property Value As Object
            Get
                Return _Value
            End Get
        End Property

    End Class

    ''' <summary>
    ''' The conditions a collection's rows must all meet. Add without an operator means Equals.
    ''' </summary>
    <Serializable()>
    Public Class Filter
        Implements IFilter

        Private ReadOnly _Items As New List(Of FilterItem)

        Public ReadOnly Property Count As Integer Implements IFilter.Count
            Get
                Return _Items.Count
            End Get
        End Property

        Public ReadOnly Property Items As IList(Of FilterItem)
            Get
                Return _Items.AsReadOnly()
            End Get
        End Property

        Public Sub Add(ByVal PropertyName As String, ByVal Value As Object) Implements IFilter.Add
            Add(PropertyName, QueryOperatorEnum.Equals, Value)
        End Sub

        Public Sub Add(ByVal PropertyName As String, ByVal QueryOperator As QueryOperatorEnum, ByVal Value As Object) Implements IFilter.Add
            _Items.Add(New FilterItem(PropertyName, QueryOperator, Value))
        End Sub

        Public Sub Reset() Implements IFilter.Reset
            _Items.Clear()
        End Sub

    End Class

    ''' <summary>
    ''' Searches the table of its target collection with its parameters; FillTarget then loads the
    ''' rows found into the collection in the place of its items.
    ''' </summary>
    Public Class SearchObject
        Implements ISearchObject

        Private ReadOnly _Target As BusinessObjectCollection
        Private ReadOnly _Parameters As New Filter
        Private _Results As DataTable

        Public Sub New(ByVal Target As BusinessObjectCollection)
            _Target = Target
        End Sub

        Public ReadOnly Property Parameters As IFilter Implements ISearchObject.Parameters
            Get
                Return _Parameters
            End Get
        End Property

        ''' <summary>
        ''' The rows the last Search found, or Nothing before a search.
        ''' </summary>
        Public ReadOnly Property Results As DataTable Implements ISearchObject.Results
            Get
                Return _Results
            End Get
        End Property

        ''' <summary>
        ''' Runs the search and returns the number of rows found.
        ''' </summary>
        Public Function Search() As Integer Implements ISearchObject.Search
            _Results = _Target.Select(_Parameters.Items)
            Return _Results.Rows.Count
        End Function

        Public Sub FillTarget() Implements ISearchObject.FillTarget
            If _Results Is Nothing Then Search()
            _Target.Load(_Results, False)
        End Sub

    End Class

End Namespace
