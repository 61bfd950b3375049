Imports System.IO
Imports System.IO.Compression
Imports Belikov.GenuineChannels
Imports CALNENIX.IO

Namespace Transport.Sink.Compression
''' <summary>
''' Compresses and decompresses a stream.
''' </summary>
<Serializable()> _
Public Class CompressionHelper

   ''' <summary>
   ''' Compresses the incoming stream using the Deflate algorithm.
   ''' </summary>
   ''' <param name="inputStream">The input stream.</param>
   ''' <returns>The compressed stream.</returns>
   Public Shared Function Compress(ByVal inputStream As Stream) As Stream

      Dim outputStream As MemoryStream = New MemoryStream(CType(inputStream.Length + 100, Integer))

      Dim nonClosedOutputStream As NonClosedStream = New NonClosedStream(outputStream)

      Using gzipStream As Stream = New DeflateStream(nonClosedOutputStream, CompressionMode.Compress)
         GenuineUtility.CopyStreamToStream(inputStream, gzipStream)
      End Using

      Return outputStream

   End Function

   ''' <summary>
   ''' Decompresses the stream compressed with the Deflate algorithm.
   ''' </summary>
   ''' <param name="inputStream">The compressed stream.</param>
   ''' <returns>The decompressed stream.</returns>
   Public Shared Function Decompress(ByVal inputStream As Stream) As Stream

      Return New DeflateStream(inputStream, CompressionMode.Decompress)

   End Function

End Class
End Namespace
