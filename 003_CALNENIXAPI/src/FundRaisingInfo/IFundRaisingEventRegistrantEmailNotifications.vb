' Declares the typed collection of registrant email notifications. Remove takes the item itself
' instead of a position, Item reads by Integer position, and Fill loads by a Long id.
Imports CALNENIX.API.Core
Namespace FundRaisingInfo

    Public Interface IFundRaisingEventRegistrantEmailNotifications
        Inherits IBusinessObjectCollection

#Region " Properties "

        Default Overloads ReadOnly Property Item(ByVal nIndex As Integer) As IFundRaisingEventRegistrantEmailNotification

#End Region 'Properties

#Region " Methods "

        Overloads Function CreateNew() As IFundRaisingEventRegistrantEmailNotification

        Overloads Function AddNew() As IFundRaisingEventRegistrantEmailNotification

        Overloads Function Add(ByVal Item As IFundRaisingEventRegistrantEmailNotification) As Integer

        Overloads Sub Remove(ByVal Item As IFundRaisingEventRegistrantEmailNotification)

        Overloads Sub Fill(ByVal FundRaisingEventRegistrantEmailNotificationId As Long)

#End Region 'Methods

    End Interface

End Namespace
