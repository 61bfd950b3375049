' Defines the serializable messages that are exchanged for automatic updating. One
' request/response pair lists the resources that are always delivered for a seat. A second pair
' downloads a set of resources as a byte chunk. A third pair synchronizes a single resource. The
' synchronization pair inherits MessageWithAccessToken, while the other messages implement
' IMessageWithoutSign.
Imports CALNENIX.Messaging
Imports CALNENIX.Messaging.Authentication
Imports CALNENIX.Server.ResourceStorage.ResourceDefinition
Imports CALNENIX.Security.Network

Namespace Server.ResourceStorage.AutoUpdaterMessages
#Region "Inner Messagy class"
''' <summary>
''' The class is designed to identify the client with its application modules.
''' </summary>
<Serializable()> _
Public Class ApplicationListResponse
  Implements IMessage, IMessageWithoutSign

  ''' <summary>
  ''' Initialization is at the request side.
  ''' </summary>
  ''' <remarks></remarks>
  Public Property InstallationInfo As DataSet_Installation

End Class
#End Region

#Region "IResourceDiscovery Messages"
<Serializable()> _
Public Class ListAlwaysDeliveredResourcesRequest
  Implements IMessage, IMessageWithoutSign

  Public Property SeatInformation As SeatInformation

End Class

<Serializable()> _
Public Class ListAlwaysDeliveredResourcesResponse
  Implements IMessage, IMessageWithoutSign

  Public Property AlwaysDeliveredResources As IDictionary(Of String, IResourceDescriptor)

End Class
#End Region

#Region "Synchronization"

<Serializable()> _
Public Class DownloadResourceRequest
  Implements IMessage, IMessageWithoutSign

  ''' <summary>
  ''' Several descriptors can be requested at once here, while SynchronizeResourceRequest carries
  ''' exactly one.
  ''' </summary>
  Public Property ResourceDescriptors As IResourceDescriptor()
  Public Property SeatInformation As SeatInformation
End Class

<Serializable()> _
Public Class DownloadResourceResponse
  Implements IMessage, IMessageWithoutSign

  Public Property Chunk As Byte()

End Class
#End Region

#Region "Other"

<Serializable()> _
Public Class SynchronizeResourceRequest
  Inherits MessageWithAccessToken

  Public Property ResourceDescriptor As IResourceDescriptor

End Class

<Serializable()> _
Public Class SynchronizeResourceResponse
  Inherits MessageWithAccessToken

  Public Property ResourceDescriptor As IResourceDescriptor
  ''' <summary>
  ''' The descriptor travels with the bytes, so the receiver can tell which resource the chunk
  ''' belongs to.
  ''' </summary>
  Public Property Chunk As Byte()

End Class
#End Region
End Namespace
