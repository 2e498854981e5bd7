' Edits one response record for one customer, stored as a row of t_taiou_naiyo. On load it fills
' the status combo and customer name, then either blanks the fields or reads the row named by
' is_seq, and finally counts attachments and builds the word buttons. ue_update inserts a new row
' and captures its identity, or updates the existing row only when the fields differ from the
' snapshot. That snapshot in ht is retaken by CheckOrginal after every load, clear or successful
' save, and CheckEdit compares against it on save and on closing. Callers set is_custid, and
' is_seq for an existing row, before the form loads.
Option Explicit On
Imports System.Collections
Imports VB = Microsoft.VisualBasic
Public Class frm_taiou_detail
    Implements cls.If_plugin

    ''' <summary>
    ''' Empty means the record has not been saved yet; ue_update then inserts and fills it with the
    ''' new identity, and ue_query, ue_delete and GetAttachFile use it as the row key.
    ''' </summary>
    Public is_seq As String = ""
    ''' <summary>
    ''' Converted with CLng in InitialSetup, so it must hold an integer string before Load runs; it
    ''' is also written as Customer_id on every save and passed to the upload form.
    ''' </summary>
    Public is_custid As String = ""
    ''' <summary>
    ''' Snapshot keyed by control Name: the text of text boxes, Checked for check and radio buttons,
    ''' SelectedIndex for combos.
    ''' </summary>
    Private ht As New Hashtable

#Region "If_plugin member"
    ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ' DirectCast throws InvalidCastException if val is not a Cls_GlovalValiable.
        ClsGloval = DirectCast(val, cls.Cls_GlovalValiable)
    End Sub
