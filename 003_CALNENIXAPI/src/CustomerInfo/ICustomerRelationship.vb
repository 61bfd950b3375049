' Describes a link from one customer (MasterCustomerId, SubCustomerId) to a related customer
' (RelatedMasterCustomerId, RelatedSubCustomerId), with dates, employment and contact flags,
' relationship and reciprocal codes, comments and read-only audit values. Besides the stored
' fields, it gives read-only access to both ICustomer records and to the
' ICustomerRelationshipTypes and ICustomerRelationshipCodes lookups. Settable IRequestSet and
' IRequest slots let extra requests travel with the record. ICustomerRelationships holds
' collections of these.
Imports CALNENIX.API.Core
Imports CALNENIX.Interfaces

Namespace CustomerInfo
    Public Interface ICustomerRelationship
        Inherits IBusinessObject

        Property CustomerRelationshipId() As Long
        Property MasterCustomerId() As String
        Property SubCustomerId() As Integer
        Property RelatedMasterCustomerId() As String
        Property RelatedSubCustomerId() As Integer
        Property RelatedName() As String
        Property ReciprocalId() As Long
        Property BeginDate() As Date
        Property EndDate() As Date
        Property PrimaryEmployerFlag() As Boolean
        Property FullTimeFlag() As Boolean
        Property JobFunctionCode() As ICode
        Property JobFunctionCodeString() As String
        Property SupervisorName() As String
        Property PrimaryContactFlag() As Boolean
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

        ''' <summary>
        ''' Customer and RelatedCustomer are ReadOnly ICustomer objects. On this interface, only the
        ''' id properties above are settable for the two linked customers.
        ''' </summary>
        ReadOnly Property Customer() As ICustomer
        ReadOnly Property RelatedCustomer() As ICustomer
        ReadOnly Property CustomerRecordType() As String
        ReadOnly Property AllRelationshipTypes() As ICustomerRelationshipTypes
        ReadOnly Property RelationshipCodes() As ICustomerRelationshipCodes
        Property IsEntryAutoCreated() As Boolean

        ''' <summary>
        ''' RelationshipCode, RelationshipType and ReciprocalCode each have a settable ICode and a
        ''' settable String twin, following the Code/CodeString pairing used for JobFunctionCode.
        ''' </summary>
        Property RelationshipCode As ICode
        Property RelationshipCodeString As String
        Property RelationshipType As ICode
        Property RelationshipTypeString As String
        Property ReciprocalCode As ICode
        Property ReciprocalCodeString As String
        ReadOnly Property RelationshipTypeFilteredList As ICodeList

        ''' <summary>
        ''' EndDateString, ActiveFlag and the description members are ReadOnly, so callers can read
        ''' them but cannot assign them.
        ''' </summary>
        ReadOnly Property EndDateString() As String
        Property Comments() As String

        ReadOnly Property ActiveFlag() As Boolean
        ReadOnly Property PrimaryFamilyContact() As String
        ReadOnly Property RelationshipTypeDescription() As String
        ReadOnly Property ReciprocalCodeDescription As String


        ''' <summary>
        ''' Both request slots are settable, unlike the ReadOnly lookup members declared above them.
        ''' </summary>
        Property AdditionalRequests() As IRequestSet
        Property UpdateReciprocalRelationshipRequest() As IRequest

        ''' <summary>
        ''' True when the relationship is created by affiliate manager. Else false.
        ''' </summary>
        Property IsRelationshipCreatedByAffiliateManager() As Boolean
    End Interface
End Namespace
