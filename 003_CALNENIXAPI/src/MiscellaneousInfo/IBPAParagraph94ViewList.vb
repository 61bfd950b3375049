' Narrows IBusinessObjectCollection to IBPAParagraph94View items with typed indexing, creation,
' adding and removal; no Fill is declared.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IBPAParagraph94ViewList
		Inherits IBusinessObjectCollection

		Default ReadOnly Property Item(ByVal nIndex As Integer) As IBPAParagraph94View

		Function CreateNew() As IBPAParagraph94View
		Function AddNew() As IBPAParagraph94View
		Function Add(ByVal Item As IBPAParagraph94View) As Integer
		Sub Remove(ByVal Item As IBPAParagraph94View)


	End Interface
End Namespace
