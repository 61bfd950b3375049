Imports System.Data.SqlClient
Imports CALNENIX.API.Core

Namespace AdvertisingInfo
    ''' <summary>
    ''' Typed collection of schedules. CopyAdvertisingSchedule takes a source schedule plus a new id
    ''' and description, and returns an IAdvertisingSchedule.
    ''' </summary>
    Public Interface IAdvertisingSchedules
        Inherits IBusinessObjectCollection

        Default ReadOnly Property Item(ByVal nIndex As Integer) As IAdvertisingSchedule

        Function CreateNew() As IAdvertisingSchedule

        Function AddNew() As IAdvertisingSchedule

        Function Add(ByVal Item As IAdvertisingSchedule) As Integer

        ''' <summary>
        ''' Remove takes the schedule object rather than an index.
        ''' </summary>
        Sub Remove(ByVal Item As IAdvertisingSchedule)
        ''' <param name="OrganizationId">String Organization Id to use to fill by.</param>
        ''' <param name="OrganizationUnitId">String Organization Unit Id to use to fill by.</param>
        ''' <param name="AdvertisingScheduleId">String Advertising Schedule Id to fill by.</param>
        Sub Fill(ByVal OrganizationId As String,
      ByVal OrganizationUnitId As String,
      ByVal AdvertisingScheduleId As String)

        ''' <summary>
        ''' Creates and returns a copy of the IAdvertisingSchedule object passed in.
        ''' </summary>
        Function CopyAdvertisingSchedule(ByVal SourceADVSchedule As IAdvertisingSchedule, ByVal NewScheduleID As String, ByVal Description As String) As IAdvertisingSchedule

    End Interface
End Namespace
