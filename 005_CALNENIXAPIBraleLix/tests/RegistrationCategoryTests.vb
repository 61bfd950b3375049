' Checks the user-defined registration categories of T5ORG/T5UNIT: assigning a category to a
' customer, validating manual categories, deletion rules, the sort order of new definitions and
' date issues on criteria. The fixture setup seeds two definitions, MEMBER sorted 2 and SPEAKER
' sorted 1. It adds one criterion that ties SPEAKER to the demographic code SPEAKER_CODE from 2000
' onward. It also adds two active customers, and only T5SPK gets that demographic. The tests read
' these rows through the business objects and never write them back.
Imports CALNENIX.API.BraleLix.CustomerInfo
Imports CALNENIX.API.BraleLix.UserDefinedInfo

Namespace Server

''' <summary>User-defined registration categories of the organization unit T5ORG/T5UNIT.</summary>
<TestFixture()> Public Class RegistrationCategoryTests

  <TestFixtureSetUp()> Public Sub AddCategories()
    ' Both category tables are cleared for the organization so that a rerun starts from the same
    ' rows.
    For Each table As String In {"USR_REG_CATEGORY_DEFINITION", "USR_REG_CATEGORY_CRITERIA"}
      ServerSession.Sql("DELETE FROM " & table & " WHERE ORGANIZATION_ID = @org", "@org", "T5ORG")
    Next
    ServerSession.Sql("INSERT INTO USR_REG_CATEGORY_DEFINITION (ORGANIZATION_ID, ORGANIZATION_UNIT_ID, REGISTRATION_CATEGORY, DESCRIPTION, SORT_ORDER) VALUES (@org, @unit, @cat, @desc, @sort)", "@org", "T5ORG", "@unit", "T5UNIT", "@cat", "MEMBER", "@desc", "Member", "@sort", 2)
    ServerSession.Sql("INSERT INTO USR_REG_CATEGORY_DEFINITION (ORGANIZATION_ID, ORGANIZATION_UNIT_ID, REGISTRATION_CATEGORY, DESCRIPTION, SORT_ORDER) VALUES (@org, @unit, @cat, @desc, @sort)", "@org", "T5ORG", "@unit", "T5UNIT", "@cat", "SPEAKER", "@desc", "Speaker", "@sort", 1)
    ' Only SPEAKER gets a criteria row; MEMBER has none, so the only way to qualify is the
    ' demographic.
    ServerSession.Sql("INSERT INTO USR_REG_CATEGORY_CRITERIA (ORGANIZATION_ID, ORGANIZATION_UNIT_ID, REGISTRATION_CATEGORY, BEGIN_DATE, DEMOGRAPHIC_CODE) VALUES (@org, @unit, @cat, @begin, @code)", "@org", "T5ORG", "@unit", "T5UNIT", "@cat", "SPEAKER", "@begin", New Date(2000, 1, 1), "@code", "SPEAKER_CODE")
    ServerSession.Sql("DELETE FROM CUSTOMER WHERE MASTER_CUSTOMER_ID IN (@spk, @any)", "@spk", "T5SPK", "@any", "T5ANY")
    ServerSession.Sql("INSERT INTO CUSTOMER (MASTER_CUSTOMER_ID, SUB_CUSTOMER_ID, LABEL_NAME, CUSTOMER_STATUS_CODE) VALUES (@id, @sub, @name, @status)", "@id", "T5SPK", "@sub", 0, "@name", "Sam Speaker", "@status", "ACTIVE")
    ServerSession.Sql("INSERT INTO CUSTOMER (MASTER_CUSTOMER_ID, SUB_CUSTOMER_ID, LABEL_NAME, CUSTOMER_STATUS_CODE) VALUES (@id, @sub, @name, @status)", "@id", "T5ANY", "@sub", 0, "@name", "Ann Anyone", "@status", "ACTIVE")
    ' Only T5SPK's demographics are cleared and reseeded, so the customer T5ANY is left without
    ' SPEAKER_CODE by this setup.
    ServerSession.Sql("DELETE FROM CUSTOMER_DEMOGRAPHIC WHERE MASTER_CUSTOMER_ID = @id", "@id", "T5SPK")
    ServerSession.Sql("INSERT INTO CUSTOMER_DEMOGRAPHIC (MASTER_CUSTOMER_ID, SUB_CUSTOMER_ID, DEMOGRAPHIC_CODE) VALUES (@id, @sub, @code)", "@id", "T5SPK", "@sub", 0, "@code", "SPEAKER_CODE")
  End Sub

  <Test()> Public Sub ACustomerQualifiesForTheFirstCategoryWhoseCriteriaHeMeets()
    Dim customers As New User.CustomerInfo.Customers("T5ORG", "T5UNIT")
    ' Customer T5SPK holds SPEAKER_CODE, so the helper answers with the category code and
    ' description joined by a comma.
    customers.Fill("T5SPK", 0)
    Dim helper As New RegistrationCategoryHelper()
    Assert.AreEqual("SPEAKER,Speaker", helper.CreateOrUpdateCustomerRegistrationCategory(DirectCast(customers(0), Customer)))
    ' The second Fill is expected to replace the loaded customer, so customers(0) is now T5ANY,
    ' who meets no criterion and gets the fixed message instead of a category.
    customers.Fill("T5ANY", 0)
    Assert.AreEqual("Not qualified for any registration category", helper.CreateOrUpdateCustomerRegistrationCategory(DirectCast(customers(0), Customer)))
  End Sub

  <Test()> Public Sub ManualCategoriesMayNotOverlapAndMustBeDefined()
    Dim categories As New User.UserDefinedInfo.UserDefinedRegistrationCategories("T5ORG", "T5UNIT")
    Dim first = DirectCast(categories.AddNew(), UserDefinedRegistrationCategory)
    Dim second = DirectCast(categories.AddNew(), UserDefinedRegistrationCategory)
    ' A category added to the collection starts as manual.
    Assert.IsTrue(second.ManualFlag)
    ' Both new categories keep their default dates, so two manual periods overlap and the
    ' multiple-manual issue is raised.
    second.Validate()
    Assert.IsTrue(second.ValidationIssues.Contains(MultipleManualRegistrationCateoryIssue.GetKey(second)))
    ' Moving the first period to run from ten days to one day before the second begins, for
    ' example D-10 to D-1 against D, removes the overlap and so the issue.
    first.BeginDate = second.BeginDate.AddDays(-10)
    first.EndDate = second.BeginDate.AddDays(-1)
    second.Validate()
    Assert.IsFalse(second.ValidationIssues.Contains(MultipleManualRegistrationCateoryIssue.GetKey(second)))

    second.RegistrationCategory = "SPEAKER"
    Assert.AreEqual("SPEAKER", second.RegistrationCategory)
    ' A code that has no definition raises the invalid-category issue, and the property is reset
    ' to an empty string instead of keeping the bad code.
    second.RegistrationCategory = "VIP"
    Assert.IsTrue(second.ValidationIssues.Contains(InvalidRegistrationCategoryIssue.GetKey(second)))
    Assert.AreEqual("", second.RegistrationCategory)
  End Sub

  <Test()> Public Sub ReadingCanDeleteOfASystemSetCategoryLeavesItValid()
    Dim category = DirectCast(New User.UserDefinedInfo.UserDefinedRegistrationCategories("T5ORG", "T5UNIT").AddNew(), UserDefinedRegistrationCategory)
    category.ManualFlag = False
    ' Reading CanDelete twice checks that a repeated read adds no validation issue to a category
    ' the system set.
    Assert.IsFalse(category.CanDelete)
    Assert.IsFalse(category.CanDelete)
    category.Validate()
    Assert.AreEqual(0, category.ValidationIssues.Count)
  End Sub

  <Test()> Public Sub ANewCategoryDefinitionIsSortedAfterTheOthers()
    Dim definitions As New User.UserDefinedInfo.UserDefinedRegCategoryDefinitions("T5ORG", "T5UNIT")
    definitions.Filter.Add("OrganizationId", "T5ORG")
    definitions.Filter.Add("OrganizationUnitId", "T5UNIT")
    definitions.Fill()
    ' With the two seeded definitions sorted 1 and 2, the new definition is given 3.
    Assert.AreEqual(3, DirectCast(definitions.AddNew(), UserDefinedRegCategoryDefinition).SortOrder)
  End Sub

  <Test()> Public Sub ACorrectedEndDateClearsItsIssueAndOtherIssuesStay()
    Dim criteria = DirectCast(New User.UserDefinedInfo.UserDefinedRegCategoryDefinitionCriterias("T5ORG", "T5UNIT").AddNew(), UserDefinedRegCategoryDefinitionCriteria)
    ' The key names the end-before-begin date issue and is built before the dates are set, so it
    ' does not depend on their values.
    Dim dateKey = Base.ProductInfo.InvalidDateIssue.GetKey(criteria, CALNENIX.Enumerations.ProductInfo.ProductInfoEnumerations.InvalidDateissueType.EndBeforeBegin)
    criteria.BeginDate = New Date(2020, 1, 1)
    criteria.EndDate = New Date(2019, 12, 31)
    criteria.Validate()
    Assert.AreEqual("The end date must not be before the begin date.", criteria.ValidationIssues(dateKey).Message)
    ' A member group that is not found raises an invalid-product issue, which must survive the
    ' date correction below.
    criteria.MemberGroup = "T5NOGROUP"
    ' The end date now falls after the begin date, so the next validation drops only the date
    ' issue.
    criteria.EndDate = New Date(2020, 12, 31)
    criteria.Validate()
    Assert.IsFalse(criteria.ValidationIssues.Contains(dateKey))
    Assert.IsTrue(criteria.ValidationIssues.Contains(Base.ProductInfo.InvalidProductIssue.GetKey(criteria)))
  End Sub

End Class

End Namespace
