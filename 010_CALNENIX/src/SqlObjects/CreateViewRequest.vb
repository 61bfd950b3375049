Imports System.Text

Namespace SqlObjects
''' <summary>
''' Creates a New View
''' </summary>
<Serializable()> _
    Public Class CreateViewRequest
    Inherits ViewDDLRequest
    Implements ICreateViewRequest, IDDLRequest


#Region "Constructors"

    ''' <summary>
    ''' IsBeingCreated is set in every constructor, this one included, so any instance of this type
    ''' reports that it is being created.
    ''' </summary>
    Protected Sub New()
        MyBase.New()
        IsBeingCreated = True
    End Sub

    ''' <summary>
    ''' Build a Create View Request
    ''' </summary>
    ''' <param name="Name">A unique name for the request</param>
    ''' <remarks>
    ''' You should use this constructor if you are using the [CalnenixBase] object 
    ''' and setting the Data Module manually as it requires a name to ensure uniqueness
    ''' in the Data Module
    ''' </remarks>
    Public Sub New(ByVal Name As String)
        ' This constructor leaves View unset. It must be assigned before the SQL is built.
        MyBase.New(Name)
        IsBeingCreated = True
    End Sub

    ''' <summary>
    ''' Build a Create View Request
    ''' </summary> 
    ''' <param name="Name">A unique name for the request</param>
    ''' <param name="ViewName">The name of the view</param>
    Public Sub New(ByVal Name As String, _
                  ByVal ViewName As String, _
                  Optional ByVal ViewAttributes As ViewAttributes = ViewAttributes.NONE)
        MyBase.New(Name)
        Me.View = New View(ViewName)
        Me.ViewAttributes = ViewAttributes
        IsBeingCreated = True
    End Sub

    ''' <summary>
    ''' Build a Create View Request
    ''' </summary>
    ''' <param name="Name">A unique name for the request</param>
    ''' <param name="View">A reference to a View object</param>
    Public Sub New(ByVal Name As String, _
                   ByVal View As IView, _
                   Optional ByVal ViewAttributes As ViewAttributes = ViewAttributes.NONE)
        MyBase.New(Name)
        Me.View = View
        Me.ViewAttributes = ViewAttributes
        IsBeingCreated = True
    End Sub

#End Region

#Region "Implementation"

    Protected Overrides Function BuildSQL() As String
        Dim sb As New StringBuilder()
        ' No trailing space is added after CREATE. The base output is concatenated directly after
        ' the keyword.
        sb.Append("CREATE")
        sb.Append(MyBase.BuildSQL())
        Return sb.ToString()
    End Function
#End Region

End Class
End Namespace
