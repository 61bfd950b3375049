' Declares a subcode record carrying subsystem, type, code and subcode values, option text, audit
' fields and read-only links to its parent IApplicationType and IApplicationCode. It also carries
' web-facing settings and a product option image held as a byte array. Three methods work on that
' image: one sets it from a file path, one clears it and one loads it.
Option Explicit On
Option Strict On

Imports CALNENIX.CommonFunctions

Namespace ApplicationInfo

    ''' <summary>
    ''' Interface definition For ApplicationSubcode
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    ''' <history>
    ''' 	9/12/2006	Created
    ''' </history>
    Public Interface IApplicationSubcode
        Inherits CALNENIX.API.Core.IBusinessObject

        Property Subsystem() As String
        Property Type() As String
        Property ScreenRestriction() As String
        Property Description() As String
        Property ActiveFlag() As Boolean
        Property StatusChangeDate() As Date
        Property Option1() As String
        Property Option2() As String
        Property Option3() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId As Long

        'Parents
        Property Code() As String
        Property Subcode() As String
        ReadOnly Property ApplicationType() As IApplicationType
        ReadOnly Property ApplicationCode() As IApplicationCode


        Property AccessPointCode() As String
        Property AvailableToWebFlag() As Boolean
        Property UserInstruction() As String
        Property DisplayOrder() As Integer
        ''' <summary>
        ''' The image exists here as raw bytes plus a separate settable change flag.
        ''' SetProductOptionImage and ClearProductOptionImage report success as Boolean, while
        ''' LoadProductOptionImageBytes returns nothing.
        ''' </summary>
        Property ProductOptionImageBytes() As Byte()
        Property IsProductOptionImageChanged() As Boolean
        ''' <summary>
        ''' The three option captions are read-only, unlike Option1 to Option3, so code using this
        ''' interface can read them but not assign them.
        ''' </summary>
        ReadOnly Property SubCodeOption1Caption() As String
        ReadOnly Property SubCodeOption2Caption() As String
        ReadOnly Property SubCodeOption3Caption() As String
        Property AutoPopulateFlag() As Boolean
        Function SetProductOptionImage(ByVal ImagePath As String) As Boolean
        Function ClearProductOptionImage() As Boolean
        Sub LoadProductOptionImageBytes()

    End Interface

End Namespace
