Imports CALNENIX.API.Core

Namespace ApplicationInfo
    ''' <summary>
    ''' Collection of postal codes. Fill takes the postal code and the city together as strings, and
    ''' country is not among the Fill arguments.
    ''' </summary>
    Public Interface IApplicationPostalCodes
        Inherits Core.IBusinessObjectCollection

        ReadOnly Property Item(
            ByVal nIndex As Integer
        ) As IApplicationPostalCode

        Function CreateNew() As IApplicationPostalCode
        Function AddNew() As IApplicationPostalCode
        Function Add(
            ByVal Item As IApplicationPostalCode
        ) As Integer

        Sub Remove(
            ByVal Item As IApplicationPostalCode
        )

        ''' <summary>
        ''' Country cannot narrow this call, because only the postal code and city are taken.
        ''' </summary>
        Sub Fill(
            ByVal PostalCode As String,
            ByVal City As String
        )

    End Interface


    ''' <summary>
    ''' One postal code record. StateCode is a plain String, while CountryCode is an ICode with a
    ''' CountryCodeString twin, so only the country goes through the code form. The audit fields are
    ''' read-only, and ConcurrencyId is a Long.
    ''' </summary>
    Public Interface IApplicationPostalCode
        Inherits IBusinessObject

#Region " Public Interface "

#Region " Properties "

        ''' <summary>
        ''' Gets/Sets the Postal code.
        ''' </summary>
        Property PostalCode() As String

        ''' <summary>
        ''' Gets/Sets the City of postal code.
        ''' </summary>
        Property City() As String

        ''' <summary>
        ''' Gets/Sets the State Code of Postal code.
        ''' </summary>
        Property StateCode() As String

        ''' <summary>
        ''' Gets/Sets the Main City of Postal code.
        ''' </summary>
        Property MainCity() As String

        ''' <summary>
        ''' Gets/Sets the Country Code of Postal code.
        ''' </summary>
        Property CountryCode() As ICode

        ''' <summary>
        ''' Gets/Sets the Country String.
        ''' </summary>
        Property CountryCodeString() As String

        ''' <summary>
        ''' Gets the Id of the user who added this record.
        ''' </summary>
        ReadOnly Property AddedBy() As String

        ''' <summary>
        ''' Get the date and time at which this current version of this record
        ''' was added.
        ''' </summary>
        ReadOnly Property AddedOn() As DateTime

        ''' <summary>
        ''' Get the Id of the user logged on when this current version of this 
        ''' record was saved.
        ''' </summary>
        ReadOnly Property ChangedBy() As String

        ''' <summary>
        ''' Get the date and time at which this current version of this record
        ''' was saved.
        ''' </summary>
        ReadOnly Property ChangedOn() As DateTime

        ''' <summary>
        ''' Get the concurrency Id of this record.
        ''' </summary>
        ReadOnly Property ConcurrencyId() As Long
#End Region

#End Region

    End Interface

End Namespace
