' Runs the customer rules against a live server database. The fixture setup seeds three customers
' whose ids start with T5, two active and one inactive, and two program degree codes. Each test
' then loads or creates a record, sets values and checks which validation issues appear. Some
' rules fire as soon as a property is set, others only after Validate is called.
Imports System.ComponentModel
Imports CALNENIX.API.BraleLix.CustomerInfo
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation
Imports CALNENIX.Enumerations

Namespace Server

''' <summary>The customisation's customer rules, on customers, codes and demographics read through the server.</summary>
<TestFixture()> Public Class CustomerTests

  <TestFixtureSetUp()> Public Sub AddCustomersAndCodes()
    ' Deleting every T5 customer first lets the inserts below run again on a database that an
    ' earlier run left behind.
    ServerSession.Sql("DELETE FROM CUSTOMER WHERE MASTER_CUSTOMER_ID LIKE @id", "@id", "T5%")
    ServerSession.Sql("INSERT INTO CUSTOMER (MASTER_CUSTOMER_ID, SUB_CUSTOMER_ID, LABEL_NAME, CUSTOMER_STATUS_CODE) VALUES (@id, @sub, @name, @status)", "@id", "T5DOC", "@sub", 0, "@name", "Dr Ada Doe", "@status", "ACTIVE")
    ServerSession.Sql("INSERT INTO CUSTOMER (MASTER_CUSTOMER_ID, SUB_CUSTOMER_ID, LABEL_NAME, CUSTOMER_STATUS_CODE) VALUES (@id, @sub, @name, @status)", "@id", "T5UNI", "@sub", 0, "@name", "Oslo University", "@status", "ACTIVE")
    ServerSession.Sql("INSERT INTO CUSTOMER (MASTER_CUSTOMER_ID, SUB_CUSTOMER_ID, LABEL_NAME, CUSTOMER_STATUS_CODE) VALUES (@id, @sub, @name, @status)", "@id", "T5OLD", "@sub", 0, "@name", "Old Member", "@status", "INACTIVE")
    ServerSession.Sql("DELETE FROM APP_CODE WHERE SUBSYSTEM = @sub AND TYPE = @type", "@sub", "CUS", "@type", "PROG_DEGREE")
    ' The education test depends on these two codes behaving apart: with PHD a missing
    ' ProgTypeCode issue is expected, with BSC none.
    ServerSession.Sql("INSERT INTO APP_CODE (SUBSYSTEM, TYPE, CODE, DESCRIPTION, OPTION_2) VALUES (@sub, @type, @code, @desc, @opt)", "@sub", "CUS", "@type", "PROG_DEGREE", "@code", "PHD", "@desc", "Doctorate", "@opt", "R")
    ServerSession.Sql("INSERT INTO APP_CODE (SUBSYSTEM, TYPE, CODE, DESCRIPTION, OPTION_2) VALUES (@sub, @type, @code, @desc, NULL)", "@sub", "CUS", "@type", "PROG_DEGREE", "@code", "BSC", "@desc", "Bachelor")
  End Sub

  ''' <summary>
  ''' Fills by master id with sub customer 0 and returns the first row, so the id must be one that
  ''' the setup inserted.
  ''' </summary>
  Private Shared Function LoadCustomer(ByVal masterCustomerId As String) As Customer
    Dim customers As New User.CustomerInfo.Customers()
    customers.Fill(masterCustomerId, 0)
    Return DirectCast(customers(0), Customer)
  End Function

  <Test()> Public Sub PracticeYearAndAmaAndNpiNumbersAreChecked()
    Dim c As Customer = LoadCustomer("T5DOC")
    ' Setting the properties is enough to raise or clear their issues; "19x8" and "12-345" are
    ' rejected, while the ten-digit NPI number passes.
    c.UserDefinedYearPractice = "19x8"
    c.UserDefinedAmaNumber = "12-345"
    c.UserDefinedNpiNumber = "1234567890"
    Assert.IsTrue(c.ValidationIssues.Contains(InvalidValueIssue.GetKey(c, "UserDefinedPracticeYear")))
    Assert.IsTrue(c.ValidationIssues.Contains(InvalidValueIssue.GetKey(c, "UserDefinedAmaNumber")))
    Assert.IsFalse(c.ValidationIssues.Contains(InvalidValueIssue.GetKey(c, "UserDefinedNpiNumber")))
    c.UserDefinedYearPractice = "1998"
    ' An empty AMA number is accepted, so fixing the year and blanking the AMA number leaves no
    ' issue at all.
    c.UserDefinedAmaNumber = ""
    Assert.AreEqual(0, c.ValidationIssues.Count)
    Assert.AreEqual("1998", c.UserDefinedYearPractice)
  End Sub

  <Test()> Public Sub DemographicDatesMustNotEndBeforeTheyBegin()
    Dim d As New CustomerDemographic(New User.CustomerInfo.CustomerDemographics())
    ' A new demographic starts with UserD1 on the server's date, so a UserD2 one day earlier
    ' breaks the order and one day later restores it.
    Assert.AreEqual(App.ServerDateTime.Date, d.UserD1)
    d.UserD2 = d.UserD1.AddDays(-1)
    d.Validate()
    Assert.IsTrue(d.ValidationIssues.Contains(ValueShouldBeGreaterOrEqualIssue.GetKey(d)))
    d.UserD2 = d.UserD1.AddDays(1)
    d.Validate()
    Assert.AreEqual(0, d.ValidationIssues.Count)
  End Sub

  <Test()> Public Sub EducationLooksUpItsInstitutionAndChecksProgramAndDates()
    Dim e As New CustomerEducation()
    e.MasterCustomerId = "T5DOC"
    e.Institution = "T5NONE"
    Assert.IsTrue(e.ValidationIssues.Contains(CustomerIDIsNotAValidCustomerIssue.GetKey(e)))
    e.Institution = "T5UNI"
    Assert.IsFalse(e.ValidationIssues.Contains(CustomerIDIsNotAValidCustomerIssue.GetKey(e)))
    Assert.AreEqual("Oslo University", e.InstitutionName)

    e.ProgDegreeCodeString = "PHD"
    ' VB date literals are month/day/year: the program begins on 1 September 2010 and ends on 1
    ' June 2010, before it begins.
    e.BeginDate = #9/1/2010#
    e.EndDate = #6/1/2010#
    e.Validate()
    Assert.IsTrue(e.ValidationIssues.Contains(IssueBase.MakeKey(e, GetType(BusinessObjectPropertyMissingIssue), "ProgTypeCode")))
    Assert.IsTrue(e.ValidationIssues.Contains(ValueShouldBeGreaterOrEqualIssue.GetKey(e)))
    e.ProgDegreeCodeString = "BSC"
    e.EndDate = #6/1/2014#
    e.Validate()
    Assert.AreEqual(0, e.ValidationIssues.Count)
  End Sub

  <Test()> Public Sub TheCustomerValidatorTellsActiveInactiveAndAbsentCustomersApart()
    Dim e As New CustomerEducation()
    ' Each row is id, CheckActiveCustomer and expected issue count. Reusing one object shows that
    ' each Assert clears what the previous one raised. An inactive customer fails only when
    ' activity is checked, and an absent one fails either way.
    For Each [case] As Object() In {New Object() {"T5DOC", True, 0}, New Object() {"T5OLD", True, 1}, New Object() {"T5NONE", True, 1}, New Object() {"T5OLD", False, 0}, New Object() {"T5NONE", False, 1}}
      e.MasterCustomerId = CStr([case](0))
      CustomerValidator.Assert(e, CheckActiveCustomer:=CBool([case](1)))
      Assert.AreEqual([case](2), e.ValidationIssues.Count, String.Join(",", [case]))
    Next
    ' The last row, an absent id, leaves its issue keyed on both customer id properties.
    Assert.IsTrue(e.ValidationIssues.Contains(IssueBase.MakeKey(e, GetType(InvalidPropertyValue), "MasterCustomerId,SubCustomerId")))
    e.MasterCustomerId = "T5OLD"
    ' Called without the flag, the validator checks activity, so T5OLD yields an inactive-customer
    ' issue.
    CustomerValidator.Assert(e)
    Assert.IsTrue(e.ValidationIssues.Contains(InActiveCustomerIssue.GetKey(e, "")))
  End Sub

End Class

End Namespace
