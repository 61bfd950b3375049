' Serializable message carrying an application type name and an association name; it implements
' the unsigned message interface rather than inheriting the access-token base.
Option Explicit On
Option Strict On

Imports Microsoft.VisualBasic
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication
Imports CALNENIX.RemotingMessages

Namespace Server.ResourceStorage.AutoUpdaterMessages
' Direction: C -> S
<Serializable()> _
Public Class ApplicationListRequest
    Implements IMessage, IMessageWithoutSign

    Public Property AppTypeName() As String

    Public Property AssociationName() As String
End Class
End Namespace
