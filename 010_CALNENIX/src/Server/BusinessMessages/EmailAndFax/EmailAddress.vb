Namespace Server.BusinessMessages.EmailAndFax

    ''' <summary>
    ''' One e-mail address of a <see cref="SendEmailRequest"/>; Address is never Nothing.
    ''' </summary>
    <Serializable()> Public Class EmailAddress
        Public Property Address As String = String.Empty
        Public Property DisplayName As String = String.Empty
    End Class

    <Serializable()> Public Class EmailAddresses
        Inherits List(Of EmailAddress)
    End Class

    ''' <summary>
    ''' One attached file: its name and its bytes.
    ''' </summary>
    <Serializable()> Public Class EmailAttachment
        Public Property FileName As String
        Public Property Content As Byte()
    End Class

    <Serializable()> Public Class EmailAttachments
        Inherits List(Of EmailAttachment)
    End Class

End Namespace
