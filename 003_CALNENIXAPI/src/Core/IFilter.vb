Imports CALNENIX.Enumerations

Namespace Core

    ''' <summary>
    ''' Conditions on properties of a collection's objects; all of them must hold.
    ''' </summary>
    Public Interface IFilter

        ReadOnly Property Count() As Integer
        Sub Add(ByVal PropertyName As String, ByVal Value As Object)
        Sub Add(ByVal PropertyName As String, ByVal QueryOperator As QueryOperatorEnum, ByVal Value As Object)
        Sub Reset()

    End Interface

    ''' <summary>
    ''' Searches a collection's table with parameters, then loads the found rows into the collection.
    ''' </summary>
    Public Interface ISearchObject

        ReadOnly Property Parameters() As IFilter
        ReadOnly Property Results() As DataTable
        Function Search() As Integer
        Sub FillTarget()

    End Interface

End Namespace
