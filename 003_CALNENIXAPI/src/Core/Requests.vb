' SimpleRequest carries a name, literal SQL and an optional metadata table name, and reports
' itself as neither a UDF request nor one that discards metadata. RequestSet keeps requests in the
' order added for one round trip. Both are marked Serializable, so serializing a set also needs
' every request in it to be serializable.
Imports CALNENIX.Interfaces

Namespace Core

    ''' <summary>
    ''' One literal SQL select sent to the server's get-data consumer; its rows come back in a table
    ''' named Name.
    ''' </summary>
    <Serializable()>
    Public Class SimpleRequest
        Implements IRequest

        Private ReadOnly _Name As String
        Private ReadOnly _SQL As String
        Private ReadOnly _MetadataTableName As String

        ''' <summary>
        ''' MetadataTableName is Nothing unless it is given.
        ''' </summary>
        Public Sub New(ByVal Name As String, ByVal SQL As String, Optional ByVal MetadataTableName As String = Nothing)
            _Name = Name
            _SQL = SQL
            _MetadataTableName = MetadataTableName
        End Sub

        Public ReadOnly Property Name As String Implements IRequest.Name
            Get
                Return _Name
            End Get
        End Property

        Public ReadOnly Property SQL As String Implements IRequest.SQL
            Get
                Return _SQL
            End Get
        End Property

        ''' <summary>
        ''' Always False for this type.
        ''' </summary>
        Public ReadOnly Property IsUdfRequest As Boolean Implements IRequest.IsUdfRequest
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Always False, so metadata is kept for these requests.
        ''' </summary>
        Public ReadOnly Property DiscardMetadata As Boolean Implements IRequest.DiscardMetadata
            Get
                Return False
            End Get
        End Property

        Public ReadOnly Property MetadataTableName As String Implements IRequest.MetadataTableName
            Get
                Return _MetadataTableName
            End Get
        End Property

    End Class

    ''' <summary>
    ''' The requests fetched together in one round trip.
    ''' </summary>
    <Serializable()>
    Public Class RequestSet
        Implements IRequestSet

        Private ReadOnly _Requests As New List(Of IRequest)

        ''' <summary>
        ''' Neither null nor duplicate requests are rejected. Item and enumeration return requests
        ''' in the order they were added.
        ''' </summary>
        Public Sub Add(ByVal Request As IRequest)
            _Requests.Add(Request)
        End Sub

        Public Sub Clear()
            _Requests.Clear()
        End Sub

        Public ReadOnly Property Count As Integer Implements IRequestSet.Count
            Get
                Return _Requests.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Integer) As IRequest Implements IRequestSet.Item
            Get
                ' An index outside 0 to Count-1 throws ArgumentOutOfRangeException.
                Return _Requests(Index)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _Requests.GetEnumerator()
        End Function

    End Class

End Namespace
