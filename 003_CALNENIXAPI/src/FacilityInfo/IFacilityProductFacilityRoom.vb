' Declares the rooms attached to a product facility and their collection. Fill takes the same
' ProductId, FacilityMasterCustomer and FacilitySubCustomer as the parent facility, plus a
' FacilityRoomId. That room id is passed as a String, even though the item exposes the room both
' as ICode and as String.
Imports CALNENIX.API.Core

Namespace FacilityInfo

    Public Interface IFacilityProductFacilityRooms
        Inherits IBusinessObjectCollection

        Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFacilityProductFacilityRoom
        Function CreateNew() As IFacilityProductFacilityRoom
        Overloads Function AddNew() As IFacilityProductFacilityRoom
        Overloads Function Add(ByVal Item As IFacilityProductFacilityRoom) As Integer
        Overloads Sub Remove(ByVal Item As IFacilityProductFacilityRoom)

        Overloads Sub Fill(ByVal ProductId As Long, _
                           ByVal FacilityMasterCustomer As String, _
                           ByVal FacilitySubCustomer As Integer, _
                           ByVal FacilityRoomId As String)

    End Interface

    Public Interface IFacilityProductFacilityRoom
        Inherits IBusinessObject

        Property ProductId() As Long
        Property FacilityMasterCustomer() As String
        Property FacilitySubCustomer() As Integer

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

        ''' <summary>
        ''' RoomDetail returns an IMeetingFacilityRoom from the MeetingInfo namespace; like the
        ''' lookup members below it, it has no setter.
        ''' </summary>
        ReadOnly Property RoomDetail() As CALNENIX.API.MeetingInfo.IMeetingFacilityRoom
        Property FacilityRoomId() As ICode
        Property FacilityRoomIdString() As String

        ReadOnly Property FacilityRoomName() As String 'Lookup
        ''' <summary>
        ''' Length, width and square area are Decimal values with no setter; the contract does not
        ''' fix their units or tie the area to the other two.
        ''' </summary>
        ReadOnly Property FacilityRoomLength() As Decimal 'Lookup
        ReadOnly Property FacilityRoomWidth() As Decimal 'Lookup
        ReadOnly Property FacilityRoomSquareArea() As Decimal 'Lookup

    End Interface

End Namespace
