' Pairs an object name with an enabled flag. The constructor sets Name through the inherited
' setter, which raises NameChanged, but no handler can be attached yet at that point.
Namespace SqlObjects
    <Serializable()>
    Public Class AlteredObject
        Inherits BaseSQLObject
        Implements IAlteredObject


        Private _val_IsEnabled As Boolean
        Public Property IsEnabled As Boolean Implements IAlteredObject.IsEnabled
            Get
                Return _val_IsEnabled
            End Get
            Set(value As Boolean)
                _val_IsEnabled = value
            End Set
        End Property



        Public Sub New(Name As String, isEnabled As Boolean)

            Me.Name = Name
            Me.IsEnabled = isEnabled
        End Sub

    End Class
End Namespace
