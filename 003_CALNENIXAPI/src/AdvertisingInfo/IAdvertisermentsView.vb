' Read-only search row for advertisements. It flattens identity, type, keywords and campaign, the
' advertiser and agency ids, and category, material, application, file and media section codes,
' plus the ad text and description. Two label names for the agency and the advertiser sit outside
' the stored columns.
Option Explicit On
Option Strict On

Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo

Namespace AdvertisingInfo
    Public Interface IAdvertisermentsView
        Inherits IBusinessObject

        ReadOnly Property OrganizationId As String

        ReadOnly Property OrganizationUnitId As String

        ReadOnly Property AdvertisementId As Long

        ReadOnly Property CustomerAdKeyId As String

        ''' <summary>
        ''' Each code field is given both as an ICode and in its String form.
        ''' </summary>
        ReadOnly Property AdvertisementTypeCode As ICode

        ReadOnly Property AdvertisementTypeCodeString As String

        ReadOnly Property ActiveFlag As Boolean

        ReadOnly Property AdSearchKeyword As String

        ReadOnly Property AdTagLine As String

        ReadOnly Property AdCampaign As String

        ''' <summary>
        ''' The advertiser and the agency appear here only as master and sub ids; the label names
        ''' below are the only name fields.
        ''' </summary>
        ReadOnly Property AdvertiserMasterCustomerId As String

        ReadOnly Property AdvertiserSubCustomerId As Integer

        ReadOnly Property AgencyMasterCustomerId As String

        ReadOnly Property AgencySubCustomerId As Integer

        ReadOnly Property ReceivedDate As Date

        ReadOnly Property AdCategoryCode As ICode

        ReadOnly Property AdCategoryCodeString As String

        ReadOnly Property AdSubject As String

        ReadOnly Property AdCaption As String

        ReadOnly Property MaterialTypeCode As ICode

        ReadOnly Property MaterialTypeCodeString As String

        ReadOnly Property ApplicationTypeCode As ICode

        ReadOnly Property ApplicationTypeCodeString As String

        ReadOnly Property FileTypeCode As ICode

        ReadOnly Property FileTypeCodeString As String

        ReadOnly Property FileSize As String

        ReadOnly Property MediaSectionCode As ICode

        ReadOnly Property MediaSectionCodeString As String

        ''' <summary>
        ''' AdvertisementText is a plain String in this view, whereas IAdvertisement exposes an
        ''' IAdvertisementText object under the same name.
        ''' </summary>
        ReadOnly Property AdvertisementText As String

        ReadOnly Property Description As String

#Region "NonDBParameters"
        ReadOnly Property AgencyLabelName As String
        ReadOnly Property AdvertiserLabelName As String

#End Region

    End Interface
End Namespace
