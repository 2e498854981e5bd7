' Imports postal-code rows from a CSV file into the zip table. When Exec is pressed and the base
' system is not stDB_WEB, an empty file name offers to download an archive from the configured URL
' and extract it next to the executable, which yields ken_all.csv. The table is then truncated,
' and each CSV line is inserted through one shared connection and transaction. Any insert or read
' failure rolls back the inserts and stops. The truncation is done beforehand by a separate call,
' so a rollback does not restore the old rows.
Imports System.IO
Imports System.Net
Imports System.Text
Imports system.data.oledb
Imports cmn

Public Class frm_import_zip

#Region " Windows フォーム デザイナで生成されたコード "

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' Only fills the text box; the import reads its path from txt_filename, so a typed path works
    ''' the same way.
    ''' </summary>
    Private Sub cb_fileopen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_fileopen.Click

        If ofd_fileopen.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txt_filename.Text = ofd_fileopen.FileName
        End If

    End Sub

    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click

        Me.Close()

    End Sub

    Private Sub cb_exec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_exec.Click


        Dim sr As StreamReader

        Dim str_zip As String
        Dim str_ken As String
        Dim str_city As String
        Dim str_town As String
        Dim str_address1 As String

        Dim i As Long

        ' For stDB_WEB the automatic download is skipped, so an empty file name falls through to
        ' the File.Exists check below and stops there.
        Select Case SysInfoManager.GetBaseSystemInfo
            Case Is = SysInfoManager.BaseSystemInfo.stDB_WEB
            Case Else
                If txt_filename.Text = "" Then
                    If MessageBox.Show("ファイル名が指定されていません。自動で取得を行いますか？", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                        Dim Filename As String
                        Filename = Application.StartupPath & "\ken_all.lzh"
                        ' Old archive and CSV are deleted first so a file left from an earlier run
                        ' is not imported as if it were new.
                        If My.Computer.FileSystem.FileExists(Filename) Then
                            My.Computer.FileSystem.DeleteFile(Filename)
                        End If

                        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\ken_all.csv") Then
                            My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\ken_all.csv")
                        End If

                        Try
                            downloadfile(Filename)
                            ' Extraction goes into the startup folder, which is where the
                            ' ken_all.csv path set below expects the file.
                            unlzh.LhaExtractArchive(Filename, Application.StartupPath)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                            Exit Sub
                        End Try

                        If Filename = "" Then Exit Sub
                        txt_filename.Text = Application.StartupPath & "\ken_all.csv"
                    Else
                        Exit Sub
                    End If
                End If
        End Select


        If File.Exists(txt_filename.Text) = False Then
            MessageBox.Show("指定された郵便番号データ(KEN_ALL.CSV)のファイルは見つかりません。")
            Exit Sub
        End If

        If MessageBox.Show("コンバージョンを開始します。", "開始", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        lbl_SYORI.Text = "郵便番号データの初期化を開始します。"
        Try
            lbl_SYORI.Text = "郵便番号データを初期化中..."
            ' Runs on its own, before the transaction is opened, so later rollbacks leave the
            ' table empty.
            If MySqlDelete("TRUNCATE TABLE zip", True) = False Then
                MessageBox.Show("郵便番号データ初期化に失敗しました。")
                Exit Sub
            End If

        Catch ex As Exception
            MessageBox.Show("郵便番号データ初期化に失敗しました。" & ex.Message)
            Exit Sub
        End Try

        lbl_SYORI.Text = "郵便番号データを読み込みを開始します。"
        lbl_SYORI.Text = "郵便番号データを読み込んでいます。"
        Refresh()
        ' Lets the label repaint before the long loop blocks the UI thread.
        Application.DoEvents()

        Dim recno As Integer = 0

        sr = New StreamReader(txt_filename.Text, System.Text.Encoding.GetEncoding(932))

        i = 1

        Dim cn As New OleDbConnection
        ' If the connection cannot be prepared, the reader opened above is closed here because the
        ' Finally block below is not reached.
        If MSSSqlConnect(cn, True) = False Then
            sr.Close()
            Exit Sub
        End If

        Try
            cn.Open()
        Catch ex As Exception
            If cn.State = ConnectionState.Open Then cn.Close()
            sr.Close()
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Exit Sub
        End Try

        Dim ct As OleDbTransaction
        ' Every insert uses this transaction and Commit comes only after the last line, so either
        ' all new rows are kept or none are.
        ct = cn.BeginTransaction()

        Try

            Do While sr.Peek() >= 0
                Dim str As String

                Dim inputstr() As String
                ' Quotes are removed before splitting, so a field must not contain a comma or the
                ' columns shift. A line with fewer than nine fields raises an index error that the
                ' outer handler rolls back.
                str = sr.ReadLine().Replace("""", "")
                inputstr = str.Split(",")

                str_zip = inputstr(2).Trim
                str_city = inputstr(6).Trim
                str_town = inputstr(7).Trim
                str_address1 = inputstr(8).Trim

                ' This placeholder text means no further town detail, so it is stored as empty.
                If str_address1 = "以下に掲載がない場合" Then
                    str_address1 = ""
                End If

                ' For example, city "A", town "B" and an emptied address1 give "AB".
                str_ken = str_city & str_town & str_address1

                Try
                    Dim strSQL As String = ""
                    ' Single quotes are doubled to keep each literal valid; values go in the order
                    ' zip, city, town, address1, str_ken.
                    strSQL = "INSERT INTO zip " & _
                    " ( zip, ken, city, town, address1 ) VALUES" & _
                    " ( '" & str_zip.Replace("'", "''") & "','" & str_city.Replace("'", "''") & "','" & str_town.Replace("'", "''") & "','" & str_address1.Replace("'", "''") & "','" & str_ken.Replace("'", "''") & "' )  "

                    If MySqlInsertTransaction(strSQL, cn, ct, True) = False Then
                        ct.Rollback()
                        MessageBox.Show("郵便番号データ取り込みに失敗しました。")
                        Exit Sub
                    End If

                Catch ex As Exception
                    ct.Rollback()
                    MessageBox.Show("郵便番号データ取り込みに失敗しました。" & ex.Message)
                    Exit Sub
                End Try

                lbl_SYORI.Text = "データを更新中...  取り込み件数：" & i.ToString

                ' The label text changes on every row but is only painted here, e.g. at rows 1000,
                ' 2000 and so on.
                If i Mod 1000 = 0 Then
                    Refresh()
                    Application.DoEvents()
                End If
                i = i + 1
            Loop

            ct.Commit()

        Catch ex As Exception
            ct.Rollback()
            MessageBox.Show(ex.Message)
            Exit Sub
        Finally
            ' Also runs when Exit Sub leaves the Try after a rollback, so the reader and
            ' connection are closed on those paths too.
            sr.Close()
            If cn.State = ConnectionState.Open Then cn.Close()
        End Try

        cn.Dispose()

        sWaitTime(1000, "完了しました。")

        Me.Close()

    End Sub

    ''' <summary>
    ''' Overwrites the file at the given path with the content from My.Settings.zipurl; on failure
    ''' it shows the error and returns False instead of throwing.
    ''' </summary>
    Public Function downloadfile(ByVal filenames As String) As Boolean

        Try
            lbl_SYORI.Text = "ファイルをダウンロードしています。"


            Dim wc As New System.Net.WebClient
            wc.DownloadFile(My.Settings.zipurl, filenames)

        Catch ex As Exception
            MessageBox.Show("ファイルのダウンロードに失敗しました。" & Chr(13) & Chr(10) & ex.Message)
            Return False
        End Try

        Return True

    End Function

    Private Sub frm_import_zip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim tmpSysInfo As SysInfoManager.BaseSystemInfo
        tmpSysInfo = SysInfoManager.GetBaseSystemInfo()

        ' Label3 and Label4 are hidden for stDB_WEB, matching the skipped download in
        ' cb_exec_Click.
        Select Case tmpSysInfo
            Case Is = SysInfoManager.BaseSystemInfo.stDB_WEB
                Label3.Visible = False
                Label4.Visible = False
            Case Else
                Label3.Visible = True
                Label4.Visible = True
        End Select

    End Sub
End Class
