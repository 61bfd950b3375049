' Defines the contract for a document attached to a customer activity and its typed collection.
' Each document carries its own Long id, the owning CustomerActivityId, a description, upload path
' and date, comments and read-only audit fields. ICustomerActivity.CreateActivityDocument returns
' this type.
Option Explicit On
Option Strict On 

Namespace CustomerInfo

    Public Interface ICustomerActivityDocument
        Inherits CALNENIX.API.Core.IBusinessObject

        '--> file object fields
        'incoreplus-7516
        Property CustomerActivityDocumentId() As Long
        ''' <summary>
        ''' CustomerActivityId shares its name and Long type with the key on ICustomerActivity.
        ''' </summary>
        Property CustomerActivityId() As Long
        Property DocumentDescription() As String
        Property DocumentUploadPath() As String
        Property DocumentUploadDate() As DateTime
        Property Comments() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As Long
        '--> other fields
        Property IsFileUploadRequired() As Boolean

    End Interface

    Public Interface ICustomerActivityDocuments
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        '--> properties
        Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerActivityDocument

        '--> methods
        Function CreateNew() As ICustomerActivityDocument
        Function AddNew() As ICustomerActivityDocument
        Function Add(ByVal Item As ICustomerActivityDocument) As Integer
        Shadows Sub Remove(ByVal Item As ICustomerActivityDocument) 'this is to remove from the array (not db)
        ''' <summary>
        ''' Fill takes the document's own id, not CustomerActivityId.
        ''' </summary>
        Sub Fill(ByVal CustomerActivityDocumentId As Long)

    End Interface

End Namespace
