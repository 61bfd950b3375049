' Declares facility order detail lines and their collection. Fill takes an OrderNumber and an
' OrderLineNumber, which match the first two properties of each item. Each item reaches its
' meeting room schedule masters through a read-only collection from the MeetingInfo namespace.
Imports CALNENIX.API.Core

Namespace FacilityInfo

    Public Interface IFacilityOrderDetails
        Inherits IBusinessObjectCollection

        Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFacilityOrderDetail
        Function CreateNew() As IFacilityOrderDetail
        Overloads Function AddNew() As IFacilityOrderDetail
        Overloads Function Add(ByVal Item As IFacilityOrderDetail) As Integer
        Overloads Sub Remove(ByVal Item As IFacilityOrderDetail)

        Overloads Sub Fill(ByVal OrderNumber As String, _
                           ByVal OrderLineNumber As Integer)

    End Interface

    Public Interface IFacilityOrderDetail
        Inherits IBusinessObject

        Property OrderNumber() As String
        Property OrderLineNumber() As Integer

        Property FacilityMasterCustomer() As String
        Property FacilitySubCustomer() As Integer
        ''' <summary>
        ''' Room and configuration are each exposed twice, as ICode and as String, and both forms
        ''' have setters.
        ''' </summary>
        Property FacilityRoomId() As ICode
        Property FacilityRoomIdString() As String

        ''' <summary>
        ''' SetupTime and BreakdownTime are Integer, while StartDate and EndDate are Date; this
        ''' contract does not fix the unit of the two times.
        ''' </summary>
        Property SetupTime() As Integer
        Property StartDate() As Date
        Property EndDate() As Date
        Property BreakdownTime() As Integer
        Property ExpectedAttendance() As Integer

        Property ConfigurationCode() As ICode
        Property ConfigurationCodeString() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

        ReadOnly Property MeetingRoomScheduleMasters() As CALNENIX.API.MeetingInfo.IMeetingRoomScheduleMasters

    End Interface

End Namespace
