' Checks on a new, unsaved customer how the issue library files, words and clears its issues.
Imports CALNENIX.API.BraleLix.CustomerInfo
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation

''' <summary>The kinds of issue of the customisation's issue library, raised and cleared on a customer.</summary>
<TestFixture()> Public Class IssueLibraryTests

  ''' <summary>
  ''' Assert(True) files the issue under GetKey with the given message as an error message;
  ''' Assert(False) with the same property removes it and leaves the list empty.
  ''' </summary>
  <Test()> Public Sub APlainIssueIsFiledUnderItsKeyAndClearedByIt()
    Dim c As New Customer()
    InvalidValueIssue.Assert(True, c, "LabelName", "Too long")
    Dim issue As IssueBase = c.ValidationIssues(InvalidValueIssue.GetKey(c, "LabelName"))
    Assert.AreEqual("Too long", issue.Message)
    Assert.AreEqual(IssueSeverityEnum.ErrorMessage, issue.Severity)
    InvalidValueIssue.Assert(False, c, "LabelName", "Too long")
    Assert.AreEqual(0, c.ValidationIssues.Count)
  End Sub

  <Test()> Public Sub AYesNoIssueOffersYesAndNo()
    Dim c As New Customer()
    DissolveHouseholdConfirmationIssue.Assert(True, c)
    Dim issue As IssueBase = c.ValidationIssues(DissolveHouseholdConfirmationIssue.GetKey(c))
    Assert.IsTrue(issue.ResponseRequired)
    Assert.AreEqual("Yes", issue.Responses(StandardResponseEnum.Yes).Caption)
    Assert.AreEqual("No", issue.Responses(StandardResponseEnum.No).Caption)
  End Sub

  ''' <summary>
  ''' The caption and message come from the class's attribute rather than from the Assert call,
  ''' which passes an empty string, and Yes is the default response.
  ''' </summary>
  <Test()> Public Sub ACustomerYesNoIssueTakesItsTextFromItsAttributeAndPreselectsYes()
    Dim c As New Customer()
    UpdatePrimaryJobTitleOnCustomerIssue.Assert(True, c, "")
    Dim issue As IssueBase = c.ValidationIssues(UpdatePrimaryJobTitleOnCustomerIssue.GetKey(c))
    Assert.AreEqual("Update Job Title", issue.Caption)
    StringAssert.StartsWith("When customer changes the Primary Job Title", issue.Message)
    Assert.AreSame(issue.Responses(StandardResponseEnum.Yes), issue.Responses.DefaultResponse)
  End Sub

  ''' <summary>
  ''' The message begins with the subsystem code, a hyphen and the message number, so the check
  ''' looks only at that prefix.
  ''' </summary>
  <Test()> Public Sub AnIssueOfASubsystemMessageShowsItsSubsystemAndNumber()
    Dim c As New Customer()
    PhoneCountryCodeChangeIssue.Assert(True, c)
    StringAssert.StartsWith("CUS-80", c.ValidationIssues(PhoneCountryCodeChangeIssue.GetKey(c)).Message)
  End Sub

End Class
