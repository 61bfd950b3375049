' Checks which report layout the order print request names for ordinary invoices and donations,
' and how an application parameter is read. The fixture setup first clears, then seeds, parameters
' and a format-map row for organization unit T5ORG/T5UNIT. Each test then parses the XML string
' returned by PrintACKorINV. The donation layout is taken from the ORD660_DONATION_REPORT
' parameter. Tests reuse one OrderMasters object to check that a donation print leaves nothing
' behind for the next invoice.
Imports CALNENIX.API.BraleLix.OrderInfo

Namespace Server

''' <summary>The donation report of the order acknowledgement and invoice printing, and the parameter it is read from.</summary>
<TestFixture()> Public Class OrderAndParameterTests

  <TestFixtureSetUp()> Public Sub AddParametersAndLayouts()
    ' Deleting before inserting lets the setup run again against the same database without
    ' duplicate parameter rows.
    ServerSession.Sql("DELETE FROM APP_PARAMETER WHERE SUBSYSTEM = @sub AND PARAMETER_NAME IN (@report, @other)", "@sub", "USR", "@report", "ORD660_DONATION_REPORT", "@other", "T5_PARAMETER")
    ServerSession.Sql("INSERT INTO APP_PARAMETER (SUBSYSTEM, PARAMETER_NAME, PARAMETER_VALUE) VALUES (@sub, @name, @value)", "@sub", "USR", "@name", "ORD660_DONATION_REPORT", "@value", "ORD660_Gift.RPT")
    ServerSession.Sql("INSERT INTO APP_PARAMETER (SUBSYSTEM, PARAMETER_NAME, PARAMETER_VALUE) VALUES (@sub, @name, @value)", "@sub", "USR", "@name", "T5_PARAMETER", "@value", "42")
    ' This removes every format-map row of T5ORG, not only the row inserted next.
    ServerSession.Sql("DELETE FROM ORD660_FORMAT_MAP WHERE ORGANIZATION_ID = @org", "@org", "T5ORG")
    ServerSession.Sql("INSERT INTO ORD660_FORMAT_MAP (ORGANIZATION_ID, ORGANIZATION_UNIT_ID, SUBSYSTEM, OUTPUT_TYPE, REPORT_DEFINITION_FILE) VALUES (@org, @unit, @sub, @type, @file)", "@org", "T5ORG", "@unit", "T5UNIT", "@sub", "ALL", "@type", "INV", "@file", "ORD001.RPT")
  End Sub

  ''' <summary>
  ''' Returns the ReportDefinitionFile attribute of a print request; if the attribute is absent,
  ''' Attribute returns Nothing and reading Value throws.
  ''' </summary>
  Private Shared Function Layout(ByVal printRequest As String) As String
    Return XElement.Parse(printRequest).Attribute("ReportDefinitionFile").Value
  End Function

  <Test()> Public Sub ADonationIsPrintedAsAnInvoiceWithTheDonationLayout()
    Dim orders As New OrderMasters("T5ORG", "T5UNIT")
    ' The map stores ORD001.RPT but the request names ORD001, so the extension is dropped.
    Assert.AreEqual("ORD001", Layout(orders.PrintACKorINV("Invoice", "INV", "ORD001")))
    ' For the donation report the layout comes from the parameter, with ORD660_Gift.RPT giving
    ' ORD660_Gift, and CalledFrom keeps the layout the invoice would otherwise have used.
    Dim donation As XElement = XElement.Parse(orders.PrintACKorINV("Invoice", "INV", "ORD660_DONATION", "1000001"))
    Assert.AreEqual("ORD001", donation.Attribute("CalledFrom").Value)
    Assert.AreEqual("ORD660_Gift", donation.Attribute("ReportDefinitionFile").Value)
  End Sub

  <Test()> Public Sub AnInvoicePrintedAfterADonationHasTheNormalLayout()
    Dim orders As New OrderMasters("T5ORG", "T5UNIT")
    ' The same OrderMasters instance prints next, so any layout kept from this call would show up
    ' there.
    orders.PrintACKorINV("Invoice", "INV", "ORD660_DONATION")
    Assert.AreEqual("ORD001", Layout(orders.PrintACKorINV("Invoice", "INV", "ORD001")))
  End Sub

  <Test()> Public Sub AnAppParameterIsFoundBySubsystemAndName()
    Assert.AreEqual("42", CALNENIX.CysaZa.GetAppParameterValue("USR", "T5_PARAMETER"))
    ' A parameter with no row gives an empty string, not Nothing.
    Assert.AreEqual("", CALNENIX.CysaZa.GetAppParameterValue("USR", "T5_ABSENT"))
  End Sub

End Class

End Namespace
