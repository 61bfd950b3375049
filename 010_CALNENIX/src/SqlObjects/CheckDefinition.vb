Namespace SqlObjects

    <Serializable>
    Public Class CheckDefinition
        Inherits BaseSQLObject
        Implements ICheckDefinition

        ''' <summary>
        ''' Starts as String.Empty, so the protected constructor yields a non-Nothing expression.
        ''' </summary>
        Private _val_LogicalExpression As String = String.Empty

        Protected Sub New()
            MyBase.New()
        End Sub

        Public Sub New(logicalExpression As String)
            MyBase.New()
            Me._val_LogicalExpression = logicalExpression
        End Sub

        Public Property LogicalExpression As String Implements ICheckDefinition.LogicalExpression
            Get
                Return _val_LogicalExpression
            End Get
            Set(value As String)
                _val_LogicalExpression = value
            End Set
        End Property

    End Class

End Namespace
