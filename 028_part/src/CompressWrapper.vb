Imports System.IO.Compression

''' <summary>
''' Wraps DeflateStream and GZipStream. Data must be decompressed with the same method that
''' compressed it, because GZip adds a header and checksum around the Deflate data.
''' </summary>
Public Class CompressWrapper
    Const CHUNKSIZE As Integer = 4096

    ''' <exception cref="System.IO.InvalidDataException">
    ''' An error occurred while collecting the compressed bytes.
    ''' </exception>
    Public Shared Function CompressBytes(ByVal UnCompressedBytes As Byte(), ByVal CompressMethod As eCompressMethod) As Byte()
        ' Compress closes ResultStream together with the compression stream. ToArray still works
        ' on a closed MemoryStream, and the last compressed block is written only on that close.
        Try
            'This is the output stream 
            Dim ResultStream As New IO.MemoryStream()

            'Call the primary method for compression
            Compress(New IO.MemoryStream(UnCompressedBytes), ResultStream, CompressMethod)

            'Put the resulting bytes into an array
            Return ResultStream.ToArray()
        Catch ex As Exception
            Throw ex
        Finally
        End Try
    End Function

    ''' <exception cref="System.IO.InvalidDataException">
    ''' An error occurred while collecting the decompressed bytes.
    ''' </exception>
    Public Shared Function DeCompressBytes(ByVal CompressedBytes As Byte(), ByVal CompressMethod As eCompressMethod) As Byte()
        Try
            'This is the output stream 
            Dim ResultStream As New IO.MemoryStream()

            'Call the primary method for decompression
            Decompress(New IO.MemoryStream(CompressedBytes), ResultStream, CompressMethod)

            'Put the resulting bytes into an array
            Return ResultStream.ToArray()

        Catch ex As Exception
            Throw ex
        Finally
        End Try
    End Function

    Public Shared Sub Compress(ByVal input As System.IO.Stream, ByVal output As IO.Stream, ByVal CompressMethod As eCompressMethod)

        'set default to Nothing: we will need one later
        Dim CompressionStream As IO.Stream = Nothing

        Try
            'create a compression stream pointing to the destiantion stream
            Select Case CompressMethod
                Case eCompressMethod.Deflate
                    ' No leaveOpen argument is given, so closing the compression stream also
                    ' closes output.
                    CompressionStream = New IO.Compression.DeflateStream(output, CompressionMode.Compress)
                Case eCompressMethod.Gzip
                    CompressionStream = New IO.Compression.GZipStream(output, CompressionMode.Compress)
            End Select

            'read the uncompressed structure into the compression stream 
            '- the compression stream will
            'be compressed as it is being filled
            CopyStream(input, CompressionStream)

        Catch ex As Exception
            Throw ex
        Finally
            'Close the compression stream
            If CompressionStream IsNot Nothing Then
                ' Close flushes the remaining compressed data. Until then, output is incomplete.
                CompressionStream.Close()
                CompressionStream = Nothing
            End If
        End Try
    End Sub

    Public Shared Sub Decompress(ByVal input As IO.Stream, ByVal output As IO.Stream, ByVal CompressMethod As eCompressMethod)

        'set default to Nothing 
        Dim CompressionStream As IO.Stream = Nothing

        Try
            'create a decompression stream reading from the source stream
            Select Case CompressMethod
                Case eCompressMethod.Deflate
                    ' Closing this stream also closes input.
                    CompressionStream = New IO.Compression.DeflateStream(input, CompressionMode.Decompress)
                Case eCompressMethod.Gzip
                    CompressionStream = New IO.Compression.GZipStream(input, CompressionMode.Decompress)
            End Select

            'read the decompressed data from the decompression stream into the output stream
            CopyStream(CompressionStream, output)

        Catch ex As Exception
            Throw ex
        Finally
            'Close the decompression stream
            If CompressionStream IsNot Nothing Then
                CompressionStream.Close()
                CompressionStream = Nothing
            End If
        End Try
    End Sub

    Private Shared Sub CopyStream(ByVal input As System.IO.Stream, ByVal output As System.IO.Stream)
        ' VB takes the upper bound here, so the buffer holds 4097 bytes.
        Dim buffer() As Byte = New Byte(CHUNKSIZE) {}
        While True
            ' Read may return fewer bytes than asked, so only the count read is written. Zero
            ' means the end of the stream.
            Dim read As Integer = input.Read(buffer, 0, buffer.Length)
            If read = 0 Then Return
            output.Write(buffer, 0, read)
        End While
    End Sub

End Class
