' Declares a run control record with refresh timestamps, a run status, comments and a full refresh
' interval, each coded value paired with a string form. Its collection is filled by the read-only
' Int64 control key.
Imports CALNENIX.API.Core
Namespace BusinessIntelligenceSystemInfo
Public Interface IBusinessIntelligenceRunControl
    Inherits IBusinessObject

    ReadOnly Property ControlKey As Int64
    Property LastRefresh As DateTime
    Property CurrentDate As DateTime
    ''' <summary>
    ''' RunStatus and FullRefreshInterval are ICode objects, and each has a separate String property
    ''' beside it.
    ''' </summary>
    Property RunStatus As ICode
    Property RunStatusString As String
    Property Comments As String
    ''' <summary>
    ''' In this contract NextFullRefresh is a settable DateTime with no stated link to LastRefresh
    ''' or CurrentDate.
    ''' </summary>
    Property NextFullRefresh As DateTime
    Property FullRefreshInterval As ICode
    Property FullRefreshIntervalString As String
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As DateTime
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As DateTime
    ReadOnly Property ConcurrencyId As Int64

End Interface

''' <summary>
''' 1. Brief: This class collection holds information about BusinessIntelligenceRunControls
''' 2. Collection Filtering Parameters
''' List of the Parameters and their job
'''     ControlKey= Control key
''' </summary>
''' <remarks></remarks>
Public Interface IBusinessIntelligenceRunControls
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IBusinessIntelligenceRunControl
    Function CreateNew() As IBusinessIntelligenceRunControl
    Function AddNew() As IBusinessIntelligenceRunControl
    Function Add(ByVal Item As IBusinessIntelligenceRunControl) As Integer
    Sub Remove(ByVal Item As IBusinessIntelligenceRunControl)
    ''' <summary>
    ''' The collection is filtered by ControlKey alone, passed as Long.
    ''' </summary>
    Sub Fill(ControlKey As Long)

End Interface
End Namespace
