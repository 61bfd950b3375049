' Declares the link between a product and a facility customer, plus its collection. The
' collection's Fill takes ProductId, FacilityMasterCustomer and FacilitySubCustomer, the three
' settable key properties of the item. Base interfaces are named in full here rather than through
' an Imports line.
Namespace FacilityInfo

    Public Interface IFacilityProductFacilities
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFacilityProductFacility
        Function CreateNew() As IFacilityProductFacility
        Overloads Function AddNew() As IFacilityProductFacility
        Overloads Function Add(ByVal Item As IFacilityProductFacility) As Integer
        Overloads Sub Remove(ByVal Item As IFacilityProductFacility)

        Overloads Sub Fill(ByVal ProductId As Long, _
                           ByVal FacilityMasterCustomer As String, _
                           ByVal FacilitySubCustomer As Integer)

    End Interface

    Public Interface IFacilityProductFacility
        Inherits CALNENIX.API.Core.IBusinessObject

        Property ProductId() As Long
        Property FacilityMasterCustomer() As String
        Property FacilitySubCustomer() As Integer

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long

        ''' <summary>
        ''' Rooms is a read-only IFacilityProductFacilityRooms collection, and that collection's
        ''' Fill takes these same three key values plus a FacilityRoomId.
        ''' </summary>
        ReadOnly Property Rooms() As IFacilityProductFacilityRooms
        ReadOnly Property FacilityInfo() As CALNENIX.API.CustomerInfo.ICustomer
        ReadOnly Property FacilityDetail() As CALNENIX.API.CustomerInfo.ICustomerFacility

        ReadOnly Property FacilityName() As String 'Lookup

    End Interface
End Namespace
