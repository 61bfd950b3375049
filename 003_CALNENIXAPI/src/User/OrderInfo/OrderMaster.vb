' OrderMaster is one ORDER_MASTER row and OrderMasters is a collection of them. Both take their
' column layout from DescribeOrder, which names the table and one key column, ORDER_NO, exposed as
' OrderNumber. A standalone OrderMaster gets a fresh schema from NewSchema, while the collection
' fills its own schema in InitializeSchema. CreateItem turns each DataRow into an item, and the
' Item indexer casts it to IOrderMaster. PrintACKorINV first asks GetReportDefinitionFile for the
' report definition mapped to the current organization unit and output format, then returns that
' file name and the caller's selection as a PrintRequest XML string.
Imports System.Runtime.Serialization
Imports CALNENIX.API.Core
Imports CALNENIX.API.OrderInfo
Imports CALNENIX.SqlObjects

Namespace User.OrderInfo

    ''' <summary>
    ''' An order: one row of ORDER_MASTER.
    ''' </summary>
    <Serializable()>
    Partial Public Class OrderMaster
        Inherits BusinessObject

        ''' <summary>
        ''' Each call builds a new Schema through NewSchema, so an order created on its own does not
        ''' share a schema instance with any collection.
        ''' </summary>
        Public Sub New()
            MyBase.New(OrderMasters.NewSchema())
        End Sub

        ''' <summary>
        ''' Passes the serialized state straight to the base class; the Serializable attribute alone
        ''' does not give the class this constructor.
        ''' </summary>
        Public Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub

        Public Sub New(ByVal Container As IBusinessObjectCollection)
            MyBase.New(Container)
        End Sub

        ''' <summary>
        ''' Wraps an existing DataRow for the given collection; CreateItem in OrderMasters supplies
        ''' such rows.
        ''' </summary>
        Public Sub New(ByVal Container As IBusinessObjectCollection, ByVal Row As DataRow)
            MyBase.New(Container, Row)
        End Sub

        Public Sub New(ByVal Schema As ISchema)
            MyBase.New(Schema)
        End Sub

    End Class

    ''' <summary>
    ''' The orders of ORDER_MASTER, and the printing of their acknowledgements and invoices.
    ''' </summary>
    <Serializable()>
    Partial Public Class OrderMasters
        Inherits BusinessObjectCollection

        ''' <summary>
        ''' Implicitly calls the base class's parameterless constructor; no organization or parent
        ''' is set here.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub

        Public Sub New(ByVal OrgId As String, ByVal OrgUnitId As String)
            MyBase.New(OrgId, OrgUnitId)
        End Sub

        Public Sub New(ByVal Name As String, ByVal ParentObject As IBusinessObject)
            MyBase.New(Name, ParentObject)
        End Sub

        ''' <summary>
        ''' This is the only place the ORDER_MASTER layout is written, and NewSchema and
        ''' InitializeSchema both use it. A column added here therefore reaches both lone orders and
        ''' collections.
        ''' </summary>
        Private Shared Sub DescribeOrder(ByVal Schema As Schema)
            Schema.TableName = "ORDER_MASTER"
            ' OrderNumber is the only described property and it is the key, so any other
            ' ORDER_MASTER column is outside this schema.
            Schema.Add(New StringValuePropertyInfo With {.Name = "OrderNumber", .ColumnName = "ORDER_NO", .IsKey = True})
        End Sub

        Friend Shared Function NewSchema() As Schema
            Dim Schema As New Schema
            DescribeOrder(Schema)
            Return Schema
        End Function

        Protected Overrides Sub InitializeSchema()
            DescribeOrder(Schema)
        End Sub

        Protected Overrides Function CreateItem(ByVal Row As DataRow) As BusinessObject
            ' Passes Me as the owner, so the new item belongs to this collection. Whatever the
            ' factory returns must implement IOrderMaster, or the DirectCast in Item raises
            ' InvalidCastException.
            Return Generated.CustomisedTypes.CreateItem(GetType(OrderMaster), Me, Row)
        End Function

        ''' <summary>
        ''' Shadows hides the base indexer for callers typed as OrderMasters or IOrderMasters,
        ''' giving IOrderMaster instead of the base item type.
        ''' </summary>
        Default Public Shadows ReadOnly Property Item(ByVal nIndex As Integer) As IOrderMaster Implements IOrderMasters.Item
            Get
                Return DirectCast(MyBase.Item(nIndex), IOrderMaster)
            End Get
        End Property

        ''' <summary>
        ''' The print request of an acknowledgement or invoice (Format) for the report server: the report
        ''' definition file of the collection's organization unit for that output format, the logic sheet that
        ''' asks for it (CalledFrom) and the selection of orders and lines, as XML.
        ''' </summary>
        Public Overridable Function PrintACKorINV(ByVal ReportTitle As String, ByVal Format As String, ByVal CalledFrom As String, Optional ByVal OrderNumber As String = "", Optional ByVal WhereClause As String = "", Optional ByVal poDSCollOrderLineNo As DataSet = Nothing, Optional ByVal TRSJobID As Long = 0, Optional ByVal ConfirmationDate As Date = Nothing, Optional ByVal LineStatus As String = "", Optional ByVal InvoiceNo As String = "", Optional ByVal GroupBy As String = "") As String Implements IOrderMasters.PrintACKorINV
            ' pstrSubSystem is left at its default of ALL here. The exact subsystem match and the
            ' ALL fallback in GetReportDefinitionFile therefore look for the same rows.
            Dim Definition As String = GetReportDefinitionFile(BusinessContext.OrgId, BusinessContext.OrgUnitId, Format)
            ' Each string is replaced by String.Empty when it is Nothing, because the XAttribute
            ' constructor throws ArgumentNullException for a null value. TRSJobID is always
            ' written, as 0 when the caller leaves it out.
            Dim Request As New XElement("PrintRequest",
                New XAttribute("ReportTitle", If(ReportTitle, String.Empty)),
                New XAttribute("Format", If(Format, String.Empty)),
                New XAttribute("CalledFrom", If(CalledFrom, String.Empty)),
                New XAttribute("ReportDefinitionFile", If(Definition, String.Empty)),
                New XAttribute("OrderNumber", If(OrderNumber, String.Empty)),
                New XAttribute("WhereClause", If(WhereClause, String.Empty)),
                New XAttribute("TRSJobID", TRSJobID),
                New XAttribute("LineStatus", If(LineStatus, String.Empty)),
                New XAttribute("InvoiceNo", If(InvoiceNo, String.Empty)),
                New XAttribute("GroupBy", If(GroupBy, String.Empty)))
            ' Nothing for a Date is the type's default value, so this attribute is added only when
            ' the caller passes some other date.
            If ConfirmationDate <> Nothing Then Request.Add(New XAttribute("ConfirmationDate", ConfirmationDate))
            ' Every row of every table adds one OrderLine element, in table order, holding the
            ' row's first column. For example, tables of 3 and 2 rows give 5 OrderLine elements. A
            ' DBNull first column becomes an empty element.
            If poDSCollOrderLineNo IsNot Nothing Then
                For Each Table As DataTable In poDSCollOrderLineNo.Tables
                    For Each Line As DataRow In Table.Rows
                        Request.Add(New XElement("OrderLine", Convert.ToString(Line(0), Globalization.CultureInfo.InvariantCulture)))
                    Next
                Next
            End If
            ' XElement.ToString returns indented XML with no XML declaration.
            Return Request.ToString()
        End Function

        ''' <summary>
        ''' The report definition file the ORD660 format map (ORD660_FORMAT_MAP) gives the organization unit for
        ''' the output format and subsystem; a row of subsystem ALL serves every subsystem. Empty when none is
        ''' mapped.
        ''' </summary>
        Public Overridable Function GetReportDefinitionFile(ByVal pstrOrgID As String, ByVal pstrOrgUnitID As String, Optional ByVal pstrOutputFormat As String = "INV", Optional ByVal pstrSubSystem As String = "ALL") As String
            ' The query filters on organization, organization unit and output type only. The
            ' subsystem is chosen afterwards in memory, so rows for every subsystem come back.
            Dim Request As New SelectRequest("ORD660_FORMAT_MAP")
            Request.Tables.Item(Request.Tables.Add("ORD660_FORMAT_MAP")).ResultColumns.SelectAllColumns = True
            Request.Parameters.Add("ORD660_FORMAT_MAP", "ORGANIZATION_ID", "ORGANIZATION_ID", pstrOrgID)
            Request.Parameters.Add("ORD660_FORMAT_MAP", "ORGANIZATION_UNIT_ID", "ORGANIZATION_UNIT_ID", pstrOrgUnitID)
            Request.Parameters.Add("ORD660_FORMAT_MAP", "OUTPUT_TYPE", "OUTPUT_TYPE", pstrOutputFormat)
            Dim Result As IQueryResult = Global.App.Execute(Request)
            ' A failed query raises InvalidOperationException carrying the result's message,
            ' rather than returning an empty file name.
            If Not Result.Success Then
                Throw New InvalidOperationException("Reading the ORD660 format map failed: " & Result.UserFriendErrorMessage)
            End If
            Dim Rows As DataRow() = Result.DataSet.Tables(0).Select()
            ' Matching ignores case, so "mtg" and "MTG" are the same subsystem. If several rows
            ' match, the first one in the returned order wins.
            Dim Found As DataRow = Rows.FirstOrDefault(Function(r) String.Equals(Convert.ToString(r("SUBSYSTEM")), pstrSubSystem, StringComparison.OrdinalIgnoreCase))
            ' Fallback order: asking for MTG with rows for MTG and ALL returns the MTG file. With
            ' only an ALL row it returns the ALL file, and with neither it returns String.Empty.
            If Found Is Nothing Then Found = Rows.FirstOrDefault(Function(r) String.Equals(Convert.ToString(r("SUBSYSTEM")), "ALL", StringComparison.OrdinalIgnoreCase))
            If Found Is Nothing Then Return String.Empty
            ' Convert.ToString turns a DBNull column into String.Empty, so a mapped row with no
            ' file name reads the same as no mapping.
            Return Convert.ToString(Found("REPORT_DEFINITION_FILE"))
        End Function

    End Class

End Namespace
