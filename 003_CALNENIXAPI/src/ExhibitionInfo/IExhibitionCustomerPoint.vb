' Declares the contract for an exhibitor's points on one exhibition product, keyed by master/sub
' customer and product identifiers. It holds Long show, space, special, violation and total
' counts, a Decimal value factor and Long square units. Comments, read-only audit fields, the
' product and its short name complete it.
Imports System
Imports CALNENIX.API.Core

Namespace ExhibitionInfo
    Partial Public Interface IExhibitionCustomerPoint
        Inherits IBusinessObject

#Region " Properties "

        Property MasterCustomerId() As String   'PK
        Property SubCustomerId() As Integer     'PK
        Property ProductId() As Long            'PK
        Property ShowPoints() As Long
        Property SpacePoints() As Long
        Property SpecialPoints() As Long
        Property Violations() As Long
        ''' <summary>
        ''' TotalPoints is a settable Long like the counts above, and nothing in the interface ties
        ''' it to them.
        ''' </summary>
        Property TotalPoints() As Long
        ''' <summary>
        ''' ValueFactor is the only Decimal among these numbers, so multiplying it by a Long count
        ''' gives a Decimal.
        ''' </summary>
        Property ValueFactor() As Decimal
        Property SquareUnits() As Long
        Property Comments() As String

        '--- Time Stamp and Concurrency Control ---
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As Long

        ReadOnly Property ProductInfo() As CALNENIX.API.ProductInfo.IProduct
        ReadOnly Property ExhibitionShortName() As String
#End Region

    End Interface
End Namespace
