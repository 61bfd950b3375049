Imports System.IO
Imports System.IO.Compression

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
         CALNENIX.Shared.Algorithms.GeneralUtilityFunctions.CopyStreamToStream(inputStream, gzipStream)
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

''' <summary>
''' Wraps a stream so that closing the wrapper leaves the inner stream open.
''' </summary>
Public Class NonClosedStream
   Inherits Stream

   Private ReadOnly _inner As Stream

   Public Sub New(ByVal inner As Stream)
      _inner = inner
   End Sub

   Public Overrides ReadOnly Property CanRead As Boolean
      Get
         Return _inner.CanRead
      End Get
   End Property

   Public Overrides ReadOnly Property CanSeek As Boolean
      Get
         Return _inner.CanSeek
      End Get
   End Property

   Public Overrides ReadOnly Property CanWrite As Boolean
      Get
         Return _inner.CanWrite
      End Get
   End Property

   Public Overrides ReadOnly Property Length As Long
      Get
         Return _inner.Length
      End Get
   End Property

   Public Overrides Property Position As Long
      Get
         Return _inner.Position
      End Get
      Set(ByVal value As Long)
         _inner.Position = value
      End Set
   End Property

   Public Overrides Sub Flush()
      _inner.Flush()
   End Sub

   Public Overrides Function Read(ByVal buffer() As Byte, ByVal offset As Integer, ByVal count As Integer) As Integer
      Return _inner.Read(buffer, offset, count)
   End Function

   Public Overrides Function Seek(ByVal offset As Long, ByVal origin As SeekOrigin) As Long
      Return _inner.Seek(offset, origin)
   End Function

   Public Overrides Sub SetLength(ByVal value As Long)
      _inner.SetLength(value)
   End Sub

   Public Overrides Sub Write(ByVal buffer() As Byte, ByVal offset As Integer, ByVal count As Integer)
      _inner.Write(buffer, offset, count)
   End Sub

   Protected Overrides Sub Dispose(ByVal disposing As Boolean)
      If disposing Then
         _inner.Flush()
      End If
   End Sub
End Class
End Namespace
