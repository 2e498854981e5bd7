' Drives the mail-import screen: on load it decides whether the brabevik tab is enabled, resets
' the grid, loads the company's auto-import settings and lists the selected day's imported mails.
' The grid fps_import is filled only by ue_query, which reads MailData for the current company and
' the date in dtp_hiduke, so both load and the manual run set that date to today before calling
' it. A manual import goes through cls_mailimport and is refused while ImportMailFlg is set.
Option Explicit On
Imports cmn.cmnModule
Imports cmn.modMSSSql
Partial Public Class Frm_mailImport
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    Private Sub Frm_mailImport_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Call ColumnConditionSave()
    End Sub

    Private Sub Frm_mailImport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The tab control stays hidden during setup and is shown again at the end of this handler.
        GcTabControl1.Visible = False

        ' The global zoom setting decides whether GcResize1 may rescale the controls.
        If ClsGloval.gs_zoom = True Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If

        Me.WindowState = FormWindowState.Maximized

        ' Any exception while checking for the file leaves brabevik_flg False, so M_InitialSetup
        ' is skipped.
        Try
            ''brabevik使用契約を結んでなけれな実行しない
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\brabevik.dll") = True Then
                Me.tp_brabevik.Visible = True
                brabevik_flg = True
            Else
                brabevik_flg = False
            End If
        Catch ex As Exception
            brabevik_flg = False
        End Try

        ' Initialize runs first, so the grid and date are already set when M_InitialSetup runs.
        Call Initialize()

        If brabevik_flg = True Then
            Call M_InitialSetup()
        End If

        GcTabControl1.Visible = True
    End Sub
    Private Sub Initialize()
        fps_import.ActiveColumnIndex = 0
        fps_import.ActiveRowIndex = 0
        ' Clearing RowCount removes all rows; ue_query adds them back one at a time.
        fps_import.RowCount = 0

        GcCalendar1.SelectedDate = Date.Today

        ' Columns 7 to 9 receive denno, den_toroku_dt and id in ue_query; they are hidden but
        ' still hold values.
        fps_import.Columns(7).Visible = False
        fps_import.Columns(8).Visible = False
        fps_import.Columns(9).Visible = False

        dtp_hiduke.Value = Date.Today.Date

        Dim sSQL As String
        ' Single quotes in the company code are doubled so the value stays inside the SQL string
        ' literal.
        sSQL = "select autoimport, autoimport_time From m_company Where company_cd  = " & "'" & Replace(ClsGloval.gs_company, "'", "''") & "'"
        Dim dsAuto As New DataSet
        ' If the query fails, ue_query and setHoliday are skipped and the grid stays empty.
        If MySqlSelect(sSQL, dsAuto, True) = False Then Exit Sub

        ' With several rows the last one wins; with none, the checkbox and time keep their
        ' previous values.
        For Each Row As DataRow In dsAuto.Tables(0).Rows
            If BlankCheckValue(Row("autoimport"), TypeS.Str) = "1" Then
                chk_auto.Checked = True
            Else
                chk_auto.Checked = False
            End If
            txt_time.Text = CType(BlankCheckValue(Row("autoimport_time"), TypeS.Str), String)

        Next
        dsAuto.Dispose()

        ue_query()
        ' For a 30-day month x is 30, so setHoliday gets the 1st as text and a Date for the 30th.
        Dim x As Integer = DateTime.DaysInMonth(Date.Today.Year, Date.Today.Month)
        Call setHoliday(Date.Today.ToString("yyyy/MM/01"), New Date(Date.Today.Year, Date.Today.Month, x))
    End Sub
    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub
    Private Sub cb_exe_Click(sender As Object, e As EventArgs) Handles cb_exe.Click
        ' While ImportMailFlg is set, no import runs and the list is not refreshed.
        If ImportMailFlg = True Then
            MessageBox.Show("現在自動実行中です。しばらくしてからやり直してください。")
            Exit Sub
        End If

        Dim obj As mailimport.cls_mailimport
        obj = New mailimport.cls_mailimport(ClsGloval.gs_company)
        ' If the constructor set errflg, neither import runs, but the date reset and refresh below
        ' still happen.
        If obj.errflg = False Then
            obj.ReciveMailFullAuto()
            obj.AmazonImportFile()
        End If
        dtp_hiduke.Value = Date.Today.Date

        ue_query()
    End Sub
    Private Sub ue_query()

        fps_import.ActiveColumnIndex = 0
        fps_import.ActiveRowIndex = 0
        fps_import.RowCount = 0

        Dim sSQL As String
        sSQL = "SELECT [fromadd]      ,[subject]      ,[sendtime]"
        sSQL = sSQL & "  ,[mailid]      ,[impflg]      ,[company_cd]"
        sSQL = sSQL & " ,[id]      ,[denno]      ,[den_toroku_dt]"
        sSQL = sSQL & " ,[checkflg]      ,[mailfilter]      ,[errmsg], importdt "
        ' kensu counts buy rows with the same company, denno and den_toroku_dt; isnull turns a
        ' missing value into 0.
        sSQL = sSQL & " ,isnull((select Count(*) From buy where buy.company_cd= maildata.company_cd and "
        sSQL = sSQL & " buy.denno = maildata.denno and buy.den_toroku_dt = maildata.den_toroku_dt ),0) kensu"
        sSQL = sSQL & " FROM [MailData] Where company_cd = " & "'" & Replace(ClsGloval.gs_company, "'", "''") & "'"
        ' The range covers the whole selected day, from 00:00:00 to 23:59:59.999.
        sSQL = sSQL & " And importdt between '" & dtp_hiduke.Value.ToString("yyyy/MM/dd 00:00:00") & "' and '" & dtp_hiduke.Value.ToString("yyyy/MM/dd 23:59:59.999") & "'"
        sSQL = sSQL & " And hyoji_flg = " & "'1'"
        sSQL = sSQL & " ORDER BY importdt DESC, sendtime DESC"
        ' rowcnt always equals the index of the row just added, RowCount minus 1.
        Dim rowcnt As Long = 0
        Dim ds As New DataSet
        If MySqlSelect(sSQL, ds, True) = False Then Exit Sub
        For Each Row As DataRow In ds.Tables(0).Rows
            fps_import.RowCount = fps_import.RowCount + 1
            ' A new button type is made per row because its caption is that row's denno.
            Dim mybutton As New FarPoint.Win.Spread.CellType.ButtonCellType
            mybutton.Text = BlankCheckValue(Row("denno"), TypeS.Str).ToString

            ' A clickable button appears only when impflg is not "0" and matching buy rows exist;
            ' otherwise the cell is blank and locked.
            If Row("impflg") = "0" Then
                fps_import.Cells(rowcnt, 0).Value = ""
                fps_import.Cells(rowcnt, 0).Locked = True
            Else
                If Row("kensu") <> 0 Then
                    fps_import.Cells(rowcnt, 0).CellType = mybutton
                    fps_import.Cells(rowcnt, 0).Locked = False
                Else
                    fps_import.Cells(rowcnt, 0).Value = ""
                    fps_import.Cells(rowcnt, 0).Locked = True
                End If

            End If
            fps_import.Cells(rowcnt, 7).Value = BlankCheckValue(Row("denno"), TypeS.Str).ToString
            fps_import.Cells(rowcnt, 8).Value = BlankCheckValue(Row("den_toroku_dt"), TypeS.Str).ToString
            fps_import.Cells(rowcnt, 2).Value = BlankCheckValue(Row("sendtime"), TypeS.Str).ToString
            fps_import.Cells(rowcnt, 3).Value = BlankCheckValue(Row("mailfilter"), TypeS.Str).ToString
            fps_import.Cells(rowcnt, 4).Value = BlankCheckValue(Row("subject"), TypeS.Str).ToString
            ' A stored errmsg is shown as is; without one, the status shows success only when the
            ' same conditions as the button hold.
            If BlankCheckValue(Row("errmsg"), TypeS.Str).ToString = "" Then
                If Row("kensu") <> 0 And Row("impflg") <> "0" Then
                    fps_import.Cells(rowcnt, 5).Value = "正常終了"
                Else
                    fps_import.Cells(rowcnt, 5).Value = "注文受付データが削除されています。"
                End If

            Else
                fps_import.Cells(rowcnt, 5).Value = BlankCheckValue(Row("errmsg"), TypeS.Str).ToString
            End If

            fps_import.Cells(rowcnt, 6).Value = BlankCheckValue(Row("fromadd"), TypeS.Str).ToString
            fps_import.Cells(rowcnt, 9).Value = BlankCheckValue(Row("id"), TypeS.Str).ToString
            fps_import.Cells(rowcnt, 10).Value = Row("importdt")
            rowcnt += 1
        Next
        ' Focus moves to the first cell only when at least one row was loaded.
        If fps_import.RowCount > 0 Then
            fps_import.ActiveRowIndex = 0
            fps_import.SetActiveCell(0, 0)
            fp_import.Select()
        End If
    End Sub

End Class
