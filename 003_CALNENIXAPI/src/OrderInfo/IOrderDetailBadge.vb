Imports CALNENIX.API.Core

Namespace OrderInfo
    ''' <summary>
    ''' One badge for an order line. Several badges on the same line are told apart by BadgeSeq.
    ''' </summary>
    Public Interface IOrderDetailBadge
        Inherits IBusinessObject

#Region "Properties"

        Property OrderNumber As String
        ''' <summary>
        ''' OrderLineNumber is Integer here, while several other order detail records use Decimal.
        ''' Convert explicitly when copying between them.
        ''' </summary>
        Property OrderLineNumber As Integer
        Property BadgeSeq As Integer
        Property BadgeTypeCode As CALNENIX.API.Core.ICode
        Property BadgeTypeCodeString As String
        Property FirstName As String
        Property FullName As String
        Property CompanyName As String
        ''' <summary>
        ''' PrintDate is a value type. A date that was never set cannot be Nothing and reads as
        ''' DateTime.MinValue.
        ''' </summary>
        Property PrintDate As DateTime
        Property PrintCount As Integer
        Property City As String
        Property State As String
        Property PostalCode As String


        Overloads ReadOnly Property AddedBy As String
        Overloads ReadOnly Property AddedOn As System.DateTime
        Overloads ReadOnly Property ChangedBy As String
        Overloads ReadOnly Property ChangedOn As DateTime
        Overloads ReadOnly Property ConcurrencyId As Long


        ''' <summary>
        ''' Booth Number that the Badge was Requested from 
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property BoothNumber As String

        ''' <summary>
        ''' If Badge has been paid for.  This field Will be set to true when a ar-transaction has been found 
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property PaidFlag As Boolean

        ''' <summary>
        ''' Number of Badges paid for by the Order associated with this badge
        ''' </summary>
        ''' <value>Integer</value>
        ''' <returns>Integer</returns>
        ''' <remarks></remarks>
        Property PaidBadgeQuantity As Integer

        ReadOnly Property OrderDetail As IOrderDetail


        Property CountryCode As ICode
        Property CountryCodeString As String 'Needed for Trans screen

        ''' <summary>
        ''' PrimaryProductId on the Order Master
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property RelatedProductId As Long
        ''' <summary>
        ''' When finding badges for a meeting this is the Badge Config Master Id of the meeting's badge config
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property MeetingBadgeConfigMasterId As Long
        ''' <summary>
        ''' Name that shows on badge underneath first name.  May be the same
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property Nickname As String

        ''' <summary>
        ''' LastName of the badge owner
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property LastName As String
        ''' <summary>
        ''' Not all badges will show the primary Jobtitle.  Purpose of this field is to allow a place to store the primary jobtitle if used.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property PrimaryJobTitle As String

        '''<summary>
        ''' This is where we will store a discounted rate in the event that a discounted rate was specified when registering 'DiscountedRateCode' on the ORD666 screen. Please use the order detail's corresponding field.
        ''' </summary>
        ''' <value name="RateCode"></value>
        ''' <returns>A <see cref="ICode">Code</see> object</returns>
        ''' <remarks></remarks>
        Property RateCode As ICode


        ''' <summary>
        ''' Used for EMC2 to Bridge string description of RateCode between databases of Differing Types
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property RateCodeString As String

        ''' <summary>
        ''' Read-only. These are the meeting badge configuration details tied to this badge's
        ''' fields.
        ''' </summary>
        ReadOnly Property BadgeFields As CALNENIX.API.MeetingInfo.IMeetingBadgeConfigDetails

        ''' <summary>
        ''' Takes the IOrderDetail that supplies the default values for this badge.
        ''' </summary>
        Sub SetDefaultsFromOrderDetail(ByVal oDetail As IOrderDetail)

        Sub SetRequiredBasedOnBadgeConfiguration()


#End Region

    End Interface

    Public Interface IOrderDetailBadges
    Inherits IBusinessObjectCollection

#Region "Properties"

        ''' <summary>
        ''' Indexed by position, not by BadgeSeq.
        ''' </summary>
        Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderDetailBadge

#End Region

#Region "Methods"

        Overloads Function CreateNew() As IOrderDetailBadge
        Overloads Function AddNew() As IOrderDetailBadge

        Overloads Function Add(ByVal Item As IOrderDetailBadge) As Integer

        Overloads Sub Remove(ByVal Item As IOrderDetailBadge)

        ''' <summary>
        ''' All three values are required, so a load picks out badges by order line and BadgeSeq
        ''' together.
        ''' </summary>
        Overloads Sub Fill(ByVal OrderNumber As String, ByVal OrderLineNumber As Integer, ByVal BadgeSeq As Integer)

#End Region

    End Interface

End Namespace
