' Prepares a selection form when it opens, choosing which tabs show, the window size and which
' detail remark boxes are editable from the code in is_dentype. It hooks every data-entry control
' in the group boxes and panels to conKeyPress, then fills the checked lists from master tables
' filtered by ClsGloval.gs_company. The parallel lists ListSyohin, ListSyoBunrui and ListPriority
' hold the codes in the same order as the names added to the checked lists, so an index found in
' one picks the matching item in the other. Earlier choices come back either from the form's own
' fields (when IniFlg is set) or from the INI file. InitialSetupTodoke then repeats the hook-up
' for the second set of panels and ends with SetData.
Imports VBReport8
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports Mod_variable.ClsGloval
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports SCM_ITIRAN.Frm_itiran
Imports FarPoint.Win
Imports System.Drawing
Imports ExTextBoxs.ExTextBox
Imports System.Data.OleDb


Partial Public Class Frm_con_tyumonsyo2
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin
#Region "初期設定"
    ''' <summary>
    ''' 初期設定
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitialSetup()
        ' Paired with ResumeLayout below, so that all the size and enable changes between them are
        ' laid out in a single pass.
        Me.SuspendLayout()  '再描画の解除
        ' Only type 983 shows the margin tab. Its margin boxes are read from the TYUMON section,
        ' and any read error is swallowed so the form still opens. GroupBox1 and GroupBox3 are
        ' then locked for this type.
        If is_dentype = "983" Then
            tp_yohaku.Visible = True
            tp1.Visible = True
            Try

                GetIniFile("TYUMON", "CULEFT", txt_leftmargin.Text)
                GetIniFile("TYUMON", "CUTOP", txt_topmargin.Text)

            Catch ex As Exception
            End Try
            GroupBox1.Enabled = False
            GroupBox3.Enabled = False
        Else
            tp_yohaku.Visible = False
            tp1.Visible = True
        End If

        Dim wkWidth As Integer
        Dim wkHight As Integer

        'サイズセット
        If is_dentype = "988" Or is_dentype = "998" Or is_dentype = "994" Or is_dentype = "983" Then  '988発注書
            wkWidth = SystemInformation.WorkingArea.Width
            wkHight = SystemInformation.WorkingArea.Height
            Me.SetBounds(CInt((wkWidth - 641) / 2), CInt((wkHight - 482) / 2), 641, 482, BoundsSpecified.All)   'form中央表示
        Else
            wkWidth = SystemInformation.WorkingArea.Width
            wkHight = SystemInformation.WorkingArea.Height
            Me.SetBounds(CInt((wkWidth - 641) / 2), CInt((wkHight - 646) / 2), 641, 646, BoundsSpecified.All)   'form中央表示
        End If

        ' This check runs after the If/Else above, so for 987 and 985 it replaces the 646-high
        ' size with a 726-high one.
        If is_dentype = "987" Or is_dentype = "985" Then    '発注書(簡易)987　出荷依頼書(簡易)985
            wkWidth = SystemInformation.WorkingArea.Width
            wkHight = SystemInformation.WorkingArea.Height
            Me.SetBounds(CInt((wkWidth - 641) / 2), CInt((wkHight - 726) / 2), 641, 726, BoundsSpecified.All)   'form中央表示
        End If

        ' Types not listed here keep the designer's enabled state for the six detail boxes.
        ' lbl_mojisu gets a number that depends on both the type and gs_falmily. For example, 997
        ' with the flag False enables boxes 1-2, and with True enables boxes 1-4, with "8" in both
        ' cases. For 990 both branches are identical. For 985 with the flag False all six boxes
        ' are enabled and the label is "10".
        Select Case is_dentype
            Case "997"  '見積依頼書
                If ClsGloval.gs_falmily = False Then
                    txt_detbiko1.Enabled = True
                    txt_detbiko2.Enabled = True
                    txt_detbiko3.Enabled = False
                    txt_detbiko4.Enabled = False
                    txt_detbiko5.Enabled = False
                    txt_detbiko6.Enabled = False
                    lbl_mojisu.Text = "8"
                Else
                    txt_detbiko1.Enabled = True
                    txt_detbiko2.Enabled = True
                    txt_detbiko3.Enabled = True
                    txt_detbiko4.Enabled = True
                    txt_detbiko5.Enabled = False
                    txt_detbiko6.Enabled = False
                    lbl_mojisu.Text = "8"
                End If
            Case "990"  '見積書
                If ClsGloval.gs_falmily = False Then
                    txt_detbiko1.Enabled = True
                    txt_detbiko2.Enabled = True
                    txt_detbiko3.Enabled = True
                    txt_detbiko4.Enabled = False
                    txt_detbiko5.Enabled = False
                    txt_detbiko6.Enabled = False
                    lbl_mojisu.Text = "13"
                Else
                    txt_detbiko1.Enabled = True
                    txt_detbiko2.Enabled = True
                    txt_detbiko3.Enabled = True
                    txt_detbiko4.Enabled = False
                    txt_detbiko5.Enabled = False
                    txt_detbiko6.Enabled = False
                    lbl_mojisu.Text = "13"
                End If
            Case "987"  '発注書簡易
                If ClsGloval.gs_falmily = False Then
                    txt_detbiko1.Enabled = True
                    txt_detbiko2.Enabled = True
                    txt_detbiko3.Enabled = False
                    txt_detbiko4.Enabled = False
                    txt_detbiko5.Enabled = False
                    txt_detbiko6.Enabled = False
                    lbl_mojisu.Text = "15"
                Else
                    txt_detbiko1.Enabled = True
                    txt_detbiko2.Enabled = True
                    txt_detbiko3.Enabled = False
                    txt_detbiko4.Enabled = False
                    txt_detbiko5.Enabled = False
                    txt_detbiko6.Enabled = False
                    lbl_mojisu.Text = "13"
                End If
            Case "985"  '出荷依頼書簡易
                If ClsGloval.gs_falmily = False Then
                    txt_detbiko1.Enabled = True
                    txt_detbiko2.Enabled = True
                    txt_detbiko3.Enabled = True
                    txt_detbiko4.Enabled = True
                    txt_detbiko5.Enabled = True
                    txt_detbiko6.Enabled = True
                    lbl_mojisu.Text = "10"
                Else
                    txt_detbiko1.Enabled = True
                    txt_detbiko2.Enabled = True
                    txt_detbiko3.Enabled = False
                    txt_detbiko4.Enabled = False
                    txt_detbiko5.Enabled = False
                    txt_detbiko6.Enabled = False
                    lbl_mojisu.Text = "13"
                End If
        End Select
        Me.ResumeLayout(True) '再描画の再開

        ' Both the category list and Panel3 are moved onto ckxlb_syohin's position, so the three
        ' controls occupy the same spot on the form.
        ckxlb_syo_bunrui.Location = ckxlb_syohin.Location
        Panel3.Location = ckxlb_syohin.Location

        Dim ctrl As Object

        ' Matching is done on the runtime type name string, so only controls whose class is named
        ' exactly as listed get the handler. Each ExTextBox is cast to TextBox, which only works
        ' if ExTextBox derives from TextBox.
        For Each ctrl In GroupBox1.Controls 'グループ1
            Select Case ctrl.GetType().Name
                Case "CheckBox"
                    AddHandler CType(ctrl, CheckBox).KeyPress, AddressOf conKeyPress
                Case Else
                    Continue For
            End Select
        Next
        For Each ctrl In GroupBox2.Controls 'グループ2
            Select Case ctrl.GetType().Name
                Case "ExTextBox"
                    AddHandler CType(ctrl, TextBox).KeyPress, AddressOf conKeyPress
                Case "CheckedListBox"
                    AddHandler CType(ctrl, CheckedListBox).KeyPress, AddressOf conKeyPress
                Case Else
                    Continue For
            End Select
        Next
        For Each ctrl In GroupBox3.Controls 'グループ3
            Select Case ctrl.GetType().Name
                Case "RadioButton"
                    AddHandler CType(ctrl, RadioButton).KeyPress, AddressOf conKeyPress
                Case Else
                    Continue For
            End Select
        Next
        For Each ctrl In Panel3.Controls    '商品分類
            Select Case ctrl.GetType().Name
                Case "ExTextBox"
                    AddHandler CType(ctrl, TextBox).KeyPress, AddressOf conKeyPress
                Case Else
                    Continue For
            End Select
        Next
        For Each ctrl In GroupBox5.Controls 'グループ5
            Select Case ctrl.GetType().Name
                Case "ExTextBox"
                    AddHandler CType(ctrl, TextBox).KeyPress, AddressOf conKeyPress
                Case Else
                    Continue For
            End Select
        Next
        For Each ctrl In GroupBox4.Controls 'グループ4
            Select Case ctrl.GetType().Name
                Case "ExTextBox"
                    AddHandler CType(ctrl, TextBox).KeyPress, AddressOf conKeyPress
                Case Else
                    Continue For
            End Select
        Next

        ' Date.MinValue means no season start has been set, and a fixed start date is used
        ' instead. These defaults can still be overwritten by the restore block or by ukes/ukee
        ' further down.
        If ClsGloval.gdt_season = Date.MinValue Then
            txt_dts.Text = "2005/04/01"
        Else
            txt_dts.Text = ClsGloval.gdt_season.ToString("yyyy/MM/dd")   '期首を入れる
        End If
        txt_dte.Text = Date.Today.ToString("yyyy/MM/dd") '今日付をいれる

        ' The lists must be filled before the restore block, because the checks are restored by
        ' index into ListSyohin and ListSyoBunrui.
        GetSyohin()
        GetSyoBunrui()

        ' The handlers are attached before the radio buttons are set below, so restoring SyoKbn
        ' already raises SyoKbnChanged for whichever button changes.
        AddHandler rb_syo_nasi.CheckedChanged, AddressOf SyoKbnChanged
        AddHandler rb_syohin.CheckedChanged, AddressOf SyoKbnChanged
        AddHandler rb_syo_bunrui.CheckedChanged, AddressOf SyoKbnChanged
        AddHandler rb_syo_kotei.CheckedChanged, AddressOf SyoKbnChanged

        ' With IniFlg set, all choices come from the values this form already holds. Otherwise
        ' only the remarks are read from the TYUMONSYO section, and the check boxes, dates and
        ' product choice keep their defaults.
        If IniFlg = True Then
            chk_syohin.Checked = bln_syohin
            chk_suryo.Checked = bln_suryo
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
            Dim wk As String
            Dim wki As Integer
            'チェックリスト
            For Each wk In syohin_cd
                If ListSyohin.Contains(wk) = True Then
                    wki = ListSyohin.IndexOf(wk)
                    ckxlb_syohin.SetItemChecked(wki, True)
                End If
            Next
            For Each wk In hinsyu_cd
                If ListSyoBunrui.Contains(wk) = True Then
                    wki = ListSyoBunrui.IndexOf(wk)
                    ckxlb_syo_bunrui.SetItemChecked(wki, True)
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

        ' Called directly because setting Checked raises no event when the value does not change,
        ' for example when IniFlg is False.
        SyoKbnChanged()

        ' For 994, chk_syohin gets a different caption and the quantity option is hidden.
        If is_dentype = "994" Then
            chk_syohin.Text = "商品および単価を表示しない"
            chk_suryo.Visible = False
        End If

        ' These run last, so a set ukes/ukee date wins over both the default and the restored
        ' dates.
        If ClsGloval.ukes <> Date.MinValue Then
            txt_dts.Text = ClsGloval.ukes.ToString("yyyy/MM/dd")
        End If
        If ClsGloval.ukee <> Date.MinValue Then
            txt_dte.Text = ClsGloval.ukee.ToString("yyyy/MM/dd")
        End If

        ' Focus starts on chk_syohin before the second set of controls is prepared.
        chk_syohin.Select()
        InitialSetupTodoke()
    End Sub
    ''' <summary>
    ''' Shows rb_hassou_dt only when ClsUnit.Hassou is true, and hooks the listed control types in
    ''' Panel4, pnl_cust_joken, gb_dt, gb_syo, gb_buy1 and gb_buy2 to conKeyPress. Types that are
    ''' not listed are left alone, as in InitialSetup. The customer-category and priority lists are
    ''' filled before the change handlers are attached, and SetData runs last, after everything is
    ''' wired.
    ''' </summary>
    Private Sub InitialSetupTodoke()
        Dim ctrl As Object
        rb_hassou_dt.Visible = ClsGloval.ClsUnit.Hassou
        For Each ctrl In Panel4.Controls
            Select Case ctrl.GetType().Name
                Case "CheckBox"
                    AddHandler CType(ctrl, CheckBox).KeyPress, AddressOf conKeyPress
                Case "ExTextBox"
                    AddHandler CType(ctrl, TextBox).KeyPress, AddressOf conKeyPress
            End Select
        Next
        For Each ctrl In pnl_cust_joken.Controls    '得意先条件
            Select Case ctrl.GetType().Name
                Case "RadioButton"
                    AddHandler CType(ctrl, RadioButton).KeyPress, AddressOf conKeyPress
            End Select
        Next
        For Each ctrl In gb_dt.Controls     '日付
            Select Case ctrl.GetType().Name
                Case "ExTextBox"
                    AddHandler CType(ctrl, TextBox).KeyPress, AddressOf conKeyPress
                Case "RadioButton"
                    AddHandler CType(ctrl, RadioButton).KeyPress, AddressOf conKeyPress
            End Select
        Next
        For Each ctrl In gb_syo.Controls     '商品
            Select Case ctrl.GetType().Name
                Case "RadioButton"
                    AddHandler CType(ctrl, RadioButton).KeyPress, AddressOf conKeyPress
            End Select
        Next
        For Each ctrl In gb_buy1.Controls     '仕入先
            Select Case ctrl.GetType().Name
                Case "ExTextBox"
                    AddHandler CType(ctrl, TextBox).KeyPress, AddressOf conKeyPress
            End Select
        Next
        For Each ctrl In gb_buy2.Controls     '仕入先
            Select Case ctrl.GetType().Name
                Case "ExTextBox"
                    AddHandler CType(ctrl, TextBox).KeyPress, AddressOf conKeyPress
                Case "ComboBox"
                    AddHandler CType(ctrl, ComboBox).KeyPress, AddressOf conKeyPress
            End Select
        Next

        GetCustBunrui()
        GetPriority()
        GetCustBunrui2()
        AddHandler rb_all.CheckedChanged, AddressOf SearchKbnChanged
        AddHandler rb_kana.CheckedChanged, AddressOf SearchKbnChanged
        AddHandler rb_name.CheckedChanged, AddressOf SearchKbnChanged
        AddHandler rb_tel.CheckedChanged, AddressOf SearchKbnChanged
        AddHandler rb_add.CheckedChanged, AddressOf SearchKbnChanged
        AddHandler rb_bunrui.CheckedChanged, AddressOf SearchKbnChanged
        AddHandler rb_memo.CheckedChanged, AddressOf SearchKbnChanged
        AddHandler rb_dt_nasi.CheckedChanged, AddressOf DtKbnChanged
        AddHandler rb_uke_dt.CheckedChanged, AddressOf DtKbnChanged
        AddHandler rb_hassou_dt.CheckedChanged, AddressOf DtKbnChanged
        AddHandler rb_syo_nasi_t.CheckedChanged, AddressOf SyoKbnChanged_t
        AddHandler rb_syohin_t.CheckedChanged, AddressOf SyoKbnChanged_t
        AddHandler rb_syo_bunrui_t.CheckedChanged, AddressOf SyoKbnChanged_t


        ' rb_priority and rb_bunrui2 share SearchKbnChanged with the other search radio buttons.
        AddHandler rb_priority.CheckedChanged, AddressOf SearchKbnChanged
        AddHandler rb_bunrui2.CheckedChanged, AddressOf SearchKbnChanged

        SetData()
    End Sub
#End Region
#Region "商品について"
    ''' <summary>
    ''' 商品入力
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GetSyohin()
        ' Reads the company's products in code order. Single quotes in the company code are
        ' doubled to keep the SQL literal intact. If MySqlSelect fails, the method returns and the
        ' lists stay unfilled.
        Dim myReader As New DataSet
        Dim strSelect As String = "Select syohin_cd, syohin_name From m_syohin " & vbCrLf
        strSelect += "Where company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' Order By syohin_cd"
        If MySqlSelect(strSelect, myReader, True) = False Then
            Exit Sub
        End If
        Dim row As Integer = 0
        If myReader.Tables(0).Rows.Count > 0 Then
            For Each r As DataRow In myReader.Tables(0).Rows
                ' Each code is appended in the same order as its name goes into both checked
                ' lists, so index i in ListSyohin matches item i in ckxlb_syohin and in
                ' ckxlb_syohin_t.
                ListSyohin.Add(CStr(BlankCheckValue(r.Item("syohin_cd"), TypeS.Str)))
                ckxlb_syohin.Items.Add(BlankCheckValue(r.Item("syohin_name"), TypeS.Str), False)
                ckxlb_syohin_t.Items.Add(BlankCheckValue(r.Item("syohin_name"), TypeS.Str), False)
            Next
            ' Selecting index 0 sits inside the row-count check because setting SelectedIndex to 0
            ' on an empty list raises an exception.
            ckxlb_syohin.SelectedIndex = 0
            ckxlb_syohin_t.SelectedIndex = 0

        End If
    End Sub
#End Region
#Region "商品分類について"
    ''' <summary>
    ''' 分類入力
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GetSyoBunrui()
        ' Follows the same pattern as GetSyohin for m_hinsyu: ListSyoBunrui holds the codes in
        ' step with the names in both category lists, and nothing is filled if the query fails.
        Dim myReader As New DataSet
        Dim strSelect As String = "Select hinsyu_cd, hinsyu_name From m_hinsyu " & vbCrLf
        strSelect += "Where company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' Order By hinsyu_cd"
        If MySqlSelect(strSelect, myReader, True) = False Then
            Exit Sub
        End If
        Dim row As Integer = 0
        If myReader.Tables(0).Rows.Count > 0 Then
            For Each r As DataRow In myReader.Tables(0).Rows
                ListSyoBunrui.Add(CStr(BlankCheckValue(r.Item("hinsyu_cd"), TypeS.Str)))
                ckxlb_syo_bunrui.Items.Add(BlankCheckValue(r.Item("hinsyu_name"), TypeS.Str), False)
                ckxlb_syo_bunrui_t.Items.Add(BlankCheckValue(r.Item("hinsyu_name"), TypeS.Str), False)
            Next
            ' Kept inside the row-count check for the same reason as in GetSyohin: an empty list
            ' cannot take index 0.
            ckxlb_syo_bunrui.SelectedIndex = 0
            ckxlb_syo_bunrui_t.SelectedIndex = 0
        End If
    End Sub
#End Region
#Region "得意先分類について"
    ''' <summary>
    ''' 分類入力
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GetCustBunrui()
        ' Only names are loaded here, ordered by searchcd and then by name, and no parallel code
        ' list is kept. No item is pre-selected.
        Dim myReader As New DataSet
        Dim strSelect As String = "Select cust_bunrui From m_cust_bunrui " & vbCrLf
        strSelect += "Where company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' Order By searchcd, cust_bunrui"
        If MySqlSelect(strSelect, myReader, True) = False Then
            Exit Sub
        End If
        Dim row As Integer = 0
        If myReader.Tables(0).Rows.Count > 0 Then
            For Each r As DataRow In myReader.Tables(0).Rows
                ckxlb_cust_bunrui.Items.Add(BlankCheckValue(r.Item("cust_bunrui"), TypeS.Str), False)
            Next
        End If
    End Sub
#End Region
#Region "優先度について"
    ''' <summary>
    ''' 優先度入力
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GetPriority()
        ' ListPriority receives each priority_cd in the same order as the names added to
        ' ckxlb_priority, so the two share indices. A failed query leaves both unfilled.
        Dim myReader As New DataSet
        Dim strSelect As String = "Select priority_cd, priority_name From m_priority " & vbCrLf
        strSelect += "Where company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' Order By priority_cd"
        If MySqlSelect(strSelect, myReader, True) = False Then
            Exit Sub
        End If
        Dim row As Integer = 0
        If myReader.Tables(0).Rows.Count > 0 Then
            For Each r As DataRow In myReader.Tables(0).Rows
                ListPriority.Add(CStr(BlankCheckValue(r.Item("priority_cd"), TypeS.Str)))
                ckxlb_priority.Items.Add(BlankCheckValue(r.Item("priority_name"), TypeS.Str), False)
            Next
        End If
    End Sub
#End Region
End Class
