' Hosts the application's main MDI window. The constructor prepares the phone and postal
' dictionaries and, when the ini names master, finds and copies a takuhai.ini from an earlier
' install; Load reads ini settings into the shared ClsGloval, starts the local SQL Server service,
' checks the license, loads the day's tasks into the grid and opens the child menus. The task grid
' is edited in place: column 6 is a per-row changed flag, and mod_flg is a form-wide flag that
' blocks closing until ue_update saves. Menu handlers run backup, restore, shrink and reindex.
' Restore closes all children and switches the ini to master until it finishes, after which
' GetLicense and OpenMenu rebuild the UI.
Imports System.Security.Permissions
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports System.Data.SqlClient
Imports activation
Imports cls.Cls_GlovalValiable
Imports cls.Cls_Unit
Imports System.ServiceProcess

''' <summary>
''' In fps_list, column 0 is the task date, and its Tag keeps the date the row was loaded with.
''' Column 1 is a calendar button, 2 holds tanto, 3 comment, 4 kanryo_flg as a check box and 5 the
''' database id. Column 6 is the row's changed flag: 1 means changed and 0 means saved.
''' </summary>
Public Class Frm_Mdi
    ''' <summary>
    ''' When Enter is pressed on this column, fp_list_KeyDown moves to the next row and adds one if
    ''' the current row is the last, so changing this value changes where a row ends.
    ''' </summary>
    Private column_maxNo As Integer = 4   'フォーカス移動する一番最後の列番号を指定する
    Dim gs_selectforecolor As Color
    Dim gs_selectbackcolor As Color
    ''' <summary>
    ''' Set by any grid change, button press or calendar pick, and cleared only after ue_update
    ''' finishes its loop. While it is True, FormClosing cancels the close.
    ''' </summary>
    Dim mod_flg As Boolean = False
    ''' <summary>
    ''' ue_query uses this date alone in day mode and its whole month in month mode; ue_update also
    ''' stores it for rows whose date cell is empty.
    ''' </summary>
    Private is_hiduke As Date   '抽出する日付

    ''' <summary>
    ''' Recreated by the backup and restore handlers before BackupNow or RestoreNow runs. Both of
    ''' those call F2.Show, and SqlConnect_InfoMassage writes percent values into F2.Pgbar while the
    ''' command runs.
    ''' </summary>
    Private F2 As cmn.progressform
    ''' <summary>
    ''' Reset to False before each backup or restore command. The info-message handler sets it when
    ''' an error arrives as a message, so the caller can return False even though ExecuteNonQuery
    ''' did not throw.
    ''' </summary>
    Private ib_sqlerror As Boolean = False
    ''' <summary>
    ''' Holds the import threads started by AutoStart, so AutoStop can call ImportStop on each one
    ''' before a new round starts.
    ''' </summary>
    Private c_AutoImport As New System.Collections.Generic.List(Of mailimport.Cls_Thread)

    ''' <summary>
    ''' Restore and re-authentication call this before they touch the database or the license, and
    ''' OpenMenu recreates the children afterwards.
    ''' </summary>
    Private Sub CloseAllForm()

        Dim frm As Form

        For Each frm In Me.MdiChildren

            frm.Close()

        Next

    End Sub
    ''' <summary>
    ''' Rebuilds the child windows after startup, restore or a license change. It always opens a new
    ''' Frm_Menu, opens mitumori.Frm_menu2 only when no child titled 見積り作成 exists, selects the first
    ''' tab, restarts auto import and then applies the menu visibility for the licensed units.
    ''' </summary>
    Private Sub OpenMenu()

        Dim F As Frm_Menu
        F = New Frm_Menu
        F.MdiParent = Me
        F.Show()

        Dim flg As Boolean = False
        ' The title search runs after Frm_Menu is shown, and it keeps a second mitumori window
        ' from being created while one with this title is open.
        For Each frm In Me.MdiChildren

            If frm.Text = "見積り作成" Then
                flg = True
                Exit For
            End If


        Next
        If Not flg Then
            Dim F2m As mitumori.Frm_menu2
            F2m = New mitumori.Frm_menu2
            F2m.MdiParent = Me
            F2m.Show()

        End If

        ' A failure to select the first tab is ignored, so auto import and menu setup still run.
        Try
            GcMdiTabControl1.SelectedIndex = 0
        Catch ex As Exception

        End Try

        'AutoStratを開く
        Try
            ' AutoStart may show one Yes/No prompt for each company that has auto import switched
            ' on. Any exception from it is dropped so that MenuControl still runs.
            AutoStart()
        Catch ex As Exception

        End Try

        ' A MenuControl error is shown to the user, but the children that are already open stay
        ' open.
        Try
            Call MenuControl()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Fallback used when takuhai.ini cannot be located automatically. Cancelling writes
    ''' TAKUHAI2008 back as the database name, so the ini no longer names master. Choosing a folder
    ''' without takuhai.ini returns with the ini unchanged and nothing copied.
    ''' </summary>
    Private Sub OpenIniFileSelect()
        Dim i_file As String = ""
        MessageBox.Show("宅配管理プレミアムのフォルダーを指定してください。")
        Dim form As New FolderBrowserDialog

        If form.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Call SetIniFile("database", "Database", "TAKUHAI2008")

        Else

            'ファイルの存在チェック
            Try
                ' If the existence check throws, i_file stays empty, and CopyIniFile then fails
                ' its own existence check and shows its failure message.
                If Not System.IO.File.Exists(form.SelectedPath + "\takuhai.ini") Then
                    Exit Sub
                Else
                    i_file = form.SelectedPath + "\takuhai.ini"

                End If

            Catch ex As Exception

            End Try

            CopyIniFile(i_file)
        End If


    End Sub

    ''' <summary>
    ''' Overwrites the application's takuhai.ini with the given file, checks that a query on
    ''' m_company succeeds and then runs RegistX.cls_update. The progress bar shows 50 after the
    ''' copy and 100 after the update, and every exit path closes and disposes the progress form.
    ''' </summary>
    Private Sub CopyIniFile(ByVal inipath As String)

        Dim Fp_2 As New cmn.progressform
        Dim ds_server As DataSet

        Fp_2.Pgbar.Maximum = 100
        Fp_2.Pgbar.Minimum = 0
        Fp_2.Is_syori = "バージョンアップ中..."
        Call Fp_2.Show()


        If Not System.IO.File.Exists(inipath) Then
            MessageBox.Show("指定された宅配管理プレミアムのファイルの確認に失敗しました。")

            Fp_2.Close()
            Fp_2.Dispose()
        Else

            ' In the trial edition, checkhash is read from the current ini before the copy and
            ' written back afterwards, so the copied file does not replace that value.
            Dim ck As String = ""

            'TAIKEN VERSIONの場合
            If ClsGloval.gs_taiken Then
                GetIniFile("database", "checkhash", ck)
            End If

            Try
                ' The copy overwrites the ini next to the executable. If the copy fails, the sub
                ' ends before any database check runs.
                System.IO.File.Copy(inipath, My.Application.Info.DirectoryPath + "\takuhai.ini", True)

            Catch ex As Exception

                MessageBox.Show("ファイルの上書きに失敗しました")
                Fp_2.Close()
                Fp_2.Dispose()
                Exit Sub

            End Try

            'TAIKEN VERSIONの場合
            If ClsGloval.gs_taiken Then
                SetIniFile("database", "checkhash", ck)
            End If


            Fp_2.Pgbar.Value = 50
            Fp_2.Refresh()
            System.Windows.Forms.Application.DoEvents()


            ds_server = New DataSet
            ' If the query on m_company fails, the upgrade ends with a message and the revision
            ' update is skipped.
            If Not MySqlSelect("select * from m_company", ds_server, True) Then

                MessageBox.Show("指定された宅配管理プレミアムの接続の確認に失敗しました。")
                Fp_2.Close()
                Fp_2.Dispose()


            Else
                ds_server.Dispose()

                ' The revision update runs only after the m_company query has succeeded.
                Dim clss_u As New RegistX.cls_update

                clss_u.Update()

                clss_u.Dispose()

                Fp_2.Pgbar.Value = 100
                Fp_2.Refresh()
                System.Windows.Forms.Application.DoEvents()
                Fp_2.Close()
                Fp_2.Dispose()

            End If

        End If


    End Sub
    ''' <summary>
    ''' This runs only when the ini's Database is "master", which restore writes while it works. It
    ''' looks on the local SYNEMEX instance for takuhai2008, finds its data file, and copies
    ''' takuhai.ini from an older install folder near it. Any failure falls back to asking the user
    ''' for the folder. If the database does not exist, the sub ends with the ini left on master.
    ''' </summary>
    Private Sub CheckVersion()

        Dim server As String = ""
        Dim cnString2 As String = ""
        Dim com As New System.Data.OleDb.OleDbConnection
        Dim trn As System.Data.OleDb.OleDbTransaction
        Dim sel_str As String = ""
        Dim ns_databases As DataSet

        Call GetIniFile("database", "Database", server)
        Dim userid As String = ""
        Dim dbpass As String = ""
        Call GetIniFile("database", "userid", userid)
        Call GetIniFile("database", "dbpass", dbpass)

        'データベース名がマスターの場合
        If server.ToLower <> "master" Then
            Exit Sub
        End If

        ' Connects through the OLE DB provider to the master catalog of the local instance, with
        ' the ini's userid and dbpass, so that sys.databases and sysaltfiles can be read.
        cnString2 = "Data Source=.\SYNEMEX;" + _
            "Provider=SQLOLEDB;" + _
            "Initial Catalog=master;" + _
            "User ID=" & userid & ";Password=" & dbpass & ";"

        Try
            com = New System.Data.OleDb.OleDbConnection(cnString2)
            Try
                ' If the server cannot be reached, the code goes straight to the folder dialog.
                com.Open()
            Catch ex As Exception

                If com.State = ConnectionState.Open Then
                    com.Close()
                End If
                Call OpenIniFileSelect()
                Exit Sub
            End Try

            ' Both catalog reads share this transaction. Each exit path either rolls it back on
            ' failure or commits it on success, and then disposes it.
            trn = com.BeginTransaction

            ns_databases = New DataSet
            sel_str = "SELECT name FROM sys.databases where name = 'takuhai2008'"
            If Not MySqlSelectTransaction(sel_str, ns_databases, com, trn, True) Then

                trn.Rollback()
                ns_databases.Dispose()
                If com.State = ConnectionState.Open Then
                    com.Close()
                End If
                trn.Dispose()
                com.Dispose()

                OpenIniFileSelect()
                Exit Sub
            End If

            ' Zero rows means takuhai2008 does not exist. The code then skips to the commit at the
            ' end and leaves the ini on master.
            If ns_databases.Tables(0).Rows.Count > 0 Then
                sel_str = ""
                ' Finds the files whose logical name starts with takuhai2008. The filename column
                ' is aliased to physical_name, which the loop below reads.
                sel_str = "select filename physical_name from master.dbo.sysaltfiles"
                sel_str = sel_str + " where name like 'takuhai2008%' "

                Dim nds_file As New DataSet

                If Not MySqlSelectTransaction(sel_str, nds_file, com, trn, True) Then

                    trn.Rollback()
                    nds_file.Dispose()
                    If com.State = ConnectionState.Open Then
                        com.Close()
                    End If
                    trn.Dispose()
                    com.Dispose()

                    OpenIniFileSelect()
                    Exit Sub
                End If


                Dim ns_path As String = ""

                Dim ndr As DataRow

                ' Only the first returned file is used.
                For Each ndr In nds_file.Tables(0).Rows

                    ns_path = ndr.Item("physical_name").ToString

                    Exit For

                Next


                nds_file.Dispose()

                'pathをURIに変換
                Dim Uri_base As New Uri(System.IO.Path.GetDirectoryName(ns_path))

                Dim Uri_path As New Uri(Uri_base, "..\takuhai.ini")

                Dim new_path As String = ""
                Dim Folder As String = ""

                Folder = System.IO.Path.GetDirectoryName(Uri_path.LocalPath)
                Dim Folders As String()
                Folders = System.IO.Directory.GetDirectories(Folder, "*", System.IO.SearchOption.TopDirectoryOnly)

                ' Subfolders are checked in the order GetDirectories returns them, and new_path is
                ' overwritten on each match. When several matching install folders contain a
                ' takuhai.ini, the last one listed wins. Each Like pattern has * on both sides, so
                ' the text can appear anywhere in the full path f.
                For Each f As String In Folders

                    If f Like "*宅配管理プレミアムV7*" Then

                        If System.IO.File.Exists(f + "\takuhai.ini") Then
                            new_path = f + "\takuhai.ini"
                        End If

                    ElseIf f Like "*宅配管理プレミアムV8*" Then
                        If System.IO.File.Exists(f + "\takuhai.ini") Then
                            new_path = f + "\takuhai.ini"
                        End If
                    ElseIf f Like "*宅配管理プレミアム2010*" Then
                        If System.IO.File.Exists(f + "\takuhai.ini") Then
                            new_path = f + "\takuhai.ini"
                        End If
                    ElseIf f Like "*宅配管理プレミアム2008*" Then
                        If System.IO.File.Exists(f + "\takuhai.ini") Then
                            new_path = f + "\takuhai.ini"
                        End If
                    End If
                Next

                Try

                    'ファイルの存在チェック
                    If Not System.IO.File.Exists(new_path) Then

                        trn.Rollback()
                        ns_databases.Dispose()
                        If com.State = ConnectionState.Open Then
                            com.Close()
                        End If
                        trn.Dispose()
                        com.Dispose()

                        OpenIniFileSelect()
                        Exit Sub

                    Else
                        Dim c_path As String = ""
                        c_path = new_path

                        ' The transaction only read catalog data, so committing here simply ends
                        ' it before the copy starts.
                        trn.Commit()

                        If com.State = ConnectionState.Open Then
                            com.Close()
                        End If
                        trn.Dispose()
                        ns_databases.Dispose()
                        com.Dispose()

                        ' CopyIniFile runs after the connection is closed, and it shows its own
                        ' progress and failure messages.
                        CopyIniFile(c_path)

                        Exit Sub

                    End If

                Catch ex As Exception

                    OpenIniFileSelect()

                    trn.Rollback()
                    ns_databases.Dispose()
                    If com.State = ConnectionState.Open Then
                        com.Close()
                    End If
                    trn.Dispose()
                    com.Dispose()

                    Exit Sub

                End Try

            End If

            ' Reached when takuhai2008 was not found: the reads are committed, the connection is
            ' released and the ini stays on master.
            trn.Commit()

            If com.State = ConnectionState.Open Then
                com.Close()
            End If
            trn.Dispose()
            ns_databases.Dispose()
            com.Dispose()

        Catch ex As Exception
            ' Any other exception, for example a folder from sysaltfiles that no longer exists,
            ' closes the connection and falls back to the folder dialog.
            If com.State = ConnectionState.Open Then
                com.Close()
            End If
            Call OpenIniFileSelect()
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Sets menu and button visibility from the units in ClsGloval.ClsUnit and from
    ''' gs_tyumon_entry. Later blocks override earlier ones: if V3 is off but Premium is on, the
    ''' 届け先印刷ToolStripMenuItem hidden by the first block is shown again by the second.
    ''' </summary>
    Public Sub MenuControl()

        'V3ユニットが無い場合は届け先印刷・受付番号リセットは表示しない
        If GlovalValiable.ClsGloval.ClsUnit.V3 = False Then

            届け先印刷ToolStripMenuItem.Visible = False
            ToolStripSeparator2.Visible = False

            受付番号リセットToolStripMenuItem.Visible = False
            ToolStripMenuItem5.Visible = False

            'V3で請求時は売上請求データ削除
        ElseIf GlovalValiable.ClsGloval.ClsUnit.V3 And GlovalValiable.ClsGloval.gs_tyumon_entry = "v3" Then

            受付番号リセットToolStripMenuItem.Visible = False
            ToolStripMenuItem5.Visible = False

            注文請求データ削除ToolStripMenuItem.Text = "売上・請求データ削除"

        End If
        ' With Premium, the 届け先印刷 item is shown. When the entry mode is "def", the reset items
        ' come back and the delete item gets its default label. For example, with V3 on, Premium
        ' on and entry "v3", the reset item stays hidden and the label reads 売上・請求データ削除.
        If GlovalValiable.ClsGloval.ClsUnit.Premium Then
            届け先印刷ToolStripMenuItem.Visible = True
            ToolStripSeparator2.Visible = True

            '請求書入力にした場合は押される番号をリセットできない
            If GlovalValiable.ClsGloval.gs_tyumon_entry = "def" Then

                受付番号リセットToolStripMenuItem.Visible = True
                ToolStripMenuItem5.Visible = True

                注文請求データ削除ToolStripMenuItem.Text = "注文・請求データ削除"

            End If
        End If

        '請求ユニットが無い場合は一時請求データ削除は表示しない
        If GlovalValiable.ClsGloval.ClsUnit.Seikyu = False Then
            一時請求データ削除ToolStripMenuItem.Visible = False
            ToolStripSeparator5.Visible = False
        Else
            一時請求データ削除ToolStripMenuItem.Visible = True
            ToolStripSeparator5.Visible = True
        End If

        ' ToolStripMenuItem3 is hidden only when V3, Premium and Seikyu are all unlicensed.
        If GlovalValiable.ClsGloval.ClsUnit.V3 = False AndAlso _
            GlovalValiable.ClsGloval.ClsUnit.Premium = False AndAlso _
            GlovalValiable.ClsGloval.ClsUnit.Seikyu = False Then
            ToolStripMenuItem3.Visible = False
        Else
            ToolStripMenuItem3.Visible = True
        End If

        'Webユニットの場合ミライ産直ボタンを表示する
        If GlovalValiable.ClsGloval.ClsUnit.Web = True Then
            ' With the Web unit, WebTakuhai.ini is copied from the Mypage subfolder into the
            ' application folder when it is missing there. A failed copy is ignored here;
            ' cb_web_Click checks again and reports it.
            cb_web.Visible = True

            'WebTakuhai.iniがアプリケーションパスに存在しない場合
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\WebTakuhai.ini") Then

            Else
                'MyPage\WebTakuhai.iniが存在する場合
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "\Mypage\WebTakuhai.ini") Then
                    'アプリケーションパスにコピー
                    Try
                        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath + "\Mypage\WebTakuhai.ini", My.Application.Info.DirectoryPath + "\WebTakuhai.ini")
                    Catch ex As Exception

                    End Try

                Else

                End If
            End If

        Else
            cb_web.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Cancels every close attempt while mod_flg is set, including Application.Exit from the exit
    ''' button, until ue_update saves and clears the flag.
    ''' </summary>
    Private Sub Frm_Mdi_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If mod_flg Then
            Dim msg As Windows.Forms.DialogResult
            msg = MessageBox.Show("タスクには変更が加えられています。保存ボタンを押してください。", "保存の確認")
            e.Cancel = True
        End If


    End Sub
    ''' <summary>
    ''' Copies ini settings into ClsGloval and supplies defaults for missing keys. HASSOU dt and
    ''' dt_ukes default to off and rel to 1. SEIKYU bank and dt_kbn default to "1". TYUMONSYO
    ''' entrytype defaults to "bar", type to "org" and resize to on. The server key selects server
    ''' mode.
    ''' </summary>
    Private Sub InitialSetup()

        Dim is_selectdt As String = ""

        'オート発送出荷日
        GetIniFile("HASSOU", "dt", is_selectdt)

        If is_selectdt = "" Or is_selectdt = Nothing Then

            is_selectdt = "0"

        End If

        ' Any value other than "0" or "1" leaves gs_autohasou at whatever it already held; the
        ' same rule applies to dt_ukes below.
        If is_selectdt = "0" Then
            GlovalValiable.ClsGloval.gs_autohasou = False
        ElseIf is_selectdt = "1" Then
            GlovalValiable.ClsGloval.gs_autohasou = True
        End If

        'オート発送受付日
        is_selectdt = ""
        GetIniFile("HASSOU", "dt_ukes", is_selectdt)


        If is_selectdt = "" Or is_selectdt = Nothing Then

            is_selectdt = "0"

        End If

        If is_selectdt = "0" Then
            GlovalValiable.ClsGloval.gs_autohasou_uke = False
        ElseIf is_selectdt = "1" Then
            GlovalValiable.ClsGloval.gs_autohasou_uke = True
        End If


        'オート発送基準日         
        is_selectdt = ""
        GetIniFile("HASSOU", "rel", is_selectdt)

        If is_selectdt = "" Or is_selectdt = Nothing Then

            is_selectdt = "1"

        End If

        ' rel must be numeric text: "1" gives gl_relativeday = 1, and an empty value is first
        ' replaced by "1".
        GlovalValiable.ClsGloval.gl_relativeday = CLng(is_selectdt)

        '請求銀行
        is_selectdt = ""
        GetIniFile("SEIKYU", "bank", is_selectdt)
        If is_selectdt = "" Or is_selectdt = Nothing Then

            is_selectdt = "1"

        End If
        GlovalValiable.ClsGloval.gs_bankflg = is_selectdt

        '注文書入力様式
        is_selectdt = ""
        GetIniFile("TYUMONSYO", "entrytype", is_selectdt)
        If is_selectdt = "" Or is_selectdt = Nothing Then

            is_selectdt = "bar"

        End If
        GlovalValiable.ClsGloval.gs_tyumonsyoentryflg = is_selectdt

        '注文書表示様式
        is_selectdt = ""
        GetIniFile("TYUMONSYO", "type", is_selectdt)
        If is_selectdt = "" Or is_selectdt = Nothing Then

            is_selectdt = "org"

        End If
        GlovalValiable.ClsGloval.gs_tyumonsyoflg = is_selectdt

        '注文書リサイズフラグ
        is_selectdt = ""
        GetIniFile("TYUMONSYO", "resize", is_selectdt)
        If is_selectdt = "" Or is_selectdt = Nothing Then

            is_selectdt = "1"

        End If
        ' Only "1" turns gs_zoom on. Any other non-empty value turns it off.
        If is_selectdt = "1" Then
            GlovalValiable.ClsGloval.gs_zoom = True
        Else
            GlovalValiable.ClsGloval.gs_zoom = False
        End If

        '出荷日区分
        is_selectdt = ""
        GetIniFile("SEIKYU", "dt_kbn", is_selectdt)

        If is_selectdt = "" Or is_selectdt = Nothing Then

            is_selectdt = "1"

        End If

        GlovalValiable.ClsGloval.gs_seidt_kbn = is_selectdt

        ' Only "1" selects server mode, and server mode makes Load skip starting the local SQL
        ' Server service.
        Dim ns_svr As String = "0"

        'サーバーモード取得
        GetIniFile("database", "server", ns_svr)
        If ns_svr = "1" Then
            GlovalValiable.ClsGloval.gb_svr = True

        Else
            GlovalValiable.ClsGloval.gb_svr = False

        End If

        GetIniFile("TYUMONSYO", "tyumon_entry", GlovalValiable.ClsGloval.gs_tyumon_entry)
        ' The "def" entry mode is kept only with the Premium unit. Otherwise it becomes "v3" in
        ' memory and is written back to the ini, so later starts read "v3" directly.
        If GlovalValiable.ClsGloval.gs_tyumon_entry = "def" And Not GlovalValiable.ClsGloval.ClsUnit.Premium Then
            GlovalValiable.ClsGloval.gs_tyumon_entry = "v3"
            SetIniFile("TYUMONSYO", "tyumon_entry", GlovalValiable.ClsGloval.gs_tyumon_entry)

        End If

    End Sub

    ''' <summary>
    ''' If the registry does not show both FontSmoothing and FontSmoothingType as "2", every control
    ''' up to five levels below the form gets an MS Gothic font with the same size, style, unit and
    ''' character set. Controls are handled late-bound through Object. An exception at one nesting
    ''' level ends only the loop at that level, but an exception at the top level ends the whole
    ''' pass.
    ''' </summary>
    Private Sub FontCheck()
        Try
            Dim SmothingType As String = "2"
            Dim Smoothing As String = "2"

            ' GetValue returns the default "2" when a value name is missing, so a missing value
            ' counts as the case that leaves fonts unchanged.
            SmothingType = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\Desktop", "FontSmoothing", "2")
            Smoothing = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\Desktop", "FontSmoothingType", "2")

            If SmothingType = "2" And Smoothing = "2" Then
            Else
                For Each n As Object In Me.Controls
                    n.font = New Font("MS Gothic", n.font.size, n.font.style, n.Font.Unit, n.Font.GdiCharSet)
                    Try
                        For Each a As Object In n.controls
                            a.font = New Font("MS Gothic", a.font.size, a.font.style, a.Font.Unit, a.Font.GdiCharSet)

                            Try
                                For Each m As Object In a.controls
                                    m.font = New Font("MS Gothic", m.font.size, m.font.style, m.Font.Unit, m.Font.GdiCharSet)

                                    Try
                                        For Each k As Object In m.controls

                                            k.font = New Font("MS Gothic", k.font.size, k.font.style, k.Font.Unit, k.Font.GdiCharSet)

                                            Try
                                                For Each p As Object In k.controls
                                                    p.font = New Font("MS Gothic", p.font.size, p.font.style, p.Font.Unit, p.Font.GdiCharSet)
                                                Next
                                            Catch ex As Exception

                                            End Try
                                        Next
                                    Catch ex As Exception

                                    End Try
                                Next
                            Catch ex As Exception

                            End Try

                        Next
                    Catch ex As Exception

                    End Try
                Next


            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Startup sequence, reported step by step on the splash screen: fonts, ini settings, grid
    ''' setup, the trial check, dictionaries, the SQL Server service, the license, clearing the
    ''' cloud passwords, the day's tasks and finally the child menus. Layout stays suspended for the
    ''' whole run and is resumed on the license-failure exit and at the normal end.
    ''' </summary>
    Private Sub Frm_Mdi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.SuspendLayout()

        My.Forms.SplashScreen1.SetInitMessage("システムフォントをチェックしています...")
        FontCheck()


        My.Forms.SplashScreen1.SetInitMessage("設定ファイルを読み込んでいます...")
        'iniファイルの初期設定読込
        InitialSetup()
        'セレクトカラー取得
        cmn.cmnModule.GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        ' Selection colours come from the shared setting, and ue_query applies them again on every
        ' reload.
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        Call EnterKeyOff()

        ' Columns 0 and 1 are shown only in month mode (see Uc_calender1_ue_change_task). Column 5
        ' holds the id and column 6 the changed flag, and both always stay hidden.
        fps_list.Columns(0).Visible = False
        fps_list.Columns(1).Visible = False
        fps_list.Columns(5).Visible = False
        fps_list.Columns(6).Visible = False

        Dim tdtmclm As FarPoint.Win.Spread.CellType.DateTimeCellType
        tdtmclm = New FarPoint.Win.Spread.CellType.DateTimeCellType

        ' A new date cell defaults to today, and is_hiduke also starts at today, so the first
        ' query loads today's tasks.
        tdtmclm.DateDefault = System.DateTime.Today.Date
        fps_list.Columns(0).CellType = tdtmclm

        is_hiduke = System.DateTime.Today.Date

        'TAIKEN VERSIONの場合
        If ClsGloval.gs_taiken Then
            Dim taikencheck As New TaikenCheck
            ' A failed trial check exits the application before anything else loads.
            If Not taikencheck.Check Then
                taikencheck.Dispose()
                Application.Exit()
                Exit Sub

            Else


                Try
                    Dim telDb As New GallaNo.TalsaNex.TelDB
                    Dim zipDB As New GallaNo.DBEZip.ZipDB

                    ' 電話辞書の場所が指定されていなければデフォルトに置き換える
                    If GallaNo.TalsaNex.TelDB.DicFolder = "" Then
                        GallaNo.TalsaNex.TelDB.DicFolder = Application.StartupPath + "\Tel辞書\電話番号辞書"
                    End If
                    ' 郵便帳・市外市内辞書の場所が指定されていなければデフォルトに置き換える
                    If GallaNo.DBEZip.ZipDB.DicFolder = "" Then
                        GallaNo.DBEZip.ZipDB.DicFolder = Application.StartupPath + "\Tel辞書\市外市内局番・郵便番号辞書"
                    End If

                    telDb.Open()
                    telDb.Close()

                    zipDB.Open()
                    zipDB.Close()


                Catch ex As Exception

                End Try

            End If

        End If

        Try
            My.Forms.SplashScreen1.SetInitMessage("電話帳設定をチェックしています...")

            ' Outside the trial branch, the folder is set only when the default folder exists and
            ' contains at least one file, so an empty folder leaves DicFolder blank.
            If GallaNo.TalsaNex.TelDB.DicFolder = "" Then

                If My.Computer.FileSystem.DirectoryExists(Application.StartupPath & "\Tel辞書\電話番号辞書") = True Then

                    Dim telCnt As Integer = System.IO.Directory.GetFiles(Application.StartupPath + "\Tel辞書\電話番号辞書").Length

                    If telCnt > 0 Then

                        Dim telDb As New GallaNo.TalsaNex.TelDB

                        GallaNo.TalsaNex.TelDB.DicFolder = Application.StartupPath + "\Tel辞書\電話番号辞書"
                        telDb.Open()
                        telDb.Close()

                    End If

                End If
            End If


            If GallaNo.DBEZip.ZipDB.DicFolder = "" Then

                If My.Computer.FileSystem.DirectoryExists(Application.StartupPath & "\Tel辞書\市外市内局番・郵便番号辞書") = True Then

                    Dim zipCnt As Integer = System.IO.Directory.GetFiles(Application.StartupPath + "\Tel辞書\市外市内局番・郵便番号辞書").Length


                    If zipCnt > 0 Then

                        Dim zipDB As New GallaNo.DBEZip.ZipDB
                        GallaNo.DBEZip.ZipDB.DicFolder = Application.StartupPath + "\Tel辞書\市外市内局番・郵便番号辞書"
                        zipDB.Open()
                        zipDB.Close()

                    End If

                End If
            End If

        Catch ex As Exception

        End Try

        My.Forms.SplashScreen1.SetInitMessage("SQLSEVERサービスをチェックしています...")

        'サーバー版の場合
        If GlovalValiable.ClsGloval.gb_svr Then
        Else

            Try
                ' This is the local instance service. Load waits up to one minute for the service
                ' to run. Any failure to start it is ignored.
                Dim mssql As New System.ServiceProcess.ServiceController("MSSQL$SYNEMEX", ".")
                If mssql.Status = ServiceControllerStatus.Stopped Then
                    mssql.Start()
                    mssql.WaitForStatus(ServiceControllerStatus.Running, TimeSpan.FromSeconds(60))
                End If

            Catch ex As Exception

            End Try

        End If

        My.Forms.SplashScreen1.SetInitMessage("ライセンスをチェックしています...")

        Try
            ' GetLicense has already called Application.Exit when it returns False, so Load only
            ' resumes layout and stops. An exception from it is shown, and startup continues.
            If Not GetLicense() Then
                Me.ResumeLayout()
                Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        'クラウド環境の場合

        If GlovalValiable.ClsGloval.ClsUnit.Cloud Then

            Dim is_user As String = ""

            Call GetIniFile("database", "userid", is_user)

            ' For cloud setups whose userid starts with "user", the stored dbpass and logpass are
            ' blanked in the ini on every start.
            If is_user Like "user*" Then

                '認証用クラウドシステムで使用
                Call SetIniFile("database", "dbpass", "")
                Call SetIniFile("database", "logpass", "")

            End If

        End If
        ' ue_query is called with no argument, which means day mode for is_hiduke, and is_hiduke
        ' was set to today above.
        My.Forms.SplashScreen1.SetInitMessage("タスクデータを読み込んでいます...")

        '本日のデータを取得
        ue_query()

        My.Forms.SplashScreen1.SetInitMessage("メニューを開いています...")

        Try

            Call OpenMenu()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Me.ResumeLayout()

    End Sub


    ''' <summary>
    ''' The license is checked against the application's major version, and the unit set is stored
    ''' globally. If the check fails, Application.Exit has already been called when this returns
    ''' False. Cloud users with a "user" id on a server not ending in SYNEMEX lose the local
    ''' maintenance items. Everyone else loses the Azure item.
    ''' </summary>
    Private Function GetLicense() As Boolean


        Try
            Dim cls_ininyou As New activation.cls_activation2

            Dim ns_month As String = ""
            Dim ns_unit As String = ""

            ' After CheckUnit, only ns_unit is used: it is copied into a Cls_Unit and stored in
            ' ClsGloval, where MenuControl and the other screens read the units.
            If Not cls_ininyou.CheckUnit(ns_month, ns_unit, My.Application.Info.Version.Major.ToString) Then
                Application.Exit()
                Return False
            End If

            Dim clsu As New cls.Cls_Unit
            clsu.UNITNO = ns_unit

            Call ClsGloval.SetClsUnit(clsu)

            Dim is_user As String = ""
            Dim server As String = ""

            'ユーザー取得
            Call GetIniFile("database", "userid", is_user)
            'サーバー名
            Call GetIniFile("database", "servername", server)

            If GlovalValiable.ClsGloval.ClsUnit.Cloud And is_user Like "user*" And Not server Like "*SYNEMEX" Then
                バックアップToolStripMenuItem.Visible = False
                ToolStripSeparator3.Visible = False

                復元ToolStripMenuItem.Visible = False
                ToolStripSeparator4.Visible = False
                データ圧縮ToolStripMenuItem.Visible = False
                コンバージョンToolStripMenuItem.Visible = False
                ToolStripSeparator6.Visible = False
            Else
                ToolStripMenuItem8.Visible = False
                Azureプラン変更ToolStripMenuItem.Visible = False
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Application.Exit()
            Return False
        End Try

        Return True

    End Function

    Private Sub バージョン情報AToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles バージョン情報AToolStripMenuItem.Click

        Dim clss As New AboutBox1
        clss.ShowDialog()

    End Sub

    ''' <summary>
    ''' Offers a .2008 file name that defaults to TAKUHAI followed by today's yyMMdd, in the
    ''' application folder. A new F2 is created before BackupNow runs, because BackupNow shows it
    ''' and the info-message handler moves its bar.
    ''' </summary>
    Private Sub バックアップToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles バックアップToolStripMenuItem.Click
        Dim ns_msg As String = ""
        Dim ns_path As String = ""

        ns_msg = "バックアップは宅配管理者ごとのバックアップではありません。"

        MessageBox.Show(ns_msg)

        Dim dts As DateTime = Date.Today

        ns_path = My.Application.Info.DirectoryPath() + "\TAKUHAI" + dts.ToString("yyMMdd") + ".2008"

        Dim r As DialogResult

        Dim dsgn As New SaveFileDialog

        dsgn.AddExtension = True
        dsgn.DefaultExt = "2008"
        dsgn.Filter = "宅配バックアップ (*.2008)|*.2008|All Files (*.*)|*.*"
        dsgn.Title = ("ファイルの選択")
        dsgn.FileName = ns_path

        r = dsgn.ShowDialog

        If r = Windows.Forms.DialogResult.Cancel Then
            Exit Sub

        End If


        ' A new form is needed on every run, because each earlier backup or restore disposed the
        ' previous one.
        F2 = New cmn.progressform

        F2.Pgbar.Maximum = 100
        F2.Pgbar.Minimum = 0
        F2.Is_syori = "バックアップ中..."
        Me.Cursor = Cursors.WaitCursor
        If Not BackupNow(dsgn.FileName) Then
            F2.Close()
            F2.Dispose()
            Me.Cursor = Cursors.Default
            MessageBox.Show("バックアップに失敗しました。")
            Exit Sub
        End If

        F2.Close()
        F2.Dispose()
        Me.Cursor = Cursors.Default

        sWaitTime(1000, "完了しました")
    End Sub
    ''' <summary>
    ''' Runs BACKUP DATABASE over a connection built by GetSQLCLIConnection, with the file name
    ''' passed as a parameter. With FireInfoMessageEventOnUserErrors on, user errors arrive as
    ''' InfoMessage events instead of exceptions, so success also depends on ib_sqlerror after the
    ''' command returns.
    ''' </summary>
    Public Function BackupNow(ByVal filename As String) As Boolean

        '領域初期化
        Dim sqlC As New SqlConnection
        '★接続文字列の作成
        If GetSQLCLIConnection(sqlC, True) = False Then
            Return False
        End If

        Try
            Dim sqlCm As SqlCommand

            'コネクションオープン
            sqlC.Open()

            'バックアップコマンドの発行
            sqlCm = New SqlCommand

            '接続の設定
            sqlCm.Connection = sqlC
            ' CommandTimeout is in seconds, and 500000 is about 5.8 days, so a long backup is not
            ' cut off by the client.
            sqlCm.CommandTimeout = 500000

            sqlCm.CommandText = "BACKUP DATABASE [TAKUHAI2008] TO  DISK = @filename WITH NOFORMAT, INIT,  NAME = N'TAKUHAI2008 バックアップ',  SKIP, NOREWIND, NOUNLOAD,  STATS = 1"
            ib_sqlerror = False
            sqlCm.Parameters.AddWithValue("@filename", filename)

            ' STATS = 1 makes the server send a progress message for each percent, and together
            ' with this setting both progress and errors reach SqlConnect_InfoMassage.
            sqlC.FireInfoMessageEventOnUserErrors = True

            AddHandler sqlC.InfoMessage, AddressOf SqlConnect_InfoMassage

            ' F2 must already exist, because the caller creates it. DoEvents lets the form paint
            ' before the blocking ExecuteNonQuery call.
            F2.Show()
            F2.Refresh()
            System.Windows.Forms.Application.DoEvents()

            'コマンド実行
            Call sqlCm.ExecuteNonQuery()

            If ib_sqlerror Then
                Return False
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False

        Finally

            'コネクションクローズ処理
            sqlC.Close()
        End Try

        ' Reached only when the command completed and no error message was seen. Finally closes
        ' the connection on every path.
        BackupNow = True
    End Function

    ''' <summary>
    ''' Handles InfoMessage for both backup and restore. Each error with Class above 10 sets
    ''' ib_sqlerror and turns off FireInfoMessageEventOnUserErrors for the rest of the command. It
    ''' is then shown in a message box, because the exception thrown here is caught straight away.
    ''' </summary>
    Private Sub SqlConnect_InfoMassage(ByVal sender As Object, ByVal e As System.Data.SqlClient.SqlInfoMessageEventArgs)

        Dim cn As SqlConnection = DirectCast(sender, SqlConnection)
        Dim sil_len As Integer
        Dim sil_percent As Integer

        'エラー時の処理
        For Each er As SqlError In e.Errors
            Try
                ' Severities of 10 and below are informational, which is how the STATS progress
                ' lines arrive.
                If er.Class > 10 Then
                    ib_sqlerror = True
                    cn.FireInfoMessageEventOnUserErrors = False
                    Dim Ex As New ApplicationException(er.ToString())
                    Throw Ex
                End If
            Catch Ex As Exception
                MessageBox.Show(Ex.Message)
            End Try

        Next

        'パーセント処理
        sil_len = e.Message.LastIndexOf(" パーセント処理されました。")
        ' The number is the text before the suffix, which starts with a space. For example, "45
        ' パーセント処理されました。" gives LastIndexOf = 2, Substring(0, 2) = "45" and a bar value of 45. An
        ' index of 0 or -1 means there is no number and no progress update.
        If sil_len > 0 Then
            Try
                sil_percent = CInt(e.Message.Substring(0, sil_len))
            Catch
                Exit Sub
            End Try

            If F2 IsNot Nothing Then
                F2.Pgbar.Value = sil_percent
            End If


        End If


    End Sub
    ''' <summary>
    ''' Restore flow: confirm, pick a .2008 file, close all children, save both license keys, point
    ''' the ini's Database at master, end every session on TAKUHAI2008, run RestoreNow, set the ini
    ''' back, run the revision update and restore the keys, then read the license again and reopen
    ''' the menus.
    ''' </summary>
    Private Sub 復元ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 復元ToolStripMenuItem.Click
        Dim ns_msg As String = ""
        Dim ns_path As String = ""


        If MessageBox.Show("復元は管理者情報に関係なく復元されます。" + vbCrLf _
                           + "そのため別な宅配管理者のデータが損なわれる可能性があります。", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, _
                           MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then

            Exit Sub

        End If

        Dim r As DialogResult
        Dim odgn As New OpenFileDialog

        odgn.AddExtension = True
        odgn.DefaultExt = "2008"
        odgn.Filter = "宅配バックアップ (*.2008)|*.2008|All Files (*.*)|*.*"
        odgn.Title = ("ファイルの選択")
        r = odgn.ShowDialog

        If r = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        ' Only the .2008 extension is accepted, so a file picked through All Files with any other
        ' extension is refused here.
        If System.IO.Path.GetExtension(odgn.FileName) <> ".2008" Then
            MessageBox.Show("宅配管理形式のバックアップではありません。", "確認")
            Exit Sub
        End If


        Call CloseAllForm()

        ' Both sets of license keys are saved before anything changes, and RestoreUnitKey writes
        ' them back after the restore. If saving fails, the menus reopen and nothing else happens.
        Dim csl_keyEx As New activation.cls_activation

        If Not csl_keyEx.BackUpUnitKey Then
            MessageBox.Show("ライセンスキーの一時保存に失敗しました。")
            csl_keyEx.Dispose()
            OpenMenu()
            Exit Sub
        End If

        Dim cls_keyEx2 As New activation.cls_activation2

        If Not cls_keyEx2.BackUpUnitKey Then
            MessageBox.Show("ライセンスキーの一時保存に失敗しました。")
            csl_keyEx.Dispose()
            OpenMenu()
            Exit Sub
        End If

        ' The ini names master until the restore ends. Every failure path after this point, and
        ' the success path, sets it back to TAKUHAI2008. If the process stops in between,
        ' CheckVersion acts on the next start.
        SetIniFile("database", "Database", "master")

        Dim sel_str As String = ""
        ' Lists the session ids connected to TAKUHAI2008 so each one can be ended with KILL,
        ' because RESTORE with REPLACE needs the database free of other connections.
        sel_str = "SELECT spid FROM sysprocesses,sysdatabases"
        sel_str = sel_str + " WHERE sysprocesses.dbid = sysdatabases.dbid AND name = 'TAKUHAI2008';"

        Dim ns_dbprocess As New DataSet

        If Not MySqlSelect(sel_str, ns_dbprocess, False) Then
            SetIniFile("database", "Database", "TAKUHAI2008")
            OpenMenu()
            Exit Sub
        End If

        Dim ndr As DataRow

        For Each ndr In ns_dbprocess.Tables(0).Rows

            Dim ns_kill As String = ""

            ' CInt followed by ToString keeps the KILL text to digits only; for example, spid 57
            ' gives "KILL 57".
            ns_kill = "KILL " + CInt(ndr.Item("spid")).ToString

            If Not MySqlInsert(ns_kill, False) Then
                SetIniFile("database", "Database", "TAKUHAI2008")
                OpenMenu()
                Exit Sub
            End If
        Next


        ' A new form is made because the backup path disposes any earlier one.
        F2 = New cmn.progressform

        F2.Pgbar.Maximum = 100
        F2.Pgbar.Minimum = 0
        F2.Is_syori = "復元中..."
        Me.Cursor = Cursors.WaitCursor
        If Not RestoreNow(odgn.FileName) Then
            F2.Close()
            F2.Dispose()
            SetIniFile("database", "Database", "TAKUHAI2008")
            Me.Cursor = Cursors.Default
            MessageBox.Show("復元に失敗しました。")

            OpenMenu()
            Exit Sub
        End If

        F2.Close()
        F2.Dispose()

        ' On success the ini also goes back to TAKUHAI2008, before the revision update and the key
        ' restore.
        SetIniFile("database", "Database", "TAKUHAI2008")

        'サーバーリビジョンUpdate
        Dim clss_u As New RegistX.cls_update

        clss_u.Update()

        clss_u.Dispose()

        ' A failed key restore ends the handler without calling GetLicense or OpenMenu, so no
        ' child windows are open.
        If Not csl_keyEx.RestoreUnitKey() Then
            MessageBox.Show("ライセンスキーの復元に失敗しました。")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        If Not cls_keyEx2.RestoreUnitKey() Then
            MessageBox.Show("ライセンスキーの復元に失敗しました。")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Me.Cursor = Cursors.Default
        sWaitTime(1000, "完了しました")

        If Not GetLicense() Then
            Exit Sub
        End If

        Call OpenMenu()


    End Sub

    ''' <summary>
    ''' Follows the same pattern as BackupNow, restoring file 1 of the backup set with REPLACE.
    ''' GetSQLCLIConnection is called with False instead of True.
    ''' </summary>
    Public Function RestoreNow(ByVal filename As String) As Boolean
        '領域初期化
        Dim sqlC As New SqlConnection

        '★接続文字列の作成
        If GetSQLCLIConnection(sqlC, False) = False Then
            Return False
        End If

        Try
            Dim sqlCm As SqlCommand

            'コネクションオープン
            sqlC.Open()

            '復元コマンドの発行
            sqlCm = New SqlCommand

            '接続の設定
            sqlCm.Connection = sqlC
            ' 90000000 seconds is over 1000 days, which in practice removes the client-side limit.
            sqlCm.CommandTimeout = 90000000

            sqlCm.CommandText = "RESTORE DATABASE [TAKUHAI2008] FROM  DISK = @filename WITH  FILE = 1,  NOUNLOAD, REPLACE , STATS = 1"
            ib_sqlerror = False
            sqlCm.Parameters.AddWithValue("@filename", filename)

            sqlC.FireInfoMessageEventOnUserErrors = True

            AddHandler sqlC.InfoMessage, AddressOf SqlConnect_InfoMassage

            F2.Show()
            F2.Refresh()
            System.Windows.Forms.Application.DoEvents()

            'コマンド実行
            Call sqlCm.ExecuteNonQuery()

            If ib_sqlerror Then
                Return False
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False

        Finally
            'コネクションクローズ処理
            sqlC.Close()
        End Try
        RestoreNow = True

    End Function

    ''' <summary>
    ''' Empties TEMP_SEIKYU for all companies, since there is no WHERE clause, after a confirmation
    ''' whose default button is No. The prompt warns against running it while another terminal
    ''' prints invoices.
    ''' </summary>
    Private Sub 一時請求データ削除ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 一時請求データ削除ToolStripMenuItem.Click
        If MessageBox.Show("一時請求データを削除しますがよろしいですか？" + vbCrLf _
                           & "現在、別な端末で請求書印刷を行っている場合は、実行をしないでください。", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then

            Exit Sub

        Else

            Me.Cursor = Cursors.WaitCursor

            Dim ns_delete As String = ""

            ns_delete = "DELETE FROM TEMP_SEIKYU"

            If Not MySqlDelete(ns_delete, True) Then

                Me.Cursor = Cursors.Default
                Exit Sub

            End If

            Me.Cursor = Cursors.Default

            sWaitTime(1000, "完了しました")

        End If

    End Sub

    Private Sub 郵便番号更新ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 郵便番号更新ToolStripMenuItem.Click
        Dim clss As New tool.frm_import_zip

        clss.ShowDialog()
        clss.Dispose()


    End Sub

    Private Sub 市外市内検索ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 市外市内検索ToolStripMenuItem.Click
        Dim clss As New tool.Frm_sigai_sinai

        clss.ShowDialog()
        clss.Dispose()

    End Sub

    ''' <summary>
    ''' MenuControl sets this item's label according to the entry mode, but the same dialog opens in
    ''' every case.
    ''' </summary>
    Private Sub 注文請求データ削除ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 注文請求データ削除ToolStripMenuItem.Click

        Dim clss As New Frm_delete_tyumon

        clss.ShowDialog()
        clss.Dispose()

    End Sub

    ''' <summary>
    ''' Starts the executable from the startup folder and does not wait for it to finish.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        System.Diagnostics.Process.Start(Application.StartupPath + "\GallaNo.DBEInit.v35.exe")
    End Sub

    Private Sub 届け先印刷ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 届け先印刷ToolStripMenuItem.Click
        Dim clss As New season.Frm_todoke_print

        clss.SetValue(GlovalValiable.ClsGloval)

        clss.ShowDialog()
        clss.Dispose()
    End Sub

    ''' <summary>
    ''' After the dialog closes, ClsGloval is replaced by its GetValue result, so changes made there
    ''' carry over to the rest of the application.
    ''' </summary>
    Private Sub 住所変換補助ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 住所変換補助ToolStripMenuItem.Click
        Dim clss As New tool.Frm_add_ikkatu_henkan

        clss.SetValue(GlovalValiable.ClsGloval)
        clss.ShowDialog()
        GlovalValiable.ClsGloval = clss.GetValue
        clss.Dispose()
    End Sub

    Private Sub コンバージョンToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles コンバージョンToolStripMenuItem.Click
        Dim clss As New Convert.Form1

        clss.ShowDialog()
        clss.Dispose()
    End Sub

    Private Sub 操作説明マニュアルToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 操作説明マニュアルToolStripMenuItem.Click

        ' Both help files are looked up next to the executable, and both open at the index.
        Call Help.ShowHelp(Me, Application.StartupPath + "\宅配管理システム.chm", HelpNavigator.Index)
    End Sub

    Private Sub 送り状イメージToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 送り状イメージToolStripMenuItem.Click

        Call Help.ShowHelp(Me, Application.StartupPath + "\宅配伝票.chm", HelpNavigator.Index)

    End Sub

    Private Sub 受付番号リセットToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 受付番号リセットToolStripMenuItem.Click
        Dim clss As New tool.Frm_denno_reset

        clss.SetValue(GlovalValiable.ClsGloval)
        clss.ShowDialog()
        clss.Dispose()
    End Sub

    ''' <summary>
    ''' DBCC SHRINKDATABASE is sent through MySqlInsert, which serves here as a general statement
    ''' runner. The revision update follows only when the shrink succeeds.
    ''' </summary>
    Private Sub データ圧縮ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles データ圧縮ToolStripMenuItem.Click
        Dim ns_sql As String = ""

        Me.Cursor = Cursors.WaitCursor

        ns_sql = "DBCC SHRINKDATABASE(N'TAKUHAI2008' )"


        If Not MySqlInsert(ns_sql, True) Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        '作業中にサーバーリビジョン変更
        Dim clss_u As New RegistX.cls_update
        clss_u.Update()
        clss_u.Dispose()

        Me.Cursor = Cursors.Default
        sWaitTime(1000, "完了しました")

    End Sub

    ''' <summary>
    ''' Maintenance in three steps: rebuild every index of user tables with fragmentation above 10
    ''' percent, most fragmented first; refresh statistics with sp_updatestats; then enable every
    ''' trigger. Each step's SQL text is built by a query, one row per command, and the first failed
    ''' command stops the rest. The wait cursor is set before the confirmation prompt appears.
    ''' </summary>
    Private Sub データ再構築ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles データ再構築ToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        'msg_box
        Dim r_msg As DialogResult
        Dim ns_query As String = ""
        Dim nds_reindex As DataSet
        Dim ndr_reindex As DataRow

        r_msg = MessageBox.Show("他のパソコンで使用していないことを確認してから実行してください。" + vbCrLf + "よろしいですか？", "確認", MessageBoxButtons.YesNo)
        If r_msg = Windows.Forms.DialogResult.No Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' インデックス再構築クエリの生成
        ns_query = ""
        Try

            nds_reindex = New DataSet

            ' Each row carries a ready-made command. For example, index IX_a on dbo.t_task at 35
            ' percent fragmentation gives ALTER INDEX [IX_a] ON [dbo].[t_task] REBUILD.
            ns_query = "SELECT 'ALTER INDEX ' + '[' + C.name + ']' + ' ON [' + D.name + '].[' + B.name + '] REBUILD' cmd,      " + vbCrLf
            ns_query = ns_query + "             D.name AS schemaname,      " + vbCrLf
            ns_query = ns_query + "             B.name AS table_name,      " + vbCrLf
            ns_query = ns_query + "             C.name AS index_name,      " + vbCrLf
            ns_query = ns_query + "             C.index_id, " + vbCrLf
            ns_query = ns_query + "             A.partition_number, " + vbCrLf
            ns_query = ns_query + "             A.avg_fragmentation_in_percent, " + vbCrLf
            ns_query = ns_query + "             A.page_count " + vbCrLf
            ns_query = ns_query + "  FROM sys.dm_db_index_physical_stats (DB_ID(),null,null,null,null) as A " + vbCrLf
            ns_query = ns_query + "    JOIN  sys.objects AS B " + vbCrLf
            ns_query = ns_query + "      ON  A.object_id = B.object_id " + vbCrLf
            ns_query = ns_query + "    JOIN  sys.indexes AS C " + vbCrLf
            ns_query = ns_query + "      ON  A.object_id = C.object_id  AND A.index_id = C.index_id " + vbCrLf
            ns_query = ns_query + "    JOIN  sys.schemas D " + vbCrLf
            ns_query = ns_query + "      ON  B.schema_id = D.schema_id " + vbCrLf
            ns_query = ns_query + "WHERE B.type = 'U' " + vbCrLf
            ' index_id > 0 leaves out heaps, which have no index to rebuild.
            ns_query = ns_query + "      and C.index_id > 0 " + vbCrLf
            ns_query = ns_query + "      and A.avg_fragmentation_in_percent > 10 " + vbCrLf
            ns_query = ns_query + "ORDER BY A.avg_fragmentation_in_percent DESC; "

            ' An Exit Sub inside Try still runs Finally, so the cursor is reset on these exits
            ' too.
            If Not MySqlSelect(ns_query, nds_reindex, True) Then
                Exit Sub
            End If

            For Each ndr_reindex In nds_reindex.Tables(0).Rows

                If Not MySqlInsert(ndr_reindex.Item("cmd").ToString, True) Then

                    Me.Cursor = Cursors.Default
                    Exit Sub

                End If

            Next

            nds_reindex.Dispose()

            '更新統計情報更新
            ns_query = "EXEC sp_updatestats;"
            If Not MySqlInsert(ns_query, True) Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If



            'トリガー有効化 ENABLE TRIGGER
            Dim nds_trg As DataSet
            nds_trg = New DataSet

            ns_query = "SELECT   O.name AS ObjectName," + vbCrLf
            ns_query = ns_query + "         O.type_desc AS ObjectType," + vbCrLf
            ns_query = ns_query + "         TR.name AS TriggerName," + vbCrLf
            ns_query = ns_query + vbTab + vbTab + " tr.is_disabled, " + vbCrLf
            ' Builds one ALTER TABLE ... ENABLE TRIGGER command for every trigger that has a
            ' parent object. is_disabled is selected but does not filter, so triggers that are
            ' already enabled get the command as well.
            ns_query = ns_query + vbTab + vbTab + " 'ALTER TABLE ' +  O.name + ' ENABLE TRIGGER ' + TR.name + ' ;' cmd" + vbCrLf
            ns_query = ns_query + "FROM     sys.triggers AS TR" + vbCrLf
            ns_query = ns_query + "            INNER JOIN sys.objects AS O" + vbCrLf
            ns_query = ns_query + "               ON TR.parent_id = O.object_id;"
            If Not MySqlSelect(ns_query, nds_trg, True) Then
                Exit Sub
            End If

            Dim ndr_trb As DataRow
            For Each ndr_trb In nds_trg.Tables(0).Rows

                If Not MySqlInsert(ndr_trb.Item("cmd").ToString, True) Then

                    Me.Cursor = Cursors.Default
                    Exit Sub

                End If

            Next
            nds_trg.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        Finally

            Me.Cursor = Cursors.Default

        End Try

        sWaitTime(1000, "完了しました")


    End Sub


    ''' <summary>
    ''' Closes all children and runs the activation dialog, then reads the license again before
    ''' reopening the menus. GetLicense also runs after the dialog, whatever OpenNinsyo returned.
    ''' </summary>
    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click

        Call CloseAllForm()

        Dim clss As New activation.cls_activation2

        If clss.OpenNinsyo Then

            If Not GetLicense() Then
                Exit Sub
            End If

        End If

        clss.Dispose()

        If Not GetLicense() Then
            Exit Sub
        End If
        Call OpenMenu()


    End Sub


    ''' <summary>
    ''' Rebuilds the calendar at today's year and month, and switches the grid to day mode by the
    ''' same path the calendar uses for its own mode change.
    ''' </summary>
    Private Sub cb_move_today_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_move_today.Click

        Uc_calender1.CalenderCreate(System.DateTime.Today.Year, System.DateTime.Today.Month, Nothing)
        Uc_calender1.lbl_year.Text = System.DateTime.Today.Year.ToString
        Uc_calender1.cb_month.Text = System.DateTime.Today.Month.ToString

        Uc_calender1_ue_change_task("D")

    End Sub

    Private Sub cb_task_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_task_print.Click

        Dim frm As New Frm_task_print

        frm.w_title = "作業予定一覧"
        frm.list_name = "TaskPrint"

        frm.ShowDialog()
        frm.Dispose()

    End Sub

    Private Sub cb_task_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_task_update.Click

        ' Moving focus off the grid first ends any cell edit, so the typed value is in the sheet
        ' when ue_update reads it.
        cb_task_print.Focus()

        ue_update()
    End Sub

    Private Sub cb_task_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_task_delete.Click

        ue_detail_delete()

    End Sub

    ''' <summary>
    ''' Opens hassou.frm_denprint with is_calenderQuery set, so it queries by the clicked date
    ''' passed in is_calendarDate.
    ''' </summary>
    Private Sub Uc_calender1_ue_takuhai_date(ByVal ag_date As Date) Handles Uc_calender1.ue_takuhai_date
        Dim f1 As New hassou.frm_denprint

        f1.SetValue(GlovalValiable.ClsGloval)

        f1.is_querykbn = "0"
        f1.is_calenderQuery = True
        f1.is_calendarDate = ag_date
        f1.ShowDialog()
        f1.Dispose()
    End Sub

    ''' <summary>
    ''' "M" is month mode: the date and calendar-button columns are shown so each row's date can be
    ''' edited. Any other value is day mode, with those columns hidden. ue_query receives the same
    ''' code.
    ''' </summary>
    Private Sub Uc_calender1_ue_change_task(ByVal ag_kbn As String) Handles Uc_calender1.ue_change_task

        If ag_kbn = "M" Then

            fps_list.Columns(0).Visible = True
            fps_list.Columns(1).Visible = True

            Call ue_query(ag_kbn)

        Else

            fps_list.Columns(0).Visible = False
            fps_list.Columns(1).Visible = False

            Call ue_query(ag_kbn)

        End If



    End Sub

    ''' <summary>
    ''' Selecting a day reloads in day mode for that date, and the date columns keep whatever
    ''' visibility they already had.
    ''' </summary>
    Private Sub Uc_calender1_ue_selectdate(ByVal ag_date As Date) Handles Uc_calender1.ue_selectdate
        is_hiduke = ag_date

        ue_query()

    End Sub
    ''' <summary>
    ''' Maps Enter to no action while focus is inside the grid, so the grid's default Enter move
    ''' does not run and fp_list_KeyDown handles the navigation instead.
    ''' </summary>
    Private Sub EnterKeyOff()

        'エンターキー無効
        Dim im As New FarPoint.Win.Spread.InputMap

        im = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)

        im.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
    End Sub

    ''' <summary>
    ''' The column 1 button opens a calendar just under the clicked cell, preselected with the row's
    ''' current date. A button press in column 3 only marks the row and the form as changed.
    ''' </summary>
    Private Sub fp_list_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked

        Select Case e.Column
            Case 1
                Dim nrec As Rectangle

                nrec = fp_list.GetCellRectangle(0, 0, e.Row, 1)

                Dim F As New cmn.Frm_Calendar

                ' The popup's top left is the cell's left edge, one default row height below the
                ' cell's top, converted to screen coordinates.
                F.Location = fp_list.PointToScreen(New Point(nrec.X, CInt(nrec.Y + fps_list.Rows.Default.Height)))

                If fps_list.Cells(e.Row, 0).Value Is Nothing Then


                Else
                    F.idt_selectDate = fps_list.Cells(e.Row, 0).Value
                End If

                ' The row index is copied into a local variable that the lambda captures. The
                ' calendar is modeless (Show), so SetDateOfCalendar runs later, when a day is
                ' clicked.
                Dim ln_calrow As Integer = e.Row
                AddHandler F.Click_day, Sub(dt As Date) SetDateOfCalendar(dt, ln_calrow)
                F.Show()


                Exit Select

            Case 3
                fps_list.Cells(e.Row, 6).Value = 1

                mod_flg = True


        End Select

    End Sub
    ''' <summary>
    ''' The date goes to the row whose button opened the calendar, and is stored as "yyyy/MM/dd" text
    ''' that CDate reads back later.
    ''' </summary>
    Private Sub SetDateOfCalendar(ByVal dt As Date, ByVal row As Integer)

        fps_list.Cells(row, 0).Value = dt.ToString("yyyy/MM/dd")

        mod_flg = True


        fps_list.Cells(row, 6).Value = 1

        fps_list.SetActiveCell(row, 2)

    End Sub
    ''' <summary>
    ''' Header clicks are ignored. A cell click makes its row the active row, and that is the row
    ''' ue_detail_delete removes.
    ''' </summary>
    Private Sub fp_list_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        '行ヘッター
        If e.RowHeader Then
            Exit Sub
        End If

        '列ヘッダー
        If e.ColumnHeader Then
            Exit Sub
        End If

        fps_list.ActiveRowIndex = e.Row
    End Sub

    ''' <summary>
    ''' Any committed cell change marks the row for update and the form as modified.
    ''' </summary>
    Private Sub fp_list_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles fp_list.Change
        fps_list.Cells(e.Row, 6).Value = 1
        mod_flg = True
    End Sub

    ''' <summary>
    ''' The editing control exists only while a cell is in edit mode, so the KeyDown hook is added
    ''' on EditModeOn and removed here. This lets an Enter typed inside an editor reach
    ''' fp_list_KeyDown too.
    ''' </summary>
    Private Sub fp_list_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOff
        RemoveHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown

    End Sub

    Private Sub fp_list_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOn
        AddHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown

        Dim spc As FarPoint.Win.Spread.SheetView
        spc = fp_list.ActiveSheet
        Select Case spc.ActiveColumnIndex

            ' Columns 2 and 3 (tanto and comment) switch the IME to Hiragana.
            Case 2 To 3
                fp_list.EditingControl.ImeMode = System.Windows.Forms.ImeMode.Hiragana

            Case Else

        End Select

        spc = Nothing

    End Sub
    ''' <summary>
    ''' Enter moves the active cell forward. In month mode (column 0 visible) a row runs 0, 2, 3, 4,
    ''' and in day mode 2, 3, 4. After column_maxNo it moves to the next row, adding one first when
    ''' on the last row. For example, on the last of 4 rows at column 4 in day mode, a row is added
    ''' and the cell moves to row index 4, column 2. If the new cell is locked, the handler calls
    ''' itself to step once more.
    ''' </summary>
    Private Sub fp_list_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp_list.KeyDown


        If fps_list.Columns(0).Visible = True Then
            Select Case e.KeyData

                Case Keys.Enter
                    fp_list.EditMode = False
                    Dim rowIdx As Integer = fps_list.ActiveRowIndex
                    Dim colIdx As Integer = fps_list.ActiveColumnIndex

                    '最終行のかつ規定の列の場合
                    If rowIdx = fps_list.RowCount - 1 And colIdx = column_maxNo Then

                        Call ue_detail_add()
                        rowIdx = rowIdx + 1
                        colIdx = 0

                        '規定の列の場合
                    ElseIf colIdx = column_maxNo Then
                        rowIdx = rowIdx + 1
                        colIdx = 0

                    ElseIf colIdx = 0 Then
                        colIdx = 2

                    Else
                        colIdx = colIdx + 1

                    End If

                    fps_list.SetActiveCell(rowIdx, colIdx)


                    If fps_list.Cells(rowIdx, colIdx).Locked = True Then
                        Call fp_list_KeyDown(sender, e)
                    End If


            End Select

        Else
            Select Case e.KeyData

                Case Keys.Enter
                    fp_list.EditMode = False
                    Dim rowIdx As Integer = fps_list.ActiveRowIndex
                    Dim colIdx As Integer = fps_list.ActiveColumnIndex

                    '最終行のかつ規定の列の場合
                    If rowIdx = fps_list.RowCount - 1 And colIdx = column_maxNo Then

                        Call ue_detail_add()
                        rowIdx = rowIdx + 1
                        colIdx = 2

                        '規定の列の場合
                    ElseIf colIdx = column_maxNo Then
                        rowIdx = rowIdx + 1
                        colIdx = 2


                    Else
                        colIdx = colIdx + 1

                    End If

                    fps_list.SetActiveCell(rowIdx, colIdx)


                    If fps_list.Cells(rowIdx, colIdx).Locked = True Then
                        Call fp_list_KeyDown(sender, e)
                    End If


            End Select

        End If
    End Sub
    ''' <summary>
    ''' The new row has no id and no flag, so ue_preupdate drops it unless it was marked as changed;
    ''' otherwise ue_update inserts it.
    ''' </summary>
    Private Sub ue_detail_add()
        Dim rcn As Integer
        rcn = fps_list.RowCount

        fps_list.AddRows(rcn, 1)

    End Sub
    ''' <summary>
    ''' Deletes the active row. If the row has an id, the t_task record matching that id, the loaded
    ''' date in the Tag and the current company is deleted first; if that delete fails, the grid row
    ''' is kept. Rows without an id are only removed from the sheet. The calendar is rebuilt
    ''' afterwards.
    ''' </summary>
    Private Sub ue_detail_delete()
        '行なしの場合は処理を抜ける
        If fps_list.RowCount <= 0 Then
            Exit Sub
        End If
        Dim crn As Integer
        crn = fps_list.ActiveRowIndex
        fps_list.SetActiveCell(crn, 5)
        ' Highlights columns 0 to 4 of the row that is about to be removed.
        fps_list.AddSelection(crn, 0, 1, 5)

        'DBからの削除
        Dim str As String

        Dim sel_id As String = Nothing
        Dim sel_hiduke As String = Nothing

        If IsNothing(fps_list.Cells(crn, 5).Value) Then
        Else
            sel_id = fps_list.Cells(crn, 5).Value.ToString
        End If

        If IsNothing(fps_list.Cells(crn, 0).Tag) Then
        Else
            ' The Tag holds the date the row was loaded with, so the stored record is still found
            ' even after the date cell was edited but not saved.
            sel_hiduke = CDate(fps_list.Cells(crn, 0).Tag).ToString("yyyy/MM/dd")
        End If

        ' For a String, <> Nothing compares against the empty string, so an empty id counts as no
        ' id and only the grid row is removed.
        If sel_id <> Nothing Then


            Dim prm As String() = {"", "", ""}
            Dim val As String() = {"", "", ""}

            str = " Delete From t_task Where id = ? and hiduke = ? and company_cd = ?"
            prm(0) = "@id"
            val(0) = sel_id
            prm(1) = "@hiduke"
            val(1) = sel_hiduke
            prm(2) = "@com"
            val(2) = GlovalValiable.ClsGloval.gs_company

            If Not ParmExecute(str, prm, val, True) Then

                Exit Sub
            End If

        End If

        'シートから行を削除
        fps_list.RemoveRows(crn, 1)
        fps_list.ClearSelection()

        Uc_calender1.CalenderReCreate()

    End Sub


    ''' <summary>
    ''' Prepares the sheet for saving. Rows with no id and flag 0 are removed, and r steps back so
    ''' the row that moves up into place is checked too. In month mode, a changed row without a date
    ''' stops the save with a message giving its 1-based number; for example, r = 2 is reported as
    ''' row 3.
    ''' </summary>
    Private Function ue_preupdate() As Boolean

        If fps_list.RowCount <= 0 Then
            Return True
        End If


        Dim r As Integer = 0
        Do While r < fps_list.RowCount

            Dim chk_index As String

            If Not IsNothing(fps_list.Cells(r, 5).Value) Then
                chk_index = CStr(fps_list.Cells(r, 5).Value)
            Else
                chk_index = Nothing
            End If

            If fps_list.Columns(0).Visible = True Then
                Dim crn_hi As DateTime

                If Not IsNothing(fps_list.Cells(r, 0).Value) Then
                    crn_hi = CDate(fps_list.Cells(r, 0).Value)
                Else
                    crn_hi = Nothing
                End If

                If chk_index = Nothing And fps_list.Cells(r, 6).Value = 0 Then
                    fps_list.RemoveRows(r, 1)
                    r = r - 1

                ElseIf crn_hi = Nothing And fps_list.Cells(r, 6).Value = 1 Then
                    MessageBox.Show(CStr(r + 1) + "行目の日付が入力されていません。" + vbCrLf + "日付を入力するか行を削除して下さい。", "確認")
                    Return False
                End If
            Else

                'IDが無くて、更新フラグが0の行を削除
                If chk_index = Nothing And fps_list.Cells(r, 6).Value = 0 Then
                    fps_list.RemoveRows(r, 1)
                    r = r - 1

                End If
            End If

            r = r + 1
        Loop
        Return True

    End Function


    ''' <summary>
    ''' Stops any running import threads, clears the list, then asks for each company whose
    ''' autoimport is "1" whether to start automatic mail import. Each accepted company gets a
    ''' Cls_Thread built from the shared settings and its numeric autoimport_time, which is started
    ''' and kept in c_AutoImport. If m_company cannot be read, the old threads stay stopped and the
    ''' list is not cleared.
    ''' </summary>
    Public Sub AutoStart()

        AutoStop()

        Dim str As String
        Dim tanDs As DataSet

        str = "select company_cd, company_name, autoimport, autoimport_time From m_company"

        tanDs = New DataSet
        If Not MySqlSelect(str, tanDs, True) Then
            Exit Sub
        End If

        ' Noneクリア
        c_AutoImport.Clear()

        Dim dtROW As DataRow
        For Each dtROW In tanDs.Tables(0).Rows

            If BlankCheckValue(dtROW("autoimport")) = "1" Then

                If MessageBox.Show(BlankCheckValue(dtROW("company_name")) & "の、メール自動取り込みの自動実行を開始しますか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question _
                , MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then

                    ' メール自動取り込みの開始
                    Dim ClsAuto As New mailimport.Cls_Thread(GlovalValiable.ClsGloval, BlankCheckValue(dtROW("autoimport_time"), cmn.cmnModule.TypeS.Num))

                    ClsAuto.ImportStart()
                    c_AutoImport.Add(ClsAuto)

                End If

            End If

        Next
        tanDs.Dispose()


    End Sub

    ''' <summary>
    ''' Calls ImportStop on each thread but leaves them all in the list; AutoStart clears the list
    ''' afterwards.
    ''' </summary>
    Public Sub AutoStop()

        Dim dspIndex As mailimport.Cls_Thread

        For Each dspIndex In c_AutoImport
            dspIndex.ImportStop()
        Next


    End Sub
    ''' <summary>
    ''' Reloads the grid from t_task for the current company, ordered by date and id. "M" takes
    ''' every date from the 1st of is_hiduke's month to the date GetMatujitu returns, and any other
    ''' code takes is_hiduke alone. If the query fails, the sub returns early and the grid keeps its
    ''' old rows.
    ''' </summary>
    Public Sub ue_query(Optional ByVal kbn As String = "D")

        cmn.cmnModule.GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor


        Dim str As String
        Dim tanDs As DataSet

        tanDs = New DataSet
        str = "Select id, hiduke, comment, tanto, kanryo_flg From t_task " + vbCrLf
        ' The company code is written into the text with its single quotes doubled, so O'X becomes
        ' O''X. The dates are formatted as yyyy/MM/dd.
        str = str & "Where company_cd = '" + Replace(GlovalValiable.ClsGloval.gs_company, "'", "''") + "' and " & vbCrLf
        If kbn = "M" Then
            Dim td_dt As Date
            Dim mt_dt As Date

            ' td_dt is the 1st of is_hiduke's month, parsed from Year/Month/01 text.
            td_dt = Date.Parse(is_hiduke.Year.ToString + "/" + is_hiduke.Month.ToString + "/01")

            cmn.calcCommon.GetMatujitu(is_hiduke, mt_dt)

            str = str & "hiduke between '" + td_dt.ToString("yyyy/MM/dd") + "' and '" + mt_dt.ToString("yyyy/MM/dd") + "' " & vbCrLf

        Else
            str = str & "hiduke = '" + is_hiduke.ToString("yyyy/MM/dd") + "' " & vbCrLf
        End If
        str = str & "Order By hiduke, id"
        If Not MySqlSelect(str, tanDs, True) Then
            Exit Sub
        End If

        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0


        ' Setting RowCount to 0 empties the sheet. Each record writes its date to both the value
        ' and the Tag of column 0, and column 6 is left empty, so freshly loaded rows count as
        ' unchanged.
        fps_list.RowCount = 0
        Dim r As Integer = 0
        Dim dtrd As DataRow
        If tanDs.Tables(0).Rows.Count > 0 Then
            For Each dtrd In tanDs.Tables(0).Rows

                fps_list.AddRows(r, 1)

                fps_list.Cells(r, 0).Value = dtrd("hiduke")
                fps_list.Cells(r, 0).Tag = dtrd("hiduke")
                If BlankCheckValue(dtrd("tanto")) <> "" Then
                    fps_list.Cells(r, 2).Value = BlankCheckValue(dtrd("tanto"))
                End If
                If BlankCheckValue(dtrd("comment")) <> "" Then
                    fps_list.Cells(r, 3).Value = BlankCheckValue(dtrd("comment"))
                End If
                If dtrd("kanryo_flg").ToString = "1" Then
                    fps_list.Cells(r, 4).Value = True

                Else
                    fps_list.Cells(r, 4).Value = False

                End If
                fps_list.Cells(r, 5).Value = dtrd("id")


                r = r + 1

            Next
        End If
        ' After a successful query, one blank row is added after the data and made active, so a
        ' new task can be typed straight away.
        fps_list.AddRows(r, 1)
        fps_list.ActiveRowIndex = r

    End Sub

    ''' <summary>
    ''' Saves the whole sheet after ue_preupdate. Rows without an id are inserted, and rows with an
    ''' id are updated only when column 6 is 1. Each processed row's flag is reset to 0. The first
    ''' failed statement stops the loop and leaves mod_flg set. On success the grid reloads in the
    ''' mode currently shown, mod_flg is cleared and the calendar is rebuilt.
    ''' </summary>
    Private Sub ue_update()
        '更新処理
        Dim r As Integer = 0

        If Not ue_preupdate() Then
            Exit Sub
        End If
        Do While r < fps_list.RowCount
            Dim sqlstr As String

            Dim chk_index As String
            If Not IsNothing(fps_list.Cells(r, 5).Value) Then
                chk_index = CStr(fps_list.Cells(r, 5).Value)
            Else
                chk_index = Nothing
            End If


            Dim n_hiduke As String
            ' An empty date cell, which is the normal case in day mode with the column hidden,
            ' takes the date currently displayed.
            If fps_list.Cells(r, 0).Value = Nothing Then
                n_hiduke = is_hiduke.ToString("yyyy/MM/dd")
            Else
                n_hiduke = CDate(fps_list.Cells(r, 0).Value).ToString("yyyy/MM/dd")
            End If

            Dim n_tanto As String = BlankCheckValue(fps_list.Cells(r, 2).Value)

            Dim n_comment As String = BlankCheckValue(fps_list.Cells(r, 3).Value)

            Dim n_kanryo As String
            ' CBool of an empty check cell is False, which gives kanryo_flg "0".
            If CBool(fps_list.Cells(r, 4).Value) Then
                n_kanryo = "1"
            Else
                n_kanryo = "0"
            End If


            Dim prm As String() = {"", "", "", "", "", "", ""}
            Dim val As String() = {"", "", "", "", "", "", ""}
            ' The ? markers are positional, so the val entries must follow the order of the
            ' markers in the SQL; the prm names are labels only.
            If chk_index = Nothing Then
                '登録方法
                sqlstr = " Insert Into t_task( hiduke, "
                sqlstr = sqlstr & "tanto,"
                sqlstr = sqlstr & "comment,"
                sqlstr = sqlstr & "kanryo_flg,"
                sqlstr = sqlstr & "company_cd )"
                sqlstr = sqlstr & "values( ?, ?, ?, ?, ? )"

                prm(0) = "@hiduke"
                val(0) = n_hiduke
                prm(1) = "@tanto"
                val(1) = n_tanto
                prm(2) = "@comment"
                val(2) = n_comment
                prm(3) = "@kanryo_flg"
                val(3) = n_kanryo
                prm(4) = "@company_cd"
                val(4) = GlovalValiable.ClsGloval.gs_company

                If Not ParmExecute(sqlstr, prm, val, True) Then
                    Exit Sub

                End If

            Else
                '修正時の処理
                '更新フラグが1の場合のみ更新
                If fps_list.Cells(r, 6).Value = 1 Then

                    sqlstr = " Update t_task Set "
                    sqlstr = sqlstr + " hiduke = ?, "
                    sqlstr = sqlstr + " tanto = ?, "
                    sqlstr = sqlstr + " comment = ?, "
                    sqlstr = sqlstr + " kanryo_flg = ? "
                    ' The row is matched on id, company and the date it was loaded with.
                    sqlstr = sqlstr + " Where id = ? and company_cd = ? and hiduke = ?"

                    prm(0) = "@hiduke"
                    val(0) = n_hiduke
                    prm(1) = "@tanto"
                    val(1) = n_tanto
                    prm(2) = "@comment"
                    val(2) = n_comment
                    prm(3) = "@kanryo_flg"
                    val(3) = n_kanryo
                    prm(4) = "@id"
                    val(4) = chk_index
                    prm(5) = "@company_cd"
                    val(5) = GlovalValiable.ClsGloval.gs_company
                    prm(6) = "@hiduke_old"
                    val(6) = CDate(fps_list.Cells(r, 0).Tag).ToString("yyyy/MM/dd")


                    If Not ParmExecute(sqlstr, prm, val, True) Then
                        Exit Sub
                    End If

                End If

            End If

            '更新されたら更新フラグを0
            fps_list.Cells(r, 6).Value = 0

            r = r + 1
        Loop

        ' Reloading in the mode currently shown (column 0 visible means month) also brings in the
        ' ids of the rows just inserted.
        If fps_list.Columns(0).Visible = True Then
            Call ue_query("M")
        Else
            Call ue_query()

        End If


        mod_flg = False


        sWaitTime(1000, "保存しました")

        Uc_calender1.CalenderReCreate()

    End Sub

    Private Sub cb_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_exit.Click

        Application.Exit()

    End Sub

    ''' <summary>
    ''' If a child titled 宅配管理 exists, the first tab is selected; otherwise OpenMenu rebuilds the
    ''' children. Then mitumori.Frm_menu2 is opened if no 見積り作成 child exists.
    ''' </summary>
    Private Sub cb_takuhai2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_takuhai2.Click
        Dim kf As Form

        '宅配管理システムのフォームが存在する場合

        Dim f1_flg As Boolean = False
        Dim f2_flg As Boolean = False

        For Each kf In Me.MdiChildren

            If kf.Text = "宅配管理" Then
                f1_flg = True
                Exit For
            End If

        Next

        If f1_flg Then
            '最前面に持ってくる
            GcMdiTabControl1.SelectedIndex = 0

        Else
            OpenMenu()

        End If

        For Each kf In Me.MdiChildren

            If kf.Text = "見積り作成" Then
                f2_flg = True
                Exit For
            End If

        Next

        If Not f2_flg Then

            Dim F2m As New mitumori.Frm_menu2
            F2m.MdiParent = Me
            F2m.Show()
            GcMdiTabControl1.SelectedIndex = 0

        End If

    End Sub


    ''' <summary>
    ''' Writes the takuhai.ini path and webtakuhai = 1 into portal.ini, and makes sure
    ''' WebTakuhai.ini is in the application folder, copying it from Mypage when needed. It then
    ''' selects tab 1 if a child with the title checked below is open, or opens a new Frm_Menu2.
    ''' </summary>
    Private Sub cb_web_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_web.Click

        '設定書き込み
        Call Plugin.cmnModule.SetIniFile(My.Application.Info.DirectoryPath + "\portal.ini", "portal", "takuhai", My.Application.Info.DirectoryPath + "\takuhai.ini")
        Call Plugin.cmnModule.SetIniFile(My.Application.Info.DirectoryPath + "\portal.ini", "portal", "webtakuhai", "1")

        'WebTakuhai.iniがアプリケーションパスに存在しない場合
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\WebTakuhai.ini") Then

        Else
            'MyPage\WebTakuhai.iniが存在する場合
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "\Mypage\WebTakuhai.ini") Then
                'アプリケーションパスにコピー
                Try
                    ' A missing Mypage copy and a failed copy both end the handler with the same
                    ' message, and by then portal.ini has already been written.
                    My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath + "\Mypage\WebTakuhai.ini", My.Application.Info.DirectoryPath + "\WebTakuhai.ini")
                Catch ex As Exception
                    MessageBox.Show("認証ファイルが見つかりません。" + vbCrLf + "認証ファイルをプレミアムと同じ場所にコピーしてください。")
                    Exit Sub

                End Try

            Else
                MessageBox.Show("認証ファイルが見つかりません。" + vbCrLf + "認証ファイルをプレミアムと同じ場所にコピーしてください。")
                Exit Sub
            End If

        End If


        Dim kf As Form


        Dim f1_flg As Boolean = False

        For Each kf In Me.MdiChildren

            If kf.Text = "ミライ産直" Then
                f1_flg = True
                Exit For
            End If

        Next


        If f1_flg Then

            GcMdiTabControl1.SelectedIndex = 1
        Else

            Dim clss As New Frm_Menu2
            clss.MdiParent = Me
            clss.Show()

        End If

    End Sub

    ''' <summary>
    ''' Runs before InitializeComponent, so no controls exist yet. The dictionary setup and
    ''' CheckVersion may show dialogs and replace takuhai.ini before Load reads any settings. Errors
    ''' from either are shown, and construction continues.
    ''' </summary>
    Public Sub New()
        MyBase.New()


        Try

            '電話辞書のセット
            Call SetpTelJisyo()

            'バージョンチェック
            CheckVersion()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub



    ''' <summary>
    ''' When no telephone dictionary folder is set, shows an install prompt. If the user agrees, the
    ''' installer form copies from the chosen path into the application folder; otherwise the sub
    ''' ends without running the second block. The second block points each dictionary at its
    ''' default folder under Tel辞書 when that folder exists and holds files, then opens and closes it
    ''' once.
    ''' </summary>
    Private Sub SetpTelJisyo()

        '電話辞書のセット
        Try
            '電話辞書のセット
            If GallaNo.TalsaNex.TelDB.DicFolder = "" Then

                Dim clsNinyoutai As New TakuhaiInsaller.Frm_message
                clsNinyoutai.ShowDialog()

                '認証ファイルからのインストールを行う
                If clsNinyoutai.ib_rt Then

                    Dim clsTelsetting As New TakuhaiInsaller.Frm_TelNinsyo

                    clsTelsetting.sourcedir = clsNinyoutai.is_path
                    clsTelsetting.telfolder = My.Application.Info.DirectoryPath + "\"

                    clsTelsetting.ShowDialog()
                    clsTelsetting.Dispose()

                Else
                    Exit Sub

                End If
            End If
        Catch ex As Exception

        End Try

        Try

            If GallaNo.TalsaNex.TelDB.DicFolder = "" Then

                If My.Computer.FileSystem.DirectoryExists(My.Application.Info.DirectoryPath & "\Tel辞書\電話番号辞書") = True Then

                    Dim telCnt As Integer = System.IO.Directory.GetFiles(My.Application.Info.DirectoryPath + "\Tel辞書\電話番号辞書").Length
                    If telCnt > 0 Then

                        Dim telDb As New GallaNo.TalsaNex.TelDB

                        GallaNo.TalsaNex.TelDB.DicFolder = My.Application.Info.DirectoryPath + "\Tel辞書\電話番号辞書"
                        telDb.Open()
                        telDb.Close()

                    End If

                End If
            End If


            If GallaNo.DBEZip.ZipDB.DicFolder = "" Then

                If My.Computer.FileSystem.DirectoryExists(My.Application.Info.DirectoryPath & "\Tel辞書\市外市内局番・郵便番号辞書") = True Then

                    Dim zipCnt As Integer = System.IO.Directory.GetFiles(My.Application.Info.DirectoryPath + "\Tel辞書\市外市内局番・郵便番号辞書").Length

                    If zipCnt > 0 Then

                        Dim zipDB As New GallaNo.DBEZip.ZipDB
                        GallaNo.DBEZip.ZipDB.DicFolder = My.Application.Info.DirectoryPath + "\Tel辞書\市外市内局番・郵便番号辞書"
                        zipDB.Open()
                        zipDB.Close()

                    End If

                End If

            End If

        Catch ex As Exception

        End Try


    End Sub

    Private Sub Azureプラン変更ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Azureプラン変更ToolStripMenuItem.Click
        Dim clss As New DacAzure.frm_azure

        clss.ShowDialog()
        clss.Dispose()


    End Sub



    ''' <summary>
    ''' Passes ClsGloval to nayose.Frm_nayose before showing it modally. Unlike the address tool
    ''' above, nothing is read back afterwards.
    ''' </summary>
    Private Sub 名寄せツールToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 名寄せツールToolStripMenuItem.Click
        Dim clss As New nayose.Frm_nayose

        clss.setvalue(GlovalValiable.ClsGloval)

        clss.ShowDialog()
        clss.Dispose()
    End Sub
End Class
