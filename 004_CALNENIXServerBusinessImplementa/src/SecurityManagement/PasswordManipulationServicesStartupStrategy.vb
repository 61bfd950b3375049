' Registers the password-handling message processors with the dispatching strategy's shared
' Instance. Each processor is keyed by the full type name of the request message it handles, so a
' message whose type name matches is routed to that processor. Each processor is constructed once
' here, and SetUp is the only place these associations are made.
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Dispatching
Imports CALNENIX.Server.BusinessMessages
Imports CALNENIX.Server.BusinessMessages.SecurityManagement
Imports CALNENIX.Server.BusinessImplementation.SecurityManagement
Imports CALNENIX.ExecutionEnvironment

Namespace SecurityManagement

   ''' <summary>
   ''' Class PasswordManipulationServicesStartupStrategy.
   ''' </summary>
   Public Class PasswordManipulationServicesStartupStrategy
      Implements IEnvironmentSetupStrategy

      Public Sub SetUp() Implements IEnvironmentSetupStrategy.SetUp
         Dim changePasswordProcessor As ISynchronousMessageProcessor
         Dim requestPasswordProcessor As ISynchronousMessageProcessor
         Dim createPasswordProcessor As ISynchronousMessageProcessor
         Dim updateStatisticsProcessor As ISynchronousMessageProcessor

         'create and register the password interaction message processors with the dispatcher
         changePasswordProcessor = New ChangePasswordRequestConsumer()
         ' The key is the namespace-qualified name, so moving or renaming ChangePasswordRequest
         ' changes the key and breaks the association.
         DictionaryBasedMessageDispatchingStrategy.Instance.Associate(changePasswordProcessor,
                                                                      GetType(ChangePasswordRequest).
                                                                          FullName)

         createPasswordProcessor = New CreateNewPasswordRequestConsumer()
         DictionaryBasedMessageDispatchingStrategy.Instance.Associate(createPasswordProcessor,
                                                                      GetType(CreateNewPasswordRequest).
                                                                          FullName)

         ' This key-issuing step must be reachable for ChangePasswordRequest and
         ' CreateNewPasswordRequest to work, because both look up a key by the KeyID it returns.
         requestPasswordProcessor = New InitiatePasswordChangeRequestConsumer()
         DictionaryBasedMessageDispatchingStrategy.Instance.Associate(requestPasswordProcessor,
                                                                      GetType(InitiatePasswordChangeRequest).
                                                                          FullName)

         ' Registered the same way, keyed by the full name of UpdateStatisticsRequest.
         updateStatisticsProcessor = New UpdateStatisticsRequestConsumer()
         DictionaryBasedMessageDispatchingStrategy.Instance.Associate(updateStatisticsProcessor, GetType(UpdateStatisticsRequest).FullName)
      End Sub
   End Class

End Namespace
