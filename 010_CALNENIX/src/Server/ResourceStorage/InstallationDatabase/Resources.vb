' Message contracts for reading and updating client installation data. The info request carries
' four names that identify an installation, and its response returns a DataSet_Installation. Both
' of these are marked IMessageWithoutSign. The update request and update response derive from
' MessageWithAccessToken instead, and the update response reports only a Boolean outcome.
Imports CALNENIX.Messaging

Namespace Server.ResourceStorage.InstallationDatabase

#Region "Client Installation Info"

  <Serializable()> _
  Public Class ClientInstallationInfoRequest
    Implements IMessage, Messaging.Authentication.IMessageWithoutSign

    Public Property AssociationName As String
    Public Property EnvironmentName As String
    Public Property AppTypeName As String
    Public Property VersionName As String
  End Class

  <Serializable()> _
  Public Class ClientInstallationInfoResponse
    Implements IMessage, Messaging.Authentication.IMessageWithoutSign

    ''' <summary>
    ''' Whole installation dataset for the requested association, environment, application type and
    ''' version names. Being Serializable lets it travel inside the message.
    ''' </summary>
    Public Property InstallationInfo As DataSet_Installation

  End Class

  ''' <summary>
  ''' Update request carrying a user id, an operation string and an account expiration date. No
  ''' check is made here on which Operation values are accepted.
  ''' </summary>
  <Serializable()> _
  Public Class ClientInstallationInfoUpdateRequest
    Inherits Messaging.Authentication.MessageWithAccessToken

    Private val_UserId As String
    Private val_Operation As String
    Private val_AccountExpirationDate As Date

    Public Property UserId As String
      Get
        Return val_UserId
      End Get
      Set(value As String)
        val_UserId = value
      End Set
    End Property

    Public Property Operation As String
      Get
        Return val_Operation
      End Get
      Set(value As String)
        val_Operation = value
      End Set
    End Property

    Public Property AccountExpirationDate As Date
      Get
        Return val_AccountExpirationDate
      End Get
      Set(value As Date)
        val_AccountExpirationDate = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Update reply that also implements IMessageProvider but returns no further message of its own.
  ''' </summary>
  <Serializable()> _
  Public Class ClientInstallationInfoUpdateResponse
    Inherits Messaging.Authentication.MessageWithAccessToken
    Implements Asynchronous.IMessageProvider

    Public ReadOnly Property Success As Boolean
      Get
        Return _Success
      End Get
    End Property
    Private _Success As Boolean

    ''' <summary>
    ''' Success is fixed at construction and exposed read-only, so a response cannot be altered
    ''' after it is built.
    ''' </summary>
    Public Sub New(Success As Boolean)
      _Success = Success
    End Sub

    Public Function GetResponseOrRaiseException() As IMessage Implements Asynchronous.IMessageProvider.GetResponseOrRaiseException
      'This is only a response message. No message to respond with.
      Return Nothing
    End Function
  End Class


#End Region


End Namespace
