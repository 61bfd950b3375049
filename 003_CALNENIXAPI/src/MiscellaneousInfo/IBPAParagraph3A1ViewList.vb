' Narrows IBusinessObjectCollection to IBPAParagraph3A1View items; it declares no Fill, unlike the
' paragraph collections.
Imports CALNENIX.API.Core

Namespace MiscellaneousInfo
	Public Interface IBPAParagraph3A1ViewList
		Inherits IBusinessObjectCollection

		Default ReadOnly Property Item(ByVal nIndex As Integer) As IBPAParagraph3A1View

		Function CreateNew() As IBPAParagraph3A1View
		Function AddNew() As IBPAParagraph3A1View
		Function Add(ByVal Item As IBPAParagraph3A1View) As Integer
		Sub Remove(ByVal Item As IBPAParagraph3A1View)


	End Interface
End Namespace
