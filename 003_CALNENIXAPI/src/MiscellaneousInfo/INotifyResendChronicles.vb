' Typed collection of INotifyResendChronicle items. Its Fill is keyed on ResendId, the field the
' item itself exposes read-only.
Imports System
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo 
	   
	Public Interface INotifyResendChronicles
	Inherits IBusinessObjectCollection

		Default Overloads ReadOnly Property Item(ByVal nIndex As Int32) As INotifyResendChronicle
		Function CreateNew() As INotifyResendChronicle
		Function AddNew() As INotifyResendChronicle
		Overloads Function Add( ByVal Item as INotifyResendChronicle) as Int32
		Overloads Sub Remove( ByVal Item as INotifyResendChronicle)
		Overloads Sub Fill( ResendId as Long)

	End Interface 


End Namespace 
