' Collection contract for ILockBoxParameter settings, indexed by position and loaded by Fill.
Namespace LockBoxInfo
Public Interface ILockBoxParameters
    Inherits CALNENIX.API.Core.IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As ILockBoxParameter
    Function CreateNew() As ILockBoxParameter
    Function AddNew() As ILockBoxParameter
    Function Add(ByVal Item As ILockBoxParameter) As Integer
    Sub Remove(ByVal Item As ILockBoxParameter)
    ''' <summary>
    ''' Fill takes OrganizationUnitId first and OrganizationId second, the reverse of the other Fill
    ''' overloads in these contracts. Because both are Strings, a swapped call still compiles.
    ''' </summary>
    Overloads Sub Fill(ByVal OrganizationUnitId As String, ByVal OrganizationId As String)
End Interface
End Namespace
