' Declares a subsystem record with its name, flags, license key, pay priority, audit fields and
' concurrency id. It exposes read-only child collections that reach into the application,
' GeneralLedgerInfo, MetaDataInfo, ProductInfo and SecurityInfo namespaces. Because those
' collections are read-only properties, callers can obtain them but not replace them through this
' interface.
Option Explicit On
Option Strict On

Imports CALNENIX.CommonFunctions

Namespace ApplicationInfo

	''' <summary>
	''' Interface definition For ApplicationSubsystem
	''' </summary>
	''' <remarks>
	''' </remarks>
	''' <history>
	''' 	05/08/2013	Added Sales Communication
	''' 	9/12/2006	Created
    ''' </history>
    Public Interface IApplicationSubsystem
        Inherits CALNENIX.API.Core.IBusinessObject

        Property Subsystem() As String
        Property SubsystemName() As String
        Property ActiveFlag() As Boolean
        Property LicenseKey() As String
        Property FinancialFlag() As Boolean
        Property ProductFlag() As Boolean
        Property PayPriority() As Integer
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId As Long

        'Child Objects
        ReadOnly Property Parameters() As IApplicationParameters
        ReadOnly Property Types() As IApplicationTypes
        ''' <summary>
        ''' These three collections are typed from CALNENIX.API.GeneralLedgerInfo. With the
        ''' MetaDataInfo, ProductInfo and SecurityInfo members below, this interface depends on all
        ''' four namespaces.
        ''' </summary>
        ReadOnly Property GLARAccountPairs() As CALNENIX.API.GeneralLedgerInfo.IGLARAccountPairs
        ReadOnly Property GLProductAccountDefaults() As CALNENIX.API.GeneralLedgerInfo.IGLProductAccountDefaults
        ReadOnly Property GLRevenueAccountPairs() As CALNENIX.API.GeneralLedgerInfo.IGLRevenueAccountPairs
        ReadOnly Property MetadataLinktables() As CALNENIX.API.MetaDataInfo.IMetadataLinktables
        ReadOnly Property RateStructureDefaultRates() As CALNENIX.API.ProductInfo.IRateStructureDefaultRates
        ReadOnly Property SecurityApplications() As CALNENIX.API.SecurityInfo.ISecurityApplications
        Property SalesCommunicationEnabledFlag() As Boolean
        ReadOnly Property InterfaceParameterCommentes As IApplicationInterfaceParameterCommentes
    End Interface

End Namespace
