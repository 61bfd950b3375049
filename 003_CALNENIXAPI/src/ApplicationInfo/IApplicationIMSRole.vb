Imports CALNENIX.API.Core

Namespace ApplicationInfo
    '-----------------------------------------------------------------------------
    ''' <Summary>
    ''' IApplicationIMSRole represents an IMS Role.
    ''' </Summary>
    '-----------------------------------------------------------------------------
    Public Interface IApplicationIMSRole
        Inherits Core.IBusinessObject

#Region " Properties "

        Property IMSRole() As String
        Property Description() As String
        ''' <summary>
        ''' Changing ActiveFlag also affects RoleExistsOnServer: a deactivated role is marked as not
        ''' on the server.
        ''' </summary>
        Property ActiveFlag() As Boolean
        Property DisplayOrder() As Integer
        Property ImageFileName() As String
        Property AlternateText() As String
        Property Command() As String
        Property TooltipText() As String

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId() As Long
        ''' <summary>
        ''' Status is read-only and separate from the writable ActiveFlag.
        ''' </summary>
        ReadOnly Property Status() As String

        ''' <summary>
        ''' In a disconnected world on the client we cannot assume that the role
        ''' currently in the sql roles table will match the system.  This flag is 
        ''' used to track whether the role exists on the server or not.  This is 
        ''' set when a sync occurs and also when a role's active flag is changed.
        ''' If a role is made inactive we know it does NOT exist on the server.  
        ''' If an activated role has a sync that confirms it is on the server
        ''' then the flag becomes true.
        ''' </summary>
        Property RoleExistsOnServer() As Boolean

#End Region

#Region " Methods "

        Function GetImageBytes() As Byte()
        ''' <summary>
        ''' SetImage takes a file path and returns a Boolean, so callers must check the result.
        ''' GetImageBytes returns the image as a byte array.
        ''' </summary>
        Function SetImage(ByVal ImagePath As String) As Boolean

#End Region

    End Interface
End Namespace
