' Declares the contract for one location of an exhibition product. It holds a Long product
' identifier, a facility master/sub customer, a String location and read-only audit fields.
' Read-only members link to its booth requests, booths, product and customer, its facility name,
' and a Boolean about booth history. It also carries ReplicateBooth and SetPrimaryLocation.
Imports System
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo

Namespace ExhibitionInfo
    Partial Public Interface IExhibitionProductLocation
        Inherits IBusinessObject

#Region " Properties "

        Property ProductId() As Long        'PK
        Property FacilityMasterCustomer() As String
        Property FacilitySubCustomer() As Integer

        '--- Time Stamp and Concurrency Control ---
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As Long
        ReadOnly Property BoothRequests() As IExhibitionBoothRequests
        ReadOnly Property Booths() As IExhibitionProductBooths

        ReadOnly Property ProductInfo() As CALNENIX.API.ProductInfo.IProduct
        ReadOnly Property CustomerInfo() As ICustomer
        ReadOnly Property IsBoothHistoryExisting() As Boolean

        Property Location() As String
        ReadOnly Property FacilityName() As String

        ''' <summary>
        ''' ByVal is the Visual Basic default, so this signature matches ReplicateBooth on
        ''' IExhibitionProductBooths exactly.
        ''' </summary>
        Function ReplicateBooth(ByVal oBoothToReplicate As IExhibitionProductBooth, ByVal FromBoothNumber As Integer, ByVal ToBoothNumber As Integer, ByVal Interval As Integer, ByVal Prefix As String, ByVal Suffix As String) As Boolean
        Function SetPrimaryLocation() As Boolean

#End Region

    End Interface
End Namespace
