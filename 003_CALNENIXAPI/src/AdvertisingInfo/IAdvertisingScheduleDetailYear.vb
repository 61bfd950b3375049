Imports CALNENIX.API.Core

Namespace AdvertisingInfo

    ''' <summary>
    ''' The Advertising Detail Year class provides access to all information pertinent to an Advertising Detail Year
    ''' that is associated with an Advertising Schedule.
    ''' </summary>
    Public Interface IAdvertisingScheduleDetailYear
        Inherits IBusinessObject

        ''' <summary>
        ''' Gets or sets the advertising schedule id associated with the Advertising Detail Year.
        ''' </summary>
        Property AdvertisingScheduleId As String

        ''' <summary>
        ''' Gets or sets the rate card year code object associated with the Advertising Detail Year.
        ''' </summary>
        Property RateCardYearCode As ICode

        ''' <summary>
        ''' Gets or sets the rate card year code string associated with the Advertising Detail Year.
        ''' </summary>
        Property RateCardYearCodeString As String

        ''' <summary>
        ''' Gets or sets the rate code object associated with the Advertising Detail Year.
        ''' </summary>
        Property RateCode As ICode

        ''' <summary>
        ''' Gets or sets the rate code string associated with the Advertising Detail Year.
        ''' </summary>
        Property RateCodeString As String

        ''' <summary>
        ''' Gets or sets the organization id associated with the Advertising Detail Year.
        ''' </summary>
        Property OrganizationId As String

        ''' <summary>
        ''' Gets or sets the organization unit id associated with the Advertising Detail Year.
        ''' </summary>
        Property OrganizationUnitId As String

        ''' <summary>
        ''' Gets or sets the price associated with the Advertising Detail Year.
        ''' </summary>
        Property Price As Decimal

        ''' <summary>
        ''' Gets or sets the taxable amount associated with the Advertising Detail Year.
        ''' </summary>
        Property TaxableAmount As Decimal

        ''' <summary>
        ''' Gets the user id that added the AdvertisingScheduleDetailYear record
        ''' </summary>
        ReadOnly Property AddedBy As String

        ''' <summary>
        ''' Gets the system datestamp when the AdvertisingScheduleDetailYear record was added 
        ''' </summary>
        ReadOnly Property AddedOn As Date

        ''' <summary>
        ''' Gets the user id that last modified the AdvertisingScheduleDetailYear record
        ''' </summary>
        ReadOnly Property ChangedBy As String

        ''' <summary>
        ''' Gets the system datestamp when the AdvertisingScheduleDetailYear record was last modified
        ''' </summary>
        ReadOnly Property ChangedOn As Date

        ''' <summary>
        ''' Gets the concurrency id.
        ''' </summary>
        ReadOnly Property ConcurrencyId As Long

        ''' <summary>
        ''' Gets or sets the currency code associated with the Advertising Detail Year.
        ''' </summary>
        Property CurrencyCode As ICode

        ''' <summary>
        ''' Gets or sets the currency code string associated with the Advertising Detail Year.
        ''' </summary>
        Property CurrencyCodeString As String

        ''' <summary>
        ''' Gets or sets the rate structure associated with the Advertising Detail Year.
        ''' </summary>
        Property RateStructure As ICode

        ''' <summary>
        ''' Gets or sets the rate structure string associated with the Advertising Detail Year.
        ''' </summary>
        Property RateStructureString As String

    End Interface
End Namespace
