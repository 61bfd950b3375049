' Maps an organization, organization unit, subsystem and output type to a report definition file.
' Organization, unit and output type each come as an ICode plus a string. Subsystem is a plain
' string with a read-only SubsystemList code list beside it.
Imports System
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo 
	
	Public Interface IORD660FormatMap
	Inherits IBusinessObject

		ReadOnly Property AddedBy() As String
		ReadOnly Property AddedOn() As DateTime
		ReadOnly Property ChangedBy() As String
		ReadOnly Property ChangedOn() As DateTime
		ReadOnly Property ConcurrencyId() As Long
		Property OrganizationID() As ICode
		Property OrganizationIDString() As String
		Property OrganizationUnitID() As ICode
		Property OrganizationUnitIDString() As String
		Property OutputType() As ICode
		Property OutputTypeString() As String
		Property ReportDefinitionFile() As String
		Property Subsystem() As String
		ReadOnly Property SubsystemList() As ICodeList


	End Interface 


End Namespace 
