' Declares one parameter row belonging to an interface parameter master. It is located by
' organization, organization unit, interface name, extension, record type and parameter name, and
' holds the value, display and required settings, an encryption flag and a read-only decrypted
' view of the value.
Namespace ApplicationInfo
    '-----------------------------------------------------------------------------------------------
    ''' <Summary>
    ''' IApplicationInterfaceParameterDetail represents a single parameter value
    ''' of an interface parameter master.
    ''' </Summary>
    '-----------------------------------------------------------------------------------------------
    Public Interface IApplicationInterfaceParameterDetail
        Inherits Core.IBusinessObject

#Region " Properties "
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property ParameterName() As String
        Property ParameterValue() As String
        ''' <summary>
        ''' DisplaySequence is a String, so sorting by it is textual unless the caller converts it;
        ''' for example "10" sorts before "9".
        ''' </summary>
        Property DisplaySequence() As String
        Property RequiredFlag() As Boolean
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        Property InterfaceName() As String
        Property InterfaceExt() As String
        Property RecordType() As String
        Property EncryptedFlag() As Boolean
        ReadOnly Property ParameterValueDecrypted() As String
#End Region

    End Interface
End Namespace
