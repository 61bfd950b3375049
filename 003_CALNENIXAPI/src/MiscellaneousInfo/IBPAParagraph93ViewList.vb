' Narrows IBusinessObjectCollection to IBPAParagraph93View items with typed indexing, creation,
' adding and removal; no Fill is declared.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IBPAParagraph93ViewList
		Inherits IBusinessObjectCollection

		Default ReadOnly Property Item(ByVal nIndex As Integer) As IBPAParagraph93View

		Function CreateNew() As IBPAParagraph93View
		Function AddNew() As IBPAParagraph93View
		Function Add(ByVal Item As IBPAParagraph93View) As Integer
		Sub Remove(ByVal Item As IBPAParagraph93View)


	End Interface
End Namespace
