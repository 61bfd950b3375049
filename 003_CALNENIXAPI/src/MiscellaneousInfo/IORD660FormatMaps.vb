' Typed collection of IORD660FormatMap items. Its Fill takes the four selector fields as strings,
' in the order organization, unit, subsystem, output type.
Imports System
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo 
	   
	Public Interface IORD660FormatMaps
	Inherits IBusinessObjectCollection

		Default Overloads ReadOnly Property Item(ByVal nIndex As Int32) As IORD660FormatMap
		Function CreateNew() As IORD660FormatMap
		Function AddNew() As IORD660FormatMap
		Overloads Function Add( ByVal Item as IORD660FormatMap) as Int32
		Overloads Sub Remove( ByVal Item as IORD660FormatMap)
		Overloads Sub Fill( OrganizationID as String,  OrganizationUnitID as String,  Subsystem as String,  OutputType as String)

	End Interface 


End Namespace 
