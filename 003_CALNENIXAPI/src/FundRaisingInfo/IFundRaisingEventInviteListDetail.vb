' Declares an invite list entry and its collection. Each entry joins a list name
' (AttendanceListName) to an event detail and a customer by master and sub id, and exposes
' ReadOnly EventDetail, CustomerInfo and InviteeName. SelectForInvite is a settable Boolean kept
' on each entry.
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Namespace FundRaisingInfo
Public Interface IFundRaisingEventInviteListDetail
    Inherits IBusinessObject
    Property FundRaisingEventInviteListDetailId() As Long
    Property FundRaisingEventDetailId() As Long
    Property AttendanceListName() As String
    Property MasterCustomerId() As String
    Property SubCustomerId() As Integer
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As DateTime
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As DateTime
    ReadOnly Property ConcurrencyId() As Long
    ReadOnly Property EventDetail() As IFundRaisingEventDetail
    ReadOnly Property CustomerInfo() As ICustomer
    Property SelectForInvite() As Boolean
    ReadOnly Property InviteeName() As String
    ReadOnly Property FundRaisingFunctionInfo() As IFundRaisingEventMaster
    ''' <summary>
    ''' FundRaisingEventMasterId is a String here, while the other interfaces in this namespace type
    ''' it as Long.
    ''' </summary>
    Property FundRaisingEventMasterId() As String
End Interface

Public Interface IFundRaisingEventInviteListDetails
    Inherits IBusinessObjectCollection

    Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingEventInviteListDetail

    Function CreateNew() As IFundRaisingEventInviteListDetail

    Function AddNew() As IFundRaisingEventInviteListDetail

    Overloads Function Add(ByVal Item As IFundRaisingEventInviteListDetail) As Integer

    Overloads Sub Remove(ByVal Item As IFundRaisingEventInviteListDetail)

    Overloads Sub Fill(ByVal FundRaisingEventInviteListDetailId As Long)

End Interface

End Namespace
