Imports CALNENIX.API.Core
Imports CALNENIX.API.CustomerInfo

Namespace ApplicationInfo
    ''' <summary>
    ''' Application Code class provides access to all data related to the custom code that the user defines
    ''' </summary>
    Public Interface IApplicationCode

        Inherits IBusinessObject
        ''' <summary>
        ''' Type, together with Subsystem and Code, gives the three values IApplicationCodes.Fill
        ''' selects by.
        ''' </summary>
        Property Type As String
        Property Description As String
        Property SystemFlag As Boolean
        Property DisplayOrder As Integer
        Property ScreenRestriction As String

        Property ActiveFlag As Boolean

        Property StatusChangeDate As Date

        Property AutoPopulateFlag As Boolean

        Property AvailableToWebFlag As Boolean

        Property Option1 As String

        Property Option2 As String

        Property Option3 As String

        ''' <summary>
        ''' Only three subcode required flags and captions exist, matching Option1 to Option3, while
        ''' option values run to Option6.
        ''' </summary>
        Property SubcodeOption1RequiredFlag As Boolean

        Property SubcodeOption2RequiredFlag As Boolean

        Property SubcodeOption3RequiredFlag As Boolean

        Property SubcodeOption1Caption As String

        Property SubcodeOption2Caption As String

        Property SubcodeOption3Caption As String

        ReadOnly Property AddedBy As String

        ReadOnly Property AddedOn As Date

        ReadOnly Property ChangedBy As String

        ReadOnly Property ChangedOn As Date

        ReadOnly Property ConcurrencyId As Long

        ReadOnly Property Subcodes As ApplicationInfo.IApplicationSubcodes
        Property Option4 As String

        ''' <summary>
        ''' <para>Provides access to the ApplicationCode Securities</para>
        ''' </summary>
        ''' <returns>A ApplicationCodeSecurity object</returns>
        ReadOnly Property Securities As CALNENIX.API.ApplicationInfo.IApplicationCodeSecurities

        ''' <summary>
        ''' Subsystem is an ICode here with a String twin, while IApplicationCodeSecurity holds
        ''' Subsystem as a plain String.
        ''' </summary>
        Property Subsystem As ICode
        Property SubsystemString As String
        ''' <summary>
        ''' NumberOfSubcodes is ReadOnly and cannot be assigned; Subcodes holds the subcode
        ''' collection.
        ''' </summary>
        ReadOnly Property NumberOfSubcodes As Integer
        Property Code As String
        Property PrimarySubcode As String
        ReadOnly Property ApplicationType As ApplicationInfo.IApplicationType

        ''' <summary>
        ''' Option captions are ReadOnly, while the matching Option values are settable.
        ''' </summary>
        ReadOnly Property Option1Caption As String

        ReadOnly Property Option2Caption As String

        ReadOnly Property Option3Caption As String

        ReadOnly Property Option4Caption As String

        ''' <summary>
        ''' CanHaveSpecialSecurity is ReadOnly; the Securities collection holds the code's
        ''' IApplicationCodeSecurity rows.
        ''' </summary>
        ReadOnly Property CanHaveSpecialSecurity As Boolean
        ReadOnly Property Option5Caption As String
        ReadOnly Property Option6Caption As String
        Property CustomerAddressDetailStructures As ICustomerAddressDetailStructures
        Property Option5 As String

        Property Option6 As String


        ''' <summary>
        ''' Gets or sets the current ApplicationCode's access point
        ''' </summary>
        Property AccessPointCode As String

        ''' <summary>
        ''' Gets or sets the chosen application's particulars instruction text
        ''' </summary>
        Property UserInstruction As String


        ''' <summary>
        ''' Gets or sets the help text for the Application Code
        ''' </summary>
        Property HelpText As String

        ''' <summary>
        ''' Gets or sets the resource id
        ''' </summary>
        Property ResourceId As Long

        ''' <summary>
        ''' Provides access to the ApplicationResource object
        ''' </summary>
        ReadOnly Property ResourceInfo As ApplicationInfo.IApplicationResource

        ''' <summary>
        ''' Add the resource information to the table
        ''' </summary>
        ''' <param name="FilePath">Required. String. File path...pdf or other type of file</param>
        Sub AddResource(ByVal FilePath As String)

        ''' <summary>
        ''' Deletes the resource for the application code.
        ''' </summary>
        Sub DeleteResource()

    End Interface
End Namespace
