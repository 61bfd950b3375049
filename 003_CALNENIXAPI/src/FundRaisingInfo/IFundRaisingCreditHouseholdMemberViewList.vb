' Typed collection of IFundRaisingCreditHouseholdMemberView rows. Shadows members give typed
' indexing, add and remove, and Fill is keyed by a single Long credit id.
Option Strict Off
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
Public Interface IFundRaisingCreditHouseholdMemberViewList
    Inherits IBusinessObjectCollection

    Shadows Default ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingCreditHouseholdMemberView
    Shadows Function AddNew() As IFundRaisingCreditHouseholdMemberView
    Shadows Function CreateNew() As IFundRaisingCreditHouseholdMemberView
    Shadows Function Add(ByVal Item As IFundRaisingCreditHouseholdMemberView) As Integer
    Shadows Sub Remove(ByVal Item As IFundRaisingCreditHouseholdMemberView)
    Sub Fill(ByVal FundRaisingCreditId As Long)
End Interface
End Namespace
