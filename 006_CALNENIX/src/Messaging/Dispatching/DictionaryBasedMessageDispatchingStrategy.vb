Imports System.Net.Sockets
Imports System.Data.SqlClient
Imports CALNENIX.Diagnostics

Namespace Messaging.Dispatching

    ''' <summary>
    ''' Thread-safe dictionary based implementation of the <see cref="IMessageDispatchingStrategy">IMessageDispatchingStrategy</see> interface.
    ''' </summary>
    Public Class DictionaryBasedMessageDispatchingStrategy
        Implements IDictionaryBasedMessageDispatchingStrategy, ISynchronousMessageProcessor

        ''' <summary>
        ''' Root of a tree with one node per dot-separated part of a qualified name. Each node holds
        ''' at most one processor and its child nodes.
        ''' </summary>
        Private _root As ConsumerRecord = New ConsumerRecord()
        ''' <summary>
        ''' Created when the type is first used. The private constructor makes this the only
        ''' instance.
        ''' </summary>
        Private Shared val_Instance As DictionaryBasedMessageDispatchingStrategy = New DictionaryBasedMessageDispatchingStrategy()

        ''' <summary>
        ''' Initializes a new instance of the <see cref="DictionaryBasedMessageDispatchingStrategy" /> class.
        ''' </summary>
        Private Sub New()
        End Sub

        Public Shared ReadOnly Property Instance As DictionaryBasedMessageDispatchingStrategy
            Get
                Return val_Instance
            End Get
        End Property

        ''' <summary>
        ''' Represents an object that can be used to synchronize access to the <see cref="IDictionaryBasedMessageDispatchingStrategy"/> object.
        ''' </summary>
        Public ReadOnly Property SyncRoot As Object
            Get
                ' Locks on the instance itself. Outside code that locks SyncRoot or Instance also
                ' blocks Associate and FindConsumer.
                Return Me
            End Get
        End Property

        ''' <summary>
        ''' Associates the specified message processor with the specified qualified message name.
        ''' </summary>
        ''' <param name="messageProcessor">The message processor to be associated. This parameter cannot be null.</param>
        ''' <param name="qualifiedName">The qualified message name to associate the message processor. This parameter cannot be null. To associate with all message objects, please specify '*'.</param>
        Public Sub Associate(ByVal messageProcessor As ISynchronousMessageProcessor, ByVal qualifiedName As String) Implements IDictionaryBasedMessageDispatchingStrategy.Associate
            SyncLock SyncRoot
                Dim current = _root
                ' Finds or creates one node per name part. For example, "A.B.C" yields nodes A,
                ' A.B and A.B.C, and the processor goes on the last one.
                For Each element In MessageParsingHelper.ParseQualifiedMessageName(qualifiedName)
                    If Not current.Qualificators.ContainsKey(element) Then
                        current.Qualificators(element) = New ConsumerRecord()
                    End If
                    current = current.Qualificators(element)
                Next

                ' A second registration for the same name throws instead of replacing the first,
                ' so registration order never decides the winner.
                If current.MessageProcessor IsNot Nothing Then
                    Throw New ConsumerAlreadyRegisteredException(String.Format("The ""{0}"" consumer is already associated with the same qualified name. Please check your configuration settings to resolve the conflict.", current.MessageProcessor.GetType().FullName))
                End If
                current.MessageProcessor = messageProcessor
            End SyncLock
        End Sub

        ''' <summary>
        ''' Finds a consumer by the spefied message object.
        ''' </summary>
        ''' <param name="message">The message object for which a consumer must be found.</param>
        ''' <returns>The message consumer, associated with the passed message object.</returns>
        Public Function FindConsumer(ByVal message As IMessage) As ISynchronousMessageProcessor
            Dim name = MessageParsingHelper.ParseQualifiedMessageName(MessageParsingHelper.GetQualifiedMessageName(message))
            Dim currentRecord As ConsumerRecord

            SyncLock SyncRoot
                currentRecord = _root
                ' Longest-prefix match: the deepest node on the path that has a processor wins.
                ' With processors on "A" and "A.B", a message of type A.B.C goes to the "A.B" one.
                ' With only "A.B.C" registered, type A.B finds nothing.
                Dim result = currentRecord.MessageProcessor
                If result Is Nothing AndAlso currentRecord.Qualificators.ContainsKey("*") Then
                    result = currentRecord.Qualificators("*").MessageProcessor
                End If

                For Each element In name
                    If currentRecord.Qualificators.ContainsKey(element) Then
                        currentRecord = currentRecord.Qualificators(element)
                        If currentRecord.MessageProcessor IsNot Nothing Then
                            result = currentRecord.MessageProcessor
                        End If
                    Else
                        ' Stop at the first part with no node, because no deeper registration can
                        ' apply past that point.
                        Exit For
                    End If
                Next
                Return result
            End SyncLock
        End Function

        Public Function ProcessSync(message As IMessage) As IMessage Implements ISynchronousMessageProcessor.ProcessSync
            Try
                Dim consumer = FindConsumer(message)
                ' Nothing here means neither a prefix of the type's full name nor the wildcard has a processor.
                If consumer Is Nothing Then
                    Throw New ConsumerNotFoundException(String.Format("The message ""{0}"" is not associated with any message consumers. Please check the configuration file to investigate whether the functionality unit responsible for processing these messages was enabled.", message.GetType().FullName))
                End If
                Return consumer.ProcessSync(message)
            Catch ex As SqlException
                DiagnosticsServices.DiagnosticsLogging.Error(DiagnosticsEventCategory.Application, ex, "A network connectivity issue has been detected. Please retry your operation. If this problem continues then please contact your network administrator.", message.GetType().FullName)
                Throw
            Catch ex As SocketException
                DiagnosticsServices.DiagnosticsLogging.Error(DiagnosticsEventCategory.Application, ex, "A network connectivity issue has been detected. Please retry your operation. If this problem continues then please contact your network administrator.", message.GetType().FullName)
                Throw
            Catch ex As Exception
                DiagnosticsServices.DiagnosticsLogging.Error(DiagnosticsEventCategory.Application, ex, "An exception occurred while processing {0} message.", message.GetType().FullName)
                Throw
            End Try
        End Function
    End Class

    ''' <summary>
    ''' Contains the implementation of the <see cref="DictionaryBasedMessageDispatchingStrategy"/> setup methods.
    ''' </summary>
    Public Class DictionaryBasedMessageDispatchingStrategySetupStrategy
        Implements CALNENIX.ExecutionEnvironment.IEnvironmentSetupStrategy

        ''' <summary>
        ''' Installs the dictionary based message dispatching strategy to the global message dispatching strategy container.
        ''' </summary>
        Public Sub SetUp() Implements CALNENIX.ExecutionEnvironment.IEnvironmentSetupStrategy.SetUp
            ' Makes the singleton the process-wide processor that MessageReceivingService forwards
            ' every request to.
            GlobalMessageDispatchingStrategyContainer.MessageProcessor = DictionaryBasedMessageDispatchingStrategy.Instance
        End Sub
    End Class

End Namespace
