' Declares recipient email addresses for an event and, beneath each address, the products it
' applies to. An address record carries organization, unit, subsystem, event code, a recipient
' type code, the address and an InternalFlag. It reaches its product rows through the read-only
' Products collection. Each product row holds the address id and a product id, read-only product
' details and a read-only link back to its address.
Imports CALNENIX.API.Core

Namespace ApplicationInfo
    Public Interface IApplicationEventEmailAddresses
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Int32) As IApplicationEventEmailAddress
        Overloads Function CreateNew() As IApplicationEventEmailAddress
        Shadows Function AddNew() As IApplicationEventEmailAddress
        Function Add(ByVal Item As IApplicationEventEmailAddress) As Integer

        Overloads Sub Remove(ByVal Item As IApplicationEventEmailAddress)
        Overloads Sub Fill(ByVal ApplicationEventEmailAddressId As Long)
    End Interface

    Public Interface IApplicationEventEmailAddress
        Inherits IBusinessObject

        Property ApplicationEventEmailAddressId As Long
        Property OrganizationId As String
        Property OrganizationUnitId As String
        Property Subsystem As String
        Property EventCode As Core.ICode
        Property EventCodeString As String

        Property RecipientTypeCode As Core.ICode
        Property RecipientTypeCodeString As String
        Property EmailAddress As String
        Property InternalFlag As Boolean

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As Long

        ''' <summary>
        ''' Products returns the child collection. Each product row repeats
        ''' ApplicationEventEmailAddressId, which ties it to this parent address.
        ''' </summary>
        ReadOnly Property Products() As IApplicationEventProducts
    End Interface

#Region " Interface IApplicationEventProduct and IApplicationEventProducts "
    ''' <summary>
    ''' Use this to manage products with email addresses.
    ''' </summary>
    Public Interface IApplicationEventProducts
        Inherits IBusinessObjectCollection

        Default Shadows ReadOnly Property Item(ByVal nIndex As Int32) As IApplicationEventProduct
        Overloads Function CreateNew() As IApplicationEventProduct
        Shadows Function AddNew() As IApplicationEventProduct
        Function Add(ByVal Item As IApplicationEventProduct) As Integer

        Overloads Sub Remove(ByVal Item As IApplicationEventProduct)
        ''' <summary>
        ''' Fill narrows by both the address id and the product id.
        ''' </summary>
        Overloads Sub Fill(ByVal ApplicationEventEmailAddressId As Long, ByVal ProductId As Long)
    End Interface

    Public Interface IApplicationEventProduct
        Inherits IBusinessObject

        Property ApplicationEventEmailAddressId As Long
        Property ProductId As Long

        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As DateTime
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As DateTime
        ReadOnly Property ConcurrencyId() As Long

        ''' <summary>
        ''' ProductCode, ShortName, EmailAddress and RecipientType are read-only Strings that give
        ''' display values without going through ProductInfo or EventEmailAddressInfo.
        ''' </summary>
        ReadOnly Property ProductInfo As ProductInfo.IProduct
        ReadOnly Property ProductCode As String
        ReadOnly Property ShortName As String
        ReadOnly Property EventEmailAddressInfo As IApplicationEventEmailAddress
        ReadOnly Property EmailAddress As String
        ReadOnly Property RecipientType As String


    End Interface
#End Region
End Namespace
