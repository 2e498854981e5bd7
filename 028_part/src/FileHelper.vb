' Moves file contents to and from gzip-compressed byte arrays through CompressWrapper.
' ReturnFileByteArray reads a whole file and compresses it. WriteFileByteArray expects such
' compressed bytes, decompresses them and overwrites the target, so feeding one's output to the
' other reproduces the file.
Imports System.IO

Public Class FileHelper

    Public Shared Function ReturnFileByteArray(ByVal sFileName As String) As Byte()
        Dim IOFileStream As FileStream = Nothing
        Try

            IOFileStream = New System.IO.FileStream(sFileName, FileMode.Open, FileAccess.Read)

            ' VB array bounds are upper indices, so Length - 1 gives exactly Length bytes; an
            ' empty file yields an empty array.
            Dim bDataArray(IOFileStream.Length - 1) As Byte
            IOFileStream.Read(bDataArray, 0, IOFileStream.Length)
            IOFileStream.Close()

            bDataArray = CompressWrapper.CompressBytes(bDataArray, eCompressMethod.Gzip)

            Return bDataArray

        Catch ex As Exception
            Throw ex
        Finally
            ' Runs on the failure paths too, so the stream is closed even when reading or
            ' compressing throws.
            If Not IOFileStream Is Nothing Then
                IOFileStream.Close()
                IOFileStream = Nothing
            End If
        End Try

    End Function

    ''' <summary>
    ''' Returns an open stream that the caller must close; other readers may still open the file
    ''' meanwhile.
    ''' </summary>
    Public Shared Function ReturnFileStream(ByVal sfilename As String) As System.IO.FileStream
        Dim fs As New System.IO.FileStream(sfilename, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.Read)
        Return fs
    End Function

    Public Shared Sub WriteFileByteArray(ByVal sFileName As String, ByVal contents As Byte())
        Dim fs As FileStream = Nothing

        Try
            Dim sDirPath As String = Path.GetDirectoryName(sFileName)
            If Not String.IsNullOrEmpty(sDirPath) AndAlso Directory.Exists(sDirPath) = False Then Directory.CreateDirectory(sDirPath)

            ' A read-only flag is cleared first because FileMode.Create cannot overwrite a
            ' read-only file.
            If File.Exists(sFileName) = True Then
                Dim sAttr As FileAttributes = File.GetAttributes(sFileName)
                If (sAttr And System.IO.FileAttributes.ReadOnly) = FileAttributes.ReadOnly Then
                    File.SetAttributes(sFileName, sAttr And Not (System.IO.FileAttributes.ReadOnly))
                End If
            End If

            ' Decompression runs before the file is opened, so invalid input throws without
            ' truncating an existing file.
            contents = CompressWrapper.DeCompressBytes(contents, eCompressMethod.Gzip)
            fs = New FileStream(sFileName, FileMode.Create)
            fs.Write(contents, 0, contents.Length)
            fs.Close()
        Catch ex As Exception
            Throw ex
        Finally
            If fs IsNot Nothing Then fs.Close()
            fs = Nothing
        End Try
    End Sub

End Class
