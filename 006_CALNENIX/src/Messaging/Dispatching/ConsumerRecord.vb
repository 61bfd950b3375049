Imports System.Runtime.Serialization

Namespace Messaging.Dispatching

  ''' <summary>
  ''' One node of the dispatching tree: the processor registered for a name part and the nodes below it.
  ''' </summary>
  Public Class ConsumerRecord
    Public ReadOnly Qualificators As IDictionary(Of String, ConsumerRecord) = New Dictionary(Of String, ConsumerRecord)()
    Public MessageProcessor As ISynchronousMessageProcessor
  End Class

  <Serializable()> _
  Public Class ConsumerAlreadyRegisteredException
    Inherits Exception

    Public Sub New(ByVal message As String)
      MyBase.New(message)
    End Sub

    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
      MyBase.New(info, context)
    End Sub
  End Class

  <Serializable()> _
  Public Class ConsumerNotFoundException
    Inherits Exception

    Public Sub New(ByVal message As String)
      MyBase.New(message)
    End Sub

    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
      MyBase.New(info, context)
    End Sub
  End Class

End Namespace
