' Declares the header record for an interface's parameters, keyed by organization, organization
' unit, interface name and extension, with read-only audit fields and two child collections for
' its parameter details and IMS roles.
Imports CALNENIX.API.Core

Namespace ApplicationInfo
    '-----------------------------------------------------------------------------------------------
    ''' <Summary>
    ''' IApplicationInterfaceParameterMaster contains values that control program behaviour related 
    ''' to bulk operations with datasets and interfaces with outside applications.
    ''' </Summary>
    '-----------------------------------------------------------------------------------------------
    Public Interface IApplicationInterfaceParameterMaster
        Inherits IBusinessObject
#Region "Properties"
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        ''' <summary>
        ''' The interface name is offered both as an ICode and as the plain String
        ''' InterfaceNameString. The contract does not tie the two, so callers should not assume
        ''' that setting one updates the other.
        ''' </summary>
        Property InterfaceName() As ICode
        Property InterfaceNameString() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        Property InterfaceExt() As String
#End Region

#Region "Objects"
        ReadOnly Property Details() As IApplicationInterfaceParameterDetails
        ReadOnly Property IMSRoles() As IApplicationIMSRoles
#End Region


    End Interface
End Namespace
