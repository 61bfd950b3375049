Imports CALNENIX.API.Core
Namespace BusinessIntelligenceSystemInfo
Public Interface IBusinessIntelligenceDimState
    Inherits IBusinessObject

    ''' <summary>
    ''' StateKey is a read-only String, while CountryCode and StateCode are settable. Nothing in
    ''' this contract derives the key from the two codes.
    ''' </summary>
    ReadOnly Property StateKey As String
    Property CountryCode As String
    Property StateCode As String
    Property Country As String
    Property State As String
    ReadOnly Property AddedBy As String
    ReadOnly Property AddedOn As DateTime
    ReadOnly Property ChangedBy As String
    ReadOnly Property ChangedOn As DateTime
    ReadOnly Property ConcurrencyId As Int64

End Interface

''' <summary>
''' 1. Brief: This class collection holds information about BusinessIntelligenceDimStates
''' 2. Collection Filtering Parameters
''' List of the Parameters and their job
'''     StateKey= State key
''' </summary>
''' <remarks></remarks>
Public Interface IBusinessIntelligenceDimStates
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IBusinessIntelligenceDimState
    Function CreateNew() As IBusinessIntelligenceDimState
    Function AddNew() As IBusinessIntelligenceDimState
    Function Add(ByVal Item As IBusinessIntelligenceDimState) As Integer
    Sub Remove(ByVal Item As IBusinessIntelligenceDimState)
    ''' <summary>
    ''' The filter is a String, matching StateKey, so a caller may pass Nothing.
    ''' </summary>
    Sub Fill(StateKey As String)

End Interface
End Namespace
