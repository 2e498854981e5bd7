Imports System.Data.SqlClient
Imports System.IO
Public Class frm_cert
    ''' <summary>
    ''' ib_rt is the result the caller reads after the form closes. It is set True when the keys
    ''' pass, or when the web check is skipped for lack of a network. It is set False when the
    ''' license file can't be read or the count limit is hit.
    ''' </summary>
    Public ib_rt As Boolean = False
    Public unit As String = ""
    Public ninsyokey As String = ""
    Public kaijokey As String = ""
    ''' <summary>
    ''' ds receives the license XML downloaded for key1 and key2, and only its first table is read
    ''' below.
    ''' </summary>
    Public ds As New DataSet()
    Public key1 As String = ""
    Public key2 As String = ""
    Public key3 As String = ""
    Public ib_webkbn As Boolean = False
    ''' <summary>
    ''' ninc and the fields around it take the values of the last row of that table. A column that
    ''' is missing or won't convert resets its field to 0, Nothing or an empty string.
    ''' </summary>
    Public ninc As Long = 0
    Dim nindt As Date
    ''' <summary>
    ''' When True, the check that rejects a license already used twice or more is skipped.
    ''' </summary>
    Public ib_createmode As Boolean = False
    Private downloadClient As System.Net.WebClient = Nothing

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If txt_key1.Text = "" Then
            MessageBox.Show("キーを入力してください。")
            Exit Sub
        End If
        If txt_key2.Text = "" Then
            MessageBox.Show("キーを入力してください。")
            Exit Sub
        End If
        If txt_key3.Text = "" Then
            MessageBox.Show("キーを入力してください。")
            Exit Sub
        End If
        Try

            ' Every character of key2 must be a digit and the digit sum must be divisible by 7.
            ' For example, "2534" sums to 14, which passes, while "1681" sums to 16, which leaves
            ' 2 and is rejected. A non-digit makes CLng throw, which is reported as a wrong key.
            Dim cksum As Long = 0
            For Each val As Char In txt_key2.Text.ToString
                cksum = cksum + CLng(val.ToString)
            Next
            Dim ckkey As Long = 0
            ckkey = CLng(cksum Mod 7)
            If ckkey <> 0 Then
                MessageBox.Show("キーが違います。")
                Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show("キーが違います。")
            Exit Sub
        End Try
        If ib_webkbn = True Then
            If My.Computer.Network.IsAvailable Then
                DownLoadFile("http://www.update-server.example/update/php/mng/mng2.php?key1=" & txt_key1.Text & "&key2=" & txt_key2.Text, _
                   My.Application.Info.DirectoryPath & "\lic.xml")
            Else
                ' Offline the keys are accepted without a server check, but key1 to key3 are not
                ' copied to the public fields on this path.
                Me.ib_rt = True
                Me.Close()
                Exit Sub
            End If
            Try
                ds.ReadXml(My.Application.Info.DirectoryPath & "\lic.xml")
            Catch ex As Exception
                MessageBox.Show(ex.Message, "更新ファイルの読み込み")
                ib_rt = False
                Close()
                Exit Sub
            End Try
            Try
                System.IO.File.Delete(My.Application.Info.DirectoryPath & "\lic.xml")
            Catch ex As Exception
                MessageBox.Show(ex.Message, "更新ファイルの削除")
                System.IO.File.Delete(My.Application.Info.DirectoryPath & "\lic.xml")
            End Try
            ' An empty response leaves the form open so the user can retry.
            If ds.Tables.Count <= 0 Then
                MessageBox.Show("ライセンスが違います")
                Exit Sub
            End If
            For Each row As DataRow In ds.Tables(0).Rows
                Try
                    ninc = row("NINSYOC")
                Catch ex As Exception
                    ninc = 0
                End Try
                Try
                    nindt = row("NINSYODT")
                Catch ex As Exception
                    nindt = Nothing
                End Try
                Try
                    unit = row("UNIT")
                Catch ex As Exception
                    unit = ""
                End Try
                Try
                    ninsyokey = row("NINSYOKEY")
                Catch ex As Exception
                    ninsyokey = ""
                End Try
                Try
                    kaijokey = row("KAIJOKEY")
                Catch ex As Exception
                    kaijokey = ""
                End Try
            Next
            If ib_createmode = False Then
                ' A license already used twice or more is rejected unless ib_createmode is set.
                If ninc >= 2 Then
                    MessageBox.Show("認証回数2回を超えています。")
                    Me.ib_rt = False
                    Me.Close()
                    Exit Sub
                End If
            End If
        End If
        ' The keys are copied out only on this success path, for the caller to read after Close.
        Me.ib_rt = True
        key1 = txt_key1.Text
        key2 = txt_key2.Text
        key3 = txt_key3.Text
        Me.Close()
        
    End Sub

    ''' <summary>
    ''' Cancel closes without changing ib_rt, so the caller sees whatever value it last held.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The WebClient is created on first use and reused afterwards. DownloadFile runs
    ''' synchronously, so the form waits until the file at savefile is written, and an existing file
    ''' there is overwritten.
    ''' </summary>
    Private Sub DownLoadFile(ByVal url As String, ByVal savefile As String)
        'ファイルを保存する場所
        Dim saveFilePath As String = savefile
        Dim downloadUri As New Uri(url)
        'WebClientオブジェクトの作成
        If downloadClient Is Nothing Then
            downloadClient = New System.Net.WebClient()
            downloadClient.Credentials = New System.Net.NetworkCredential("update_user", "PASSWORD_PLACEHOLDER")
        End If

        'ファイルをダウンロードする
        downloadClient.DownloadFile(downloadUri, saveFilePath)
    End Sub

    Private Sub frm_cert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
