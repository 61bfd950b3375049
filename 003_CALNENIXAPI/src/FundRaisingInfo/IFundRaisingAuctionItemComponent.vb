' Declares the components of an auction item and their collection. Fill takes a
' FundRaisingAuctionItemId and a FundRaisingProcurementDetailId, the two key properties of a
' component. A component reaches both its auction item and its procurement detail through
' read-only properties.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo

    Public Interface IFundRaisingAuctionItemComponents
        Inherits IBusinessObjectCollection

        Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingAuctionItemComponent
        Function CreateNew() As IFundRaisingAuctionItemComponent
        Overloads Function AddNew() As IFundRaisingAuctionItemComponent
        Overloads Function Add(ByVal Item As IFundRaisingAuctionItemComponent) As Integer
        Overloads Sub Remove(ByVal Item As IFundRaisingAuctionItemComponent)

        ''' <summary>
        ''' The parameter list continues onto the next line without an underscore, which Visual
        ''' Basic allows after a comma.
        ''' </summary>
        Overloads Sub Fill(ByVal FundRaisingAuctionItemId As Long,
                                            ByVal FundRaisingProcurementDetailId As Long)

    End Interface

    Public Interface IFundRaisingAuctionItemComponent
        Inherits IBusinessObject

        Property FundRaisingAuctionItemId() As Long
        Property FundRaisingProcurementDetailId() As Long
        ''' <summary>
        ''' TangibleFlag, CertificateFlag and CreateCertificateFlag are three separate settable
        ''' Booleans, and nothing here links one to another.
        ''' </summary>
        Property TangibleFlag() As Boolean
        Property CertificateFlag() As Boolean
        Property CreateCertificateFlag() As Boolean
        Property ImageUrl() As String
        Property Comments() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

        ReadOnly Property FundRaisingAuctionItemInfo() As IFundRaisingAuctionItem
        ReadOnly Property FundRaisingProcurementDetailInfo() As IFundRaisingProcurementDetail

    End Interface

End Namespace
