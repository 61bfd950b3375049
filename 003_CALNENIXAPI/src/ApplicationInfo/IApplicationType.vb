' Declares a type record with description, system and fixed-codes flags, code length, screen
' restriction, status date, audit fields and a child Codes collection. Each code option from 1 to
' 6 comes as a triple of text, required flag and caption. The type also links to a subsystem and
' to an image resize code, each as an ICode object with a String twin.
Option Explicit On
Option Strict On

Imports CALNENIX.CommonFunctions


Namespace ApplicationInfo

    ''' <summary>
    ''' Interface definition For ApplicationType
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    ''' <history>
    ''' 	9/12/2006	Created
    ''' </history>
    Public Interface IApplicationType
        Inherits CALNENIX.API.Core.IBusinessObject

        Property Type() As String
        Property Description() As String
        Property SystemFlag() As Boolean
        Property FixedCodesFlag() As Boolean
        Property CodeLength() As Integer
        Property ScreenRestriction() As String
        Property ActiveFlag() As Boolean
        Property StatusChangeDate() As Date
        Property Option1() As String
        Property Option2() As String
        Property Option3() As String
        Property CodeOption1RequiredFlag() As Boolean
        Property CodeOption2RequiredFlag() As Boolean
        Property CodeOption3RequiredFlag() As Boolean
        Property CodeOption1Caption() As String
        Property CodeOption2Caption() As String
        Property CodeOption3Caption() As String
        ReadOnly Property AddedBy() As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy() As String
        ReadOnly Property ChangedOn() As Date
        ReadOnly Property ConcurrencyId As Long

        'Child Objects
        ReadOnly Property Codes() As IApplicationCodes

        ''' <summary>
        ''' Options 4 to 6 repeat the pattern of options 1 to 3. Here each option's text, required
        ''' flag and caption sit together, whereas options 1 to 3 above are grouped by kind.
        ''' </summary>
        Property Option4() As String
        Property CodeOption4RequiredFlag() As Boolean
        Property CodeOption4Caption() As String
        Property Option5() As String
        Property CodeOption5RequiredFlag() As Boolean
        Property CodeOption5Caption() As String
        Property Option6() As String
        Property CodeOption6RequiredFlag() As Boolean
        Property CodeOption6Caption() As String
        Property PrimaryCode() As String
		Property Subsystem As CALNENIX.API.Core.ICode
		Property SubsystemString As String
		''' <summary>
		''' AllowImageFlag and ImageResizeCode are separate members, and nothing in this interface
		''' ties one to the other.
		''' </summary>
		Property AllowImageFlag As Boolean
		Property ImageResizeCode As CALNENIX.API.Core.ICode
		Property ImageResizeCodeString As String

	End Interface

End Namespace
