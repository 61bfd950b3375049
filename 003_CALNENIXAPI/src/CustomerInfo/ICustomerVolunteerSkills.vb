' Declares the collection contract for customer skills. It has a default Integer indexer,
' CreateNew, AddNew, Add returning an Integer, Remove, and a three-argument Fill.
Imports System
Imports CALNENIX.API.Core

Namespace CustomerInfo

    Partial Public Interface ICustomerVolunteerSkills
        Inherits IBusinessObjectCollection

#Region " Methods "
        Default ReadOnly Property Item(nIndex As Integer) As ICustomerVolunteerSkill
        Function CreateNew() As ICustomerVolunteerSkill
        Function AddNew() As ICustomerVolunteerSkill
        Function Add(Item As ICustomerVolunteerSkill) As Integer
        Sub Remove(Item As ICustomerVolunteerSkill)
        ''' <summary>
        ''' SkillCode is passed as a String, matching SkillCodeString rather than the ICode property
        ''' on each item.
        ''' </summary>
        Sub Fill(MasterCustomerId As String, SubCustomerId As Integer, SkillCode As String)
#End Region

    End Interface
End Namespace
