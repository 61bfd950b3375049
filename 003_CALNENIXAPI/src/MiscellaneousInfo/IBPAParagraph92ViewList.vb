' Narrows IBusinessObjectCollection to IBPAParagraph92View items with typed indexing, creation,
' adding and removal; no Fill is declared.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IBPAParagraph92ViewList
		Inherits IBusinessObjectCollection

		Default ReadOnly Property Item(ByVal nIndex As Integer) As IBPAParagraph92View

		Function CreateNew() As IBPAParagraph92View
		Function AddNew() As IBPAParagraph92View
		Function Add(ByVal Item As IBPAParagraph92View) As Integer
		Sub Remove(ByVal Item As IBPAParagraph92View)


	End Interface
End Namespace
