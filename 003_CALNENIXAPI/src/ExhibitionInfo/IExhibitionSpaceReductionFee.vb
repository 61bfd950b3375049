' Declares exhibition space reduction fees and their collection. The collection's Fill takes a
' ProductId and an EffectiveBeginDate, the same two values the item declares first. The item links
' to its product through the read-only ProductInfo.
Imports CALNENIX.API.Core
Namespace ExhibitionInfo

    Public Interface IExhibitionSpaceReductionFees
        Inherits IBusinessObjectCollection

        Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IExhibitionSpaceReductionFee
        Function CreateNew() As IExhibitionSpaceReductionFee
        Overloads Function AddNew() As IExhibitionSpaceReductionFee
        Overloads Function Add(ByVal Item As IExhibitionSpaceReductionFee) As Integer
        Overloads Sub Remove(ByVal Item As IExhibitionSpaceReductionFee)

        Overloads Sub Fill(ByVal ProductId As Long, ByVal EffectiveBeginDate As Date)

    End Interface

    Public Interface IExhibitionSpaceReductionFee
        Inherits IBusinessObject

        Property ProductId() As Long
        Property EffectiveBeginDate() As Date
        ''' <summary>
        ''' EffectiveEndDate and PenaltyPercentage are plain settable values, and the interface
        ''' places no ordering or range rule on them.
        ''' </summary>
        Property EffectiveEndDate() As Date
        Property PenaltyPercentage() As Decimal

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

        ReadOnly Property ProductInfo() As CALNENIX.API.ProductInfo.IProduct
    End Interface

End Namespace
