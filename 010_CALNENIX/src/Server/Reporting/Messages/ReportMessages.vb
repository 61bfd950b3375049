' Defines the serializable response messages returned by reporting operations. Each class inherits
' MessageWithAccessToken and adds plain auto-properties, usually a Status plus a payload such as a
' URL, a token, HTML, a DataSet or raw file bytes. Status is a String in most classes but an
' Integer in GenerateReportURLResponse and GetReportsListResponse, where an unset value reads as 0
' instead of Nothing. SyncGroupUsersResponse and SyncDeActivatedUsersResponse also implement
' IMessageProvider.
Imports CALNENIX.Server.Reporting
Imports CALNENIX.Common
Imports CALNENIX.Server.DataAccessObjects
Imports CALNENIX.Messaging.Authentication

Namespace Server.Reporting.Messages

  ''' <summary>
  ''' GenerateHTMLtoLaunchInfoView
  ''' </summary>
  <Serializable>
  Public Class GenerateHTMLtoLaunchInfoViewResponse
    Inherits MessageWithAccessToken

    ''' <summary>
    ''' The generated HTML travels as one string inside the serialized message.
    ''' </summary>
    Public Property HTMLString As String
    Public Property Status As String
  End Class
  ''' <summary>
  ''' SetFoldersDSN
  ''' </summary>
  <Serializable>
  Public Class SetFoldersDSNResponse
    Inherits MessageWithAccessToken

    ''' <summary>
    ''' Status
    ''' </summary>
    Public Property Status As String
  End Class


  ''' <summary>
  ''' GenerateTRSODBCReportResponse
  ''' </summary>
  <Serializable>
  Public Class GenerateTRSODBCReportResponse
    Inherits MessageWithAccessToken

    ''' <summary>
    ''' The missing parameters and all parameters are each carried as a single String, not as a
    ''' collection, so whatever code fills them and reads them must agree on how the values are
    ''' combined.
    ''' </summary>
    Public Property MissingParameters As String
    Public Property AllParameters As String
    Public Property ReportQueryString As String
    Public Property Status As String
  End Class

  <Serializable>
  Public Class AddReportResponse
    Inherits MessageWithAccessToken

    Public Property Status As String

  End Class
  <Serializable>
  Public Class ReleaseTokenResponse
    Inherits MessageWithAccessToken

    Public Property Status As String

  End Class
  <Serializable>
  Public Class GeneratePreviewReportURLResponse
    Inherits MessageWithAccessToken

    Public Property Status As String
    Public Property StatusMessage As String
    ''' <summary>
    ''' A Token travels with the URL here. The same pairing appears in
    ''' GeneratePDFStreamForEmailFaxResponse, GenerateWebiReportURLResponse and
    ''' GenerateWebiReportHTMLResponse.
    ''' </summary>
    Public Property Token As String
    Public Property ReportURL As String
    ''' <summary>
    ''' The byte array is serialized inline with the message, so the whole file is held in memory on
    ''' both ends. It stays Nothing unless set.
    ''' </summary>
    Public Property FileContent As Byte()
  End Class

  ''' <summary>
  ''' GeneratePDFStreamForEmailFaxResponse
  ''' </summary>
  <Serializable>
  Public Class GeneratePDFStreamForEmailFaxResponse
    Inherits MessageWithAccessToken

    Public Property Status As String
    Public Property PdfURL As String
    Public Property Token As String

  End Class
  <Serializable>
  Public Class RestrictEveryoneGroupAccessResponse
    Inherits MessageWithAccessToken

    Public Property Status As String

  End Class
  <Serializable>
  Public Class RemoveTAUserGroupResponse
    Inherits MessageWithAccessToken

    Public Property Status As String

  End Class
  <Serializable>
  Public Class RemoveGroupPrivilegesFromEnvFolderResponse
    Inherits MessageWithAccessToken

    Public Property Status As String

  End Class
  <Serializable>
  Public Class GetReportPrivilegeResponse
    Inherits MessageWithAccessToken

    ''' <summary>
    ''' DataSet is serializable, so the whole set of tables, schema included, is copied into the
    ''' message.
    ''' </summary>
    Public Property PrivilegeDataset As DataSet
    Public Property Status As String
  End Class
  <Serializable>
  Public Class SyncGroupUsersResponse
    Inherits MessageWithAccessToken
    Implements Messaging.Asynchronous.IMessageProvider

    Public Property Status As String

    ''' <summary>
    ''' Returns Nothing unconditionally, so code reading this object through IMessageProvider
    ''' receives no message, and no exception is raised here.
    ''' </summary>
    Public Function GetResponseOrRaiseException() As Messaging.IMessage Implements Messaging.Asynchronous.IMessageProvider.GetResponseOrRaiseException
      Return Nothing
    End Function
  End Class
  <Serializable>
  Public Class SyncDeActivatedUsersResponse
    Inherits MessageWithAccessToken
    Implements Messaging.Asynchronous.IMessageProvider

    Public Property Status As String

    ''' <summary>
    ''' Like SyncGroupUsersResponse, returns Nothing unconditionally.
    ''' </summary>
    Public Function GetResponseOrRaiseException() As Messaging.IMessage Implements Messaging.Asynchronous.IMessageProvider.GetResponseOrRaiseException
      Return Nothing
    End Function
  End Class

  <Serializable>
  Public Class ImportCrystalReportParametersResponse
    Inherits MessageWithAccessToken

    Public Property dsReportParameter As DataSet
    Public Property Status As String
  End Class


  <Serializable>
  Public Class GenerateWebiReportURLResponse
    Inherits MessageWithAccessToken
    Public Property ReportURL As String
    Public Property Token As String
    Public Property Status As String
  End Class

  <Serializable>
  Public Class GenerateReportURLResponse
    Inherits MessageWithAccessToken

    Public Property ReportURL As String
    Public Property Token As String
    ''' <summary>
    ''' Integer here, unlike the String Status on most other classes. LastRunDateTime is likewise a
    ''' String rather than a Date, so any date parsing happens in the code that reads it.
    ''' </summary>
    Public Property Status As Integer
    Public Property LastRunDateTime As String
    Public Property ReportKind As String
    Public Property ErrorLog As String

  End Class

  <Serializable>
  Public Class ValidateReportExistResponse
    Inherits MessageWithAccessToken

    Public Property ReportStatus As String
    Public Property ErrorLog As String


  End Class

  <Serializable>
  Public Class GetReportsListResponse
    Inherits MessageWithAccessToken

    Public Property dsReport As DataSet
    ''' <summary>
    ''' Also an Integer Status, with failure text carried separately in ErrorLog.
    ''' </summary>
    Public Property Status As Integer
    Public Property ErrorLog As String


  End Class

  <Serializable>
  Public Class GetListOfWebiDocumentsOnlyResponse
    Inherits MessageWithAccessToken

    Public Property Status As String
    Public Property DocumentListing As DataSet

  End Class


  ''' <summary>
  ''' GetListofWEBIDocumentsColumnsResponse
  ''' </summary>
  <Serializable>
  Public Class GetListofWEBIDocumentsColumnsResponse
    Inherits MessageWithAccessToken

    Public Property Status As String
    ''' <summary>
    ''' Columns and documents come back as two separate DataSets rather than as related tables in
    ''' one DataSet.
    ''' </summary>
    Public Property ColumnListing As DataSet
    Public Property DocumentListing As DataSet
  End Class
  <Serializable>
  Public Class GetReportByteResponse
    Inherits MessageWithAccessToken

    Public Property FileContent As Byte()
    Public Property Status As String

  End Class
  <Serializable>
  Public Class DownloadReportResponse
    Inherits MessageWithAccessToken

    Public Property FileContent As Byte()
    Public Property Status As String
  End Class

  ''' <summary>
  ''' GenerateWebiReportHTMLResponse
  ''' </summary>
  <Serializable>
  Public Class GenerateWebiReportHTMLResponse
    Inherits MessageWithAccessToken

    Public Property ReportHTML As String
    Public Property Status As String
    ''' <summary>
    ''' Spelled token in lowercase, unlike Token on the other classes. VB treats the two spellings
    ''' as the same name, but reflection reports the member name exactly as declared.
    ''' </summary>
    Public Property token As String
  End Class


  <Serializable>
  Public Class LogoffBOEResponse
    Inherits MessageWithAccessToken

    Public Property Status As String

  End Class
End Namespace
