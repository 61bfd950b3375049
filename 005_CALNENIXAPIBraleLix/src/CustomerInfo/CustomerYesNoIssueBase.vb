' Base for customer yes/no issues; it makes Yes the default response unless the message-ID
' constructor is used.
Imports System
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation

Namespace CustomerInfo

   <Serializable()> _
   Public Class CustomerYesNoIssueBase
      Inherits YesNoIssue


      Public Sub New(BusinessObject As BusinessObject,
                     Optional Key As String = "",
                     Optional Reference As Object = Nothing)
         MyBase.New(BusinessObject, Key, Reference)
         ' Picks the Yes entry of Responses as the default, so a user who accepts the default
         ' answers Yes.
         Me.Responses.DefaultResponse = Me.Responses(StandardResponseEnum.Yes)
      End Sub

      ''' <summary>
      ''' This overload passes the subsystem, message ID and parameters straight to the base and
      ''' leaves the default response unchanged.
      ''' </summary>
      Public Sub New(BusinessObject As BusinessObject, _
                     Key As String, _
                     Reference As Object, _
                     Subsystem As String, _
                     MessageId As Integer, _
                     ParamArray Parameters() As String)
         MyBase.New(BusinessObject, _
                    Key, _
                    Reference, _
                    Subsystem, _
                    MessageId, _
                    Parameters)
      End Sub

   End Class

End Namespace
