' Declares a validation issue for names longer than 10 characters, a yes/no issue with its own Yes
' caption, and a Member business object whose Name setter raises or clears that issue. The tests
' check that the issue is stored and cleared under its key and that the yes/no issue offers both
' responses.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation
Imports CALNENIX.API.Core.ValidationIssues

<Serializable()>
<ValidationIssue(Name:="NameTooLongIssue", Caption:="Name Too Long", Message:="The name holds more than 10 characters.", Subsystem:="CUS")>
Public Class NameTooLongIssue
  Inherits IssueBase

  Public Sub New(ByVal BusinessObject As IBusinessObject, ByVal PropertyName As String)
    MyBase.New(BusinessObject, PropertyName)
  End Sub

  Public Shared Function GetKey(ByVal BusinessObject As IBusinessObject, ByVal PropertyName As String) As String
    ' The key joins the object's Guid, the issue's full type name and the property name, so each
    ' object has at most one such issue per property.
    Return String.Format("{0}:{1}:{2}", BusinessObject.Guid, GetType(NameTooLongIssue).FullName, PropertyName)
  End Function
End Class

''' <summary>
''' The option attribute replaces only the Yes caption; the test expects No to keep its default
''' caption.
''' </summary>
<Serializable()>
<ValidationIssueOption(StandardResponseEnum.Yes, "Keep the long name")>
Public Class KeepLongNameIssue
  Inherits YesNoIssue

  Public Sub New(ByVal BusinessObject As IBusinessObject)
    MyBase.New(BusinessObject)
  End Sub
End Class

''' <summary>A business object with one validated property, the way the customisations write theirs.</summary>
Public Class Member
  Inherits BusinessObject

  Public Property Name As String
    Get
      Return CStr(Getter("Name"))
    End Get
    Set(ByVal value As String)
      Setter("Name", value)
      ' The test expects a false condition to remove the issue under the same key: 17 characters
      ' adds it, 4 characters clears it.
      ValidationIssues.Assert(value IsNot Nothing AndAlso value.Length > 10, New NameTooLongIssue(Me, "Name"))
    End Set
  End Property
End Class

<TestFixture()> Public Class ValidationTests

  <Test()> Public Sub SettingAPropertyAddsAndClearsItsIssueByKey()
    Dim m As New Member()
    m.Name = "Bartholomew Smith"
    Dim key As String = NameTooLongIssue.GetKey(m, "Name")
    Assert.IsTrue(m.ValidationIssues.Contains(key))
    Assert.AreEqual("The name holds more than 10 characters.", m.ValidationIssues(key).Message)
    Assert.AreEqual("Bartholomew Smith", m.Name)
    m.Name = "Bart"
    Assert.IsFalse(m.ValidationIssues.Contains(key))
    Assert.AreEqual(0, m.ValidationIssues.Count)
  End Sub

  <Test()> Public Sub AYesNoIssueOffersYesAndNo()
    Dim issue As New KeepLongNameIssue(New Member())
    Assert.AreEqual(2, issue.Responses.Count)
    Assert.AreEqual("Keep the long name", issue.Responses(StandardResponseEnum.Yes).Caption)
    Assert.AreEqual("No", issue.Responses(StandardResponseEnum.No).Caption)
  End Sub

End Class
