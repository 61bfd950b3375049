' Defines a lock box map header keyed by organization, unit and MapId, with a complex-file flag
' and the map master records beneath it.
Namespace LockBoxInfo
Public Interface ILockBoxMap
    Inherits CALNENIX.API.Core.IBusinessObject

#Region " Foreign Key Properties "

    Property OrganizationId() As String
    Property OrganizationUnitId() As String
    Property MapId() As String
    ''' <summary>
    ''' ComplexFileFlag also appears on ILockBoxMapMaster, so the flag exists at both the map level
    ''' and the record-type level.
    ''' </summary>
    Property ComplexFileFlag() As Boolean
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As Date
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As Date
    ReadOnly Property ConcurrencyId() As Long

#End Region

#Region " Child Properties "
    ReadOnly Property LckMapMasters() As ILockBoxMapMasters
#End Region

End Interface
End Namespace
