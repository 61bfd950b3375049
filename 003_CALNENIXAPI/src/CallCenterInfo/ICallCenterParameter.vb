Imports CALNENIX.API.Core

Namespace CallCenterInfo
''' <summary>
''' 1. Brief: This class is used to hold information about CalnenixCallCenterParameters
''' 2. Properties
''' List of Properties and their job
'''     OrganizationId= Organization Id
'''     OrganizationUnitId= Organization Unit Id
'''     MessageRuleCode = Message rule code
'''     MessageRuleCodeString = Message rule code description
'''     ReportUrl = Report url
'''     ProductUrl = Product url
'''     SearchUrl = Search url
'''     DirectoryUrl = Directory url
'''     DefaultOptionCode1 = Default option code 1
'''     DefaultOptionCode1String = Default option code 1 description
'''     DefaultOptionCode2 = Default option code 2
'''     DefaultOptionCode2String = Default option code 2 description
'''     DefaultOptionCode3 = Default option code 3
'''     DefaultOptionCode3String = Default option code 3 description
'''     DefaultOptionUrl1 = Default option url 1
'''     DefaultOptionUrl2 = Default option url 2
'''     DefaultOptionUrl3 = Default option url 3
'''     CommitteesUrl = Committees url
'''     ActivitiesUrl = Activities url
'''     ContactsUrl = Contacts url
'''     MembershipUrl = Membership url
'''     ProductsUrl = Products url
'''     MeetingsUrl = Meetings url
'''     SubscriptionUrl = Subscription url
'''     ShowUrl = Show url
'''     SurveyUrl = Survey url
'''     LdapServerTypeCode = Ldap server type code
'''     LdapServerTypeCodeString = Ldap server type code description
'''     MembershipRuleCode = Membership rule code
'''     MembershipRuleCodeString = Membership rule code description
'''     LdapDirectoryUrl = Ldap directory url
'''     AddedBy = User id that added the object
'''     AddedOn = Added on date
'''     ChangedBy = User id that modified the object
'''     ChangedOn = Changed on date
'''     ConcurrencyId = Concurrency control id
'''     VipRuleCode = VIP Rule code
'''     VipRuleCodeString = VIP Rule code description
''' </summary>
''' <remarks></remarks>
Public Interface ICallCenterParameter
    Inherits IBusinessObject

    ''' <summary>
    ''' OrganizationId and OrganizationUnitId are the only Fill filters for this type, so settings
    ''' are looked up per organization unit.
    ''' </summary>
    Property OrganizationId As String
    Property OrganizationUnitId As String
    ''' <summary>
    ''' Each ICode property here is paired with a String of the same name plus "String". Both are
    ''' settable, and this contract does not keep them in step.
    ''' </summary>
    Property MessageRuleCode As ICode
    Property MessageRuleCodeString As String
    ''' <summary>
    ''' The URL properties are plain Strings, so the type checks neither scheme nor form. A consumer
    ''' must handle empty or malformed values.
    ''' </summary>
    Property ReportUrl As String
    Property ProductUrl As String
    Property SearchUrl As String
    Property DirectoryUrl As String
    ''' <summary>
    ''' DefaultOptionCode1 to 3 pair by number with DefaultOptionUrl1 to 3. Keep the suffixes
    ''' aligned when adding or moving an option.
    ''' </summary>
    Property DefaultOptionCode1 As ICode
    Property DefaultOptionCode1String As String
    Property DefaultOptionCode2 As ICode
    Property DefaultOptionCode2String As String
    Property DefaultOptionCode3 As ICode
    Property DefaultOptionCode3String As String
    Property DefaultOptionUrl1 As String
    Property DefaultOptionUrl2 As String
    Property DefaultOptionUrl3 As String
    Property CommitteesUrl As String
    Property ActivitiesUrl As String
    Property ContactsUrl As String
    Property MembershipUrl As String
    Property ProductsUrl As String
    Property MeetingsUrl As String
    Property SubscriptionUrl As String
    Property ShowUrl As String
    Property SurveyUrl As String
    ''' <summary>
    ''' LdapServerTypeCode and LdapDirectoryUrl are separate settings, and nothing here ties the URL
    ''' to the server type.
    ''' </summary>
    Property LdapServerTypeCode As ICode
    Property LdapServerTypeCodeString As String
    Property MembershipRuleCode As ICode
    Property MembershipRuleCodeString As String
    Property LdapDirectoryUrl As String
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As DateTime
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As DateTime
    ReadOnly Property ConcurrencyId As Int64
    ''' <summary>
    ''' VipRuleCode and its text come after the audit fields. They are ordinary settable members
    ''' like the other rule codes.
    ''' </summary>
    Property VipRuleCode As ICode
    Property VipRuleCodeString As String

End Interface

''' <summary>
''' 1. Brief: This class collection holds information about CallCenterParameters
''' 2. Collection Filtering Parameters
''' List of the Parameters and their job
'''         OrganizationId= Organization Id
'''         OrganizationUnitId= Organization Unit Id
''' </summary>
''' <remarks></remarks>
Public Interface ICallCenterParameters
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As ICallCenterParameter
    Function CreateNew() As ICallCenterParameter
    Function AddNew() As ICallCenterParameter
    Function Add(ByVal Item As ICallCenterParameter) As Integer
    Sub Remove(ByVal Item As ICallCenterParameter)

    ''' <summary>
    ''' Both filters are Strings and may be passed as Nothing.
    ''' </summary>
    Sub Fill(OrganizationId As String,
               OrganizationUnitId As String)

End Interface
End Namespace
