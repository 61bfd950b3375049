Imports CALNENIX.API.Core
Imports CALNENIX.API.Interfaces
Imports System.Runtime.Serialization

Namespace OrderInfo
  ''' <summary>
  ''' Class that represents OrderMaster BusinessObjectCollection.
  ''' </summary>
  ''' <seealso cref="OrderMasters" />
  ''' <seealso cref="IOrderMaster" />
  <Serializable()> _
  Public Class OrderMasters : Inherits User.OrderInfo.OrderMasters : Implements IOrderMasters
    'Will be set to TRUE if called for DONATION_REPORT
    Private _boolCalledForDonationReport As Boolean = False
    Public Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
      MyBase.New(info, context)
    End Sub
    Public Sub New()
      MyBase.New()
    End Sub
    Public Sub New(ByVal OrgId As String, ByVal OrgUnitId As String)
      MyBase.New(OrgId, OrgUnitId)
    End Sub
    Public Sub New(ByVal Name As String, ByVal ParentObject As IBusinessObject)
      MyBase.New(Name, ParentObject)
    End Sub

    Public ReadOnly Property CalledForDonationReport As Boolean
      Get
        Return _boolCalledForDonationReport
      End Get
    End Property

    ''' <summary>
    ''' Calls stored procedure to retrieve data for PRintACKorINV LogicSheet
    ''' </summary>
    ''' <param name="ReportTitle">Title of Report</param>
    ''' <param name="Format">Output Format of the Report: INV,DOC</param>
    ''' <param name="CalledFrom">Calling LogicSheet ID</param>
    ''' <param name="OrderNumber">Order for which request is made</param>
    ''' <param name="WhereClause">Where clause</param>
    ''' <param name="poDSCollOrderLineNo">DataSet Collection of Order Line Nos - Used for Filtering</param>
    ''' <remarks>Returns the data for ACK and INV printing</remarks>
    Overrides Function PrintACKorINV(ReportTitle As String, Format As String, CalledFrom As String, Optional OrderNumber As String = "", Optional WhereClause As String = "", Optional poDSCollOrderLineNo As DataSet = Nothing, Optional TRSJobID As Long = 0, Optional ConfirmationDate As Date = Nothing, Optional LineStatus As String = "", Optional InvoiceNo As String = "", Optional GroupBy As String = "") As String
      ' ORD660_DONATION is mapped to ORD001, so the base class builds the normal acknowledgement
      ' data. The flag then makes GetReportDefinitionFile return the donation report. The flag is
      ' reset on each call, so it reflects only the latest print request.
      _boolCalledForDonationReport = False
      If CALNENIX.Common.Utilities.StringsEqual(CalledFrom, "ORD660_DONATION", True) Then
        _boolCalledForDonationReport = True
        CalledFrom = "ORD001"
      End If
      Return MyBase.PrintACKorINV(ReportTitle, Format, CalledFrom, OrderNumber, WhereClause, poDSCollOrderLineNo, TRSJobID, ConfirmationDate, LineStatus, InvoiceNo, GroupBy)

    End Function


    Overrides Function GetReportDefinitionFile(ByVal pstrOrgID As String, ByVal pstrOrgUnitID As String, Optional ByVal pstrOutputFormat As String = "INV", Optional ByVal pstrSubSystem As String = "ALL") As String
      ' The base lookup always runs. Its result is replaced only for the donation report, where
      ' the USR parameter wins and ORD660_Donation is used when that parameter is blank.
      Dim str As String = MyBase.GetReportDefinitionFile(pstrOrgID, pstrOrgUnitID, pstrOutputFormat, pstrSubSystem)
      If CalledForDonationReport Then
        str = CysaZa.GetAppParameterValue("USR", "ORD660_DONATION_REPORT")
        If String.IsNullOrWhiteSpace(str) Then str = "ORD660_Donation"
      End If

      ' This strips the extension anywhere in the name, e.g. "ORD660_Donation.RPT" becomes
      ' "ORD660_Donation". Only ".RPT" and ".rpt" are removed; a mixed case such as ".Rpt" stays.
      Return str.Replace(".RPT", String.Empty).Replace(".rpt", String.Empty)
    End Function

  End Class
End Namespace
