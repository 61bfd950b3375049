' Carries the outcome reported for a payment operation: handler-level and processor-level codes
' and messages, AVS/CVV/ZIP check results, authorization time and log text, reference IDs and a
' request token. It also holds an optional name-value map for extra data. The properties are
' unvalidated get/set pairs. The map is reachable only through SetAdditionalResponses and
' GetAdditionalResponse, and lookups return values only after a map has been set.
Namespace Server.UniversalPaymentHandler.Messages

<Serializable()>
Public Class Response
    Inherits Messaging.Authentication.MessageWithAccessToken

    ''' <summary>
    ''' Nothing by default, and GetAdditionalResponse treats that the same as a missing key.
    ''' </summary>
    Private _AdditionalResponse As System.Collections.Generic.IDictionary(Of String, String) = Nothing

#Region "Properties"

    ''' <summary>
    ''' String fields here have no initializer, so unset values are Nothing, unlike Request, whose
    ''' strings start as String.Empty.
    ''' </summary>
    Private _AuthorizationCode As String
    Public Property AuthorizationCode() As String
        Get
            Return _AuthorizationCode
        End Get
        Set(value As String)
            _AuthorizationCode = value
        End Set
    End Property

    Private _TransactionReference As String
    Public Property TransactionReference() As String
        Get
            Return _TransactionReference
        End Get
        Set(value As String)
            _TransactionReference = value
        End Set
    End Property

    Private _ResponseCode As String
    Public Property ResponseCode() As String
        Get
            Return _ResponseCode
        End Get
        Set(value As String)
            _ResponseCode = value
        End Set
    End Property

    Private _ResponseMessage As String
    Public Property ResponseMessage() As String
        Get
            Return _ResponseMessage
        End Get
        Set(value As String)
            _ResponseMessage = value
        End Set
    End Property

    Private _AVSResponseCode As String
    Public Property AVSResponseCode() As String
        Get
            Return _AVSResponseCode
        End Get
        Set(value As String)
            _AVSResponseCode = value
        End Set
    End Property

    Private _CVVResponseCode As String
    Public Property CVVResponseCode() As String
        Get
            Return _CVVResponseCode
        End Get
        Set(value As String)
            _CVVResponseCode = value
        End Set
    End Property

    Private _ZIPResponseCode As String
    Public Property ZIPResponseCode() As String
        Get
            Return _ZIPResponseCode
        End Get
        Set(value As String)
            _ZIPResponseCode = value
        End Set
    End Property

    ''' <summary>
    ''' A Date defaults to Date.MinValue when never set. AuthorizationTimeTaken is a separate string
    ''' and is not derived from this value.
    ''' </summary>
    Private _AuthorizationTime As Date
    Public Property AuthorizationTime() As Date
        Get
            Return _AuthorizationTime
        End Get
        Set(value As Date)
            _AuthorizationTime = value
        End Set
    End Property

    Private _AuthorizationTimeTaken As String
    Public Property AuthorizationTimeTaken() As String
        Get
            Return _AuthorizationTimeTaken
        End Get
        Set(value As String)
            _AuthorizationTimeTaken = value
        End Set
    End Property

    Private _AuthorizationLog As String
    Public Property AuthorizationLog() As String
        Get
            Return _AuthorizationLog
        End Get
        Set(value As String)
            _AuthorizationLog = value
        End Set
    End Property

    Private _TransactionStatus As String
    Public Property TransactionStatus() As String
        Get
            Return _TransactionStatus
        End Get
        Set(value As String)
            _TransactionStatus = value
        End Set
    End Property

    Private _processorReconciliationID As String
    Public Property ProcessorReconciliationID() As String
        Get
            Return _processorReconciliationID
        End Get
        Set(value As String)
            _processorReconciliationID = value
        End Set
    End Property

    Private _requestToken As String
    Public Property RequestToken() As String
        Get
            Return _requestToken
        End Get
        Set(value As String)
            _requestToken = value
        End Set
    End Property

    Private _ProcessorResponseCode As String
    Public Property ProcessorResponseCode() As String
        Get
            Return _ProcessorResponseCode
        End Get
        Set(value As String)
            _ProcessorResponseCode = value
        End Set
    End Property

    Private _ProcessorResponseMessage As String
    Public Property ProcessorResponseMessage() As String
        Get
            Return _ProcessorResponseMessage
        End Get
        Set(value As String)
            _ProcessorResponseMessage = value
        End Set
    End Property
    ''' <summary>
    ''' Returns String.Empty when the name is null or empty, when no map has been set, or when the
    ''' key is absent; otherwise it returns the stored value as is. For example, after
    ''' SetAdditionalResponses with {"X" -&gt; "1"}, GetAdditionalResponse("X") gives "1" and
    ''' GetAdditionalResponse("Y") gives "".
    ''' </summary>
    Public Function GetAdditionalResponse(ParamName As String) As String
        If Not String.IsNullOrEmpty(ParamName) Then
            ' Checking ContainsKey before indexing avoids the KeyNotFoundException that the
            ' IDictionary indexer throws for a missing key. Key matching follows the stored
            ' dictionary's comparer.
            If _AdditionalResponse IsNot Nothing AndAlso _AdditionalResponse.ContainsKey(ParamName) Then
                Return _AdditionalResponse(ParamName)
            Else
                Return String.Empty
            End If
        End If
        Return String.Empty
    End Function

    ''' <summary>
    ''' Stores the caller's dictionary reference, not a copy, so later changes to that dictionary
    ''' show through GetAdditionalResponse. Passing Nothing makes every lookup return "".
    ''' </summary>
    Public Sub SetAdditionalResponses(value As System.Collections.Generic.IDictionary(Of String, String))
        _AdditionalResponse = value
    End Sub
#End Region

End Class
End Namespace
