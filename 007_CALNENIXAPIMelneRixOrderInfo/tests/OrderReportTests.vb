' Checks the report layouts that the order customisation chooses for IVR and donation invoices of
' T7ORG/T7UNIT. The setup removes the donation report parameter and maps ordinary invoices to
' ORD001.rpt. Each test parses the XML print request and reads its layout attributes. A second
' test reuses one OrderMasters object to check that an IVR print does not change the next ordinary
' invoice.
Imports CALNENIX.API.MelneRix.OrderInfo

Namespace Server

''' <summary>The report layouts the C# order customisation picks for donations and IVR invoices.</summary>
<TestFixture()> Public Class OrderReportTests

  <TestFixtureSetUp()> Public Sub AddLayout()
    ' With the parameter removed, the donation layout cannot come from configuration, so
    ' ORD660_Donation is the default the code picks.
    ServerSession.Sql("DELETE FROM APP_PARAMETER WHERE SUBSYSTEM = @sub AND PARAMETER_NAME = @name", "@sub", "USR", "@name", "ORD660_DONATION_REPORT")
    ServerSession.Sql("DELETE FROM ORD660_FORMAT_MAP WHERE ORGANIZATION_ID = @org", "@org", "T7ORG")
    ' The lower-case .rpt extension is dropped too, and the layout appears as ORD001.
    ServerSession.Sql("INSERT INTO ORD660_FORMAT_MAP (ORGANIZATION_ID, ORGANIZATION_UNIT_ID, SUBSYSTEM, OUTPUT_TYPE, REPORT_DEFINITION_FILE) VALUES (@org, @unit, @sub, @type, @file)", "@org", "T7ORG", "@unit", "T7UNIT", "@sub", "ALL", "@type", "INV", "@file", "ORD001.rpt")
  End Sub

  <Test()> Public Sub IvrAndDonationInvoicesArePrintedWithTheirOwnLayouts()
    Dim orders As New OrderMasters("T7ORG", "T7UNIT")
    Dim ivr As XElement = XElement.Parse(orders.PrintACKorINV("Invoice", "INV", "ORD660_IVC"))
    ' CalledFrom keeps the mapped ordinary layout while ReportDefinitionFile names the IVR layout.
    Assert.AreEqual("ORD001", ivr.Attribute("CalledFrom").Value)
    Assert.AreEqual("ORD660_IVC", ivr.Attribute("ReportDefinitionFile").Value)
    Dim donation As XElement = XElement.Parse(orders.PrintACKorINV("Invoice", "INV", "ORD660_DONATION"))
    Assert.AreEqual("ORD660_Donation", donation.Attribute("ReportDefinitionFile").Value)
  End Sub

  <Test()> Public Sub AnInvoicePrintedAfterAnIvrInvoiceHasTheNormalLayout()
    Dim orders As New OrderMasters("T7ORG", "T7UNIT")
    ' The same instance prints an ordinary invoice next, so a layout kept from the IVR call would
    ' show up there.
    orders.PrintACKorINV("Invoice", "INV", "ORD660_IVC")
    Assert.AreEqual("ORD001", XElement.Parse(orders.PrintACKorINV("Invoice", "INV", "ORD001")).Attribute("ReportDefinitionFile").Value)
  End Sub

End Class

End Namespace
