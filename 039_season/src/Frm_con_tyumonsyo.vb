' Dialog that collects the conditions for an order-document output: a reception date range, two
' display checkboxes, a product filter mode with its selections, and header and detail remark
' texts. On OK, ue_ok checks the dates, builds an SQL fragment in is_addwhere, copies control
' values into the public properties, saves the remarks to the ini section TYUMONSYO and closes
' with DialogResult.OK. The public properties hold the results. Setting IniFlg to True before Load
' makes InitialSetup restore the controls from those properties instead of the ini file.
' is_dentype must also be set before Load, because it decides the form height, which detail
' remarks are enabled, and the Enter-key focus order.
Imports cmn
Imports System.Data
Imports cls

Public Class Frm_con_tyumonsyo
    Implements cls.If_plugin

    Dim _bln_syohin As Boolean
    Dim _bln_suryo As Boolean
    Dim _is_dentype As String
    ''' <summary>
    ''' Codes kept in the same order as the items of the matching checked list box, so list index i
    ''' is the code of item i. ue_ok maps CheckedIndices to codes through them, and InitialSetup
    ''' maps saved codes back to indices.
    ''' </summary>
    Dim ListSyoBunrui As List(Of String) = New List(Of String)
    Dim ListSyohin As List(Of String) = New List(Of String)
    Dim _SyoKbn As EnumSyoKbn
    Dim _is_addwhere As String
    Dim _is_syohin1 As String
    Dim _is_syohin2 As String
    Dim _is_syohin3 As String
    ''' <summary>
    ''' Codes checked at the last OK. They are read back when IniFlg is True to re-check the same
    ''' items.
    ''' </summary>
    Dim _syohin_cd As List(Of String) = New List(Of String)
    Dim _hinsyu_cd As List(Of String) = New List(Of String)
    ''' <summary>
    ''' When True, InitialSetup fills the controls from this form's properties rather than from the
    ''' ini file.
    ''' </summary>
    Dim _IniFlg As Boolean = False


    Dim _dt_s As String
    Dim _dt_e As String
    Dim _biko1 As String
    Dim _biko2 As String
    Dim _dbiko1 As String
    Dim _dbiko2 As String
    Dim _dbiko3 As String
    Dim _dbiko4 As String
    Dim _dbiko5 As String
    Dim _dbiko6 As String

    ''' <summary>
    ''' Exposes ClsGloval, which supplies the company code for the queries and the season date and
    ''' gs_falmily flag for InitialSetup.
    ''' </summary>
    Public ReadOnly Property GetValue() Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub

    ''' <summary>
    ''' All setup runs here, so is_dentype, IniFlg and any values to restore must be assigned before
    ''' the form loads.
    ''' </summary>
    Private Sub Frm_con_tyumrireki_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call InitialSetup()
    End Sub


    ''' <summary>
    ''' Runs on OK. It stops at the first invalid date and leaves the dialog open. The two checkbox
    ''' values are stored first, so they change even when the method exits early.
    ''' </summary>
    Private Sub ue_ok()

        bln_syohin = chk_syohin.Checked
        bln_suryo = chk_suryo.Checked

        Dim dts As Date
        Dim dte As Date
        Try
            ' Implicit String-to-Date conversion throws on unparsable text, which the Catch below
            ' reports. The CheckDate result is handled separately.
            dts = txt_dts.Text
            If CheckDate(dts, "受付日") = False Then
                txt_dts.Focus()
                Exit Sub
            End If
            ' dt_s is updated only after the start date passes both checks.
            dt_s = dts.ToString("yyyy/MM/dd")
        Catch ex As Exception
            MessageBox.Show("受付日の指定に誤りがあります。" & vbCrLf & "確認して入力し直して下さい。")
            txt_dts.Select()
            Exit Sub
        End Try
        Try
            dte = txt_dte.Text
            If CheckDate(dte, "受付日") = False Then
                txt_dte.Focus()
                Exit Sub
            End If
            dt_e = dte.ToString("yyyy/MM/dd")
        Catch ex As Exception
            MessageBox.Show("受付日の指定に誤りがあります。" & vbCrLf & "確認して入力し直して下さい。")
            txt_dte.Select()
            Exit Sub
        End Try

        ' Both dates are written as 'yyyy/MM/dd' literals. The fragment starts with "and" so it
        ' can be appended to an existing where clause.
        is_addwhere = "and ( Buy.den_toroku_dt between '" & dts.ToString("yyyy/MM/dd") & "' and '" & dte.ToString("yyyy/MM/dd") & "' ) "
        Dim i As Object
        Dim cd As String = ""
        Dim List As List(Of String) = New List(Of String)

        If rb_syo_nasi.Checked = True Then
            SyoKbn = EnumSyoKbn.UnSelect
        ElseIf rb_syohin.Checked = True Then
            SyoKbn = EnumSyoKbn.Syohin
            ' CheckedIndices gives positions in the list box, which index into the parallel
            ' ListSyohin code list.
            For Each i In ckxlb_syohin.CheckedIndices
                List.Add(ListSyohin(i))
                ' Each code has its single quotes doubled before it is quoted in SQL.
                cd &= Replace(ListSyohin(i), "'", "''") & "','"
            Next
            ' The old list is emptied and then replaced by the new List. With nothing checked,
            ' syohin_cd ends up empty and no in-clause is added, so only the date filter applies.
            syohin_cd.Clear()
            syohin_cd = List
            If List.Count > 0 Then
                ' Strips the trailing "','". For codes A01 and B'2, cd is "A01','B''2','" and
                ' becomes "A01','B''2", which the next lines wrap into in ( 'A01','B''2' ).
                cd = Mid(cd, 1, cd.Length - 3)
                is_addwhere &= "and ( v_syohin_detail.syohin_id1 in ( '"
                is_addwhere &= cd & "' ) ) "
            End If
        ElseIf rb_syo_bunrui.Checked = True Then
            SyoKbn = EnumSyoKbn.SyoBunrui
            ' Same steps as the product branch, but mapped through ListSyoBunrui and filtering on
            ' m_syohin.hinsyu_cd.
            For Each i In ckxlb_syo_bunrui.CheckedIndices
                List.Add(ListSyoBunrui(i))
                cd &= Replace(ListSyoBunrui(i), "'", "''") & "','"
            Next
            hinsyu_cd.Clear()
            hinsyu_cd = List
            If List.Count > 0 Then
                cd = Mid(cd, 1, cd.Length - 3)
                is_addwhere &= "and ( m_syohin.hinsyu_cd in ( '"
                is_addwhere &= cd & "' ) ) "
            End If
        ElseIf rb_syo_kotei.Checked = True Then
            SyoKbn = EnumSyoKbn.Kotei
            ' In free-text mode is_addwhere is emptied, which also drops the date clause built
            ' above. The three text values are passed through the is_syohin properties instead.
            is_addwhere = ""
            is_syohin1 = txt_syohin1.Text
            is_syohin2 = txt_syohin2.Text
            is_syohin3 = txt_syohin3.Text
        End If

        ' Remarks are written to section TYUMONSYO under the same keys InitialSetup reads when
        ' IniFlg is False.
        biko1 = txt_biko1.Text
        SetIniFile("TYUMONSYO", "biko1", biko1)
        biko2 = txt_biko2.Text
        SetIniFile("TYUMONSYO", "biko2", biko2)

        dbiko1 = txt_detbiko1.Text
        SetIniFile("TYUMONSYO", "dbiko1", dbiko1)
        dbiko2 = txt_detbiko2.Text
        SetIniFile("TYUMONSYO", "dbiko2", dbiko2)
        dbiko3 = txt_detbiko3.Text
        SetIniFile("TYUMONSYO", "dbiko3", dbiko3)
        dbiko4 = txt_detbiko4.Text
        SetIniFile("TYUMONSYO", "dbiko4", dbiko4)
        dbiko5 = txt_detbiko5.Text
        SetIniFile("TYUMONSYO", "dbiko5", dbiko5)
        dbiko6 = txt_detbiko6.Text
        SetIniFile("TYUMONSYO", "dbiko6", dbiko6)

        DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    ''' <summary>
    ''' Enter-key handler for the controls wired in InitialSetup. Types 988, 998 and 994 skip from
    ''' the product selection straight to OK. Types 987 and 985 go from the sixth detail remark to
    ''' the header remarks. All other keys pass through untouched.
    ''' </summary>
    Private Sub conKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            Dim ActiveName As String = ActiveControl.Name
            Select Case ActiveName
                Case "rb_syohin"
                    ckxlb_syohin.Select()
                Case "rb_syo_bunrui"
                    ckxlb_syo_bunrui.Select()
                Case "rb_syo_nasi", "txt_syohin3", "ckxlb_syo_bunrui", "ckxlb_syohin"
                    If is_dentype = "988" Or is_dentype = "998" Or is_dentype = "994" Then
                        cb_ok.Select()
                    Else
                        txt_detbiko1.Select()
                    End If
                Case "txt_detbiko6"
                    If is_dentype = "987" Or is_dentype = "985" Then
                        txt_biko1.Select()
                    Else
                        cb_ok.Select()
                    End If
                Case "txt_biko2"
                    cb_ok.Select()
                Case Else
                    ' Any control not listed moves to the next tab stop, wrapping around and
                    ' including nested controls.
                    SelectNextControl(Me.ActiveControl, True, True, True, True)
            End Select

            ' The type is compared by its simple name. The DirectCast to TextBox succeeds only
            ' because ExTextBox derives from TextBox.
            If Me.ActiveControl.GetType.Name = "ExTextBox" Then
                DirectCast(Me.ActiveControl, TextBox).SelectAll()
            End If
        End If
    End Sub

    Private Sub InitialSetup()
        Me.SuspendLayout()
        ' Height is 492 for 988/998/994 and 656 otherwise. Width is always 618. The form is
        ' centred in the working area, e.g. a 1920x1040 area with height 656 gives x =
        ' (1920-618)/2 = 651 and y = (1040-656)/2 = 192.
        If is_dentype = "988" Or is_dentype = "998" Or is_dentype = "994" Then
            Dim sw As Integer = SystemInformation.WorkingArea.Width
            Dim sh As Integer = SystemInformation.WorkingArea.Height
            Me.SetBounds((sw - 618) / 2, (sh - 492) / 2, 618, 492, BoundsSpecified.All)
        Else
            Dim sw As Integer = SystemInformation.WorkingArea.Width
            Dim sh As Integer = SystemInformation.WorkingArea.Height
            Me.SetBounds((sw - 618) / 2, (sh - 656) / 2, 618, 656, BoundsSpecified.All)
        End If
        ' Runs after the If above, so 987 and 985 end with height 735 instead of 656.
        If is_dentype = "987" Or is_dentype = "985" Then
            Dim sw As Integer = SystemInformation.WorkingArea.Width
            Dim sh As Integer = SystemInformation.WorkingArea.Height
            Me.SetBounds((sw - 618) / 2, (sh - 735) / 2, 618, 735, BoundsSpecified.All)
        End If

        ' Enables detail remark boxes and sets the lbl_mojisu text per document type and
        ' gs_falmily. Types not listed keep the designer's settings.
        Select Case is_dentype
            Case "997"
                If ClsGloval.gs_falmily = False Then
                    '運賃なし
                    txt_detbiko1.Enabled = True
                    txt_detbiko2.Enabled = True
                    txt_detbiko3.Enabled = False
                    txt_detbiko4.Enabled = False
                    txt_detbiko5.Enabled = False
                    txt_detbiko6.Enabled = False
                    lbl_mojisu.Text = "8"
                Else
                    '運賃あり
                    txt_detbiko1.Enabled = True
                    txt_detbiko2.Enabled = True
                    txt_detbiko3.Enabled = True
                    txt_detbiko4.Enabled = True
                    txt_detbiko5.Enabled = False
                    txt_detbiko6.Enabled = False
                    lbl_mojisu.Text = "8"
                End If
            Case "990"
                If ClsGloval.gs_falmily = False Then
                    '運賃なし
                    txt_detbiko1.Enabled = True
                    txt_detbiko2.Enabled = True
                    txt_detbiko3.Enabled = True
                    txt_detbiko4.Enabled = False
                    txt_detbiko5.Enabled = False
                    txt_detbiko6.Enabled = False
                    lbl_mojisu.Text = "13"
                Else
                    '運賃あり
                    txt_detbiko1.Enabled = True
                    txt_detbiko2.Enabled = True
                    txt_detbiko3.Enabled = True
                    txt_detbiko4.Enabled = False
                    txt_detbiko5.Enabled = False
                    txt_detbiko6.Enabled = False
                    lbl_mojisu.Text = "13"
                End If
            Case "987"
                If ClsGloval.gs_falmily = False Then
                    '運賃なし
                    txt_detbiko1.Enabled = True
                    txt_detbiko2.Enabled = True
                    txt_detbiko3.Enabled = False
                    txt_detbiko4.Enabled = False
                    txt_detbiko5.Enabled = False
                    txt_detbiko6.Enabled = False
                    lbl_mojisu.Text = "15"
                Else
                    '運賃あり
                    txt_detbiko1.Enabled = True
                    txt_detbiko2.Enabled = True
                    txt_detbiko3.Enabled = False
                    txt_detbiko4.Enabled = False
                    txt_detbiko5.Enabled = False
                    txt_detbiko6.Enabled = False
                    lbl_mojisu.Text = "13"
                End If
            Case "985"
                If ClsGloval.gs_falmily = False Then
                    '運賃なし
                    txt_detbiko1.Enabled = True
                    txt_detbiko2.Enabled = True
                    txt_detbiko3.Enabled = True
                    txt_detbiko4.Enabled = True
                    txt_detbiko5.Enabled = True
                    txt_detbiko6.Enabled = True
                    lbl_mojisu.Text = "10"
                Else
                    '運賃あり
                    txt_detbiko1.Enabled = True
                    txt_detbiko2.Enabled = True
                    txt_detbiko3.Enabled = False
                    txt_detbiko4.Enabled = False
                    txt_detbiko5.Enabled = False
                    txt_detbiko6.Enabled = False
                    lbl_mojisu.Text = "13"
                End If
        End Select
        Me.ResumeLayout(True)

        ' The two lists and Panel3 share one location, so SyoKbnChanged only toggles visibility to
        ' swap the selector in place.
        ckxlb_syo_bunrui.Location = ckxlb_syohin.Location
        Panel3.Location = ckxlb_syohin.Location

        Dim c As Object
        ' Only direct children of each container whose type name matches are wired. Controls of
        ' other types, or nested deeper, keep default Enter behaviour.
        For Each c In GroupBox1.Controls
            Select Case c.GetType.Name
                Case "CheckBox"
                    AddHandler DirectCast(c, CheckBox).KeyPress, AddressOf conKeyPress
            End Select
        Next

        For Each c In GroupBox2.Controls
            Select Case c.GetType.Name
                Case "ExTextBox"
                    AddHandler DirectCast(c, TextBox).KeyPress, AddressOf conKeyPress
                Case "CheckedListBox"
                    AddHandler DirectCast(c, CheckedListBox).KeyPress, AddressOf conKeyPress
            End Select
        Next
        For Each c In GroupBox3.Controls
            Select Case c.GetType.Name
                Case "RadioButton"
                    AddHandler DirectCast(c, RadioButton).KeyPress, AddressOf conKeyPress
            End Select
        Next

        For Each c In Panel3.Controls
            Select Case c.GetType.Name
                Case "ExTextBox"
                    AddHandler DirectCast(c, TextBox).KeyPress, AddressOf conKeyPress
            End Select
        Next

        For Each c In GroupBox5.Controls
            Select Case c.GetType.Name
                Case "ExTextBox"
                    AddHandler DirectCast(c, TextBox).KeyPress, AddressOf conKeyPress
            End Select
        Next

        For Each c In GroupBox4.Controls
            Select Case c.GetType.Name
                Case "ExTextBox"
                    AddHandler DirectCast(c, TextBox).KeyPress, AddressOf conKeyPress
            End Select
        Next


        ' When the season date is unset (equals Nothing) a fixed start date is used. The end date
        ' always starts as today.
        If ClsGloval.gdt_season = Nothing Then
            txt_dts.Text = "2005/04/01"
        Else
            txt_dts.Text = ClsGloval.gdt_season.ToString("yyyy/MM/dd")
        End If
        txt_dte.Text = DateTime.Today.ToString("yyyy/MM/dd")

        ' Lists must be filled before the IniFlg branch below, because restoring checks uses
        ' indices into ListSyohin and ListSyoBunrui.
        Call GetSyohin()
        Call GetSyoBunrui()

        ' Wired before the radio state is restored, so setting Checked below fires SyoKbnChanged.
        ' The explicit call after the If covers the cases where no change event fires.
        AddHandler rb_syo_nasi.CheckedChanged, AddressOf SyoKbnChanged
        AddHandler rb_syohin.CheckedChanged, AddressOf SyoKbnChanged
        AddHandler rb_syo_bunrui.CheckedChanged, AddressOf SyoKbnChanged
        AddHandler rb_syo_kotei.CheckedChanged, AddressOf SyoKbnChanged
        If IniFlg = True Then
            chk_syohin.Checked = bln_syohin
            chk_suryo.Checked = bln_suryo

            ' Overwrites the default dates set above with the ones saved at the last OK.
            txt_dts.Text = dt_s
            txt_dte.Text = dt_e

            Select Case SyoKbn
                Case EnumSyoKbn.UnSelect
                    rb_syo_nasi.Checked = True
                Case EnumSyoKbn.Syohin
                    rb_syohin.Checked = True
                Case EnumSyoKbn.SyoBunrui
                    rb_syo_bunrui.Checked = True
                Case EnumSyoKbn.Kotei
                    rb_syo_kotei.Checked = True
            End Select

            Dim cd As String
            Dim pos As Integer
            ' Saved codes no longer returned by the master query are skipped. Others are found by
            ' IndexOf and checked at that position.
            For Each cd In syohin_cd
                If ListSyohin.Contains(cd) = True Then
                    pos = ListSyohin.IndexOf(cd)
                    ckxlb_syohin.SetItemChecked(pos, True)
                End If
            Next
            For Each cd In hinsyu_cd
                If ListSyoBunrui.Contains(cd) = True Then
                    pos = ListSyoBunrui.IndexOf(cd)
                    ckxlb_syo_bunrui.SetItemChecked(pos, True)
                End If
            Next
            txt_syohin1.Text = is_syohin1
            txt_syohin2.Text = is_syohin2
            txt_syohin3.Text = is_syohin3

            txt_biko1.Text = biko1
            txt_biko2.Text = biko2

            txt_detbiko1.Text = dbiko1
            txt_detbiko2.Text = dbiko2
            txt_detbiko3.Text = dbiko3
            txt_detbiko4.Text = dbiko4
            txt_detbiko5.Text = dbiko5
            txt_detbiko6.Text = dbiko6

        Else
            ' Reads back the remarks that ue_ok saved under the same section and keys, then shows
            ' them.
            GetIniFile("TYUMONSYO", "biko1", biko1)
            txt_biko1.Text = biko1
            GetIniFile("TYUMONSYO", "biko2", biko2)
            txt_biko2.Text = biko2

            GetIniFile("TYUMONSYO", "dbiko1", dbiko1)
            txt_detbiko1.Text = dbiko1
            GetIniFile("TYUMONSYO", "dbiko2", dbiko2)
            txt_detbiko2.Text = dbiko2
            GetIniFile("TYUMONSYO", "dbiko3", dbiko3)
            txt_detbiko3.Text = dbiko3
            GetIniFile("TYUMONSYO", "dbiko4", dbiko4)
            txt_detbiko4.Text = dbiko4
            GetIniFile("TYUMONSYO", "dbiko5", dbiko5)
            txt_detbiko5.Text = dbiko5
            GetIniFile("TYUMONSYO", "dbiko6", dbiko6)
            txt_detbiko6.Text = dbiko6

        End If

        ' Sets selector visibility and focus for the current radio state, whether or not a
        ' CheckedChanged event already ran.
        SyoKbnChanged()
        ' For 994 chk_suryo is hidden but still read by ue_ok, so bln_suryo keeps whatever state
        ' it had.
        If is_dentype = "994" Then
            chk_syohin.Text = "商品および単価を表示しない"
            chk_suryo.Visible = False
        End If
        ' Initial focus is the first checkbox; this also overrides any focus move made by
        ' SyoKbnChanged.
        chk_syohin.Select()

    End Sub

    ''' <summary>
    ''' Loads the company's products ordered by code. Each code goes to ListSyohin and its name to
    ''' the list box in the same step, keeping both in index order. On query failure both stay
    ''' empty.
    ''' </summary>
    Private Sub GetSyohin()
        Dim ds As DataSet = New DataSet
        Dim sql_text As String

        sql_text = "Select syohin_cd, syohin_name From m_syohin " & vbCrLf
        sql_text &= "Where company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' Order By syohin_cd"
        If (MySqlSelect(sql_text, ds, True)) = False Then Exit Sub
        Dim i As Integer = 0
        Dim dr As DataRow
        If ds.Tables(0).Rows.Count > 0 Then
            For Each dr In ds.Tables(0).Rows
                ListSyohin.Add(BlankCheckValue(dr.Item("syohin_cd"), TypeS.Str))
                ckxlb_syohin.Items.Add(BlankCheckValue(dr.Item("syohin_name"), TypeS.Str), False)
            Next
            ' Only set when rows exist, since index 0 would be out of range on an empty list.
            ckxlb_syohin.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as GetSyohin for product categories, filling ListSyoBunrui and ckxlb_syo_bunrui
    ''' in matching order.
    ''' </summary>
    Private Sub GetSyoBunrui()
        Dim ds As DataSet = New DataSet
        Dim sql_text As String

        sql_text = "Select hinsyu_cd, hinsyu_name From m_hinsyu " & vbCrLf
        sql_text &= "Where company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' Order By hinsyu_cd"
        If (MySqlSelect(sql_text, ds, True)) = False Then Exit Sub
        Dim i As Integer = 0
        Dim dr As DataRow
        If ds.Tables(0).Rows.Count > 0 Then
            For Each dr In ds.Tables(0).Rows
                ListSyoBunrui.Add(BlankCheckValue(dr.Item("hinsyu_cd"), TypeS.Str))
                ckxlb_syo_bunrui.Items.Add(BlankCheckValue(dr.Item("hinsyu_name"), TypeS.Str), False)
            Next
            ckxlb_syo_bunrui.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Opens a non-modal calendar below the start-date box. It preselects the current text when
    ''' CDate can parse it, and otherwise ignores the error. The chosen day comes back through the
    ''' Click_day event to setdate_s.
    ''' </summary>
    Private Sub cb_calendar_s_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_calendar_s.Click
        'カレンダーの表示、インスタンスを生成
        Dim frm_cal As New Frm_Calendar

        If txt_dts.Text = "" Then

        Else
            Try
                frm_cal.idt_selectDate = CDate(txt_dts.Text)
            Catch ex As Exception
            End Try
        End If


        ' Places the calendar 20 pixels below the top-left of the text box, in screen coordinates.
        frm_cal.Location = txt_dts.PointToScreen(New Point(0, 20))

        'カレンダーで選択された値が前画面に返るようにする
        AddHandler frm_cal.Click_day, AddressOf setdate_s
        '上記設定を行うとイベントが起きた時に発生するように出来る
        'カレンダー表示
        frm_cal.Show()
    End Sub

    ''' <summary>
    ''' Writes the date in the same yyyy/MM/dd form that ue_ok parses.
    ''' </summary>
    Private Sub setdate_s(ByVal dt As DateTime)
        txt_dts.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    ''' <summary>
    ''' Mirror of the start-date button for the end-date box, returning through setdate_e.
    ''' </summary>
    Private Sub cb_calendar_e_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_calendar_e.Click
        'カレンダーの表示、インスタンスを生成
        Dim frm_cal As New Frm_Calendar

        If txt_dte.Text = "" Then

        Else
            Try
                frm_cal.idt_selectDate = CDate(txt_dte.Text)
            Catch ex As Exception
            End Try
        End If


        frm_cal.Location = txt_dte.PointToScreen(New Point(0, 20))

        'カレンダーで選択された値が前画面に返るようにする
        AddHandler frm_cal.Click_day, AddressOf setdate_e
        '上記設定を行うとイベントが起きた時に発生するように出来る
        'カレンダー表示
        frm_cal.Show()
    End Sub

    Private Sub setdate_e(ByVal dt As DateTime)
        txt_dte.Text = dt.ToString("yyyy/MM/dd")
    End Sub

    ''' <summary>
    ''' Shows only the selector that matches the checked radio button and moves focus into it. The
    ''' final Else covers rb_syo_kotei and also the case where no radio button is checked.
    ''' </summary>
    Private Sub SyoKbnChanged()
        If rb_syo_nasi.Checked = True Then
            ckxlb_syo_bunrui.Visible = False
            ckxlb_syohin.Visible = False
            Panel3.Visible = False
            cb_ok.Select()
        ElseIf rb_syohin.Checked = True Then
            ckxlb_syo_bunrui.Visible = False
            ckxlb_syohin.Visible = True
            Panel3.Visible = False
            ckxlb_syohin.Select()
        ElseIf rb_syo_bunrui.Checked = True Then
            ckxlb_syo_bunrui.Visible = True
            ckxlb_syohin.Visible = False
            Panel3.Visible = False
            ckxlb_syo_bunrui.Select()
        Else
            ckxlb_syo_bunrui.Visible = False
            ckxlb_syohin.Visible = False
            Panel3.Visible = True
            txt_syohin1.Select()
        End If

    End Sub
    Private Sub cb_ok_Click(sender As Object, e As EventArgs) Handles cb_ok.Click
        ue_ok()
    End Sub

    ''' <summary>
    ''' Closes without running ue_ok, so every property keeps the value it had before the dialog
    ''' opened.
    ''' </summary>
    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Public Property bln_syohin() As Boolean
        Get
            Return _bln_syohin
        End Get
        Set(ByVal value As Boolean)
            _bln_syohin = value
        End Set
    End Property
    Public Property bln_suryo() As Boolean
        Get
            Return _bln_suryo
        End Get
        Set(ByVal value As Boolean)
            _bln_suryo = value
        End Set
    End Property

    ''' <summary>
    ''' Document type code. It is read only during InitialSetup and Enter handling, so it must be
    ''' set before Load.
    ''' </summary>
    Public Property is_dentype() As String
        Get
            Return _is_dentype
        End Get
        Set(ByVal value As String)
            _is_dentype = value
        End Set
    End Property

    ''' <summary>
    ''' Filter mode chosen at OK. InitialSetup uses it to re-check the matching radio button when
    ''' IniFlg is True.
    ''' </summary>
    Public Property SyoKbn As EnumSyoKbn
        Get
            Return _SyoKbn
        End Get
        Set(value As EnumSyoKbn)
            _SyoKbn = value
        End Set
    End Property

    Public Property is_syohin1 As String
        Get
            Return _is_syohin1
        End Get
        Set(value As String)
            _is_syohin1 = value
        End Set
    End Property
    Public Property is_syohin2 As String
        Get
            Return _is_syohin2
        End Get
        Set(value As String)
            _is_syohin2 = value
        End Set
    End Property
    Public Property is_syohin3 As String
        Get
            Return _is_syohin3
        End Get
        Set(value As String)
            _is_syohin3 = value
        End Set
    End Property
    ''' <summary>
    ''' SQL fragment built by ue_ok: a date clause plus an optional in-clause, or empty in free-text
    ''' mode.
    ''' </summary>
    Public Property is_addwhere As String
        Get
            Return _is_addwhere
        End Get
        Set(value As String)
            _is_addwhere = value
        End Set
    End Property
    ''' <summary>
    ''' Product codes checked at OK. ue_ok replaces the list object rather than filling the old one.
    ''' </summary>
    Public Property syohin_cd As List(Of String)
        Get
            Return _syohin_cd
        End Get
        Set(value As List(Of String))
            _syohin_cd = value
        End Set
    End Property
    Public Property hinsyu_cd As List(Of String)
        Get
            Return _hinsyu_cd
        End Get
        Set(value As List(Of String))
            _hinsyu_cd = value
        End Set
    End Property
    Public Property IniFlg As Boolean
        Get
            Return _IniFlg
        End Get
        Set(value As Boolean)
            _IniFlg = value
        End Set
    End Property
    ''' <summary>
    ''' Start date as yyyy/MM/dd text, set only after it passes validation in ue_ok.
    ''' </summary>
    Public Property dt_s() As String
        Get
            Return _dt_s
        End Get
        Set(ByVal value As String)
            _dt_s = value
        End Set
    End Property
    Public Property dt_e() As String
        Get
            Return _dt_e
        End Get
        Set(ByVal value As String)
            _dt_e = value
        End Set
    End Property
    ''' <summary>
    ''' Header remark text. Shown and saved to the ini file, and the only remarks the Enter order
    ''' reaches for types 987 and 985.
    ''' </summary>
    Public Property biko1() As String
        Get
            Return _biko1
        End Get
        Set(ByVal value As String)
            _biko1 = value
        End Set
    End Property
    Public Property biko2() As String
        Get
            Return _biko2
        End Get
        Set(ByVal value As String)
            _biko2 = value
        End Set
    End Property

    ''' <summary>
    ''' Detail remarks 1 to 6 follow the same save-and-restore path. Which boxes are editable
    ''' depends on is_dentype and gs_falmily.
    ''' </summary>
    Public Property dbiko1() As String
        Get
            Return _dbiko1
        End Get
        Set(ByVal value As String)
            _dbiko1 = value
        End Set
    End Property
    Public Property dbiko2() As String
        Get
            Return _dbiko2
        End Get
        Set(ByVal value As String)
            _dbiko2 = value
        End Set
    End Property
    Public Property dbiko3() As String
        Get
            Return _dbiko3
        End Get
        Set(ByVal value As String)
            _dbiko3 = value
        End Set
    End Property
    Public Property dbiko4() As String
        Get
            Return _dbiko4
        End Get
        Set(ByVal value As String)
            _dbiko4 = value
        End Set
    End Property
    Public Property dbiko5() As String
        Get
            Return _dbiko5
        End Get
        Set(ByVal value As String)
            _dbiko5 = value
        End Set
    End Property
    Public Property dbiko6() As String
        Get
            Return _dbiko6
        End Get
        Set(ByVal value As String)
            _dbiko6 = value
        End Set
    End Property

End Class
