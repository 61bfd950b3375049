' Declares a reusable budget template with a description, active flag, template code and
' organization scope, plus its collection contract. Its read-only EventBudgetTemplateDetails
' collection holds the template lines, each naming an account, a company number and a
' required-item flag.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
    Public Interface IFundRaisingEventBudgetTemplate
        Inherits IBusinessObject

        Property FundRaisingEventBudgetTemplateId As Long
        Property TemplateDescription As String
        Property ActiveFlag As Boolean
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long
        ReadOnly Property EventBudgetTemplateDetails As IFundRaisingEventBudgetTemplateDetails
        Property OrganizationId As String
        Property OrganizationUnitId As String
        ''' <summary>
        ''' The template code is settable both as an ICode and as a string; the interface does not
        ''' say which form wins when both are set.
        ''' </summary>
        Property TemplateCode As ICode
        Property TemplateCodeString As String


    End Interface

    Public Interface IFundRaisingEventBudgetTemplates
        Inherits IBusinessObjectCollection
        Default ReadOnly Property Item(nIndex As Integer) As IFundRaisingEventBudgetTemplate
        Function CreateNew() As IFundRaisingEventBudgetTemplate
        Function AddNew() As IFundRaisingEventBudgetTemplate
        Function Add(Item As IFundRaisingEventBudgetTemplate) As Integer
        Sub Remove(Item As IFundRaisingEventBudgetTemplate)
        Sub Fill(FundRaisingEventBudgetTemplateId As Long)
    End Interface

End Namespace
