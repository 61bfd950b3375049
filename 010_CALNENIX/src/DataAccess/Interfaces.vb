Imports System.Data

Namespace Interfaces

    ''' <summary>
    ''' A DataSet packed to cross the remoting boundary; Unpack gives the DataSet back.
    ''' </summary>
    Public Interface IResultSet
        Function Unpack() As DataSet
    End Interface

    Public Interface IResultSetFactory
        Function ConstructResultSet(dataSet As DataSet, discardMetadata As Boolean, tableName As String) As IResultSet
    End Interface

    ''' <summary>
    ''' Holds the process-wide result-set factory that the setup strategies of DataAccess install.
    ''' </summary>
    Public NotInheritable Class GlobalResultSetFactoryContainer
        Private Shared _ResultSetFactory As IResultSetFactory

        Private Sub New()
        End Sub

        Public Shared Property ResultSetFactory() As IResultSetFactory
            Get
                Return _ResultSetFactory
            End Get
            Set(value As IResultSetFactory)
                _ResultSetFactory = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One literal SQL request of a request set (OldGetData/OldSaveData messages).
    ''' </summary>
    Public Interface IRequest
        ReadOnly Property Name As String
        ReadOnly Property SQL As String
        ReadOnly Property IsUdfRequest As Boolean
        ReadOnly Property DiscardMetadata As Boolean
        ReadOnly Property MetadataTableName As String
    End Interface

    Public Interface IRequestSet
        Inherits IEnumerable
        ReadOnly Property Count As Integer
        Default ReadOnly Property Item(index As Integer) As IRequest
    End Interface

End Namespace
