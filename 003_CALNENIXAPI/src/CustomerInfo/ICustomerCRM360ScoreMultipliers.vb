Imports CALNENIX.API.Core

Namespace CustomerInfo
    ''' <summary>
    ''' Customer CRM360 Score Multiplier Collection Interface
    ''' </summary>
    Public Interface ICustomerCRM360ScoreMultipliers
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        ''' <summary>
        ''' Retrives the customer CRM360 score multiplier object for given index
        ''' </summary>
        ''' <param name="nIndex"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Default ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerCRM360ScoreMultiplier

        ''' <summary>
        ''' Customer CRM 360 Score Multiplier Create New
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Function CreateNew() As ICustomerCRM360ScoreMultiplier
        ''' <summary>
        ''' Customer CRM 360 Score Multiplier Add New
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Overloads Function AddNew() As ICustomerCRM360ScoreMultiplier
        ''' <summary>
        ''' Customer CRM 360 Score Multiplier Add
        ''' </summary>
        ''' <param name="Item"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Overloads Function Add(ByVal Item As ICustomerCRM360ScoreMultiplier) As Integer

        ''' <summary>
        ''' Customer CRM 360 Score Multiplier Remove
        ''' </summary>
        ''' <param name="Item"></param>
        ''' <remarks></remarks>
        Overloads Sub Remove(ByVal Item As ICustomerCRM360ScoreMultiplier)

        ''' <summary>
        ''' Customer CRM 360 Score Multiplier Fill
        ''' </summary>
        ''' <param name="CustomerCRM360ScoreMultiplierId"></param>
        ''' <remarks></remarks>
        Overloads Sub Fill(ByVal CustomerCRM360ScoreMultiplierId As String)

    End Interface
End Namespace
