' Declares only the collection contract for a volunteer's qualifying activities: indexed access,
' create, add, remove, and a Fill keyed by an Int64 activity id.
Imports CALNENIX.API.Core

Namespace CustomerInfo


   Public Interface ICustomerVolunteerQualifActivities
      Inherits IBusinessObjectCollection

      Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerVolunteerQualifActivity
      Function CreateNew() As ICustomerVolunteerQualifActivity
      Function AddNew() As ICustomerVolunteerQualifActivity
      Function Add(ByVal Item As ICustomerVolunteerQualifActivity) As Integer
      Sub Remove(ByVal Item As ICustomerVolunteerQualifActivity)
      Sub Fill(CustomerVolunteerQualifActivityId As Int64)
   End Interface

End Namespace
