' A column for a result list that adds an output position to Column.
Namespace SqlObjects
    <Serializable()>
    Public Class ResultColumn
        Inherits Column
        Implements IResultColumn



#Region "  Class Methods"

        ''' <summary>
        ''' Also runs Column's parameterless setup, then sets a placeholder name and alias.
        ''' OutputOrder stays 0 on this path, while each public constructor starts it at -1.
        ''' </summary>
        Protected Sub New()
            MyBase.New()
            Me.Name = "New Column"
            Me.Alias = "New Column"
        End Sub

        Public Sub New(ByVal ColumnName As String)
            MyClass.New()
            Me.Name = ColumnName
            Me.Alias = ColumnName
            _OutputOrder = -1
        End Sub

        ''' <summary>
        ''' Example: ("Id", 3) sets the name and alias to Id and OutputOrder to 3, overwriting the
        ''' -1 set by the one-argument constructor.
        ''' </summary>
        Public Sub New(ByVal ColumnName As String, ByVal OutputOrder As Short)
            MyClass.New(ColumnName)
            _OutputOrder = OutputOrder
        End Sub

        Public Sub New(ByVal ColumnName As String, ByVal ColumnAlias As String)
            MyClass.New(ColumnName)
            Me.Alias = ColumnAlias
            _OutputOrder = -1
        End Sub

        ''' <summary>
        ''' Chains through the name-and-alias constructor, then replaces its -1 with the given
        ''' position.
        ''' </summary>
        Public Sub New(ByVal ColumnName As String, ByVal ColumnAlias As String, ByVal OutputOrder As Short)
            MyClass.New(ColumnName, ColumnAlias)
            _OutputOrder = OutputOrder
        End Sub

#End Region 'Class Methods

#Region "  Class Properties"
        Private _OutputOrder As Short

        Public Property OutputOrder As Short Implements IResultColumn.OutputOrder
            Get
                Return _OutputOrder
            End Get
            Set(ByVal value As Short)
                _OutputOrder = value
            End Set
        End Property
#End Region 'Properties
    End Class


End Namespace
