' Extracts an LHA archive into a folder through the native unlha32 library. LhaExtractArchive
' checks that the file exists, that the library answers, is not already running and accepts the
' archive, then builds an "x" command line for Unlha; each failed check throws an
' ApplicationException.
Imports System.Runtime.InteropServices

Public Class unlzh
    ''' <summary>
    ''' UNLHA32.DLLのgetVersion関数
    ''' </summary>
    <DllImport("unlha32", EntryPoint:="UnlhaGetVersion")> _
    Private Shared Function UnlhaGetVersion() As UInt16

    End Function

    ''' <summary>
    ''' UNLHA32.DLLのgetRunning関数
    ''' </summary>
    <DllImport("unlha32", EntryPoint:="UnlhaGetRunning")> _
    Private Shared Function UnlhaGetRunning() As Boolean

    End Function

    ''' <summary>
    ''' UNLHA32.DLLのcheckArchive関数
    ''' </summary>
    <DllImport("unlha32", EntryPoint:="UnlhaCheckArchive")> _
    Private Shared Function UnlhaCheckArchive(ByVal szFileName As String, ByVal iMode As Integer) As Boolean

    End Function

    ''' <summary>
    ''' UNLHA32.DLLのunlha関数
    ''' </summary>
    <DllImport("unlha32", EntryPoint:="Unlha")> _
    Private Shared Function Unlha(ByVal hwnd As Integer, ByVal szCmdLine As String, ByVal szOutput As String, ByVal dwSize As Integer) As Integer

    End Function

    ''' <summary>
    ''' 書庫を展開する
    ''' </summary>
    Public Shared Sub LhaExtractArchive(ByVal archiveFile As String, ByVal extractDir As String)
        If Not System.IO.File.Exists(archiveFile) Then
            Throw New ApplicationException("ファイルが見つかりません")
        End If

        'バージョンとチェック
        Try
            Dim Version As UInt16 = UnlhaGetVersion()
            Console.WriteLine("バージョン：{0}", Version)
        Catch
            ' Any exception from the first native call, such as the library failing to load, is
            ' reported as the DLL not being installed.
            Throw New ApplicationException("Unlha32.dllがインストールされていません")
        End Try
        If UnlhaGetRunning() Then
            Throw New ApplicationException("DLLが動作中")
        End If
        If Not UnlhaCheckArchive(archiveFile, 0) Then
            Throw New ApplicationException("対応書庫ではありません")
        End If

        'コマンドラインを設定
        If archiveFile.IndexOf(" "c) > 0 Then
            ' Paths containing a space are wrapped in quotes so the command line keeps each path
            ' as one argument.
            archiveFile = """" + archiveFile + """"
        End If
        ' The backslash is added before quoting, so "C:\my dir" becomes "C:\my dir\" with the
        ' quotes around it.
        If Not extractDir.EndsWith("\") Then
            extractDir += "\"
        End If
        If extractDir.IndexOf(" "c) > 0 Then
            extractDir = """" + extractDir + """"
        End If
        'Unlha32()を呼び出して展開
        Dim result As Integer = _
            Unlha(0, String.Format("x {0} {1} *", archiveFile, extractDir), _
                  Nothing, 0)
        ' No output buffer is passed, so only the return code is checked, and any nonzero value
        ' counts as failure.
        If result <> 0 Then
            Throw New ApplicationException("書庫の展開に失敗しました")
        End If
    End Sub
End Class
