Option Explicit On
Option Strict On
Imports CALNENIX.API.Core
Imports CALNENIX.API.FundRaisingInfo

Namespace CustomerInfo

    '************************************************************************
    ' The object used for list of activity or contact tracking records. 
    ' In legacy system, many ancillary activites were stored in ordinary
    ' activity file, but with a code flag of CA, CN, SP, FP, MU, etc....
    ' in new system, those ancillary activity will be stored in contact 
    '.tracking table. However, the file layout is based on the activity file.
    ' Therefore, I retain the object methods for activity, but change the file
    ' mapping from activity file to contact tracking file
    '************************************************************************
    'CustomerActivityId   		numeric(38, 0)	IDENTITY  	NO	 	Contact Tracking Identity  
    'MasterCustomerId	        char(9)     	            	NO		Cross-reference accross subcustomers 
    'SubCustomerId	        int(9)	                		NO	10		Sequence number by member 
    'OrganizationId	        char(9)					        NO		Level1, use StaffUserId as OrganizationId 
    'OrganizationUnitId	    char(9)		                	NO		Level2=Office 
    'Addedby, changedby 		varchar(30)			            NO	 	Security Userid 
    '--> in cntrack file, AddedOn       and ChangedOn is caDateTime to keep track of seconds
    '--> in activities file, AddedOn and ChangedOn is CaInteger YYYYMMDD
    '**************************************************************************************
    Public Interface ICustomerActivities
        Inherits Core.IBusinessObjectCollection

        '************************************************************************
        ' Properties
        '************************************************************************
        Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerActivity

        '************************************************************************
        ' Methods
        '************************************************************************
        Function CreateNew() As CustomerInfo.ICustomerActivity

        ''' <summary>
        ''' Overloads hides by signature only, so base AddNew members with other parameter lists
        ''' stay callable through this interface.
        ''' </summary>
        Overloads Function AddNew() As ICustomerActivity 'this is used as a special case.

        Function Add(ByVal Item As ICustomerActivity) As Integer

        Shadows Sub Remove(ByVal Item As CustomerInfo.ICustomerActivity)

        ''' <summary>
        ''' Fills by a single CustomerActivityId.
        ''' </summary>
        Sub Fill(ByVal CustomerActivityId As Long)

        'this method is special case for contact tracking only
        Function AddContactTrackingRecord() As ICustomerActivity

        ''' <summary>
        ''' Returns the filter as a String; this contract does not fix its syntax.
        ''' </summary>
        Function GetAdditionalFilter() As String

        ''' <summary>
        ''' Takes the activity id rather than an item, and reports its result only as a Boolean.
        ''' </summary>
        Function DeleteActivityAndSave(ByVal ActivityId As Long) As Boolean

        ''' <summary>
        ''' FolderName is typed Long, so callers pass a number here, not a folder path.
        ''' </summary>
        Sub SetFilesToDelete(ByVal FileName As String, ByVal FolderName As Long)

    End Interface

End Namespace
