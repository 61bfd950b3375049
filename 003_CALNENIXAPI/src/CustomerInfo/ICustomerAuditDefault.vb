' Holds a customer's qualification data for one organization and unit: when they were qualified,
' and by which batch, method and source. It also holds the responder and personal info, and
' demographic codes for industry, company size, job title, job function and SIC, each given as
' both ICode and String.
Imports CALNENIX.API.Core
Imports System

Namespace CustomerInfo
    Public Interface ICustomerAuditDefault
        Inherits IBusinessObject

        Property MasterCustomerId As String
        Property SubCustomerId As Integer
        Property OrganizationId As String
        Property OrganizationUnitId As String
        Property QualificationDate As Date
        Property QualificationBatch As String
        Property QualificationMethodCode As ICode
        Property QualificationMethodCodeString As String
        Property QualificationSourceCode As ICode
        Property QualificationSourceCodeString As String
        Property ResponderName As String
        Property PersonalInfo As String
        Property IndustryCode As ICode
        Property IndustryCodeString As String
        Property CompanySizeCode As ICode
        Property CompanySizeCodeString As String
        Property JobTitleCode As ICode
        Property JobTitleCodeString As String
        Property JobFunctionCode As ICode
        Property JobFunctionCodeString As String
        Property SicCode As ICode
        Property SicCodeString As String

        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn As Date
        ReadOnly Property ConcurrencyId As Long

        ''' <summary>
        ''' Each demographic code above has its own settable date property here, so each code's date
        ''' can be set apart from the others.
        ''' </summary>
        Property IndustryDate As Date
        Property CompanySizeDate As Date
        Property JobTitleDate As Date
        Property JobFunctionDate As Date
        Property SicCodeDate As Date
    End Interface

End Namespace
