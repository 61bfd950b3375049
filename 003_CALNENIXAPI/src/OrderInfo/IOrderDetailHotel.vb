' Contract for a hotel reservation tied to one order line. It covers guest name and contact
' details, hotel, room block, stay dates, room description, guest count, room rate, currency, an
' error description and reservation status. It links read-only to the order detail and exposes a
' reservation URL and a reservation-for value that callers cannot set.
Imports CALNENIX.API.Core

Namespace OrderInfo
    Public Interface IOrderDetailHotel
        Inherits IBusinessObject

#Region "Properties"

        Property OrderNumber As String
        Property OrderLineNumber As Decimal
        ''' <summary>
        ''' HotelReservationBridgeId and HotelReservationId are two separate String ids. The bridge
        ''' id, not the reservation id, is one of the keys IOrderDetailHotels.Fill takes.
        ''' </summary>
        Property HotelReservationBridgeId As String
        Property LastName As String
        Property NamePrefix As String
        Property FirstName As String
        Property MiddleName As String
        Property Phone As String
        Property Fax As String
        Property EmailAddress As String
        Property Address1 As String
        Property Address2 As String
        Property City As String
        Property State As String
        Property PostalCode As String
        Property CountryCode As String
        Property JobTitle As String
        Property Employer As String
        Property RoomBlockId As Decimal
        Property HotelReservationId As String
        Property HotelName As String
        Property ReservationStartDate As DateTime
        Property ReservationEndDate As DateTime
        Property RoomDescription As String
        Property NumberOfGuests As Integer
        Property RoomRate As Decimal
        Property CurrencyCode As String
        Property ErrorDescription As String
        Overloads ReadOnly Property AddedOn As System.DateTime
        Overloads ReadOnly Property AddedBy As String
        Overloads ReadOnly Property ChangedOn As DateTime
        Overloads ReadOnly Property ChangedBy As String
        ''' <summary>
        ''' System.Int64 is the same type that Long names on the other contracts.
        ''' </summary>
        Overloads ReadOnly Property ConcurrencyId As System.Int64
        ''' <summary>
        ''' RegistrantTypeCode and RegistrantType are both plain settable Strings, and no ICode
        ''' member is declared for this code.
        ''' </summary>
        Property RegistrantTypeCode As String
        ReadOnly Property OrderDetail As CALNENIX.API.OrderInfo.IOrderDetail
        ReadOnly Property HotelReservationURL As String
        Property RegistrantType As String
        ReadOnly Property HotelReservationFor As String
        Property HotelReservationStatus As String


#End Region

    End Interface

End Namespace
