' Compresses and decompresses data with the Deflate or GZip streams of System.IO.Compression,
' chosen by eCompressMethod, which must match on both sides. The byte-array functions wrap their
' input in a MemoryStream, run the stream routine into a second MemoryStream and return its
' contents. The stream routines wrap the compressed side in the chosen stream and copy the data
' through it in fixed chunks.
Imports System.IO

Public Class CompressWrapper
    
#Region " 定数 "
    ''' <summary>
    ''' Used as the upper bound of the copy buffer, so each read takes up to 4097 bytes.
    ''' </summary>
    Private Const CHUNKSIZE As Integer = 4096
#End Region

#Region " プロパティ "
#End Region

#Region " 関数 "
    ''' <summary>
    ''' バイト配列を圧縮する
    ''' </summary>
    Public Shared Function CompressBytes(ByVal UnCompressedBytes() As Byte _
                                         , ByVal CompressMethod As eCompressMethod) As Byte()

        Try
            Dim cBytes As MemoryStream = New MemoryStream()
            Call Compress(New MemoryStream(UnCompressedBytes), cBytes, CompressMethod)
            ' Compress has already closed the compression stream, which flushes the final block
            ' and also closes cBytes. MemoryStream.ToArray still works after close, so the result
            ' is complete.
            Return cBytes.ToArray()

        Catch ex As Exception
            '例外が発生しても上位へ通知する
            Throw ex

        Finally

        End Try

    End Function

    ''' <summary>
    ''' バイト配列を解凍する
    ''' </summary>
    Public Shared Function DeCompressBytes(ByVal CompressedBytes() As Byte _
                                           , ByVal CompressMethod As eCompressMethod) As Byte()

        Try
            Dim cBytes As MemoryStream = New MemoryStream()
            Call Decompress(New MemoryStream(CompressedBytes), cBytes, CompressMethod)
            ' ToArray remains valid after Decompress closed the stream chain, and it returns all
            ' the decompressed bytes.
            Return cBytes.ToArray()

        Catch ex As Exception
            '例外が発生しても上位へ通知する
            Throw ex

        Finally

        End Try

    End Function

    ''' <summary>
    ''' ストリームを圧縮する
    ''' </summary>
    Public Shared Sub Compress(ByVal input As Stream _
                , ByVal output As Stream _
                , ByVal CompressMethod As eCompressMethod)

        Dim cStream As Stream = Nothing

        Try
            '指定した方式による圧縮ストリームを作成する
            Select Case CompressMethod
                Case eCompressMethod.Deflate
                    cStream = New System.IO.Compression.DeflateStream(output, System.IO.Compression.CompressionMode.Compress)

                Case eCompressMethod.Gzip
                    cStream = New System.IO.Compression.GZipStream(output, System.IO.Compression.CompressionMode.Compress)

            End Select

            'ストリームの内容を書き込む
            Call CopyStream(input, cStream)

        Catch ex As Exception
            '例外が発生しても上位へ通知する
            Throw ex

        Finally
            ' Closing the compression stream writes the remaining compressed data and closes
            ' output with it, so output cannot be written afterwards.
            If cStream IsNot Nothing Then
                cStream.Close()
                cStream = Nothing
            End If

        End Try

    End Sub

    ''' <summary>
    ''' ストリームを解凍する
    ''' </summary>
    Public Shared Sub Decompress(ByVal input As Stream _
                , ByVal output As Stream _
                , ByVal CompressMethod As eCompressMethod)

        Dim cStream As Stream = Nothing

        Try
            '指定した方式による圧縮ストリームを作成する
            Select Case CompressMethod
                Case eCompressMethod.Deflate
                    cStream = New System.IO.Compression.DeflateStream(input, System.IO.Compression.CompressionMode.Decompress)

                Case eCompressMethod.Gzip
                    cStream = New System.IO.Compression.GZipStream(input, System.IO.Compression.CompressionMode.Decompress)
            End Select

            'ストリームの内容を書き込む
            Call CopyStream(cStream, output)

        Catch ex As Exception
            '例外が発生しても上位へ通知する
            Throw ex

        Finally
            If cStream IsNot Nothing Then
                cStream.Close()
                cStream = Nothing
            End If

        End Try

    End Sub

    ''' <summary>
    ''' ストリームを書き込む
    ''' </summary>
    Private Shared Sub CopyStream(ByVal input As Stream, ByVal output As Stream)

        ' The loop ends only when Read returns 0. Each write copies just the bytes actually read.
        Dim btData(CHUNKSIZE) As Byte

        While (True)
            Dim readBytes As Integer = input.Read(btData, 0, btData.Length)
            If (readBytes = 0) Then
                Exit While
            End If
            output.Write(btData, 0, readBytes)
        End While

    End Sub


#End Region

End Class
