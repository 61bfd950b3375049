' Narrows IBusinessObjectCollection to IBPAParagraph91View items with typed indexing, creation,
' adding and removal; no Fill is declared.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IBPAParagraph91ViewList
		Inherits IBusinessObjectCollection

		Default ReadOnly Property Item(ByVal nIndex As Integer) As IBPAParagraph91View

		Function CreateNew() As IBPAParagraph91View
		Function AddNew() As IBPAParagraph91View
		Function Add(ByVal Item As IBPAParagraph91View) As Integer
		Sub Remove(ByVal Item As IBPAParagraph91View)


	End Interface
End Namespace
