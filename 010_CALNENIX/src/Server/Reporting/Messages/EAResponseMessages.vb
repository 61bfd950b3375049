' Declares the serializable request and response messages of the reporting service, each a plain
' property bag deriving from MessageWithAccessToken with no logic of its own. Every request
' carries a BoParms Hashtable alongside fields for its operation, such as report names, folder
' ids, NameValueCollection parameters or DataSets of roles and users. Every response carries a
' Status string, and most add a DataSet payload; only some requests have a matching response class
' here. Because the classes are marked Serializable, the hidden field behind each auto-property is
' what gets stored, so renaming a property changes the serialized shape and both ends must share
' the same definitions.
Imports System.Collections.Specialized
Imports CALNENIX.Messaging.Authentication
Namespace Server.Reporting.Messages
    <Serializable()> _
    Public Class OnlineReportRequest
        Inherits MessageWithAccessToken
        ''' <summary>
        ''' Untyped map whose keys and values are Object: sender and handler must agree on key names
        ''' and cast values on read, and a missing key reads back as Nothing rather than throwing.
        ''' </summary>
        Public Property BoParms() As Hashtable
        Public Property ReportName() As String
        ''' <summary>
        ''' A NameValueCollection can hold several values under one key; reading such a key through
        ''' its indexer returns them joined by commas.
        ''' </summary>
        Public Property ReportParams() As NameValueCollection
    End Class


    <Serializable()> _
    Public Class CreateNewEnvironmentRequest
        Inherits MessageWithAccessToken
        Public Property BoParms() As Hashtable
        Public Property OrgId() As String
        Public Property OrgUnitId() As String
    End Class

    <Serializable()> _
    Public Class GenerateTRSODBCReportRequest
        Inherits MessageWithAccessToken
        Public Property BoParms() As Hashtable
        Public Property ReportName() As String
        Public Property ReportParams() As NameValueCollection
        Public Property JobID() As String
        Public Property LogFileHandler() As Integer
        Public Property LogFileNamewithId() As String
    End Class

    <Serializable()> _
    Public Class GetListOfWebiFoldersRequest
        Inherits MessageWithAccessToken
        Public Property BoParms() As Hashtable
    End Class

    <Serializable()> _
    Public Class GetListOfWebiDocumentsRequest
        Inherits MessageWithAccessToken
        Public Property BoParms() As Hashtable
        ''' <summary>
        ''' FolderId is an Integer here but a String in GetAllFolderandWEBIListRequest, so an id
        ''' moved between the two must be converted; unset, it arrives here as 0 but there as
        ''' Nothing.
        ''' </summary>
        Public Property FolderId() As Integer
    End Class

    <Serializable()> _
    Public Class GetAllFolderandWEBIListRequest
        Inherits MessageWithAccessToken
        Public Property BoParms() As Hashtable
        Public Property FolderId() As String
        Public Property FolderName() As String
    End Class

    <Serializable()> _
    Public Class GetUniverseListRequest
        Inherits MessageWithAccessToken
        Public Property BoParms() As Hashtable
        Public Property UniverseFolderName() As String
    End Class

    <Serializable()> _
    Public Class GetObjectGroupPrivilegeRequest
        Inherits MessageWithAccessToken
        Public Property BoParms() As Hashtable
        Public Property ObjectId() As String
        Public Property Kind() As String
    End Class

    <Serializable()> _
    Public Class SetWebiDocumentDataProviderRequest
        Inherits MessageWithAccessToken
        Public Property BoParms() As Hashtable
        Public Property UniverseFolderId() As String
        Public Property Mode() As String
        ''' <summary>
        ''' The DataSet travels whole, schema and tables together, so the handler can read whatever
        ''' tables the sender filled; the expected table layout is fixed only by agreement between
        ''' the two ends.
        ''' </summary>
        Public Property WebiDataSet() As DataSet
    End Class

    <Serializable()> _
    Public Class SetObjectGroupPrivilegeRequest
        Inherits MessageWithAccessToken
        Public Property BoParms() As Hashtable
        Public Property Kind() As String
        Public Property Roles() As DataSet
    End Class

    <Serializable()> _
    Public Class GetAllAvailableGroupsRequest
        Inherits MessageWithAccessToken
        Public Property BoParms() As Hashtable
    End Class

    <Serializable()> _
    Public Class GenerateHTMLtoLaunchInfoViewRequest
        Inherits MessageWithAccessToken
        Public Property BoParms() As Hashtable
    End Class

    <Serializable()> _
    Public Class SetFoldersDSNRequest
        Inherits MessageWithAccessToken
        Public Property BoParms() As Hashtable
    End Class

    <Serializable()> _
    Public Class AddReportRequest
        Inherits MessageWithAccessToken
        Public Property BoParms() As Hashtable
        Public Property ReportPathName() As String
        Public Property ApplicationType() As String
        ''' <summary>
        ''' CustomReport is a Boolean, so an unset value arrives as False and cannot be told apart
        ''' from an explicit False.
        ''' </summary>
        Public Property CustomReport() As Boolean
        Public Property ReportName() As String
    End Class

    <Serializable()> _
    Public Class ReleaseTokenRequest
        Inherits MessageWithAccessToken
        Public Property BoParms() As Hashtable
        ''' <summary>
        ''' This Token is its own String property, declared apart from anything
        ''' MessageWithAccessToken holds; LogoffBOERequest has the same BoParms and Token shape.
        ''' </summary>
        Public Property Token() As String
    End Class

    <Serializable()> _
    Public Class GeneratePreviewReportURLRequest
        Inherits MessageWithAccessToken
        Public Property BoParms() As Hashtable
        Public Property SubmittedBy() As String
        Public Property ReportFileName() As String
        Public Property TrsJobId() As String
        ''' <summary>
        ''' TrsJobId is text while BOJobId is an Integer, so the two ids use different types and an
        ''' unset BOJobId arrives as 0.
        ''' </summary>
        Public Property BOJobId() As Integer
        Public Property FileType() As String
    End Class

    <Serializable()> _
    Public Class GeneratePDFStreamForEmailFaxRequest
        Inherits MessageWithAccessToken
        Public Property BoParms() As Hashtable
        Public Property CurrentReportURL() As String
    End Class

    <Serializable()> _
    Public Class GetReportPrivilegeRequest
        Inherits MessageWithAccessToken
        Public Property BoParms() As Hashtable
        Public Property PrivilegeDataset() As DataSet
    End Class

    <Serializable()> _
    Public Class RemoveTAUserGroupRequest
        Inherits MessageWithAccessToken
        Public Property BoParms() As Hashtable
        Public Property OrgDataset() As DataSet
    End Class

    <Serializable()> _
    Public Class RemoveGroupPrivilegesFromEnvFolderRequest
        Inherits MessageWithAccessToken
        Public Property BoParms() As Hashtable
        ''' <summary>
        ''' Shaped exactly like RemoveTAUserGroupRequest, so a DataSet built for one fits the other;
        ''' the two differ only in class name.
        ''' </summary>
        Public Property OrgDataset() As DataSet
    End Class


    <Serializable()> _
    Public Class RestrictEveryoneGroupAccessRequest
        Inherits MessageWithAccessToken
        Public Property BoParms() As Hashtable
    End Class

    <Serializable()> _
    Public Class SyncGroupUsersRequest
        Inherits MessageWithAccessToken
        Public Property BoParms() As Hashtable
        Public Property dsGroupUsers() As DataSet
    End Class

    <Serializable()> _
    Public Class SyncDeActivatedUsersRequest
        Inherits MessageWithAccessToken
        Public Property BoParms() As Hashtable
        ''' <summary>
        ''' Shaped exactly like SyncGroupUsersRequest, including the lower-case dsGroupUsers
        ''' property, so the two differ only by class name.
        ''' </summary>
        Public Property dsGroupUsers() As DataSet
    End Class

    <Serializable()> _
    Public Class ImportCrystalReportParametersRequest
        Inherits MessageWithAccessToken
        Public Property BoParms() As Hashtable
        Public Property ReportName() As String
    End Class

    <Serializable()> _
    Public Class GenerateWebiReportURLRequest
        Inherits MessageWithAccessToken
        Public Property BoParms() As Hashtable
        Public Property ReportName() As String
        Public Property ReportId() As String
        Public Property ReportParams() As NameValueCollection
        ''' <summary>
        ''' The MilerelUserId and MilerelUserPassword pair also appears on
        ''' GenerateWebiReportHTMLRequest, so a change to one should be mirrored in the other.
        ''' </summary>
        Public Property MilerelUserId() As String
        Public Property MilerelUserPassword() As String
    End Class


    <Serializable()> _
    Public Class GenerateReportURLRequest
        Inherits MessageWithAccessToken
        Public Property BoParms() As Hashtable
        Public Property ReportNameWithPath() As String
        Public Property ReportId() As String
        Public Property ReportInstance() As Boolean
    End Class

    <Serializable()> _
    Public Class ValidateReportExistRequest
        Inherits MessageWithAccessToken
        Public Property BoParms() As Hashtable
        ''' <summary>
        ''' ReportNames is one String, not a collection, so any list of names has to be packed into
        ''' and parsed from that single value by the two ends.
        ''' </summary>
        Public Property ReportNames() As String
        Public Property ReportType() As String
    End Class

    <Serializable()> _
    Public Class GetReportsListRequest
        Inherits MessageWithAccessToken
        Public Property BoParms() As Hashtable
        Public Property ReportType() As String
    End Class

    <Serializable()> _
    Public Class GetListOfWebiDocumentsOnlyRequest
        Inherits MessageWithAccessToken
        Public Property BoParms() As Hashtable
        Public Property FolderId() As Integer
    End Class


    <Serializable()> _
    Public Class GetListofWEBIDocumentsColumnsRequest
        Inherits MessageWithAccessToken
        Public Property BoParms() As Hashtable
        Public Property ReportNames() As String
        ''' <summary>
        ''' ReportId is an Integer here but a String on the report URL requests, and ReportNames is
        ''' again a single String.
        ''' </summary>
        Public Property ReportId() As Integer
    End Class

    <Serializable()> _
    Public Class GetReportByteRequest
        Inherits MessageWithAccessToken
        Public Property BoParms() As Hashtable
        Public Property ReportName() As String
        Public Property ReportParams() As NameValueCollection
    End Class

    <Serializable()> _
    Public Class DownloadReportRequest
        Inherits MessageWithAccessToken
        Public Property BoParms() As Hashtable
        Public Property ReportName() As String
        ''' <summary>
        ''' Same three properties as OnlineReportRequest and GetReportByteRequest, so one set of
        ''' values can fill any of them.
        ''' </summary>
        Public Property ReportParams() As NameValueCollection
    End Class

    <Serializable()> _
    Public Class GenerateWebiReportHTMLRequest
        Inherits MessageWithAccessToken
        Public Property BoParms() As Hashtable
        Public Property ReportName() As String
        Public Property ReportParams() As NameValueCollection
        Public Property MilerelUserId() As String
        Public Property MilerelUserPassword() As String

    End Class

    <Serializable()> _
    Public Class LogoffBOERequest
        Inherits MessageWithAccessToken
        Public Property BoParms() As Hashtable
        Public Property Token() As String
    End Class

    <Serializable()> _
    Public Class OnlineReportResponse
        Inherits MessageWithAccessToken
        Public Property ReportURL() As String
        ''' <summary>
        ''' MissingParameters and AllParameters are single Strings, so any list they hold is encoded
        ''' as text rather than returned as a collection.
        ''' </summary>
        Public Property MissingParameters() As String
        Public Property AllParameters() As String
        Public Property ReportQueryString() As String
        Public Property Token() As String
        Public Property Status() As String
    End Class

    <Serializable()> _
    Public Class CreateNewEnvironmentResponse
        Inherits MessageWithAccessToken
        ''' <summary>
        ''' Status is free text rather than an enumeration, so callers compare it as a string, and
        ''' here it stays Nothing until the sender sets it.
        ''' </summary>
        Public Property Status() As String
    End Class

    <Serializable()> _
    Public Class GetListOfWebiFoldersResponse
        Inherits MessageWithAccessToken
        Public Property Status() As String
        Public Property FolderListing() As DataSet
    End Class

    <Serializable()> _
    Public Class GetListOfWebiDocumentsResponse
        Inherits MessageWithAccessToken
        Public Property Status() As String
        Public Property DocumentListing() As DataSet
        ''' <summary>
        ''' This response can return two DataSets, one for documents and one for columns; either may
        ''' be left Nothing by the sender.
        ''' </summary>
        Public Property ColumnListing() As DataSet
    End Class

    <Serializable()>
    Public Class GetAllFolderandWEBIListResponse
        Inherits MessageWithAccessToken
        Public Property Status() As String
        Public Property WebiDataSet() As DataSet
    End Class

    <Serializable()>
    Public Class GetUniverseListResponse
        Inherits MessageWithAccessToken
        Public Property Status() As String
        Public Property UniverseListing() As DataSet
    End Class

    <Serializable()> _
    Public Class GetObjectGroupPrivilegeResponse
        Inherits MessageWithAccessToken
        Public Property Status() As String
        Public Property AssignedRoles() As DataSet
    End Class

    <Serializable()> _
    Public Class SetWebiDocumentDataProviderResponse
        Inherits MessageWithAccessToken
        Public Property Status() As String
        Public Property WebiResultDataset() As DataSet
    End Class

    <Serializable()> _
    Public Class SetObjectGroupPrivilegeResponse
        Inherits MessageWithAccessToken
        ''' <summary>
        ''' Unlike the Status of the other responses, this one starts as an empty String, so reading
        ''' it before assignment yields an empty String instead of Nothing.
        ''' </summary>
        Public Property Status() As String = String.Empty
    End Class


    <Serializable()> _
    Public Class GetAllAvailableGroupsResponse
        Inherits MessageWithAccessToken
        Public Property Status() As String
        ''' <summary>
        ''' The group list returns as a DataSet beside Status; its table layout is set by sender and
        ''' receiver, not by this class.
        ''' </summary>
        Public Property GroupsListing() As DataSet
    End Class
End Namespace
