' Compresses and decompresses streams with GZip through a fixed 1024-byte buffer, returning new
' in-memory streams rewound to the start so callers can read them at once.
Imports System.IO
Imports System.IO.Compression

Namespace Transport.Compression
    <System.Serializable()> _
    Public Class CompressionHelper
        Private Const BUFFER_SIZE As Integer = 1024

        Public Function Compress(ByVal inputStream As Stream) As Stream
            Dim buffer As Byte()

            Dim read As Integer
            Dim outputStream As Stream = New MemoryStream()

            ' leaveOpen True keeps outputStream usable after the GZip stream is disposed;
            ' disposing it at End Using flushes the final compressed block before the rewind.
            Using gZipStream As New GZipStream(outputStream, CompressionMode.Compress, True)
                buffer = New Byte(BUFFER_SIZE - 1) {}

                While (InlineAssignHelper(read, inputStream.Read(buffer, 0, BUFFER_SIZE))) > 0
                    gZipStream.Write(buffer, 0, read)
                End While
            End Using

            outputStream.Seek(0, SeekOrigin.Begin)
            Return outputStream
        End Function

        ''' <summary>
        ''' Decompress the supplied Stream, returning a "decompressed" Stream.
        ''' </summary>
        Public Function Decompress(ByVal inputStream As Stream) As Stream
            Dim buffer As Byte()

            Dim read As Integer
            Dim outputStream As Stream = New MemoryStream()

            ' Reading starts at inputStream's current position, and leaveOpen True leaves the
            ' caller's stream open.
            Using gZipStream As New GZipStream(inputStream, CompressionMode.Decompress, True)
                buffer = New Byte(BUFFER_SIZE - 1) {}

                While (InlineAssignHelper(read, gZipStream.Read(buffer, 0, BUFFER_SIZE))) > 0
                    outputStream.Write(buffer, 0, read)
                End While
            End Using

            outputStream.Seek(0, SeekOrigin.Begin)
            Return outputStream
        End Function

        ''' <summary>
        ''' Assigns and returns the value so a read count can be stored and tested in one While
        ''' condition.
        ''' </summary>
        Protected Function InlineAssignHelper(Of T)(ByRef Target As T, ByVal Value As T) As T
            Target = Value
            Return Value
        End Function

    End Class
End Namespace
