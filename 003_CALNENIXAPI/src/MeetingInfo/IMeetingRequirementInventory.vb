' Declares one planned requirement of a meeting product: requirement code and subcode, vendor,
' required date range and quantity, an inventory enforcement flag, cost with currency, status and
' comments. It also has read-only audit stamps and linked product and vendor objects.
Imports CALNENIX.API.Core
Imports CALNENIX.API.ProductInfo
Imports CALNENIX.API.CustomerInfo

Namespace MeetingInfo

    Public Interface IMeetingRequirementInventory
        Inherits Core.IBusinessObject

        Property MeetingRequirementInventoryId() As Long
        Property ProductId() As Long
        Property RequirementCode() As ICode
        Property RequirementCodeString() As String
        Property RequirementSubcode() As ICode
        Property RequirementSubcodeString() As String
        Property VendorMasterCustomer() As String
        Property VendorSubCustomer() As Integer
        Property RequiredStartDate() As Date
        Property RequiredEndDate() As Date
        Property RequiredQuantity() As Long
        Property EnforceInventoryFlag() As Boolean
        Property Cost() As Decimal
        Property RequirementStatusCode() As ICode
        Property RequirementStatusCodeString() As String
        Property Comments() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        ReadOnly Property ProductInfo() As IProduct
        ReadOnly Property VendorInfo() As ICustomer
        ''' <summary>
        ''' AvailableQuantity is read-only and Long, the same type as the settable RequiredQuantity.
        ''' </summary>
        ReadOnly Property AvailableQuantity() As Long
        ReadOnly Property VendorLabelName As String
        ''' <summary>
        ''' Each inventory exposes its own read-only IMeetingRequirementActuals, the same collection
        ''' type that IMeetingProduct exposes as RequirementActuals.
        ''' </summary>
        ReadOnly Property MeetingRequirementActuals() As IMeetingRequirementActuals
        Property CurrencyCode() As ICode
        Property CurrencyCodeString() As String

    End Interface

End Namespace
