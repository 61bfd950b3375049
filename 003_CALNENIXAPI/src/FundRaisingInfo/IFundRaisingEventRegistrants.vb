' Declares the typed registrants collection. Beyond the usual positional access, create, add,
' remove and Fill members, it adds MoveWalker, which takes a registrant id as a Long and returns a
' Long.
Imports CALNENIX.API.Core

Namespace FundRaisingInfo

    Public Interface IFundRaisingEventRegistrants
        Inherits IBusinessObjectCollection
        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingEventRegistrant
        Overloads Function CreateNew() As IFundRaisingEventRegistrant
        Overloads Function AddNew() As IFundRaisingEventRegistrant
        Overloads Function Add(ByVal Item As IFundRaisingEventRegistrant) As Integer
        Overloads Sub Remove(ByVal Item As IFundRaisingEventRegistrant)
        Overloads Sub Fill(ByVal FundRaisingEventRegistrantId As Long)
        Overloads Function MoveWalker(ByVal RegistrantID As Long) As Long

    End Interface

End Namespace
