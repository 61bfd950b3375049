' Declares the collection of solicitor views with an Integer-indexed ItemById and CreateNew,
' AddNew, Add and Remove members. Unlike the other collections here, it declares no Fill.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo
  Public Interface IFundRaisingSolicitorViewList
    Inherits IBusinessObjectCollection

    Default ReadOnly Property ItemById(nIndex As Integer) As IFundRaisingSolicitorView
    Function CreateNew() As IFundRaisingSolicitorView
    Function AddNew() As IFundRaisingSolicitorView
    Overloads Function Add(Item As IFundRaisingSolicitorView) As Integer
    Overloads Sub Remove(Item As IFundRaisingSolicitorView)


  End Interface
End Namespace
