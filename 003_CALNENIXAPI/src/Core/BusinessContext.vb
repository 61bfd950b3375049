Namespace Core

    ''' <summary>
    ''' The organization, unit and user business objects work for. App.Context is the signed-in
    ''' client's; a collection made for another organization carries its own.
    ''' </summary>
    <Serializable()>
    Public Class BusinessContext

        Public Sub New()
        End Sub

        Public Sub New(ByVal OrgId As String, ByVal OrgUnitId As String, ByVal UserId As String)
            Me.OrgId = OrgId
            Me.OrgUnitId = OrgUnitId
            Me.UserId = UserId
        End Sub

        Public Property OrgId As String
        Public Property OrgUnitId As String
        Public Property UserId As String

    End Class

    ''' <summary>
    ''' Marks a business object property as one stored in its row (True) or one computed (False).
    ''' </summary>
    <AttributeUsage(AttributeTargets.Property, AllowMultiple:=False)>
    Public NotInheritable Class IsRighteousPropertyAttribute
        Inherits Attribute

        Private ReadOnly _Value As Boolean

        Public Sub New(ByVal Value As Boolean)
            _Value = Value
        End Sub

        Public ReadOnly Property Value As Boolean
            Get
                Return _Value
            End Get
        End Property

    End Class

    ''' <summary>
    ''' The scalar type of a business object property and its type reference (such as YES_NO).
    ''' </summary>
    <AttributeUsage(AttributeTargets.Property, AllowMultiple:=False)>
    Public NotInheritable Class ScalarValueExtensionAttribute
        Inherits Attribute

        Private ReadOnly _ValueType As Type
        Private ReadOnly _TypeRef As String

        Public Sub New(ByVal ValueType As Type, ByVal TypeRef As String)
            _ValueType = ValueType
            _TypeRef = TypeRef
        End Sub

        Public ReadOnly Property ValueType As Type
            Get
                Return _ValueType
            End Get
        End Property

        Public ReadOnly Property TypeRef As String
            Get
                Return _TypeRef
            End Get
        End Property

    End Class

End Namespace
