Imports CALNENIX.API.Core
Namespace BusinessIntelligenceSystemInfo
Public Interface IBusinessIntelligenceFactAnalysis
    Inherits IBusinessObject

    ''' <summary>
    ''' All five keys are read-only Strings, although CategoryKey and PeriodKey are Int64 on the
    ''' dimension records. Matching against those records needs a conversion.
    ''' </summary>
    ReadOnly Property CategoryKey As String
    ReadOnly Property PeriodKey As String
    ReadOnly Property ProductKey As String
    ReadOnly Property StateKey As String
    ReadOnly Property SubsystemKey As String
    ''' <summary>
    ''' Value is a String, so any numeric use of it must parse the text first.
    ''' </summary>
    Property Value As String

End Interface

''' <summary>
''' 1. Brief: This class collection holds information about BusinessIntelligenceFactAnalysies
''' 2. Collection Filtering Parameters
''' List of the Parameters and their job
'''     CategoryKey= Category key
'''     PeriodKey= Period key
'''     ProductKey= Product key
'''     StateKey= State key
'''     SubsystemKey= Subsystem key
''' </summary>
''' <remarks></remarks>
Public Interface IBusinessIntelligenceFactAnalysies
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IBusinessIntelligenceFactAnalysis
    Function CreateNew() As IBusinessIntelligenceFactAnalysis
    Function AddNew() As IBusinessIntelligenceFactAnalysis
    Function Add(ByVal Item As IBusinessIntelligenceFactAnalysis) As Integer
    Sub Remove(ByVal Item As IBusinessIntelligenceFactAnalysis)
    Sub Fill(CategoryKey As String,
               PeriodKey As String,
               ProductKey As String,
               StateKey As String,
               SubsystemKey As String)

End Interface
End Namespace
