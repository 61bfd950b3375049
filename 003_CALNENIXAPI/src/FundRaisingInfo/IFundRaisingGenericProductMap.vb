Namespace FundRaisingInfo
''' <summary>
''' The map row has its own Long ID and ties a web donation type and a primary search group to a
''' product ID, an event master ID and an event detail ID. DefaultFlag is a settable Boolean. Audit
''' fields and ConcurrencyId are read-only.
''' </summary>
Public Interface IFundRaisingGenericProductMap
      Inherits CALNENIX.API.Core.IBusinessObject

#Region "Properties"

    '''<summary>
    ''' Gets a fund raising generic product map ID.
    ''' </summary>
    Property FundRaisingGenericProductMapId() As Long
    '''<summary>
    ''' Gets or sets OrganizationId.
    ''' </summary>
    Property OrganizationId As String
    '''<summary>
    ''' Gets or sets OrganizationUnitId.
    ''' </summary>
    Property OrganizationUnitId As String
    '''<summary>
    ''' Gets or sets the Web Donation Type Code.
    ''' </summary>
    Property WebDonationTypeCode As Core.ICode
    '''<summary>
    ''' Gets or sets String WebDonationTypeCode.
    ''' </summary>
    Property WebDonationTypeCodeString As String
    '''<summary>
    ''' Gets or sets Primary search group.
    ''' </summary>
    Property PrimarySearchGroup() As String
     '''<summary>
    ''' Gets or sets Product ID.
    ''' </summary>
    Property ProductId() As Long
    '''<summary>
    ''' Gets or sets Event master ID.
    ''' </summary>
    Property FundRaisingEventMasterId() As Long
    '''<summary>
    ''' Gets or sets Event detail ID.
    ''' </summary>
    Property FundRaisingEventDetailId() As Long
    '''<summary>
    ''' Gets or sets Default flag.
    ''' </summary>
    Property DefaultFlag() As Boolean

    ''' <summary>
    ''' Gets the user ID (or similar) that represents who added this record.
    ''' </summary>
    ReadOnly Property AddedBy As String

    ''' <summary>
    ''' Gets the timestamp for when this record was added.
    ''' </summary>
    ReadOnly Property AddedOn As DateTime

    ''' <summary>
    ''' Gets the user ID (or similar) that represents who most recently changed this record.
    ''' </summary>
    ReadOnly Property ChangedBy As String

    ''' <summary>
    ''' Gets the timestamp for when this record was most recently changed.
    ''' </summary>
    ReadOnly Property ChangedOn As DateTime

    ''' <summary>
    ''' Gets the value used to determine if the object on the client is out-of-date with
    ''' persisted data.
    ''' </summary>
    ReadOnly Property ConcurrencyId As Long


#End Region

End Interface
End Namespace
