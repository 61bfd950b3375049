Imports CALNENIX.API.Core

Namespace AdvertisingInfo
    ''' <summary>
    ''' The Advertising Schedule class provides access to all information pertinent for an Advertising Schedule
    ''' </summary>
    Public Interface IAdvertisingSchedule
        Inherits IBusinessObject

        ''' <summary>
        ''' Gets or sets the organization id associated with the Advertising Schedule.
        ''' </summary>
        Property OrganizationId As String

        ''' <summary>
        ''' Gets or sets the organization unit id associated with the Advertising Schedule.
        ''' </summary>
        Property OrganizationUnitId As String

        ''' <summary>
        ''' Gets or sets the advertising schedule id associated with the Advertising Schedule.
        ''' </summary>
        Property AdvertisingScheduleId As String

        ''' <summary>
        ''' Gets or sets the active flag associated with the Advertising Schedule.
        ''' </summary>
        Property ActiveFlag As Boolean

        ''' <summary>
        ''' Gets or sets the schedule type code associated with the Advertising Schedule.
        ''' </summary>
        Property ScheduleTypeCode As ICode

        ''' <summary>
        ''' Gets or sets the schedule type code string associated with the Advertising Schedule.
        ''' </summary>
        Property ScheduleTypeCodeString As String

        ''' <summary>
        ''' Gets or sets the description associated with the Advertising Schedule.
        ''' </summary>
        Property Description As String

        ''' <summary>
        ''' Gets the user id that added the AdvertisingSchedule record
        ''' </summary>
        ReadOnly Property AddedBy As String

        ''' <summary>
        ''' Gets the system datestamp when the AdvertisingSchedule record was added 
        ''' </summary>
        ReadOnly Property AddedOn As Date

        ''' <summary>
        ''' Gets the user id that last modified the AdvertisingSchedule record
        ''' </summary>
        ReadOnly Property ChangedBy As String

        ''' <summary>
        ''' Gets the system datestamp when the AdvertisingSchedule record was last modified
        ''' </summary>
        ReadOnly Property ChangedOn As Date

        ''' <summary>
        ''' Gets the concurrency id.
        ''' </summary>
        ReadOnly Property ConcurrencyId As Long

        ''' <summary>
        ''' Gets access to a list of detail years associated with the Advertising Schedule.
        ''' </summary>
        ReadOnly Property DetailYears As IAdvertisingScheduleDetailYears
    End Interface
End Namespace
