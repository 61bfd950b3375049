Namespace ApplicationInfo
    '-----------------------------------------------------------------------------------------------
    ''' <Summary>
    ''' IApplicationInterfaceParameter contains values that control program behaviour related 
    ''' to bulk operations with datasets and interfaces with outside applications.
    ''' </Summary>
    '-----------------------------------------------------------------------------------------------
    Public Interface IApplicationInterfaceParameter
        Inherits Core.IBusinessObject

#Region " Properties "
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property ParameterName() As String
        Property ParameterValue() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        Property InterfaceName() As String
#End Region

#Region " Objects "
        ReadOnly Property ParameterComments() As IApplicationInterfaceParameterCommentes
        Property Comments() As String 'Once the above object is fetched, this can be used to get Comments value of the related Comments object
        ''' <summary>
        ''' Subsystem is the first argument of IApplicationInterfaceParameterCommentes.Fill,
        ''' followed by InterfaceName and ParameterName.
        ''' </summary>
        Property Subsystem() As String
        ''' <summary>
        ''' This contract has no read-only decrypted value beside EncryptedFlag, unlike
        ''' IApplicationInterfaceParameterDetail.
        ''' </summary>
        Property EncryptedFlag() As Boolean
        Property ParameterValueComponent1() As String
        Property ParameterValueComponent2() As String
        Property ParameterValueComponent3() As String
#End Region

    End Interface
End Namespace
