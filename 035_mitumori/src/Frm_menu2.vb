' Main menu form for the quotation and order system. On load it checks the license, shows or hides
' tabs from the unit data, and fills the company combo, whose selection copies that company's
' settings into ClsGloval. Menu buttons open child forms modally. They pass ClsGloval through
' SetValue, and most of them take it back through GetValue. The form also backs up, restores and
' shrinks the SQL Server database TAKUHAI2008. The fields F2 and SqlErrorOccurred link each
' running BACKUP or RESTORE command to the InfoMessage handler, which moves the progress bar and
' flags server errors.
Imports cls
Imports cmn
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports System.Data.SqlClient
Imports System.IO

Public Class Frm_menu2
    'IDList
    Private ListCompany As New System.Collections.Generic.List(Of String)
    ''' <summary>
    ''' Progress window. The backup and restore click handlers create it before calling BackupNow or
    ''' RestoreNow, which show it. SqlConnect_InfoMassage sets its bar value and checks it for
    ''' Nothing first.
    ''' </summary>
    Private F2 As progressform
    ''' <summary>
    ''' BackupNow and RestoreNow reset this before ExecuteNonQuery, and the InfoMessage handler sets
    ''' it when a message above severity 10 arrives. It is needed because, with
    ''' FireInfoMessageEventOnUserErrors on, such errors come as events rather than as exceptions.
    ''' </summary>
    Private SqlErrorOccurred As Boolean

    ''' <summary>
    ''' Order matters here. GetLicense assigns ClsGloval.ClsUnit, which OpenMenu reads, and
    ''' GetCompany(True) then picks the first company. If the license fails, GetLicense has already
    ''' called Application.Exit, but that call does not end this method, so the method returns by
    ''' itself.
    ''' </summary>
    Private Sub Frm_menu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Maximized
        Try
            If Not GetLicense() Then
                Me.ResumeLayout()
                Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Try
            Call OpenMenu()            '●発行不可ならテレビ受注非表示
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Call GetCompany(True)
    End Sub
    ''' <summary>
    ''' Both tabs follow ClsGloval.ClsUnit.Hassou, so this must run after GetLicense has assigned
    ''' ClsUnit.
    ''' </summary>
    Private Sub OpenMenu()
        tp_jutyu.Visible = ClsGloval.ClsUnit.Hassou
        tp_mitumori.Visible = ClsGloval.ClsUnit.Hassou
    End Sub

    ''' <summary>
    ''' Rebuilds the company list from m_company, sorted by narabi and then company_cd. If the
    ''' select fails, the method returns with the list and the combo both empty. With IniFlg set,
    ''' the first row's code becomes gs_company. For example, rows A001 and A002 give gs_company =
    ''' A001 and SelectedIndex 0.
    ''' </summary>
    Private Sub GetCompany(Optional ByVal IniFlg As Boolean = False)
        Dim ds As New DataSet
        Dim sql As String
        ListCompany.Clear()
        cbo_company.Items.Clear()
        sql = "Select company_cd, company_name From m_company " & _
            " Order By narabi, company_cd"
        If Not MySqlSelect(sql, ds, True) Then Exit Sub
        '抽出できたか
        Dim idx As Integer = 0
        If ds.Tables(0).Rows.Count > 0 Then
            For Each dw As DataRow In ds.Tables(0).Rows
                ListCompany.Add(CType(BlankCheckValue(dw("company_cd"), TypeS.Str), String))
                cbo_company.Items.Add(BlankCheckValue(dw("company_name"), TypeS.Str))
                ' Only the first row (idx 0) is taken, and only on the initial call from the load
                ' handler. ChangeCompany calls without the flag, so the earlier choice is kept.
                If idx = 0 And IniFlg = True Then
                    ClsGloval.gs_company = CType(BlankCheckValue(dw("company_cd"), TypeS.Str), String)
                End If
                idx = idx + 1
            Next dw
            ' Items.Clear leaves the index at -1, so setting a found index here changes the
            ' selection and raises SelectedIndexChanged, which loads that company's settings. If
            ' gs_company is not in the list, IndexOf returns -1 and nothing is selected.
            cbo_company.SelectedIndex = ListCompany.IndexOf(ClsGloval.gs_company)
        End If

    End Sub

    ''' <summary>
    ''' Maps the combo index to a code through ListCompany and stores it in gs_company before the
    ''' lookup. If SearchKey finds no company, the other globals keep the previous company's values.
    ''' Both gdt_season and gdt_kijun start from season_dt.
    ''' </summary>
    Private Sub cbo_company_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_company.SelectedIndexChanged
        ClsGloval.gs_company = ListCompany.Item(cbo_company.SelectedIndex)
        Dim ms As New cls.Cls_company

        If Not ms.SearchKey(ClsGloval.gs_company) Then Exit Sub

        ClsGloval.gs_inidenpyo = ms.ini_dentype
        ClsGloval.gs_nyukin = ms.Customer_nyukin

        ClsGloval.gdt_season = ms.season_dt
        ClsGloval.gdt_kijun = ms.season_dt
        ClsGloval.gde_tax = ms.tax_rates

    End Sub

    ''' <summary>
    ''' Called after the company master form closes, so that added, renamed or reordered companies
    ''' appear. It rebuilds without IniFlg and then selects gs_company again.
    ''' </summary>
    Private Sub ChangeCompany()
        Call GetCompany()
        '●直前に選択した会社（gs_company）を再度セット
        cbo_company.SelectedIndex = ListCompany.IndexOf(ClsGloval.gs_company)
    End Sub

    ''' <summary>
    ''' Pattern shared by the editing forms: SetValue passes ClsGloval in, ShowDialog blocks until
    ''' the form closes, and GetValue's result replaces ClsGloval so that changes made in the child
    ''' carry back. Dispose is needed because a form shown with ShowDialog is not disposed when it
    ''' closes.
    ''' </summary>
    Private Sub cb_mitumori_Click(sender As Object, e As EventArgs) Handles cb_mitu.Click
        Dim f As New Frm_mitumori
        f.SetValue(ClsGloval)
        f.ShowDialog()
        ClsGloval = CType(f.GetValue, Cls_GlovalValiable)
        f.Dispose()
    End Sub
    Private Sub cb_mitumori_itiran_Click(sender As Object, e As EventArgs) Handles cb_mitu_list.Click
        Dim f As New Frm_mitumori_itiran
        f.SetValue(ClsGloval)
        f.ShowDialog()
        ClsGloval = CType(f.GetValue, Cls_GlovalValiable)
        f.Dispose()
    End Sub
    Private Sub cb_jutyu_Click(sender As Object, e As EventArgs) Handles cb_jutyu_entry.Click
        Dim f As New Frm_jutyu
        f.SetValue(ClsGloval)
        f.ShowDialog()
        ClsGloval = CType(f.GetValue, Cls_GlovalValiable)
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Preview forms choose their report from w_title and list_name. ClsGloval is only passed in
    ''' here and is not read back.
    ''' </summary>
    Private Sub cb_seikyusyo_Click(sender As Object, e As EventArgs) Handles cb_seikyu_print.Click
        Dim f As New Frm_Preview
        f.w_title = "請求書"
        f.list_name = "SeikyusyoIkkatu"
        f.SetValue(ClsGloval)
        f.ShowDialog()
        f.Dispose()
    End Sub
    Private Sub cb_jutyu_itiran_Click(sender As Object, e As EventArgs) Handles cb_jutyu_list.Click
        Dim f As New Frm_Preview
        f.w_title = "月別受注一覧表"
        f.list_name = "TukiJutyuItiran"
        f.SetValue(ClsGloval)
        f.ShowDialog()
        f.Dispose()
    End Sub
    Private Sub cb_miseikyu_Click(sender As Object, e As EventArgs) Handles cb_miseikyu_list.Click
        Dim f As New Frm_miseikyu_itiran
        f.SetValue(ClsGloval)
        f.ShowDialog()
        ClsGloval = CType(f.GetValue, Cls_GlovalValiable)
        f.Dispose()
    End Sub

    Private Sub cb_seikyu_yotei_list_Click(sender As Object, e As EventArgs) Handles cb_seikyu_yotei_list.Click
        Dim f As New Frm_Preview
        f.w_title = "月別請求予定表"
        f.list_name = "TukiSeikyuYotei"
        f.SetValue(ClsGloval)
        f.ShowDialog()
        f.Dispose()
    End Sub
    Private Sub cb_nyukin_yotei_list_Click(sender As Object, e As EventArgs) Handles cb_nyukin_yotei_list.Click
        Dim f As New Frm_Preview
        f.w_title = "月別入金予定表"
        f.list_name = "TukiNyukinYotei"
        f.SetValue(ClsGloval)
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub cb_cust_bunrui_Click(sender As Object, e As EventArgs) Handles cb_cust_bun.Click
        Dim f As New kihon.Frm_cust_bunrui
        f.SetValue(ClsGloval)
        f.ShowDialog()
        ClsGloval = CType(f.GetValue, Cls_GlovalValiable)
        f.Dispose()
    End Sub
    Private Sub cb_juyodo_Click(sender As Object, e As EventArgs) Handles cb_priority.Click
        Dim f As New kihon.Frm_priority
        f.SetValue(ClsGloval)
        f.ShowDialog()
        ClsGloval = CType(f.GetValue, Cls_GlovalValiable)
        f.Dispose()
    End Sub
    Private Sub cb_syohin_Click(sender As Object, e As EventArgs) Handles cb_syo.Click
        Dim f As New Frm_syohin
        f.SetValue(ClsGloval)
        f.ShowDialog()
        ClsGloval = CType(f.GetValue, Cls_GlovalValiable)
        f.Dispose()
    End Sub
    Private Sub cb_company_Click(sender As Object, e As EventArgs) Handles cb_com.Click
        Dim f As New Frm_company
        f.SetValue(ClsGloval)
        f.ShowDialog()
        ClsGloval = CType(f.GetValue, Cls_GlovalValiable)
        f.Dispose()
        ' Refreshes the company combo so that edits made in Frm_company show at once.
        Call ChangeCompany()    '●menu会社更新処理
    End Sub
    Private Sub cb_syohin_bunrui_Click(sender As Object, e As EventArgs) Handles cb_syo_bunrui.Click
        Dim f As New kihon.Frm_syo_bunrui
        f.SetValue(ClsGloval)
        f.ShowDialog()
        ClsGloval = CType(f.GetValue, Cls_GlovalValiable)
        f.Dispose()
    End Sub
    Private Sub cb_cust_Click(sender As Object, e As EventArgs) Handles cb_customer.Click
        Dim f As New Frm_search_cust
        f.SetValue(ClsGloval)
        f.ShowDialog()
        ClsGloval = CType(f.GetValue, Cls_GlovalValiable)
        f.Dispose()
    End Sub

    Private Sub cb_siharai_Click(sender As Object, e As EventArgs) Handles cb_siharaijoken.Click
        Dim f As New Frm_nyukin
        f.SetValue(ClsGloval)
        f.ShowDialog()
        ClsGloval = CType(f.GetValue, Cls_GlovalValiable)
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Ends the whole application, not just this form.
    ''' </summary>
    Private Sub cb_close_Click(sender As Object, e As EventArgs)
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Proposes a file in the application folder named TAKUHAI plus a six-digit yyMMdd stamp with
    ''' the .2008 extension. Cancel ends the method with nothing done. Both outcomes close and
    ''' dispose F2 and reset the cursor.
    ''' </summary>
    Private Sub cb_backup_Click(sender As Object, e As EventArgs)
        Dim sql As String = ""
        Dim basepath As String = ""
        Dim result As DialogResult

        MessageBox.Show("バックアップは宅配管理者ごとのバックアップではありません。")
        basepath = My.Application.Info.DirectoryPath & "\" & "TAKUHAI" & Date.Today.ToString("yyMMdd") & ".2008"
        Dim FSaveFileDialog As New SaveFileDialog
        FSaveFileDialog.AddExtension = True
        FSaveFileDialog.DefaultExt = "2008"
        FSaveFileDialog.Filter = "宅配バックアップ (*.2008)|*.2008|All Files (*.*)|*.*"
        FSaveFileDialog.Title = "ファイルの選択"
        FSaveFileDialog.FileName = basepath

        result = FSaveFileDialog.ShowDialog()

        'オープンをクリックしたとき
        If result = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If


        ' Created here because BackupNow shows it and the InfoMessage handler writes to its bar
        ' while the command runs.
        F2 = New progressform
        F2.Pgbar.Maximum = 100
        F2.Pgbar.Minimum = 0
        F2.Is_syori = "バックアップ中..."
        Me.Cursor = Cursors.WaitCursor

        If Not BackupNow(FSaveFileDialog.FileName) Then
            F2.Close()
            F2.Dispose()
            Me.Cursor = Cursors.Default
            MessageBox.Show("バックアップに失敗しました。")
        Else
            F2.Close()
            F2.Dispose()
            Me.Cursor = Cursors.Default
            sWaitTime(1000, "完了しました")
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when the connection is set up, no exception occurs and the handler flagged
    ''' no error. INIT overwrites backup sets already in the file. STATS = 1 makes the server send a
    ''' progress message at each percent, which the handler turns into bar values. The Finally block
    ''' closes the connection on every path.
    ''' </summary>
    Public Function BackupNow(ByVal filename As String) As Boolean

        Dim SQLConnect As New SqlConnection
        Dim SQLCommand As SqlCommand


        If Not GetSQLCLIConnection(SQLConnect, True) Then
            BackupNow = False
            Return False
        End If
        Try

            Call SQLConnect.Open()

            SQLCommand = New SqlCommand   ',ts As SqlTransaction
            SQLCommand.Connection = SQLConnect     ',ts)
            ' The timeout is in seconds, so long backups are not cut off.
            SQLCommand.CommandTimeout = 500000
            SQLCommand.CommandText = "BACKUP DATABASE [" & "TAKUHAI2008" & "] TO  DISK = @filename WITH NOFORMAT, INIT, " _
            & " NAME = N'TAKUHAI2008 バックアップ', " _
            & " SKIP, NOREWIND, NOUNLOAD, " _
            & " STATS = 1"
            SQLCommand.Parameters.AddWithValue("@filename", filename)

            AddHandler SQLConnect.InfoMessage, AddressOf SqlConnect_InfoMassage
            ' Makes server errors of lower severity arrive as InfoMessage events, so this method
            ' checks SqlErrorOccurred instead of relying on an exception.
            SQLConnect.FireInfoMessageEventOnUserErrors = True

            ' DoEvents lets the progress window paint before the synchronous ExecuteNonQuery
            ' blocks the UI thread.
            F2.Show()
            F2.Refresh()
            Application.DoEvents()

            SqlErrorOccurred = False
            Call SQLCommand.ExecuteNonQuery()
            If SqlErrorOccurred Then
                BackupNow = False
                Return False
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message)
            BackupNow = False
            Return False
        Finally
            Call SQLConnect.Close()
        End Try

        BackupNow = True
    End Function

    ''' <summary>
    ''' For each error above severity 10 it sets the flag, turns event delivery off so that later
    ''' errors surface as exceptions from ExecuteNonQuery, and shows the text. For progress it
    ''' parses the number before the Japanese "percent processed" text. For example, "10
    ''' パーセント処理されました。" gives LastIndexOf 2, then Substring(0, 2) = "10", and the bar is set to 10.
    ''' </summary>
    Private Sub SqlConnect_InfoMassage(sender As Object, e As SqlInfoMessageEventArgs)
        Dim conn As SqlConnection = CType(sender, SqlConnection)
        Dim PercentProcessed As Integer, PercentIdx As Integer
        'error handling
        For Each lError As SqlError In e.Errors
            Try
                If lError.Class > 10 Then
                    SqlErrorOccurred = True
                    conn.FireInfoMessageEventOnUserErrors = False
                    Dim ex As New ApplicationException(lError.ToString)
                    Throw ex
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Next
        'restore running message handling
        PercentIdx = e.Message.LastIndexOf(" パーセント処理されました。")
        ' A result of -1 means the message has no progress text, and 0 means nothing comes before
        ' it. Both leave the bar unchanged, as does a prefix that CInt cannot convert.
        If PercentIdx < 1 Then Exit Sub
        Try
            PercentProcessed = CInt(e.Message.Substring(0, PercentIdx))
        Catch ex As Exception
            Exit Sub
        End Try
        If Not F2 Is Nothing Then
            F2.Pgbar.Value = PercentProcessed
        End If

    End Sub

    ''' <summary>
    ''' The warning defaults to No (Button2). The file must end exactly in ".2008". Both activation
    ''' key stores are saved before the database is replaced and are put back with RestoreUnitKey
    ''' only after a successful restore.
    ''' </summary>
    Private Sub cb_restore_Click(sender As Object, e As EventArgs)

        Dim sql As String = ""
        Dim basepath As String = ""
        Dim result As DialogResult

        If MessageBox.Show("復元は管理者情報に関係なく復元されます。" & vbNewLine & _
            "そのため別な宅配管理者のデータが損なわれる可能性があります。", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If


        Dim FOpenFileDialog As New OpenFileDialog
        FOpenFileDialog.AddExtension = True
        FOpenFileDialog.DefaultExt = "2008"
        FOpenFileDialog.Filter = "宅配バックアップ (*.2008)|*.2008|All Files (*.*)|*.*"
        FOpenFileDialog.Title = "ファイルの選択"

        result = FOpenFileDialog.ShowDialog()

        'オープンをクリックしたとき
        If result = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        If Path.GetExtension(FOpenFileDialog.FileName) <> ".2008" Then
            MessageBox.Show("宅配管理形式のバックアップではありません。", "確認")
            Exit Sub
        End If

        Dim activate As New activation.cls_activation

        If Not activate.BackUpUnitKey Then
            MessageBox.Show("ライセンスキーの一時保存に失敗しました。")
            activate.Dispose()
            Exit Sub
        End If
        Dim activate2 As New activation.cls_activation2   'セキュリティー確保（2024/5/14）
        If Not activate2.BackUpUnitKey Then   'セキュリティー確保（2024/5/14）
            MessageBox.Show("ライセンスキー2の一時保存に失敗しました。")
            activate.Dispose()   'セキュリティー確保（2024/5/14）
            Exit Sub
        End If

        ' Points the ini setting at master so that later connections do not use TAKUHAI2008, which
        ' must have no sessions for RESTORE. Every exit after this point sets it back to
        ' TAKUHAI2008.
        Call SetIniFile("database", "Database", "master")
        'サーバーにつないでるデータベースに関するものをすべて切断
        Dim sql1 As String = ""
        ' Finds the session ids attached to TAKUHAI2008 by joining sysprocesses to sysdatabases on
        ' dbid. Each session is then ended with KILL, and the first failure aborts.
        sql1 = "SELECT spid FROM sysprocesses,sysdatabases"
        sql1 = sql1 & " WHERE sysprocesses.dbid = sysdatabases.dbid AND name = '" & "TAKUHAI2008" & "';"
        Dim ds As New DataSet
        If Not MySqlSelect(sql1, ds, False) Then
            Call SetIniFile("database", "Database", "TAKUHAI2008")
            Exit Sub
        End If
        For Each dw As DataRow In ds.Tables(0).Rows
            Dim sql2 = ""
            sql2 = "KILL " & dw("spid").ToString
            If Not MySqlInsert(sql2, False) Then
                Call SetIniFile("database", "Database", "TAKUHAI2008")
                Exit Sub
            End If
        Next dw


        '復元
        F2 = New progressform
        F2.Pgbar.Maximum = 100
        F2.Pgbar.Minimum = 0
        F2.Is_syori = "復元中..."
        Me.Cursor = Cursors.WaitCursor

        ' On success it resets the ini setting, runs cls_update.Update, restores both keys in
        ' turn, and calls GetLicense again so that ClsGloval.ClsUnit is refreshed. GetLicense
        ' exits the application if the check now fails.
        If Not RestoreNow(FOpenFileDialog.FileName) Then
            F2.Close()
            F2.Dispose()
            Call SetIniFile("database", "Database", "TAKUHAI2008")
            Me.Cursor = Cursors.Default
            MessageBox.Show("復元に失敗しました。")
        Else
            F2.Close()
            F2.Dispose()
            Call SetIniFile("database", "Database", "TAKUHAI2008")
            Dim up As New RegistX.cls_update
            up.Update()
            up.Dispose()
            If Not activate.RestoreUnitKey Then
                MessageBox.Show("ライセンスキーの復元に失敗しました。")
                Me.Cursor = Cursors.Default
            Else
                If Not activate2.RestoreUnitKey Then   'セキュリティー確保（2024/5/14）
                    MessageBox.Show("ライセンスキー2の復元に失敗しました。")
                    Me.Cursor = Cursors.Default
                Else   'セキュリティー確保（2024/5/14）
                    Me.Cursor = Cursors.Default
                    sWaitTime(1000, "完了しました")
                    If Not GetLicense() Then Exit Sub
                End If
            End If
        End If

    End Sub


    ''' <summary>
    ''' Follows the same flow as BackupNow, except that the connection call gets False. REPLACE
    ''' overwrites the existing database, and FILE = 1 restores the first backup set in the file.
    ''' </summary>
    Public Function RestoreNow(ByVal filename As String) As Boolean

        Dim SQLConnect As New SqlConnection
        Dim SQLCommand As SqlCommand


        If Not GetSQLCLIConnection(SQLConnect, False) Then
            RestoreNow = False
            Return False
        End If
        Try
            Call SQLConnect.Open()
            'これ以降こんかいに動作する必要あり　他の資源を開放
            SQLCommand = New SqlCommand  ',ts As SqlTransaction
            SQLCommand.Connection = SQLConnect  ',ts)
            SQLCommand.CommandTimeout = 90000000
            SQLCommand.CommandText = "RESTORE DATABASE [" & "TAKUHAI2008" & "] FROM  DISK = @filename WITH " _
            & " FILE = 1, " _
            & " NOUNLOAD," _
            & " REPLACE ," _
            & " STATS = 1"
            SQLCommand.Parameters.AddWithValue("@filename", filename)
            'RESTORE時にメッセージを取得
            AddHandler SQLConnect.InfoMessage, AddressOf SqlConnect_InfoMassage
            SQLConnect.FireInfoMessageEventOnUserErrors = True
            F2.Show()
            F2.Refresh()
            Application.DoEvents()
            'RESTORE実行
            SqlErrorOccurred = False
            Call SQLCommand.ExecuteNonQuery()
            If SqlErrorOccurred Then
                RestoreNow = False
                Return False
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            RestoreNow = False
            Return False
        Finally
            Call SQLConnect.Close()

        End Try
        RestoreNow = True

    End Function

    ''' <summary>
    ''' Shrinks the data file and then the log file with TRUNCATEONLY, then the whole database,
    ''' stopping at the first failed statement. cls_update.Update runs only after all three succeed.
    ''' </summary>
    Private Sub cb_asyuku_Click(sender As Object, e As EventArgs)
        '圧縮
        Dim sql As String = ""
        Me.Cursor = Cursors.WaitCursor

        sql = "DBCC SHRINKFILE (N'TAKUHAI2008_Data' , 0, TRUNCATEONLY)"
        If Not MySqlInsert(sql, True) Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        sql = "DBCC SHRINKFILE (N'TAKUHAI2008_Log' , 0, TRUNCATEONLY)"
        If Not MySqlInsert(sql, True) Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        sql = "DBCC SHRINKDATABASE(N'TAKUHAI2008' )"
        If Not MySqlInsert(sql, True) Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        'データベースのアップデート
        Dim up As New RegistX.cls_update
        up.Update()
        up.Dispose()
        Me.Cursor = Cursors.Default
        sWaitTime(1000, "完了しました")
    End Sub
    ''' <summary>
    ''' Passes the application's major version to CheckUnit. On failure, or on any exception, it
    ''' calls Application.Exit and returns False, so callers must return by themselves. On success,
    ''' a new Cls_Unit holding the returned unit number replaces ClsGloval.ClsUnit.
    ''' </summary>
    Private Function GetLicense() As Boolean
        Try
            Dim activate As New activation.cls_activation2
            Dim sMsg As String = ""
            Dim sUnitNo As String = ""
            If Not activate.CheckUnit(sMsg, sUnitNo, My.Application.Info.Version.Major.ToString) Then
                'ライセンスの認証が失敗したため起動を中止する 
                Application.Exit()
                Return False
            End If
            Dim cu As New Cls_Unit
            cu.UNITNO = sUnitNo
            ClsGloval.ClsUnit = cu
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Application.Exit()
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Opens the preview with the list name "test".
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs)
        Dim f As New Frm_Preview
        f.w_title = "請求書"
        f.list_name = "test"
        f.SetValue(ClsGloval)
        f.ShowDialog()
        f.Dispose()

    End Sub
    ''' <summary>
    ''' The payment entry form receives ClsGloval, but its changes are not read back.
    ''' </summary>
    Private Sub cb_nyukin_Click(sender As Object, e As EventArgs) Handles cb_nyukin.Click
        Dim f As New Frm_entry_nyukin_jutyu
        f.SetValue(ClsGloval)
        f.ShowDialog()
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Title and list name are set after SetValue and before the form is shown, and ClsGloval is
    ''' taken back afterwards.
    ''' </summary>
    Private Sub cb_minyukin_list_Click(sender As Object, e As EventArgs) Handles cb_minyukin_list.Click
        Dim f As New Frm_nyukin_list_jutyu
        f.SetValue(ClsGloval)
        f.w_title = "未入金一覧表"
        f.list_name = "MinyukinList"
        f.ShowDialog()
        ClsGloval = CType(f.GetValue, Cls_GlovalValiable)
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Preview of the monthly results report. ClsGloval is passed in only.
    ''' </summary>
    Private Sub GcShapeButton1_Click(sender As Object, e As EventArgs) Handles GcShapeButton1.Click
        Dim f As New Frm_Preview
        f.w_title = "月別実績表"
        f.list_name = "TukiJisseki"
        f.SetValue(ClsGloval)
        f.ShowDialog()
        f.Dispose()
    End Sub

End Class
