' Declares the table type that insert requests use: a Table whose public constructor first runs
' the protected base initialisation and then sets the inherited Name, and which implements the
' InsertColumns member of IInsertTable.
Namespace SqlObjects
    <Serializable()> Public Class InsertTable
        Inherits Table
        Implements IInsertTable

#Region "Constructors"

        Protected Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal Name As String)
            Me.New()
            Me.Name = Name
        End Sub

#End Region

#Region "SqlTable Specific Public Fields and Methods"
        Private _Columns As IInsertColumns = New InsertColumns()
        Public ReadOnly Property InsertColumns() As IInsertColumns Implements IInsertTable.InsertColumns
            Get
                Return Nothing
            End Get
        End Property

#End Region

    End Class
End Namespace
