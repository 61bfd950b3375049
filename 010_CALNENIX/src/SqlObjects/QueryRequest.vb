' Pairs a request object with a parameter collection and an optional metadata table name, and
' decides once, at construction, whether metadata should be discarded. DiscardMetadata is True
' only when a name is given and DataSetMetadataContainer already returns metadata for it; no
' member recalculates the flag afterwards.
Namespace SqlObjects

    <Serializable()>
    Public Class QueryRequest
        Implements IQueryRequest

        Private _val_Parameters As IRequestParameters

        Private _val_Request As IBaseRequest
        Private val_MetadataTableName As String
        Private val_DiscardMetadata As Boolean

        Public Sub New(request As IBaseRequest, Optional metadataTableName As String = Nothing)
            ' Starts with a fresh, empty parameter collection, whereas the second constructor
            ' keeps the collection the caller passes.
            _val_Parameters = New RequestParameters
            _val_Request = request
            val_MetadataTableName = metadataTableName
            If metadataTableName Is Nothing Then
                val_DiscardMetadata = False
            Else
                ' GetMetadata is consulted only when a name is given.
                val_DiscardMetadata = (DataSetMetadataContainer.GetMetadata(metadataTableName) IsNot Nothing)
            End If
        End Sub

        Public Sub New(request As IBaseRequest, parameters As IRequestParameters, metadataTableName As String)
            _val_Request = request
            _val_Parameters = parameters
            val_MetadataTableName = metadataTableName
            ' Without a name the flag keeps its default of False, matching the first constructor;
            ' the parameters argument is stored as given, even when it is Nothing.
            If metadataTableName IsNot Nothing Then
                val_DiscardMetadata = (DataSetMetadataContainer.GetMetadata(metadataTableName) IsNot Nothing)
            End If
        End Sub

        Public ReadOnly Property Parameters As IRequestParameters Implements IQueryRequest.Parameters
            <DebuggerStepThrough()> Get
                Return _val_Parameters
            End Get
        End Property

        Public ReadOnly Property Request As IBaseRequest Implements IQueryRequest.Request
            <DebuggerStepThrough()> Get
                Return _val_Request
            End Get
        End Property

        Public ReadOnly Property MetadataTableName As String Implements IQueryRequest.MetadataTableName
            <DebuggerStepThrough()> Get
                Return val_MetadataTableName
            End Get
        End Property

        Public ReadOnly Property DiscardMetadata As Boolean Implements IQueryRequest.DiscardMetadata
            <DebuggerStepThrough()> Get
                Return val_DiscardMetadata
            End Get
        End Property

    End Class

End Namespace
