' Full advertisement record covering identity and type, the advertiser and optional agency
' customers, material, file and layout attributes, received and usage dates, and colour and
' orientation codes. It exposes contact, file and text objects and links to order advertising
' details. Its methods delete an advertisement file or a server-side file and create or delete the
' text object.
Option Explicit On
Option Strict On

Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo
Imports CALNENIX.API.OrderInfo

Namespace AdvertisingInfo
    Public Interface IAdvertisement
        Inherits IBusinessObject

        Property AdvertisementId As Long

        Property OrganizationId As String

        Property OrganizationUnitId As String

        Property CustomerAdKeyId As String

        ''' <summary>
        ''' Coded attributes come in pairs, an ICode and a String property, repeated for each code
        ''' field below.
        ''' </summary>
        Property AdvertisementTypeCode As ICode

        Property AdvertisementTypeCodeString As String

        Property ActiveFlag As Boolean

        Property HouseAdFlag As Boolean

        Property PsaAdFlag As Boolean

        ''' <summary>
        ''' The advertiser and the agency are each given as a master id plus an Integer sub id.
        ''' </summary>
        Property AdvertiserMasterCustomerId As String

        Property AdvertiserSubCustomerId As Integer

        Property AgencyMasterCustomerId As String

        Property AgencySubCustomerId As Integer

        Property ReceivedDate As Date

        Property FirstUsedDate As Date

        Property LastUsedDate As Date

        Property DoNotDisposeRequestDate As Date

        Property MaterialDisposalDate As Date

        Property AdCategoryCode As ICode

        Property AdCategoryCodeString As String

        Property AdSearchKeyword As String

        Property AdSubject As String

        Property AdCaption As String

        Property AdTagLine As String

        Property MaterialTypeCode As ICode

        Property MaterialTypeCodeString As String

        Property PcMacCode As ICode

        Property PcMacCodeString As String

        Property CameraReadyFlag As Boolean

        Property ApplicationTypeCode As ICode

        Property ApplicationTypeCodeString As String

        Property FileTypeCode As ICode

        Property FileTypeCodeString As String

        Property FileSize As String

        Property ImageSize As String

        Property DimensionsDescription As String

        Property Fonts As String

        Property BleedInstructions As String

        Property AdvertisingUrl As String

        Property UnitCode As ICode

        Property UnitCodeString As String

        Property UnitQuantity As Long

        Property RequiresBlindBoxFlag As Boolean

        Property RequiresVoiceMailFlag As Boolean

        Property WebRichMediaDescription As String

        Property WebAnimationCycles As String

        ReadOnly Property AddedBy As String

        ReadOnly Property AddedOn As DateTime

        ReadOnly Property ChangedBy As String

        ReadOnly Property ChangedOn As DateTime

        ReadOnly Property ConcurrencyId As Long

        Property AdCampaign As String

        Property MediaSectionCode As ICode

        Property MediaSectionCodeString As String

        ''' <summary>
        ''' The child collections and the text object are read-only references, so callers change
        ''' their contents rather than replace them.
        ''' </summary>
        ReadOnly Property Contacts As IAdvertisementContacts

        ReadOnly Property Files As IAdvertisementFiles

        ReadOnly Property AdvertisementText As IAdvertisementText

        ReadOnly Property OrderAdvertisingDetails As IOrderAdvertisingDetails

        Property ArtReceivedDate As Date

        Property CopyReceivedDate As Date

        Property CameraReadyReceivedDate As Date

        Property DigitalFileReceivedDate As Date

        Property Description As String

        Property ColorKeyCode As ICode

        Property ColorKeyCodeString As String

        Property PageOrientationCode As ICode

        Property PageOrientationCodeString As String

        Property ColorKeyComments As String

#Region "NonDBParameters"
        ''' <summary>
        ''' These members sit outside the stored columns: customer lookups, a file-delete flag and a
        ''' plain AdvText string.
        ''' </summary>
        ReadOnly Property AdvertisingCustomerInfo() As IAdvertisingCustomer
        ReadOnly Property AdvertisingAgencyCustomerInfo() As IAdvertisingAgencyCustomer
        Property IsAdvertisementFileDeleteRequired() As Boolean
        ''' <summary>
        ''' HasAgency has only a getter, so it cannot be set directly.
        ''' </summary>
        ReadOnly Property HasAgency() As Boolean

        ReadOnly Property AdvertiserInfo() As ICustomer
        ReadOnly Property AgencyInfo() As ICustomer

        ''' <summary>
        ''' AdvText is a String, separate from the IAdvertisementText object exposed as
        ''' AdvertisementText.
        ''' </summary>
        Property AdvText As String
#End Region

        ''' <summary>
        ''' Takes the file type code as a String and the file name, and returns a Boolean.
        ''' </summary>
        Function DeleteAdvertisementFile(ByVal FileTypeCode As String, ByVal FileName As String) As Boolean
        ''' <summary>
        ''' Takes no arguments; IsAdvertisementFileDeleteRequired is the settable flag that sits
        ''' beside it.
        ''' </summary>
        Function DeleteServerSideAdvertisemetFile() As Boolean
        ''' <summary>
        ''' Create and delete for the text object are declared as Subs and return nothing.
        ''' </summary>
        Sub CreateAdvertisementText()
        Sub DeleteAdvertisementText()

    End Interface
End Namespace
