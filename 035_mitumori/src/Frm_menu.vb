' Main menu form: on load it checks the license, shows or hides two tabs from the unit record, and
' fills the company selector, whose selection copies that company's settings into the shared
' ClsGloval object. Each menu button passes ClsGloval to a child form with SetValue and shows it
' modally; most then take the object back with GetValue so changes made in the child carry over.
' Backup and restore run BACKUP or RESTORE DATABASE on one connection. SqlConnect_InfoMassage
' turns the server's progress messages into progress-bar values on F2 and records errors in
' SqlErrorFlg, so F2 must exist before BackupNow or RestoreNow is called. Restore also saves the
' license keys beforehand and writes them back afterwards.
Imports System.Data.SqlClient
Imports System.IO
Imports cmn
Imports cls

Public Class Frm_menu
    ''' <summary>
    ''' Company codes, kept in the same order as the names in cbo_company, so a combo index maps
    ''' straight to a code.
    ''' </summary>
    Private ListCompany As New List(Of String)
    ''' <summary>
    ''' Created by the backup and restore handlers before BackupNow or RestoreNow runs; those
    ''' functions show it, and the info-message handler writes percentages into its bar.
    ''' </summary>
    Private F2 As cmn.progressform
    ''' <summary>
    ''' Cleared just before a BACKUP or RESTORE command runs and set by SqlConnect_InfoMassage when
    ''' the server reports an error above severity 10.
    ''' </summary>
    Private SqlErrorFlg As Boolean

    Private Sub Frm_menu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Maximized
        Try
            ' When GetLicense fails it has already called Application.Exit, so menu setup is
            ' skipped.
            If GetLicense() = False Then
                Me.ResumeLayout()
                Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Try
            OpenMenu()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        ' IniFlg True makes the first company in display order the current company at startup.
        GetCompany(True)

    End Sub
    Private Sub OpenMenu()

        tp_jutyu.Visible = ClsGloval.ClsUnit.Hassou
        tp_mitumori.Visible = ClsGloval.ClsUnit.Hassou


    End Sub
    ''' <summary>
    ''' Rebuilds both lists from m_company, ordered by narabi and then company_cd. Setting
    ''' SelectedIndex at the end raises SelectedIndexChanged, which loads the chosen company's
    ''' settings. If gs_company is not in the list, IndexOf gives -1 and the combo is left with
    ''' nothing selected. Example: rows (A01, X) and (B02, Y) with IniFlg True set gs_company to A01
    ''' and select index 0.
    ''' </summary>
    Private Sub GetCompany(Optional IniFlg As Boolean = False)
        Dim sSql As String
        Dim dSet As New DataSet
        Dim dRow As DataRow
        Dim i As Integer = 0

        ListCompany.Clear()
        cbo_company.Items.Clear()

        sSql = "Select company_cd, company_name From m_company " & _
             " Order By narabi, company_cd"

        ' If the query fails, both lists stay empty and the current company is not changed.
        If MySqlSelect(sSql, dSet, True) = False Then Exit Sub

        If dSet.Tables(0).Rows.Count > 0 Then
            For Each dRow In dSet.Tables(0).Rows
                ListCompany.Add(BlankCheckValue(dRow("company_cd"), TypeS.Str))
                cbo_company.Items.Add(BlankCheckValue(dRow("company_name"), TypeS.Str))
                If i = 0 And IniFlg Then
                    ClsGloval.gs_company = BlankCheckValue(dRow("company_cd"), TypeS.Str)
                End If
                i += 1
            Next
            cbo_company.SelectedIndex = ListCompany.IndexOf(ClsGloval.gs_company)
        End If


    End Sub

    ''' <summary>
    ''' An index of -1 (nothing selected) is ignored. If SearchKey finds no company, gs_company has
    ''' already changed, but the other globals keep the values of the previously selected company.
    ''' </summary>
    Private Sub cbo_company_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_company.SelectedIndexChanged
        If cbo_company.SelectedIndex < 0 Then Exit Sub
        ClsGloval.gs_company = ListCompany(cbo_company.SelectedIndex)
        Dim cls As New Cls_company
        If cls.SearchKey(ClsGloval.gs_company) = False Then Exit Sub
        ClsGloval.gs_inidenpyo = cls.ini_dentype
        ClsGloval.gs_nyukin = cls.Customer_nyukin
        ClsGloval.gdt_season = cls.season_dt
        ' The season date and the base date both start from the company's season_dt.
        ClsGloval.gdt_kijun = cls.season_dt
        ClsGloval.gde_tax = cls.tax_rates
    End Sub

    ''' <summary>
    ''' Reloads without IniFlg, so the current company code is kept and selected again if it still
    ''' exists.
    ''' </summary>
    Private Sub ChangeCompany()
        GetCompany()
        cbo_company.SelectedIndex = ListCompany.IndexOf(ClsGloval.gs_company)

    End Sub

    Private Sub cb_mitumori_Click(sender As Object, e As EventArgs) Handles cb_mitu.Click
        ' Modal round trip: the child gets ClsGloval, and the object it returns replaces the
        ' menu's copy.
        Dim frm As New Frm_mitumori()
        frm.SetValue(ClsGloval)
        frm.ShowDialog()
        ClsGloval = frm.GetValue()
        frm.Dispose()
    End Sub

    Private Sub cb_mitumori_itiran_Click(sender As Object, e As EventArgs) Handles cb_mitu_list.Click
        Dim frm As New Frm_mitumori_itiran()
        frm.SetValue(ClsGloval)
        frm.ShowDialog()
        ClsGloval = frm.GetValue()
        frm.Dispose()
    End Sub

    Private Sub cb_jutyu_Click(sender As Object, e As EventArgs) Handles cb_jutyu_entry.Click
        Dim frm As New Frm_jutyu()
        frm.SetValue(ClsGloval)
        frm.ShowDialog()
        ClsGloval = frm.GetValue()
        frm.Dispose()
    End Sub

    Private Sub cb_seikyusyo_Click(sender As Object, e As EventArgs) Handles cb_seikyu_print.Click
        ' Preview buttons set the window title and the report's list_name before SetValue.
        ' ClsGloval is not read back afterwards.
        Dim frm As New Frm_Preview
        frm.w_title = "請求書"
        frm.list_name = "SeikyusyoIkkatu"
        frm.SetValue(ClsGloval)
        frm.ShowDialog()
        frm.Dispose()

    End Sub

    Private Sub cb_jutyu_itiran_Click(sender As Object, e As EventArgs) Handles cb_jutyu_list.Click
        Dim frm As New Frm_Preview
        frm.w_title = "月別受注一覧表"
        frm.list_name = "TukiJutyuItiran"
        frm.SetValue(ClsGloval)
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub cb_miseikyu_Click(sender As Object, e As EventArgs) Handles cb_miseikyu_list.Click
        Dim frm As New Frm_miseikyu_itiran()
        frm.SetValue(ClsGloval)
        frm.ShowDialog()
        ClsGloval = frm.GetValue()
        frm.Dispose()
    End Sub

    Private Sub cb_seikyu_yotei_list_Click(sender As Object, e As EventArgs) Handles cb_seikyu_yotei_list.Click
        Dim frm As New Frm_Preview
        frm.w_title = "月別請求予定表"
        frm.list_name = "TukiSeikyuYotei"
        frm.SetValue(ClsGloval)
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub cb_nyukin_yotei_list_Click(sender As Object, e As EventArgs) Handles cb_nyukin_yotei_list.Click
        Dim frm As New Frm_Preview
        frm.w_title = "月別入金予定表"
        frm.list_name = "TukiNyukinYotei"
        frm.SetValue(ClsGloval)
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub cb_cust_bunrui_Click(sender As Object, e As EventArgs) Handles cb_cust_bun.Click
        Dim frm As New kihon.Frm_cust_bunrui()
        frm.SetValue(ClsGloval)
        frm.ShowDialog()
        ClsGloval = frm.GetValue()
        frm.Dispose()
    End Sub

    Private Sub cb_juyodo_Click(sender As Object, e As EventArgs) Handles cb_priority.Click
        Dim frm As New kihon.Frm_priority()
        frm.SetValue(ClsGloval)
        frm.ShowDialog()
        ClsGloval = frm.GetValue()
        frm.Dispose()
    End Sub

    Private Sub cb_syohin_Click(sender As Object, e As EventArgs) Handles cb_syo.Click
        Dim frm As New Frm_syohin()
        frm.SetValue(ClsGloval)
        frm.ShowDialog()
        ClsGloval = frm.GetValue()
        frm.Dispose()
    End Sub

    Private Sub cb_company_Click(sender As Object, e As EventArgs) Handles cb_com.Click
        Dim frm As New Frm_company()
        frm.SetValue(ClsGloval)
        frm.ShowDialog()
        ClsGloval = frm.GetValue()
        frm.Dispose()
        ' The company master may have been edited, so the combo is rebuilt while the current code
        ' is kept.
        Call ChangeCompany()

    End Sub

    Private Sub cb_syohin_bunrui_Click(sender As Object, e As EventArgs) Handles cb_syo_bunrui.Click
        Dim frm As New kihon.Frm_syo_bunrui()
        frm.SetValue(ClsGloval)
        frm.ShowDialog()
        ClsGloval = frm.GetValue()
        frm.Dispose()
    End Sub

    Private Sub cb_cust_Click(sender As Object, e As EventArgs) Handles cb_customer.Click
        Dim frm As New Frm_search_cust
        frm.SetValue(ClsGloval)
        frm.ShowDialog()
        ClsGloval = frm.GetValue()
        frm.Dispose()

    End Sub

    Private Sub cb_siharai_Click(sender As Object, e As EventArgs) Handles cb_siharaijoken.Click
        Dim frm As New Frm_nyukin()
        frm.SetValue(ClsGloval)
        frm.ShowDialog()
        ClsGloval = frm.GetValue()
        frm.Dispose()
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        ' Ends the whole application, not just this form.
        Application.Exit()
    End Sub
    Private Sub cb_backup_Click(sender As Object, e As EventArgs) Handles cb_backup.Click
        Dim SOURCE As String = ""
        Dim DEST As String = ""
        Dim rc As DialogResult

        MessageBox.Show("バックアップは宅配管理者ごとのバックアップではありません。")
        ' The suggested file is TAKUHAI followed by today's date as yyMMdd with the .2008
        ' extension, placed in the application folder.
        DEST = My.Application.Info.DirectoryPath & "\TAKUHAI" & Date.Today.ToString("yyMMdd") & ".2008"

        Dim sfd1 As New Windows.Forms.SaveFileDialog()
        sfd1.AddExtension = True
        sfd1.DefaultExt = "2008"
        sfd1.Filter =
            "宅配バックアップ (*.2008)|*.2008|All Files (*.*)|*.*"

        sfd1.Title = "ファイルの選択"
        sfd1.FileName = DEST
        rc = sfd1.ShowDialog
        If rc = DialogResult.Cancel Then
            Exit Sub
        End If

        ' The progress form must exist before BackupNow, which shows it and gets progress updates
        ' through it.
        F2 = New cmn.progressform
        F2.Pgbar.Maximum = 100
        F2.Pgbar.Minimum = 0
        F2.Is_syori = "バックアップ中..."
        Me.Cursor = Cursors.WaitCursor
        ' Both branches close and dispose F2 and restore the cursor. Only the message differs.
        If BackupNow(sfd1.FileName) = False Then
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
    ''' Returns False if no connection can be built, if the command throws, or if the info-message
    ''' handler flags a server error. BACKUP TO DISK takes the path as seen by the database server,
    ''' not by this client.
    ''' </summary>
    Public Function BackupNow(filename As String) As Boolean

        Dim sqlConnect As New SqlClient.SqlConnection()
        Dim Lret As Boolean

        Lret = GetSQLCLIConnection(sqlConnect, True)
        If Lret = False Then
            BackupNow = False
            Exit Function
        End If
        Try

            sqlConnect.Open()

            Dim sqlInsert As New SqlClient.SqlCommand()

            sqlInsert.Connection = sqlConnect
            ' CommandTimeout is in seconds.
            sqlInsert.CommandTimeout = 500000
            ' INIT overwrites any backup sets already in the file. STATS = 1 makes the server send
            ' a progress message for each percent.
            sqlInsert.CommandText = "BACKUP DATABASE [TAKUHAI2008] TO  DISK = @filename WITH NOFORMAT, INIT,  NAME = N'TAKUHAI2008 バックアップ',  SKIP, NOREWIND, NOUNLOAD,  STATS = 1"
            sqlInsert.Parameters.AddWithValue("@filename", filename)

            ' Server errors are raised through InfoMessage instead of as an exception, so the
            ' command keeps running while the handler records them.
            sqlConnect.FireInfoMessageEventOnUserErrors = True
            AddHandler sqlConnect.InfoMessage,
                                AddressOf SqlConnect_InfoMassage
            F2.Show()
            F2.Refresh()
            ' Lets the progress form paint before ExecuteNonQuery blocks the UI thread.
            Application.DoEvents()
            SqlErrorFlg = False
            sqlInsert.ExecuteNonQuery()
            If SqlErrorFlg Then
                BackupNow = False
                Exit Function
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            BackupNow = False
            Exit Function

        Finally
            ' Runs on every exit from the Try, including the early Exit Function after a flagged
            ' error.
            sqlConnect.Close()
        End Try

        BackupNow = True
    End Function
    ''' <summary>
    ''' Handles messages for both backup and restore. For each error above severity 10, it turns the
    ''' event routing back off, shows the message and sets SqlErrorFlg. The exception is thrown and
    ''' caught right here, so it never reaches ExecuteNonQuery.
    ''' </summary>
    Private Sub SqlConnect_InfoMassage(ByVal sender As Object, ByVal e As SqlClient.SqlInfoMessageEventArgs)
        Dim connection As SqlClient.SqlConnection = DirectCast(sender, SqlClient.SqlConnection)
        For Each err As SqlClient.SqlError In e.Errors
            Try
                If err.Class > 10 Then
                    'ユーザ定義のエラーは再び無効にする
                    connection.FireInfoMessageEventOnUserErrors = False
                    'エラーの時は、例外を発生する
                    Dim ex As New ApplicationException(err.ToString())
                    Throw ex
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                SqlErrorFlg = True
            End Try
        Next
        Dim parcent As Integer
        ' Progress text has the number before this suffix. For example, "37 パーセント処理されました。" gives
        ' index 2, so "37" becomes 37.
        Dim index As Integer = e.Message.LastIndexOf(" パーセント処理されました。")
        ' -1 means the message is not a progress line. 0 would leave no number in front of the
        ' suffix.
        If index < 1 Then
            Exit Sub
        Else
            Try
                parcent = CInt(e.Message.Substring(0, index))

            Catch ex As Exception
                ' Any text before the suffix that is not a number is ignored, and the bar keeps
                ' its value.
                Exit Sub
            End Try
        End If
        If F2 Is Nothing = False Then
            F2.Pgbar.Value = parcent
        End If

    End Sub

    ''' <summary>
    ''' Restore flow: confirm (the default button is No), pick a .2008 file, save both license keys,
    ''' switch the configured database to master, end every session on TAKUHAI2008, then restore.
    ''' Every path after the switch sets the configured database back to TAKUHAI2008.
    ''' </summary>
    Private Sub cb_restore_Click(sender As Object, e As EventArgs) Handles cb_restore.Click

        Dim SOURCE As String = ""
        Dim DEST As String = ""
        Dim rc As DialogResult

        rc = MessageBox.Show("復元は管理者情報に関係なく復元されます。" & vbCrLf &
                      "そのため別な宅配管理者のデータが損なわれる可能性があります。", "確認",
                      MessageBoxButtons.YesNo, MessageBoxIcon.Warning,
                      MessageBoxDefaultButton.Button2)
        If rc = DialogResult.No Then
            Exit Sub
        End If

        Dim OpenFileDialog1 As New OpenFileDialog()
        OpenFileDialog1.AddExtension = True
        OpenFileDialog1.DefaultExt = "2008"
        OpenFileDialog1.Filter =
            "宅配バックアップ (*.2008)|*.2008|All Files (*.*)|*.*"

        OpenFileDialog1.Title = "ファイルの選択"
        ' ダイアログを表示する
        rc = OpenFileDialog1.ShowDialog
        If rc = DialogResult.Cancel Then
            Exit Sub
        End If


        ' Only the extension is checked, so a file with a different extension is rejected even if
        ' its contents are valid.
        If Path.GetExtension(OpenFileDialog1.FileName) <> ".2008" Then
            MessageBox.Show("宅配管理形式のバックアップではありません。", "確認")
            Exit Sub
        End If
        Dim UpDown As New activation.cls_activation
        If UpDown.BackUpUnitKey() = False Then
            MessageBox.Show("ライセンスキーの一時保存に失敗しました。")
            UpDown.Dispose()
            Exit Sub
        End If

        Dim UpDown2 As New activation.cls_activation2
        If UpDown2.BackUpUnitKey() = False Then
            MessageBox.Show("ライセンスキー2の一時保存に失敗しました。")
            UpDown.Dispose()
            Exit Sub
        End If

        ' Later MySqlSelect and MySqlInsert calls connect through master, so this form's own
        ' connection does not keep the target database in use.
        SetIniFile("database", "Database", "master")
        Dim sSql As String = ""
        sSql = "SELECT spid FROM sysprocesses,sysdatabases"
        sSql = sSql & " WHERE sysprocesses.dbid = sysdatabases.dbid AND name = 'TAKUHAI2008';"
        Dim dSet As DataSet = New DataSet

        If MySqlSelect(sSql, dSet, False) = False Then
            SetIniFile("database", "Database", "TAKUHAI2008")
            Exit Sub
        End If
        For Each dRow As DataRow In dSet.Tables(0).Rows
            Dim mSql As String = ""

            ' Ends each session attached to TAKUHAI2008. If one KILL fails, the restore is
            ' abandoned and the database setting is put back.
            mSql = "KILL " & dRow("spid").ToString

            Dim mRtn As Boolean = MySqlInsert(mSql, False)
            If mRtn = False Then
                SetIniFile("database", "Database", "TAKUHAI2008")
                Exit Sub
            End If
        Next

        F2 = New cmn.progressform
        F2.Pgbar.Maximum = 100
        F2.Pgbar.Minimum = 0
        F2.Is_syori = "復元中..."
        Me.Cursor = Cursors.WaitCursor
        If RestoreNow(OpenFileDialog1.FileName) = False Then
            F2.Close()
            F2.Dispose()
            SetIniFile("database", "Database", "TAKUHAI2008")
            Me.Cursor = Cursors.Default
            MessageBox.Show("復元に失敗しました。")
        Else
            F2.Close()
            F2.Dispose()
            SetIniFile("database", "Database", "TAKUHAI2008")

            ' Runs after a successful restore, before the license keys are written back.
            Dim Uupdate As New RegistX.cls_update
            Uupdate.Update()
            Uupdate.Dispose()

            ' Keys saved before the restore are written back only on success. On failure they are
            ' left in their temporary store.
            If UpDown.RestoreUnitKey() = False Then
                MessageBox.Show("ライセンスキーの復元に失敗しました。")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            If UpDown2.RestoreUnitKey() = False Then
                MessageBox.Show("ライセンスキー2の復元に失敗しました。")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If


            Me.Cursor = Cursors.Default
            sWaitTime(1000, "完了しました")
            ' Re-checks the license and refreshes ClsGloval.ClsUnit after the restored data is in
            ' place.
            If GetLicense() = False Then
                Exit Sub
            End If
        End If


    End Sub

    ''' <summary>
    ''' Same pattern as BackupNow. REPLACE overwrites the existing database, and FILE = 1 reads the
    ''' first backup set, which is the only set a backup file made here holds because of INIT.
    ''' </summary>
    Public Function RestoreNow(filename As String) As Boolean

        Dim sqlConnect As New SqlClient.SqlConnection()
        Dim Lret As Boolean

        Lret = GetSQLCLIConnection(sqlConnect, False)
        If Lret = False Then
            RestoreNow = False
            Exit Function
        End If
        Try

            sqlConnect.Open()

            Dim sqlInsert As New SqlClient.SqlCommand()

            sqlInsert.Connection = sqlConnect
            sqlInsert.CommandTimeout = 90000000
            sqlInsert.CommandText = "RESTORE DATABASE [TAKUHAI2008] FROM  DISK = @filename WITH  FILE = 1,  NOUNLOAD, REPLACE , STATS = 1"
            sqlInsert.Parameters.AddWithValue("@filename", filename)

            sqlConnect.FireInfoMessageEventOnUserErrors = True
            AddHandler sqlConnect.InfoMessage,
                                AddressOf SqlConnect_InfoMassage
            F2.Show()
            F2.Refresh()
            Application.DoEvents()
            SqlErrorFlg = False
            ' Blocks until the restore ends. Progress arrives through SqlConnect_InfoMassage on
            ' this same thread.
            sqlInsert.ExecuteNonQuery()
            If SqlErrorFlg Then
                RestoreNow = False
                Exit Function
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            RestoreNow = False
            Exit Function

        Finally
            sqlConnect.Close()
        End Try

        RestoreNow = True
    End Function


    ''' <summary>
    ''' Shrinks the data file, then the log file, then the whole database, and stops at the first
    ''' step that fails. cls_update runs only if all three succeed.
    ''' </summary>
    Private Sub cb_asyuku_Click(sender As Object, e As EventArgs) Handles cb_asyuku.Click
        Dim strsql As String = ""
        Me.Cursor = Cursors.WaitCursor

        strsql = "DBCC SHRINKFILE (N'TAKUHAI2008_Data' , 0, TRUNCATEONLY)"

        If MySqlInsert(strsql, True) = False Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        strsql = "DBCC SHRINKFILE (N'TAKUHAI2008_Log' , 0, TRUNCATEONLY)"

        If MySqlInsert(strsql, True) = False Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        strsql = "DBCC SHRINKDATABASE(N'TAKUHAI2008' )"

        If MySqlInsert(strsql, True) = False Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Dim Uupdate As New RegistX.cls_update
        Uupdate.Update()
        Uupdate.Dispose()

        Me.Cursor = Cursors.Default
        sWaitTime(1000, "完了しました")

    End Sub

    ''' <summary>
    ''' CheckUnit receives the application's major version number and fills uni. On success, uni
    ''' becomes the UNITNO of a new Cls_Unit stored in ClsGloval, and OpenMenu later reads its
    ''' Hassou flag. Any failure or exception calls Application.Exit and returns False.
    ''' </summary>
    Private Function GetLicense() As Boolean

        Try
            Dim reKey As New activation.cls_activation2
            Dim err As String = ""
            Dim uni As String = ""

            If reKey.CheckUnit(err, uni, My.Application.Info.Version.Major.ToString) = False Then
                Application.Exit()
                GetLicense = False
                Exit Function
            End If
            Dim Wunit As New cls.Cls_Unit
            Wunit.UNITNO = uni
            ClsGloval.ClsUnit = Wunit

        Catch ex As Exception
            MessageBox.Show(ex.Message)

            Application.Exit()
            GetLicense = False
            Exit Function
        End Try
        GetLicense = True

    End Function


    ''' <summary>
    ''' Opens the preview the same way as the other report buttons, with list_name "test".
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs)
        Dim frm As New Frm_Preview
        frm.w_title = "請求書"
        frm.list_name = "test"
        frm.SetValue(ClsGloval)
        frm.ShowDialog()
        frm.Dispose()

    End Sub
End Class
