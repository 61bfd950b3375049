Imports CALNENIX.API.Core
Namespace BusinessIntelligenceSystemInfo
''' <summary>
''' 1. Brief: This class is used to hold information about CalnenixBusinessIntelligenceDashboardReports
''' 2. Properties
''' List of Properties and their job
'''     PersonaCode = Persona code
'''     PersonaCodeString = Persona code description.
'''     OrganizationId= Organization Id
'''     OrganizationUnitId= Organization Unit Id
'''     ReportName = Report name
'''     ReportPath = Report path
'''     ReportDisplayName= Report display name
'''     AddedBy = User id that added the object
'''     AddedOn = Added on date
'''     ChangedBy = User id that modified the object
'''     ChangedOn = Changed on date
'''     ConcurrencyId = Concurrency control id
''' </summary>
''' <remarks></remarks>
Public Interface IBusinessIntelligenceDashboardReport
    Inherits IBusinessObject

    ''' <summary>
    ''' PersonaCode holds the code object and PersonaCodeString holds a separate text. Both are
    ''' settable, and this contract does not tie one to the other.
    ''' </summary>
    Property PersonaCode As ICode
    Property PersonaCodeString As String
    Property OrganizationId As String
    Property OrganizationUnitId As String
    Property ReportName As String
    Property ReportPath As String
    Property ReportDisplayName As String
    ''' <summary>
    ''' The audit fields and ConcurrencyId are read-only here, so they cannot be set through this
    ''' interface.
    ''' </summary>
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As DateTime
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As DateTime
    ReadOnly Property ConcurrencyId As Int64

End Interface

''' <summary>
''' 1. Brief: This class collection holds information about CalnenixBusinessIntelligenceDashboardReports
''' 2. Collection Filtering Parameters
''' List of the Parameters and their job
'''     PersonaCode = Persona code
'''     OrganizationId= Organization Id
'''     OrganizationUnitId= Organization Unit Id
'''     ReportName = Report name
''' </summary>
''' <remarks></remarks>
Public Interface IBusinessIntelligenceDashboardReports
    Inherits IBusinessObjectCollection

    ''' <summary>
    ''' Items are reached by Integer position, and Add returns an Integer.
    ''' </summary>
    Default ReadOnly Property Item(ByVal nIndex As Integer) As IBusinessIntelligenceDashboardReport
    Function CreateNew() As IBusinessIntelligenceDashboardReport
    Function AddNew() As IBusinessIntelligenceDashboardReport
    Function Add(ByVal Item As IBusinessIntelligenceDashboardReport) As Integer
    Sub Remove(ByVal Item As IBusinessIntelligenceDashboardReport)
    ''' <summary>
    ''' PersonaCode is a String filter here, although the record exposes it as an ICode. All four
    ''' filters are Strings, so a caller may pass Nothing for any of them.
    ''' </summary>
    Sub Fill(PersonaCode As String,
               OrganizationId As String,
               OrganizationUnitId As String,
               ReportName As String)

End Interface
End Namespace
