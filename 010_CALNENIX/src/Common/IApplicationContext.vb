Namespace Interfaces

    ''' <summary>
    ''' Name-keyed session settings of one user (implemented by Common.ApplicationContext).
    ''' </summary>
    Public Interface IApplicationContext
        Default ReadOnly Property Item(ByVal Name As String) As IApplicationContextItem
        Function Contains(ByVal Name As String) As Boolean
        Sub Add(ByVal Name As String, ByVal Value As Object, Optional ByVal UseInQuery As Boolean = False, Optional ByVal ColumnName As String = "")
        Sub Remove(ByVal Name As String)
        Function IndexOf(ByVal Name As String) As Integer
        Property Language() As String
        ReadOnly Property UserId() As String
    End Interface

    ''' <summary>
    ''' One named setting of an <see cref="IApplicationContext"/>.
    ''' </summary>
    Public Interface IApplicationContextItem
        ReadOnly Property Name() As String
        Property Value() As Object
    End Interface

End Namespace
