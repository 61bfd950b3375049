' Declares a read-only view of a solicitor: label and search names, city, state and postal code, a
' team with its description, a team role as ICode, String and description, and begin and end
' dates.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo


  Public Interface IFundRaisingSolicitorView
    Inherits IBusinessObject

    ReadOnly Property MasterCustomerId As String
    ''' <summary>
    ''' SubCustomerId is a String here, while the other interfaces type it as Integer.
    ''' </summary>
    ReadOnly Property SubCustomerId As String
    ReadOnly Property CustomerLabelName As String
    ReadOnly Property SearchName As String

    ReadOnly Property City As String
    ReadOnly Property State As String
    ReadOnly Property PostalCode As String

    ReadOnly Property Team As String
    ReadOnly Property TeamDescription As String
    ReadOnly Property TeamRoleCode As ICode
    ReadOnly Property TeamRoleCodeString As String
    ReadOnly Property TeamRoleDescription As String

    ReadOnly Property BeginDate As DateTime
    ReadOnly Property EndDate As DateTime

  End Interface

End Namespace
