' Declares the contract for a customer's exhibitor profile. It holds a master/sub customer key,
' address selection, directory and signage names, a contact customer and read-only audit fields.
' Read-only members lead to child collections for points, values and space credits, and to
' customer, contact and address objects and order details. Decimal totals and a priority value are
' also read-only, so callers read them rather than assign them.
Imports System
Imports CALNENIX.API.Core
Imports CALNENIX.API.OrderInfo

Namespace ExhibitionInfo
    Partial Public Interface IExhibitionCustomer
        Inherits IBusinessObject

#Region " Properties "

        Property MasterCustomerId() As String  'PK
        Property SubCustomerId() As Integer  'PK
        Property UsePrimaryAddressFlag() As Boolean
        Property CustomerAddressId() As Long
        Property AddressTypeCode() As ICode
        Property AddressTypeCodeString() As String
        Property DirectoryName() As String
        Property SignageName() As String
        ''' <summary>
        ''' ContactMasterCustomer and ContactSubCustomer pair a String and an Integer, like the
        ''' profile's own key; ContactCustomer below is a read-only ICustomer member beside them.
        ''' </summary>
        Property ContactMasterCustomer() As String
        Property ContactSubCustomer() As Integer

        '--- Time Stamp and Concurrency Control ---
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As Long

        ReadOnly Property Points() As IExhibitionCustomerPoints
        ReadOnly Property Values() As IExhibitionCustomerValues

        ReadOnly Property Customer() As CALNENIX.API.CustomerInfo.ICustomer
        ReadOnly Property ContactCustomer() As CALNENIX.API.CustomerInfo.ICustomer

        ReadOnly Property SpaceCredits() As IExhibitionSpaceCredits

        ''' <summary>
        ''' These totals are Decimal, whereas IExhibitionCustomerPoint stores its points and
        ''' violations as Long. Long converts to Decimal implicitly, so Long values can be added
        ''' into these types without a cast.
        ''' </summary>
        ReadOnly Property TotalSpacePoints() As Decimal
        ReadOnly Property TotalShowPoints() As Decimal
        ReadOnly Property TotalBonusPoints() As Decimal
        ReadOnly Property TotalViolations() As Decimal
        ReadOnly Property TotalPoints() As Decimal
        ''' <summary>
        ''' TotalShows is Decimal here but Integer on IExhibitionCustomerValue.
        ''' </summary>
        ReadOnly Property TotalShows() As Decimal
        ReadOnly Property SpaceCreditBalance() As Decimal
        ReadOnly Property Orders() As IOrderDetails
        ReadOnly Property PriorityValue() As Decimal
        ReadOnly Property AddressDetailInfo() As CALNENIX.API.CustomerInfo.ICustomerAddressDetail

#End Region

    End Interface
End Namespace
