' Declares a qualification master record and a typed collection of such records. A master is keyed
' by customer (master id and sub id), product and qualification date, and owns its
' ISubscriptionQualDetails through Details. It also exposes read-only links to the customer, the
' IProduct and the ISubscriptionProduct. On top of the standard typed members, the collection adds
' members to set read-only state for all items or for one item, and one that returns the items as
' a sorted list.
Imports CALNENIX.API.Core
Imports CALNENIX.API.ProductInfo
Imports CALNENIX.API.CustomerInfo

Namespace SubscriptionInfo
    Public Interface ISubscriptionQualMaster
        Inherits IBusinessObject
        Property MasterCustomerId As String
        Property SubCustomerId As Integer
        Property ProductId As Long
        Property ResponderName As String
        Property PersonalInfo As String
        ''' <summary>
        ''' Industry, company size, job title, job function and SIC code each come as an ICode plus
        ''' a String.
        ''' </summary>
        Property IndustryCode As ICode
        Property IndustryCodeString As String
        Property CompanySizeCode As ICode
        Property CompanySizeCodeString As String
        Property JobTitleCode As ICode
        Property JobTitleCodeString As String
        Property JobFunctionCode As ICode
        Property JobFunctionCodeString As String
        Property SicCode As ICode
        Property SicCodeString As String
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long
        ''' <summary>
        ''' Details are exposed as a read-only collection owned by this master.
        ''' </summary>
        ReadOnly Property Details As ISubscriptionQualDetails
        Property QualificationDate As Date
        Property QualificationBatch As String
        Property OrganizationId As String
        Property OrganizationUnitId As String
        Property QualificationMethodCode As ICode
        Property QualificationMethodCodeString As String
        Property ParentProduct As String
        Property ProductCode As String
        Property QualificationSourceCode As ICode
        Property QualificationSourceCodeString As String
        Property AuditAgencyCode As ICode
        Property AuditAgencyCodeString As String
        ReadOnly Property ProductInfo As IProduct
        ''' <summary>
        ''' Read-only, so callers cannot set it; the implementation decides its value.
        ''' </summary>
        ReadOnly Property IsMostRecentPublicationInfo As Boolean
        ReadOnly Property SubscriberCustomer As ICustomer
        ReadOnly Property SubscriptionProductInfo As ISubscriptionProduct

        ''' <summary>
        ''' Takes no arguments and returns nothing.
        ''' </summary>
        Sub UpdateForAllPublications()
        Sub SetSubscriptionQualMasterTypeCode()
    End Interface

    Public Interface ISubscriptionQualMasters
        Inherits IBusinessObjectCollection
        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As ISubscriptionQualMaster

        Function CreateNew() As ISubscriptionQualMaster
        Function AddNew() As ISubscriptionQualMaster
        Overloads Function Add(ByVal Item As ISubscriptionQualMaster) As Integer
        Overloads Sub Remove(ByVal Item As ISubscriptionQualMaster)

        Overloads Sub Fill(
            ByVal MasterCustomerId As String,
            ByVal SubCustomerId As Integer,
            ByVal ProductId As Long,
            ByVal QualificationDate As Date
        )

        ''' <summary>
        ''' Takes no flag, while SetReadOnlyObject takes a Boolean and a single master.
        ''' </summary>
        Sub SetReadOnlyAll()
        ''' <summary>
        ''' blnValue comes first, then the master it applies to.
        ''' </summary>
        Sub SetReadOnlyObject(blnValue As Boolean, subscriptionQualMaster As ISubscriptionQualMaster)
        ''' <summary>
        ''' Returns List(Of IBusinessObject) rather than a list of masters, so callers must cast
        ''' each element back to ISubscriptionQualMaster.
        ''' </summary>
        Function GetSortedQualificationData() As List(Of IBusinessObject)
    End Interface

End Namespace
