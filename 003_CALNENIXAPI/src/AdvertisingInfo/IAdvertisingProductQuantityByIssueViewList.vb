Imports System.Data.SqlClient
Imports CALNENIX.API.Core

Namespace AdvertisingInfo

    ''' <summary>
    ''' Typed collection of per-issue quantity rows. IAdvertisingProduct and IAdvertisingMedia both
    ''' expose one.
    ''' </summary>
    Public Interface IAdvertisingProductQuantityByIssueViewList
        Inherits IBusinessObjectCollection
        Default ReadOnly Property Item(ByVal nIndex As Integer) As IAdvertisingProductQuantityByIssueView
        Function CreateNew() As IAdvertisingProductQuantityByIssueView
        Function AddNew() As IAdvertisingProductQuantityByIssueView
        Function Add(ByVal Item As IAdvertisingProductQuantityByIssueView) As Integer
        ''' <summary>
        ''' Remove takes the row object; Fill selects by product id and the issue and supplement
        ''' sequences.
        ''' </summary>
        Sub Remove(ByVal Item As IAdvertisingProductQuantityByIssueView)

        ''' <summary>
        ''' Fills a list of  Advertising Product Quantity By Issue ViewList for the matching Advertising Product 
        ''' </summary>
        ''' <param name="AdvertisingProductId">String. Advertising Product Id to filter by</param>
        ''' <param name="IssueSeq">Long. Issue Sequence to filter by</param>
        ''' <param name="SupplementSeq">Long. Supplement Sequence to filter by</param>
        Sub Fill(ByVal AdvertisingProductId As String,
                  ByVal IssueSeq As Long,
                  ByVal SupplementSeq As Long)
    End Interface
End Namespace
