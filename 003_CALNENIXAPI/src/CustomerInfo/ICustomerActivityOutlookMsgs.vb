' Defines the contract for an Outlook message record and its typed collection; ICustomerActivity
' returns one through its read-only CustomerActivityOutlookMsgInfo. Unlike its sibling contracts,
' it declares no audit or ConcurrencyId members.
Option Explicit On
Option Strict On 
Namespace CustomerInfo

    Public Interface ICustomerActivityOutlookMsg
        Inherits CALNENIX.API.Core.IBusinessObject

        '--> file object fields
        Property CustomerActivityMsgId() As Long
        Property CustomerActivityMsgType() As String
        Property MessageCreationTime() As DateTime
        Property MessageSubject() As String
        Property MessageSender() As String
        Property MessageFileName() As String
        Property MessageFile() As String
        ''' <summary>
        ''' AttachmentFlag is typed String, not Boolean, so callers compare text rather than test a
        ''' flag.
        ''' </summary>
        Property AttachmentFlag() As String
        Property MessageType() As String

    End Interface

    Public Interface ICustomerActivityOutlookMsgs
        Inherits CALNENIX.API.Core.IBusinessObjectCollection

        '--> properties
        Shadows ReadOnly Property Item(ByVal nIndex As Integer) As ICustomerActivityOutlookMsg

        '--> methods
        Function CreateNew() As ICustomerActivityOutlookMsg
        Function AddNew() As ICustomerActivityOutlookMsg
        Function Add(ByVal Item As ICustomerActivityOutlookMsg) As Integer
        Shadows Sub Remove(ByVal Item As ICustomerActivityOutlookMsg) 'this is to remove from the array (not db)
        Sub Fill(ByVal CustomerActivityMsgId As Long)

    End Interface

End Namespace
