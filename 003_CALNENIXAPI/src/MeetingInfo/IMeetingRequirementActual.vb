' Declares one actual requirement used by a meeting product: requirement code and subcode, vendor
' and staff customers, date range, used quantity, cost with currency, status and comments. It also
' has read-only audit stamps, label names, and linked customer and product objects.
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.ProductInfo

Namespace MeetingInfo

    Public Interface IMeetingRequirementActual
        Inherits Core.IBusinessObject

        ''' <summary>
        ''' MeetingRequirementActualId is settable and is the value that
        ''' IMeetingRequirementActuals.Fill takes.
        ''' </summary>
        Property MeetingRequirementActualId() As Long
        Property ProductId() As Long
        Property RequirementCode() As ICode
        Property RequirementCodeString() As String
        Property RequirementSubcode() As ICode
        Property RequirementSubcodeString() As String
        Property VendorMasterCustomer() As String
        Property VendorSubCustomer() As Integer
        Property StartDate() As Date
        Property EndDate() As Date
        Property UsedQuantity() As Long
        Property Cost() As Decimal
        Property RequirementStatusCode() As ICode
        Property RequirementStatusCodeString() As String
        Property StaffMasterCustomer() As String
        Property StaffSubCustomer() As Integer
        ''' <summary>
        ''' StaffName is settable, separate from the read-only StaffLabelName and StaffInfo.
        ''' </summary>
        Property StaffName() As String
        Property Comments() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        ReadOnly Property VendorLabelName As String
        ReadOnly Property StaffLabelName As String
        ReadOnly Property VendorInfo As ICustomer
        ReadOnly Property StaffInfo As ICustomer
        ReadOnly Property ProductInfo() As IProduct
        Property CurrencyCode() As ICode
        Property CurrencyCodeString() As String

    End Interface
End Namespace
