' Declares the typed collection of IOrderExhibitionBoothContact items. Fill takes a single
' OrderExhibitionBoothContactId, so it is keyed by contact id rather than by order and line.
Imports CALNENIX.API.Core

Namespace OrderInfo

Public Interface IOrderExhibitionBoothContacts
    Inherits IBusinessObjectCollection

    Default ReadOnly Property Item(ByVal nIndex As Integer) As IOrderExhibitionBoothContact

  
    Function CreateNew() As IOrderExhibitionBoothContact
    Function AddNew() As IOrderExhibitionBoothContact

    Function Add(ByVal Item As IOrderExhibitionBoothContact) As Integer
    Sub Remove(ByVal Item As IOrderExhibitionBoothContact)

    Sub Fill(ByVal OrderExhibitionBoothContactId As Long)

End Interface
End Namespace
