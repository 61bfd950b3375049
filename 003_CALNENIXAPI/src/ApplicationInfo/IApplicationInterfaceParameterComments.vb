' Declares the comment record attached to an interface parameter, identified by Subsystem,
' InterfaceName and ParameterName, with the comment text, read-only audit fields and a
' ConcurrencyId.
Namespace ApplicationInfo
    '-----------------------------------------------------------------------------------------------
    ''' <Summary>
    ''' IApplicationInterfaceParameterComments contains the comments that describe
    ''' an interface parameter.
    ''' </Summary>
    '-----------------------------------------------------------------------------------------------
    Public Interface IApplicationInterfaceParameterComments
        Inherits Core.IBusinessObject

#Region " Properties "
        Property Subsystem() As String
        Property ParameterName() As String
        Property Comments() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ''' <summary>
        ''' ConcurrencyId is read-only, so callers can read it but only the implementation can
        ''' change it.
        ''' </summary>
        ReadOnly Property ConcurrencyId() As Long
        Property InterfaceName() As String
#End Region

    End Interface
End Namespace
