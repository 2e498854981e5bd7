' Turns a file into a GZip-compressed byte array and writes such an array back to disk
' decompressed, both through CompressWrapper, so a round trip restores the original bytes. It can
' also open a file for shared reading, and the caller then owns the returned stream.
Imports System.IO

Public Class FileHelper
    Public Shared Function ReturnFileByteArray(ByVal sFileName As String) As Byte()

        Dim ms As FileStream
        Try

            ms = New FileStream(sFileName, FileMode.Open, FileAccess.Read)

            ' The upper bound is Length-1, so the array holds exactly the file's bytes: a 10-byte
            ' file gives indexes 0..9, and an empty file gives an empty array.
            Dim result(CType(ms.Length - 1, Integer)) As Byte

            'ファイルの中身をバイト配列に読み込む
            ms.Read(result, 0, CInt(ms.Length))
            ms.Close()

            'Gzipで圧縮
            result = CompressWrapper.CompressBytes(result, eCompressMethod.Gzip)

            Return result
        Catch ex As Exception
            Throw ex
        Finally
            If ms IsNot Nothing Then ms.Close()
            ms = Nothing
        End Try
    End Function

    Public Shared Function ReturnFileStream(ByVal sfilename As String) As FileStream

        ' The caller must close this stream. FileShare.Read lets others read the file but not
        ' write it while the stream is open.
        Dim ms As New FileStream(sfilename, FileMode.Open, FileAccess.Read, FileShare.Read)


        Return ms

    End Function

    Public Shared Sub WriteFileByteArray(ByVal sFileName As String, ByVal contents As Byte())

        Dim ms As FileStream

        Try
            Dim dir As String = System.IO.Path.GetDirectoryName(sFileName)
            ' A missing parent folder is created, and a read-only flag is cleared so
            ' FileMode.Create can overwrite the file.
            If Not String.IsNullOrEmpty(dir) AndAlso Not System.IO.Directory.Exists(dir) Then
                System.IO.Directory.CreateDirectory(dir)
            End If
            If File.Exists(sFileName) Then
                Dim attr As FileAttributes = File.GetAttributes(sFileName)
                If (attr And FileAttributes.ReadOnly) = FileAttributes.ReadOnly Then
                    File.SetAttributes(sFileName, attr And (Not FileAttributes.ReadOnly))

                End If
            End If

            'Gzipで解凍
            contents = CompressWrapper.DeCompressBytes(contents, eCompressMethod.Gzip)
            ' Decompression happens before the file is opened, so invalid data throws before an
            ' existing file is truncated, although its read-only flag has already been cleared.
            ms = New FileStream(sFileName, FileMode.Create)

            ms.Write(contents, 0, contents.Length)
            ms.Close()

        Catch ex As Exception

            Throw ex

        Finally
            If ms IsNot Nothing Then ms.Close()
            ms = Nothing

        End Try
    End Sub

End Class
