' Declares the typed collection of registrant detail lines over IBusinessObjectCollection. The
' default Item property takes an Integer position while Fill takes a Long id, so positions and ids
' are not interchangeable.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo

    Public Interface IFundRaisingEventRegistrantDetails
        Inherits IBusinessObjectCollection

#Region " Properties "

        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingEventRegistrantDetail

#End Region 'Properties

#Region " Methods "

        Overloads Function CreateNew() As IFundRaisingEventRegistrantDetail

        Overloads Function AddNew() As IFundRaisingEventRegistrantDetail

        Overloads Function Add(ByVal Item As IFundRaisingEventRegistrantDetail) As Integer

        Overloads Sub Remove(ByVal Item As IFundRaisingEventRegistrantDetail)

        Overloads Sub Fill(ByVal FundRaisingEventRegistrantDetailId As Long)

#End Region 'Methods

    End Interface

End Namespace
