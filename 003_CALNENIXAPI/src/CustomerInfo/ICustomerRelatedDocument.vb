' Describes one document record tied to a customer by the MasterCustomerId and SubCustomerId pair.
' Its code, subcode, description, path, date, year and comments are settable, while its audit
' values are read-only. ICustomerRelatedDocuments indexes and fills collections of this type.
Imports CALNENIX.API.Core


Namespace CustomerInfo
    Public Interface ICustomerRelatedDocument
        Inherits IBusinessObject

        Property CustomerRelatedDocumentId() As Long
        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        ''' <summary>
        ''' Each code appears twice, as an ICode object and as a settable String property with a
        ''' matching name, so callers may set either form.
        ''' </summary>
        Property RelatedDocumentCode() As ICode
        Property RelatedDocumentCodeString() As String
        Property RelatedDocumentSubcode() As ICode
        Property RelatedDocumentSubcodeString() As String
        Property RelatedDocumentDescription() As String
        Property RelatedDocumentPath() As String
        Property RelatedDocumentDate() As Date
        Property RelatedDocumentYear() As Integer
        ''' <summary>
        ''' AddedBy through ConcurrencyId have no setter, so callers can read the audit and
        ''' concurrency values through this interface but cannot assign them.
        ''' </summary>
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

        Property IsFileUploadRequired As Boolean
        Property RelatedDocumentComments As String

    End Interface

End Namespace
