Imports CALNENIX.API.Core

Namespace AdvertisingInfo
	''' <summary>
	''' The Advertising Premium Position class handles all functionality for Advertising Premium Positions.
	''' </summary>
	Public Interface IAdvertisingPremiumPosition
		Inherits IBusinessObject

		''' <summary>
		''' Gets or sets the value for the PremiumPositionCode property.
		''' </summary>
		Property PremiumPositionCode As String

		''' <summary>
		''' Gets or sets the value for the Description property.
		''' </summary>
		Property Description As String

		''' <summary>
		''' Gets or sets the value for the EnableForPrintProductFlag property.
		''' </summary>
		Property EnableForPrintProductFlag As Boolean

		''' <summary>
		''' Gets or sets the value for the EnableForWebProductFlag property.
		''' </summary>
		Property EnableForWebProductFlag As Boolean

		''' <summary>
		''' Gets or sets the value for the EnableForAllProductsFlag property.
		''' </summary>
		Property EnableForAllProductsFlag As Boolean

		''' <summary>
		''' Gets or sets the value for the ActiveFlag property.
		''' </summary>
		Property ActiveFlag As Boolean

		''' <summary>
		''' Gets or sets the value for the MaxAvailablePagePercent property.
		''' </summary>
		Property MaxAvailablePagePercent As Decimal

		''' <summary>
		''' Gets the user id that added the AdvertisingPremiumPosition record
		''' </summary>
		ReadOnly Property AddedBy As String

		''' <summary>
		''' Gets the system datestamp when the AdvertisingPremiumPosition record was added 
		''' </summary>
		ReadOnly Property AddedOn As Date

		''' <summary>
		''' Gets the user id that last modified the AdvertisingPremiumPosition record
		''' </summary>
		ReadOnly Property ChangedBy As String

		''' <summary>
		''' Gets the system datestamp when the AdvertisingPremiumPosition record was last modified
		''' </summary>
		ReadOnly Property ChangedOn As Date

		''' <summary>
		''' Gets the concurrency id.
		''' </summary>
		ReadOnly Property ConcurrencyId As Long

		''' <summary>
		''' Provides access to the Advertising Premium Position products collection.
		''' </summary>
		''' <value>
		''' Advertising Products object
		''' </value>
		''' <returns>
		''' Advertising Product objects
		''' </returns>
		ReadOnly Property Products As IAdvertisingProducts

	End Interface
	''' <summary>
	''' Collection of AdvertisingPremiumPosition objects.
	''' </summary>
	Public Interface IAdvertisingPremiumPositions
		Inherits IBusinessObjectCollection

		''' <summary>
		''' Default indexer, so positions(i) returns an IAdvertisingPremiumPosition by Integer
		''' position.
		''' </summary>
		Default ReadOnly Property Item(ByVal nIndex As Integer) As IAdvertisingPremiumPosition
		''' <summary>
		''' CreateNew and AddNew both return IAdvertisingPremiumPosition; each position exposes its
		''' own Products collection of IAdvertisingProducts.
		''' </summary>
		Function CreateNew() As IAdvertisingPremiumPosition
		Function AddNew() As IAdvertisingPremiumPosition
		''' <summary>
		''' Add takes an existing position and returns an Integer.
		''' </summary>
		Function Add(ByVal Item As IAdvertisingPremiumPosition) As Integer
		''' <summary>
		''' Remove takes the position object itself rather than an index, so callers need a
		''' reference from the indexer, Add or AddNew.
		''' </summary>
		Sub Remove(ByVal Item As IAdvertisingPremiumPosition)
		''' <summary>
		''' Fill a list of advertising premium positions.  
		''' </summary>
		''' <param name="PremiumPositionCode">String. Optional. The premium position code.</param>
		Sub Fill(ByVal PremiumPositionCode As String)
	End Interface

End Namespace
