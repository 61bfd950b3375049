' A badge layout identified by a Long id and a configuration code, scoped by organization and
' unit. It has a badge size as ICode and String, switches for logo, registrant photo and web
' display, a DefaultFlag and a BadgeFormat string. Its field lines sit in the read-only
' ConfigDetails collection, whose rows refer back through MeetingBadgeConfigMasterId.
Option Strict Off
Option Explicit On
Namespace MeetingInfo
	Public Interface IMeetingBadgeConfigMaster
		Inherits CALNENIX.API.Core.IBusinessObject
		Property MeetingBadgeConfigMasterId() As Long
		Property BadgeConfigurationCode() As String
		Property BadgeDescription() As String
		Property DefaultFlag() As Boolean
		''' <summary>
		''' Core.ICode resolves through the enclosing CALNENIX.API namespace. A namespace named Core
		''' inside MeetingInfo would shadow it.
		''' </summary>
		Property BadgeSizeCode() As Core.ICode
		Property BadgeSizeCodeString() As String
		Property DisplayLogoFlag() As Boolean
		Property DisplayRegistrantPhotoFlag() As Boolean
		Property DisplayBadgeOnWebFlag() As Boolean
        ReadOnly Property AddedBy As String
        ReadOnly Property AddedOn() As Date
        ReadOnly Property ChangedBy As String
        ReadOnly Property ChangedOn() As Date

        ReadOnly Property ConcurrencyId() As Long
        ReadOnly Property ConfigDetails() As IMeetingBadgeConfigDetails
        Property OrganizationId() As String
        Property OrganizationUnitId() As String
        Property BadgeFormat() As String
        ''' <summary>
        ''' GetBadgeHTML takes one Boolean and returns the badge as a String.
        ''' </summary>
        Function GetBadgeHTML(ByVal HTML As Boolean) As String
    End Interface
End Namespace