#End Region

    Sub New(ByVal c As cls.Cls_GlovalValiable)
        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        ClsGloval = c
    End Sub

    Private Sub frm_taiou_detail_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' A difference from the snapshot in either container counts as an unsaved edit.
        If CheckEdit(Panel2) = False Or CheckEdit(TableLayoutPanel3) = False Then
            Dim dRes As DialogResult =
                    MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？",
                                    "保存の確認",
                                    MessageBoxButtons.YesNo,
                                    MessageBoxIcon.None,
                                    MessageBoxDefaultButton.Button2)
            ' No is the default button; choosing it lets the form close and drops the edits.
            If dRes = DialogResult.Yes Then
                ' A failed save (validation or the database call) leaves the snapshot as it was, so
                ' the form then stays open with the edits.
                ue_update()
                e.Cancel = CheckEdit(Panel2) = False Or CheckEdit(TableLayoutPanel3) = False
            End If
        End If
    End Sub

    Private Sub frm_taiou_detail_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Modifiers must equal Control exactly, so Ctrl+Shift+S does not save.
        If e.KeyCode = Keys.S AndAlso e.Modifiers = Keys.Control Then
            ue_update()
        End If
    End Sub

    Private Sub frm_taiou_detail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' InitialSetup binds the combo first, because ue_new and ue_query then set its
        ' SelectedIndex or SelectedValue.
        Call InitialSetup()
        If is_seq = "" Then
            Call ue_new()
        Else
            Call ue_query()
        End If
        ' Runs after ue_query so that is_seq is known; for a new record it returns at once.
        GetAttachFile()
        ue_tango_retrieve()

        ' Attached only now, so the selections made while loading do not stamp the current time
        ' into txt_syagai_dt. After this point every index change does, including the one made by
        ' a later ue_new.
        AddHandler cbo_status_syagai.SelectedIndexChanged, AddressOf cbo_status_syagai_SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' 欄右クリックメニューの登録ボタン処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub この単語を登録するToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles この単語を登録するToolStripMenuItem.Click
        ' The empty first argument is the id slot; buttons built in ue_tango_retrieve pass their
        ' m_tango id there instead.
        Dim tangoButton As New cls_tangoButton("", ClsGloval.gs_company, rtxt_taiou.SelectedText, "TAI")
        AddHandler tangoButton.Click, AddressOf tangolick
        AddHandler tangoButton.DeleteButton, AddressOf deletetango
        flow_tango.Controls.Add(tangoButton)
    End Sub
    Private Sub tangolick(sender As Object, e As EventArgs)
        ' Late-bound read of the button's Text, appended to the response with no separator.
        rtxt_taiou.Text &= sender.text
    End Sub
    Private Sub deletetango(c As Control)
        ' Handles the button's DeleteButton event, which passes the button control to remove.
        flow_tango.Controls.Remove(c)
    End Sub
    ''' <summary>
    ''' 単語の取得
    ''' </summary>
    Private Sub ue_tango_retrieve()
        ' Cleared first so a repeated call does not duplicate buttons.
        flow_tango.Controls.Clear()
        Dim msSQL As String = ""
        ' The most used words come first (kaisu descending), with ties broken by id.
        msSQL = "select * from m_tango WHere company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' AND kbn = 'TAI' order by kaisu desc, id asc"
        Dim MyDataSet1 As New DataSet
        ' If the query fails, the panel stays empty.
        If cmn.MySqlSelect(msSQL, MyDataSet1, True) = False Then Exit Sub
        For Each dr As DataRow In MyDataSet1.Tables(0).Rows
            Dim btn As New cls_tangoButton(dr("id").ToString, ClsGloval.gs_company, dr("tango").ToString, "TAI")
            AddHandler btn.Click, AddressOf tangolick
            AddHandler btn.DeleteButton, AddressOf deletetango
            flow_tango.Controls.Add(btn)
        Next
    End Sub
    Private Sub ue_new()
        ' Clearing the key makes the next save an INSERT.
        is_seq = ""

        lbl_no.ResetText()
        txt_dt.Text = Date.Today.ToString("yyyy/MM/dd")
        cbo_status_syagai.SelectedIndex = 0
        txt_syagai_name.ResetText()
        txt_syagai_dt.Text = ""
        rtxt_taiou.ResetText()

        lbl_tempfile.Text = ""

        ' Snapshot taken after blanking, so a fresh empty form counts as unedited.
        CheckOrginal(Panel2)
        CheckOrginal(TableLayoutPanel3)
        txt_dt.Select()
    End Sub
    Private Function ue_preupdate() As Boolean
        If txt_dt.Text = "" Then
            MessageBox.Show("対応日を入力して下さい。")
            txt_dt.Select()
            Return False
        End If

        Try
            ' Text that cannot be parsed lands in the Catch; a parsed date must also pass
            ' cmn.CheckDate, and either failure stops the save with focus on the date box.
            Dim dt As Date = Date.Parse(txt_dt.Text)
            If cmn.CheckDate(dt, "日付") = False Then
                txt_dt.Select()
                Return False
            End If
        Catch ex As Exception
            MessageBox.Show("対応日の入力に誤りがあります。" & vbCrLf & "確認して入力し直して下さい。")
            txt_dt.Select()
            Return False
        End Try


        Return True
    End Function

    ''' <summary>
    ''' 対応の登録
    ''' </summary>
    Private Sub ue_update()
        If ue_preupdate() = False Then Exit Sub

        Dim taiou_dt As String = txt_dt.Text
        ' The strValue member of the bound item, from CreateCombo.
        Dim status_syagai As String = cbo_status_syagai.SelectedValue
        Dim sTimestamp As String
        Dim sName As String
        Dim sContent As String
        Dim msSQL As String = ""
        Dim aryItemName(17) As String
        Dim aryItemValue(17) As String

        ' Empty or unparseable text saves Nothing instead of blocking the save. Valid text is
        ' stored as typed; msg serves only as the parse test.
        If txt_syagai_dt.Text = "" Then
            sTimestamp = Nothing
        Else
            Try
                Dim msg As Date = CDate(txt_syagai_dt.Text)
                sTimestamp = txt_syagai_dt.Text
            Catch ex As Exception
                sTimestamp = Nothing
            End Try
        End If

        sName = txt_syagai_name.Text
        sContent = rtxt_taiou.Text

        Dim i As Integer
        ' All 18 slots start as "". The INSERT fills only 0–16, so slot 17 stays "", while the
        ' UPDATE uses all 18.
        For i = 0 To aryItemName.GetUpperBound(0)
            aryItemName(i) = ""
            aryItemValue(i) = ""
        Next

        If is_seq = "" Then
            'INSERT処理
            '-------------------------------------------
            '対応の登録
            '-------------------------------------------

            msSQL = "INSERT INTO t_taiou_naiyo ( Customer_id, taiou_dt, taiou_naiyo, " & vbCrLf
            msSQL = msSQL & "company_cd, status_syanai, status_syagai, syohin_cd, " & vbCrLf
            msSQL = msSQL & "os_flg, sp_flg, hassei_io, category1_cd, " & vbCrLf
            msSQL = msSQL & "category2_cd, category3_cd, status_syanai_dt, status_syanai_name, " & vbCrLf
            msSQL = msSQL & "status_syagai_dt, status_syagai_name ) VALUES ( ?, ?, ?, ?, ?, " & vbCrLf
            ' The batch returns the new seq_no from SCOPE_IDENTITY. is_seq is passed as its target
            ' and then shown in lbl_no.
            msSQL = msSQL & "?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ? );" & "SELECT SCOPE_IDENTITY() as seq_no;" & vbCrLf

            ' Parameters are positional "?" markers, so values must follow the column order of the
            ' statement above.
            aryItemName(0) = "Customer_id" : aryItemValue(0) = is_custid
            aryItemName(1) = "taiou_dt" : aryItemValue(1) = taiou_dt
            aryItemName(2) = "taiou_naiyo" : aryItemValue(2) = sContent
            aryItemName(3) = "company_cd" : aryItemValue(3) = ClsGloval.gs_company
            ' Columns this form does not edit get "" or Nothing; the UPDATE branch writes the same
            ' values, so both paths agree.
            aryItemName(4) = "status_syanai" : aryItemValue(4) = ""
            aryItemName(5) = "status_syagai" : aryItemValue(5) = status_syagai
            aryItemName(6) = "syohin_cd" : aryItemValue(6) = ""
            aryItemName(7) = "os_flg" : aryItemValue(7) = ""
            aryItemName(8) = "sp_flg" : aryItemValue(8) = ""
            aryItemName(9) = "hassei_io" : aryItemValue(9) = ""
            aryItemName(10) = "category1_cd" : aryItemValue(10) = ""
            aryItemName(11) = "category2_cd" : aryItemValue(11) = ""
            aryItemName(12) = "category3_cd" : aryItemValue(12) = ""
            aryItemName(13) = "status_syanai_dt" : aryItemValue(13) = Nothing
            aryItemName(14) = "status_syanai_name" : aryItemValue(14) = ""
            aryItemName(15) = "status_syagai_dt" : aryItemValue(15) = sTimestamp
            aryItemName(16) = "status_syagai_name" : aryItemValue(16) = sName

            ' Exiting here skips the re-snapshot, so the edits still count as unsaved when the
            ' form closes.
            If cmn.ParmExecuteScalar(msSQL, aryItemName, aryItemValue, is_seq, True) = False Then
                Exit Sub
            End If

            lbl_no.Text = is_seq

        Else
            'UPDATE処理
            '-------------------------------------------
            '対応の修正
            '-------------------------------------------

            If CheckEdit(Panel2) = False Or CheckEdit(TableLayoutPanel3) = False Then

                msSQL = " Update t_taiou_naiyo set Customer_id = ?, taiou_dt = ?,  " & vbCrLf
                msSQL = msSQL & "taiou_naiyo = ?, status_syanai = ?, status_syagai = ?,  " & vbCrLf
                msSQL = msSQL & "syohin_cd = ?, os_flg = ?, sp_flg = ?, hassei_io = ?, " & vbCrLf
                msSQL = msSQL & "category1_cd = ?, category2_cd = ?, category3_cd = ?, " & vbCrLf
                msSQL = msSQL & "status_syanai_dt = ?, status_syanai_name = ?, " & vbCrLf
                msSQL = msSQL & "status_syagai_dt = ?, status_syagai_name = ? " & vbCrLf
                ' The WHERE keys come last, matching value slots 16 and 17.
                msSQL = msSQL & "Where company_cd = ? and seq_no = ?"

                aryItemName(0) = "@Customer_id" : aryItemValue(0) = is_custid
                aryItemName(1) = "@taiou_dt" : aryItemValue(1) = taiou_dt
                aryItemName(2) = "@taiou_naiyo" : aryItemValue(2) = sContent
                aryItemName(3) = "@status_syanai" : aryItemValue(3) = ""
                aryItemName(4) = "@status_syagai" : aryItemValue(4) = status_syagai
                aryItemName(5) = "@syohin_cd" : aryItemValue(5) = ""
                aryItemName(6) = "@os_flg" : aryItemValue(6) = ""
                aryItemName(7) = "@sp_flg" : aryItemValue(7) = ""
                aryItemName(8) = "@hassei_io" : aryItemValue(8) = ""
                aryItemName(9) = "@category1_cd" : aryItemValue(9) = ""
                aryItemName(10) = "@category2_cd" : aryItemValue(10) = ""
                aryItemName(11) = "@category3_cd" : aryItemValue(11) = ""
                aryItemName(12) = "@status_syanai_dt" : aryItemValue(12) = Nothing
                aryItemName(13) = "@status_syanai_name" : aryItemValue(13) = ""
                aryItemName(14) = "@status_syagai_dt" : aryItemValue(14) = sTimestamp
                aryItemName(15) = "@status_syagai_name" : aryItemValue(15) = sName
                aryItemName(16) = "@company_cd" : aryItemValue(16) = ClsGloval.gs_company
                aryItemName(17) = "@seq_no" : aryItemValue(17) = is_seq

                If cmn.ParmExecute(msSQL, aryItemName, aryItemValue, True) = False Then
                    Exit Sub
                End If
            End If
        End If

        ' The fresh snapshot makes CheckEdit return True, so closing no longer prompts.
        CheckOrginal(Panel2)
        CheckOrginal(TableLayoutPanel3)
        cmn.sWaitTime(1000, "保存しました")
    End Sub

    Private Sub ue_query()
        Dim msSQL As String
        Dim MyDataSet As New DataSet

        msSQL = "SELECT t_taiou_naiyo.taiou_dt, t_taiou_naiyo.taiou_naiyo, t_taiou_naiyo.status_syanai, " & vbCrLf
        msSQL = msSQL & "t_taiou_naiyo.status_syagai, t_taiou_naiyo.syohin_cd, t_taiou_naiyo.os_flg, " & vbCrLf
        msSQL = msSQL & "t_taiou_naiyo.sp_flg, t_taiou_naiyo.hassei_io, t_taiou_naiyo.category1_cd, " & vbCrLf
        msSQL = msSQL & "t_taiou_naiyo.category2_cd, t_taiou_naiyo.category3_cd, t_taiou_naiyo.status_syanai_dt, " & vbCrLf
        msSQL = msSQL & "t_taiou_naiyo.status_syanai_name, t_taiou_naiyo.status_syagai_dt, t_taiou_naiyo.status_syagai_name " & vbCrLf
        msSQL = msSQL & "FROM t_taiou_naiyo " & vbCrLf
        msSQL = msSQL & "WHERE t_taiou_naiyo.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' and " & vbCrLf
        ' The row is selected by company and seq_no, with single quotes doubled inside the
        ' literals.
        msSQL = msSQL & "t_taiou_naiyo.seq_no = '" & Replace(is_seq, "'", "''") & "'"

        If cmn.MySqlSelect(msSQL, MyDataSet, True) = False Then Exit Sub
        Dim i As Integer = 0
        If MyDataSet.Tables(0).Rows.Count > 0 Then
            ' Each returned row overwrites the fields, so if several came back the last one's
            ' values would remain.
            For Each Dr As DataRow In MyDataSet.Tables(0).Rows
                Try
                    ' A null or unconvertible date leaves txt_dt as it was.
                    txt_dt.Text = CDate(Dr("taiou_dt")).ToString("yyyy/MM/dd")
                Catch ex As Exception

                End Try

                lbl_no.Text = is_seq

                ' DBNull.ToString gives "", and VB compares Nothing as equal to "", so a null
                ' status keeps the combo's current selection.
                If Dr("status_syagai").ToString <> Nothing Then
                    cbo_status_syagai.SelectedValue = Dr("status_syagai").ToString
                End If

                If Dr("status_syagai_dt").ToString <> Nothing Then
                    ' Same null guard; the format keeps time to the minute, matching cb_now1 and
                    ' the status-change handler.
                    txt_syagai_dt.Text = CDate(Dr("status_syagai_dt")).ToString("yyyy/MM/dd HH:mm")
                End If
                txt_syagai_name.Text = Dr("status_syagai_name").ToString

                rtxt_taiou.Text = cmn.BlankCheckValue(Dr("taiou_naiyo"), cmn.TypeS.Str)

            Next
        End If

        ' Snapshot taken after loading, so the loaded values count as unedited.
        CheckOrginal(Panel2)
        CheckOrginal(TableLayoutPanel3)
        txt_dt.Select()
    End Sub

    Private Sub ue_delete()

        Dim dRes As DialogResult =
               MessageBox.Show("現在表示している内容を削除します。よろしいですか？",
                               "削除の確認",
                               MessageBoxButtons.YesNo,
                               MessageBoxIcon.Question,
                               MessageBoxDefaultButton.Button2)
        ' No is the default button, so a stray Enter does not delete.
        If dRes = DialogResult.No Then Exit Sub

        Dim msSQL As String

        ' For a record never saved, nothing is deleted, but the form is still cleared and the
        ' message shown.
        If is_seq <> "" Then
            'DELETE処理

            '-------------------------------------------
            '対応の削除
            '-------------------------------------------

            msSQL = " Delete From t_taiou_naiyo Where company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' and " & vbCrLf
            msSQL = msSQL & "t_taiou_naiyo.seq_no = '" & Replace(is_seq, "'", "''") & "'"

            If cmn.MySqlDelete(msSQL, True) = False Then
                Exit Sub
            End If
        End If

        ' ue_new clears is_seq and retakes the snapshot, so the deleted row cannot be saved back
        ' by an UPDATE.
        Call ue_new()
        cmn.sWaitTime(1000, "削除しました")
    End Sub

    Private Sub InitialSetup()

        Dim o As Object
        ' Only direct children of Panel2 get Enter-key navigation. Types are matched by exact
        ' class name, and ExTextBox is cast to TextBox.
        For Each o In Panel2.Controls
            Select Case o.GetType.Name
                Case "ExTextBox"
                    AddHandler CType(o, TextBox).KeyPress, AddressOf conKeyPress
                Case "ComboBox"
                    AddHandler CType(o, ComboBox).KeyPress, AddressOf conKeyPress
                Case "MaskedTextBox"
                    AddHandler CType(o, MaskedTextBox).KeyPress, AddressOf conKeyPress
            End Select
        Next

        'コンボ
        Call CreateCombo()

        Dim cust As New cls.Cls_customer
        With cust
            ' CLng throws on an empty or non-numeric is_custid; when no customer is found, the
            ' label keeps its designer text.
            If .SearchKeyCustomer(CLng(is_custid), ClsGloval.gs_company, Nothing, Nothing) = True Then
                lbl_cust_name.Text = cust.Cname
            End If
        End With

    End Sub

    Private Sub conKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ControlChars.Cr Then
            Dim nextCidx As Boolean
            '次のコントロール
            nextCidx = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

            Select Case Me.ActiveControl.GetType.Name
                Case "ExTextBox"
                    CType(Me.ActiveControl, TextBox).SelectAll()
                Case "MaskedTextBox"
                    CType(Me.ActiveControl, MaskedTextBox).SelectAll()
            End Select
        End If

    End Sub

    Private Sub CreateCombo()
        ' DisplayMember and ValueMember name properties of the items that CreateStatusSyagai
        ' returns.
        cbo_status_syagai.DataSource = Cls_Combo.CreateStatusSyagai()
        cbo_status_syagai.DisplayMember = "strDisplay"
        cbo_status_syagai.ValueMember = "strValue"
        cbo_status_syagai.SelectedIndex = 0
    End Sub

    Private Sub cb_calendar_Click(sender As Object, e As EventArgs) Handles cb_calendar.Click
        Dim frm As New cmn.Frm_Calendar
        ' Empty or invalid date text leaves the calendar's own default selection.
        If txt_dt.Text = "" Then

        Else
            Try
                frm.idt_selectDate = CDate(txt_dt.Text)
            Catch ex As Exception

            End Try
        End If
        ' Places the calendar 20 pixels below the top-left corner of the date box.
        frm.Location = CType(txt_dt, Control).PointToScreen(New Point(0, 20))
        ' The calendar is modeless; picking a day calls setdate, which writes the date back into
        ' txt_dt.
        AddHandler frm.Click_day, AddressOf setdate
        frm.Show()

    End Sub

    Private Sub setdate(dt As Date)
        txt_dt.Text = dt.ToString("yyyy/MM/dd")
        txt_dt.Select()
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub cb_delete_Click(sender As Object, e As EventArgs) Handles cb_delete.Click
        ue_delete()
    End Sub

    Private Sub cb_update_Click(sender As Object, e As EventArgs) Handles cb_update.Click
        ue_update()
    End Sub

    Private Sub cb_new_Click(sender As Object, e As EventArgs) Handles cb_new.Click
        ue_new()
    End Sub

    Private Sub cb_ins_dt_Click(sender As Object, e As EventArgs) Handles cb_ins_dt.Click
        Dim dt As String = Date.Now.ToString("yyyy/MM/dd HH:mm")
        ' Appends the current time on a new line at the end of the response.
        rtxt_taiou.Text += vbCrLf & dt
    End Sub

    Private Sub cb_now1_Click(sender As Object, e As EventArgs) Handles cb_now1.Click
        txt_syagai_dt.Text = Date.Now.ToString("yyyy/MM/dd HH:mm")
    End Sub

    ''' <summary>
    ''' Returns False at the first control that differs and recurses into Panel and GroupBox. A name
    ''' absent from ht yields Nothing, which VB compares as "", False or 0, so such a control reads
    ''' as changed only once it holds a value.
    ''' </summary>
    Private Function CheckEdit(o As Object) As Boolean
        Dim c As Object
        For Each c In o.Controls
            Select Case c.GetType.Name
                Case "ExTextBox"
                    If ht(c.name.ToString) <> c.text Then
                        Return False
                    End If

                Case "CheckBox"
                    If ht(c.name.ToString) <> c.checked Then
                        Return False
                    End If

                Case "RadioButton"
                    If ht(c.name.ToString) <> c.checked Then
                        Return False
                    End If

                Case "ComboBox"
                    If ht(c.name.ToString) <> c.SelectedIndex Then
                        Return False
                    End If

                Case "Panel"
                    If CheckEdit(c) = False Then Return False

                Case "GroupBox"
                    If CheckEdit(c) = False Then Return False

                Case "MaskedTextBox"
                    If ht(c.name.ToString) <> c.text Then
                        Return False
                    End If
                Case "RichTextBox"
                    If ht(c.name.ToString) <> c.text Then
                        Return False
                    End If
            End Select
        Next
        Return True
    End Function

    ''' <summary>
    ''' Must cover the same control types as CheckEdit, or edits to a type covered by only one of
    ''' them go unnoticed.
    ''' </summary>
    Private Sub CheckOrginal(o As Object)
        Dim c As Object
        For Each c In o.Controls
            Select Case c.GetType.Name
                Case "ExTextBox"
                    If ht.ContainsKey(c.name) = False Then
                        ht.Add(c.name.ToString, c.text)
                    Else
                        ht(c.name) = c.text
                    End If

                Case "CheckBox"
                    If ht.ContainsKey(c.name) = False Then
                        ht.Add(c.name.ToString, c.checked)
                    Else
                        ht(c.name) = c.checked
                    End If

                Case "RadioButton"
                    If ht.ContainsKey(c.name) = False Then
                        ht.Add(c.name.ToString, c.checked)
                    Else
                        ht(c.name) = c.checked
                    End If

                Case "ComboBox"
                    If ht.ContainsKey(c.name) = False Then
                        ht.Add(c.name.ToString, c.SelectedIndex)

                    Else
                        ht(c.name) = c.SelectedIndex
                    End If

                Case "Panel"
                    CheckOrginal(c)

                Case "GroupBox"
                    CheckOrginal(c)

                Case "MaskedTextBox"
                    If ht.ContainsKey(c.name) = False Then
                        ht.Add(c.name.ToString, c.text)
                    Else
                        ht(c.name) = c.text
                    End If

                Case "RichTextBox"
                    If ht.ContainsKey(c.name) = False Then
                        ht.Add(c.name.ToString, c.text)
                    Else
                        ht(c.name) = c.text
                    End If
            End Select
        Next
    End Sub

    Private Sub cbo_status_syagai_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' Any change of status stamps the current time as the external status date.
        txt_syagai_dt.Text = Date.Now.ToString("yyyy/MM/dd HH:mm")
    End Sub

    Private Sub cb_tenpu_Click(sender As Object, e As EventArgs) Handles cb_tenpu.Click
        ' Saves first so a new record has an is_seq before upload; if the save is stopped, the
        ' upload form gets whatever is_seq holds, empty for a never-saved record.
        ue_update()

        Dim frm As New Frm_imageUpload
        frm.SetValue(ClsGloval)
        frm.is_cust = is_custid
        frm.is_seq = is_seq
        frm.ShowDialog()

        ' Recounts after the dialog closes, so files added there show up.
        Call GetAttachFile()

    End Sub

    Private Sub GetAttachFile()

        ' An unsaved record has no key to count attachments against.
        If is_seq = "" Then
            Exit Sub
        End If

        Dim ldblKensu As String

        Dim msSQL As String = ""
        msSQL = "Select Count(*) as kensu from cust_document "
        msSQL = msSQL & " Where Customer_id = '" & Replace(is_custid, "'", "''") & "' And "
        msSQL = msSQL & " seq_no = '" & Replace(is_seq, "'", "''") & "' And "
        msSQL = msSQL & " company_cd ='" & Replace(ClsGloval.gs_company, "'", "''") & "'  "

        Dim MyDataSet1 As New DataSet
        If cmn.MySqlSelect(msSQL, MyDataSet1, True) = False Then Exit Sub

        ' Cleared only after a successful query, so a failed query leaves the previous text.
        lbl_tempfile.Text = ""
        ldblKensu = ""

        For Each dr As DataRow In MyDataSet1.Tables(0).Rows
            ldblKensu = dr("kensu").ToString
        Next

        ' A count of 0 leaves the label blank; a count of 3 shows "3個のファイルが存在します。".
        If ldblKensu = "" Or ldblKensu = "0" Then
            Exit Sub
        Else
            lbl_tempfile.Text = ldblKensu & "個のファイルが存在します。"
        End If

    End Sub


End Class
