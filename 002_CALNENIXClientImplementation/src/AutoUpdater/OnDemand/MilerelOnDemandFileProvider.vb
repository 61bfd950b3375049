' Brings one local file under the storage root up to date with the server on request. UpdateFile
' rejects paths outside the storage root, turns the path into one relative to the snapshot folder
' and describes the file as present or absent. It sends that description in a single synchronous
' request. If the reply carries bytes, the descriptor returned by the server writes the resource
' out. The three collaborators are fixed at construction and only read afterwards.
#If true Then
Imports CALNENIX.Messaging
Imports CALNENIX.AutoUpdater.OnDemand
Imports CALNENIX.Server.ResourceStorage.ResourceDefinition
Imports System.IO
Imports System.IO.Path
Imports CALNENIX.Server.ResourceStorage.AutoUpdaterMessages
Imports CALNENIX.Server.ResourceStorage


Namespace AutoUpdater.OnDemand
    ''' <summary>
    ''' Provides functionality of on demand file updating for current solution.
    ''' </summary>
    Public Class MilerelOnDemandFileProvider
        Implements IOnDemandFileProvider

        Private ReadOnly val_SnapshotDescriptor As SnapshotDescriptor
        Private ReadOnly val_ResourceDiscoveryStrategy As IResourceDiscoveryStrategy
        Private ReadOnly val_DeliveryStrategy As ISynchronousMessageProcessor

        Public Sub New(resourceDiscoveryStrategy As IResourceDiscoveryStrategy, snapshotDescriptor As SnapshotDescriptor, synchronousMessageProcessor As ISynchronousMessageProcessor)
            val_ResourceDiscoveryStrategy = resourceDiscoveryStrategy
            val_SnapshotDescriptor = snapshotDescriptor
            val_DeliveryStrategy = synchronousMessageProcessor
        End Sub

        Public ReadOnly Property SnapshotDescriptor As SnapshotDescriptor
            Get
                Return val_SnapshotDescriptor
            End Get
        End Property

        Public ReadOnly Property ResourceDiscoveryStrategy As IResourceDiscoveryStrategy
            Get
                Return val_ResourceDiscoveryStrategy
            End Get
        End Property

        Public ReadOnly Property DeliveryStrategy As ISynchronousMessageProcessor
            Get
                Return val_DeliveryStrategy
            End Get
        End Property

        Public Function UpdateFile(filename As String) As Boolean Implements IOnDemandFileProvider.UpdateFile
            'Checking if filename specifies the file that is located inside snapshot source folder.

            If Not filename.ToLower.StartsWith(ResourceDiscoveryStrategy.StorageRootFolder.ToLower) Then
                ' The prefix check ignores case, so C:\STORE\App\x.dll passes for a root of
                ' C:\Store.
                Throw New ApplicationException(String.Format("The specified resource name {0} is not located within storage {1}", filename, ResourceDiscoveryStrategy.StorageRootFolder))
            End If

            ' The server finds the resource by its path relative to the snapshot folder. Example:
            ' snapshot C:\Store\App and file C:\Store\App\bin\a.dll give bin\a.dll.
            Dim relativePath = filename.Substring(ResourceDiscoveryStrategy.GetPathToSnapshot(SnapshotDescriptor).Length)

            ' Strips every leading separator, so "\\bin\a.dll" becomes "bin\a.dll" and the server
            ' sees a purely relative name.
            Do While relativePath.StartsWith("\") OrElse relativePath.StartsWith("/")
                relativePath = relativePath.Substring(1)
            Loop

            Dim resourceDescriptor As IResourceDescriptor = Nothing
            ' True unless the file is missing locally, so the caller learns whether the file
            ' exists when the server sends nothing back.
            Dim resultValue As Boolean = True

            If File.Exists(filename) Then
                ' An existing file is described from disk, with the snapshot folder as its base.
                resourceDescriptor = New FileSystemStorage.SingleFileResourceDescriptor(filename, ResourceDiscoveryStrategy.GetPathToSnapshot(SnapshotDescriptor))
            Else
                ' A missing file is named only by its relative path, asking the server to supply
                ' it.
                resourceDescriptor = New AbsentResourceDescriptor(relativePath)
                resultValue = False
            End If

            Dim message = New SynchronizeResourceRequest()
            message.ResourceDescriptor = resourceDescriptor

            ' The cast throws if the processor answers with any other message type.
            Dim response = CType(DeliveryStrategy.ProcessSync(message), SynchronizeResourceResponse)


            If response.Chunk Is Nothing Then
                ' No chunk means there is nothing to write, and the result reports only whether
                ' the file was already present.
                Return resultValue
            End If

            Dim serverStream = New MemoryStream(response.Chunk)
            Dim binaryReader = New BinaryReader(serverStream)

            ' Writing is done by the descriptor from the response, not the one sent, with the
            ' reader positioned at the start of the chunk.
            response.ResourceDescriptor.DeserializeAssociatedResource(binaryReader, SnapshotDescriptor, ResourceDiscoveryStrategy)

            Return True
        End Function
    End Class
End Namespace
#End If
