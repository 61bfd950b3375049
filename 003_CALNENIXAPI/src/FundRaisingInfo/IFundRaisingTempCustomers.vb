' Declares the collection contract for IFundRaisingTempCustomer items on top of
' IBusinessObjectCollection. It offers indexed access, creation, add and remove. Its Fill takes
' only a Long FundRaisingTempCustomerId, the same key the item interface exposes.
Imports System.Data.Common
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports System.Data.OleDb
Imports CALNENIX.API.ApplicationInfo
Imports CALNENIX.API.GeneralLedgerInfo
Imports CALNENIX.API.AccountingInfo
Imports CALNENIX.API.FundRaisingInfo
Imports CALNENIX.API.SolicitorInfo
Imports CALNENIX.API.GivingSocietyInfo
Imports CALNENIX.API.OrderInfo
Imports CALNENIX.API.GiftMembershipInfo
Imports CALNENIX.API.CreditCardInfo
Imports CALNENIX.API.SolicitationCodeInfo



Namespace FundRaisingInfo

    Public Interface IFundRaisingTempCustomers
        Inherits IBusinessObjectCollection


        Default ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingTempCustomer


        ''' <summary>
        ''' Both CreateNew and AddNew return the item typed as IFundRaisingTempCustomer, so callers
        ''' need no cast. Add, by contrast, returns an Integer.
        ''' </summary>
        Function CreateNew() As IFundRaisingTempCustomer

        Function AddNew() As IFundRaisingTempCustomer

        Function Add(ByVal Item As IFundRaisingTempCustomer) As Integer

        Sub Remove(ByVal Item As IFundRaisingTempCustomer)


        '''<summary>
        ''' Will Fill the object with data.
        ''' </summary>
        ''' <param name="FundRaisingTempCustomerId"></param>
        ''' <remarks></remarks>
        Sub Fill(ByVal FundRaisingTempCustomerId As Long)

    End Interface


End Namespace
