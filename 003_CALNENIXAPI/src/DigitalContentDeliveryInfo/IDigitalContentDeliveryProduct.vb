' Declares the contract for a product's digital-delivery settings: a Long product identifier, an
' ISBN string, a preorder availability date and read-only audit fields. It inherits
' IBusinessObject.
Imports System
Imports CALNENIX.API.Core


Namespace DigitalContentDeliveryInfo
	Partial Public Interface IDigitalContentDeliveryProduct
        Inherits IBusinessObject

#Region " Properties "

        Property ProductId() As Long 'PK
        Property ISBN() As String

        '--- Time Stamp and Concurrency Control ---
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As Long

        ''' <summary>
        ''' Date is a value type, so an unset preorder date cannot be Nothing and reads as the
        ''' type's default value.
        ''' </summary>
        Property PreorderAvailableDate() As Date

#End Region

    End Interface
End Namespace
