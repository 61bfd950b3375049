' Declares one stored image record with an ImageId key, the image data held in BitmapImage,
' read-only audit fields, and links to the related organization units and customer.
Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo

Namespace ApplicationInfo
    '------------------------------------------------------------------------------
    ''' <Summary>
    ''' IApplicationImage represents a stored image.
    ''' </Summary>
    '------------------------------------------------------------------------------
    Public Interface IApplicationImage
        Inherits IBusinessObject

#Region " Properties "

        Property ImageId() As Long
        ''' <summary>
        ''' The image content is typed String, so binary data has to be put into text form by
        ''' whoever sets it.
        ''' </summary>
        Property BitmapImage() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date

#End Region

#Region " Objects "

        ReadOnly Property OrganizationUnits() As IApplicationOrganizationUnits
        ReadOnly Property Customer() As ICustomer

#End Region

    End Interface
End Namespace
