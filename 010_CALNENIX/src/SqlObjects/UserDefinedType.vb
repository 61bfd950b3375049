' A named reference to a user-defined type. Its ToString returns just the name, so it prints as
' the bare type name wherever text is needed.
Namespace SqlObjects
''' <summary>
''' Defines a User Defined Type
''' </summary>
<Serializable()> _
  Public Class UserDefinedType
    Inherits BaseSQLObject
    Implements IUserDefinedType


#Region "Constructors"

    Protected Sub New()
        MyBase.new()
    End Sub

    Public Sub New(ByVal TypeName As String)
        Me.Name = TypeName
    End Sub

    Public Overrides Function ToString() As String
        Return Me.Name
    End Function

#End Region

End Class
End Namespace
