' Presents a read-only row that joins a household member (household id, member id and last-first
' name) with one related document of that customer. No member has a setter, so rows can be read
' but not edited through this interface. ICustomerRelatedDocumentHouseholdViewList collects these
' rows.
Imports CALNENIX.API.Core


Namespace CustomerInfo
    Public Interface ICustomerRelatedDocumentHouseholdView
        Inherits IBusinessObject

        ReadOnly Property CustomerHouseholdMemberId() As Long
        ReadOnly Property CustomerHouseholdId() As String
        ReadOnly Property LastFirstName() As String
        ReadOnly Property CustomerRelatedDocumentId() As Long
        ReadOnly Property MasterCustomerId() As String
        ReadOnly Property SubCustomerId() As Integer
        ReadOnly Property RelatedDocumentCode() As ICode
        ReadOnly Property RelatedDocumentCodeString() As String
        ReadOnly Property RelatedDocumentSubcode() As ICode
        ReadOnly Property RelatedDocumentSubcodeString() As String
        ReadOnly Property RelatedDocumentDescription() As String
        ReadOnly Property RelatedDocumentPath() As String
        ReadOnly Property RelatedDocumentDate() As Date
        ''' <summary>
        ''' This member is named Comments, while ICustomerRelatedDocument calls it
        ''' RelatedDocumentComments, so code that copies between the two types cannot match this
        ''' member by name.
        ''' </summary>
        ReadOnly Property Comments() As String
        ReadOnly Property RelatedDocumentYear() As Integer


    End Interface
End Namespace
