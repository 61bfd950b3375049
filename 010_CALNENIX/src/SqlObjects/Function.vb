Namespace SqlObjects
''' <summary>
''' An object reference for functions
''' </summary>
<Serializable()> _
Public Class [Function]
    Inherits BaseSQLObject
    Implements IFunction

#Region "Constructors"

    Protected Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Builds a New Function Reference
    ''' </summary>
    ''' <param name="FunctionName">The Name of the Function</param>
    Public Sub New(ByVal FunctionName As String)
        ' Only the name is kept. Parameters and attributes belong to the request that uses this
        ' reference.
        Me.Name = FunctionName
    End Sub

#End Region


End Class
End Namespace
