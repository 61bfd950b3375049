Imports CALNENIX.API.Core
Namespace BusinessIntelligenceSystemInfo
Public Interface IBusinessIntelligenceDimSubsystem
    Inherits IBusinessObject

    ''' <summary>
    ''' SubsystemKey is a read-only String, unlike the Int64 keys of the category and period
    ''' dimensions.
    ''' </summary>
    ReadOnly Property SubsystemKey As String
    Property Subsystem As String
    Property SubsystemName As String
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As DateTime
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As DateTime
    ReadOnly Property ConcurrencyId As Int64

End Interface

''' <summary>
''' 1. Brief: This class collection holds information about BusinessIntelligenceDimSubsystems
''' 2. Collection Filtering Parameters
''' List of the Parameters and their job
'''     SubsystemKey= Subsystem key
''' </summary>
''' <remarks></remarks>
Public Interface IBusinessIntelligenceDimSubsystems
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IBusinessIntelligenceDimSubsystem
    Function CreateNew() As IBusinessIntelligenceDimSubsystem
    Function AddNew() As IBusinessIntelligenceDimSubsystem
    Function Add(ByVal Item As IBusinessIntelligenceDimSubsystem) As Integer
    Sub Remove(ByVal Item As IBusinessIntelligenceDimSubsystem)
    ''' <summary>
    ''' Fill filters on the String key, and a caller may pass Nothing.
    ''' </summary>
    Sub Fill(SubsystemKey As String)

End Interface
End Namespace
