Imports CALNENIX.API.Core

Namespace MeetingInfo
  ''' <summary>
  ''' Links a session product, by ProductId, to a track code and to the base product named by
  ''' ParentProductId.
  ''' </summary>
  Public Interface IMeetingSessionProductTrack   
     Inherits CALNENIX.API.Core.IBusinessObject


  '''<summary>
  '''Product Id
  '''</summary>
  Property ProductId() As Long

  '''<summary>
  '''Code used to identify track
  '''</summary>
  Property SessionTrackCode() As CALNENIX.API.Core.ICode

  ''' <summary>
  ''' This is the plain-text form of SessionTrackCode, and it is the form Fill expects.
  ''' </summary>
  Property SessionTrackCodeString() As String

  '''<summary>
  '''Product identifier of base product
  '''</summary>
  Property ParentProductId() As Long

  '''<summary>
  '''User assigned to record
  '''</summary>
  ReadOnly Property AddedBy() As String

  '''<summary>
  '''Date/time record added
  '''</summary>
  ReadOnly Property AddedOn() As Date

  '''<summary>
  '''User last assigned to track
  '''</summary>
  ReadOnly Property ChangedBy() As String

  '''<summary>
  '''Date/time last record changed
  '''</summary>
  ReadOnly Property ChangedOn() As Date

  '''<summary>
  '''Number used to track changes to the object.
  '''</summary>
  ReadOnly Property ConcurrencyId() As Int64

  '''<summary>
  '''Reference to the overall meeting description
  '''</summary>
  ReadOnly Property SessionSummary() As String

  '''<summary>
  '''Indexed collection of tracks defined within the meeting
  '''</summary>
  ReadOnly Property ParentTrackList() As CALNENIX.API.Core.ICodeList

  End Interface

  Public Interface IMeetingSessionProductTracks
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IMeetingSessionProductTrack
    Function CreateNew() As IMeetingSessionProductTrack
    Function AddNew() As IMeetingSessionProductTrack
    Function Add(ByVal Item As IMeetingSessionProductTrack) As Integer
    Sub Remove(ByVal Item As IMeetingSessionProductTrack)
    ''' <summary>
    ''' SessionTrackCode is passed as a String, matching SessionTrackCodeString rather than the
    ''' ICode property.
    ''' </summary>
    Sub Fill(ByVal ProductId As Long, SessionTrackCode As String)
  End Interface

  
End Namespace
