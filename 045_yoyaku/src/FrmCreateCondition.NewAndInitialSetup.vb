' Sets up the reservation-condition form when it loads. Loading creates a tab manager that shows
' only the first tab, then InitialSetup attaches Enter-key navigation handlers to the controls,
' fills the lists and reads the print setting, and ue_new then resets every input to its default.
' conKeyPress moves focus along the tab order for most controls, while cmb_dentype and txt_maisu
' use their own KeyDown handlers to follow a fixed route. ue_new only selects the first item of
' most combo boxes when they have items, so an empty list leaves that combo with no selection.
Imports ExTextBoxs
Imports cmn.cmnModule
Imports season
Imports GlovalValiable
Imports kihon
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports cls
Imports System.Data.SqlClient
Imports System.Math
Partial Public Class FrmCreateCondition
    Inherits System.Windows.Forms.Form

    Private Sub FrmReservation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
         Handles MyBase.Load

        '初期設定
        TpMng = New cmn.TabPageManager(Me.TabControl1)

        '期間 指定選択
        Call TpMng.ChangeTabPageVisible(0, True)
        ' Only the period tab is visible at start, which matches ue_new checking rb_period.
        Call TpMng.ChangeTabPageVisible(1, False)

        ' InitialSetup must run before ue_new, so the handlers and lists are in place before the
        ' defaults are applied.
        Call InitialSetup()
        Call Me.ue_new()

    End Sub

    ''' <summary>
    ''' 改行キーで次のコントロールへフォーカスを移す
    ''' </summary>
    Private Sub conKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' ChrW(Keys.Return) is the carriage-return character (13), which KeyPress receives when
        ' Enter is pressed.
        If e.KeyChar = ChrW(Keys.Return) Then
            '（意図）改行キーを押下時次のコントロールへフォーカスを移す
            Dim ret As Boolean = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ' This compares the exact runtime type name, so a control whose type name is ExTextBox
            ' gets focus but does not have its text selected.
            If Me.ActiveControl.GetType.Name = "TextBox" Then
                CType(Me.ActiveControl, TextBox).SelectAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' 急ぎKeyDown
    ''' </summary>
    Private Sub cmb_dentype_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cmb_dentype.KeyDown
        ' cmb_dentype is left out of conKeyPress in InitialSetup, so Enter here skips the tab
        ' order and goes straight to the count box.
        If e.KeyCode = Keys.Enter Then
            txt_maisu.Select()
        End If
    End Sub
    Private Sub txt_maisu_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txt_maisu.KeyDown
        If e.KeyCode = Keys.Enter Then
            '期間指定
            If rb_period.Checked Then
                ' The next field depends on the mode: the cycle combo on the period tab, or the
                ' reception date on the spot tab.
                cmb_period_cycle.Focus()
            Else
                dtp_uketuke_dt.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' 値を初期設定にする
    ''' </summary>
    Private Sub ue_new()
        '初期表示 条件作成-予約パターンの作成　期間指定で初期表示
        rb_period.Checked = True
        '取引先の初期化
        Me.lbl_seikyu_name.Text = ""
        Me.lbl_seikyu_id.Text = ""
        Me.lbl_irai_name.Text = ""
        Me.lbl_irai_id.Text = ""
        Me.txb_memo.Text = ""
        rb_goldenweek_on.Checked = True
        '伝票種類を初期化
        If cmb_dentype.Items.Count > 0 Then
            ' ini_dentype must be a valid index into the list, or assigning SelectedIndex throws
            ' ArgumentOutOfRangeException.
            cmb_dentype.SelectedIndex = ini_dentype
        End If
        'period table
        '曜日指定
        cmb_period_cycle.SelectedIndex = 0
        '②値の初期化
        pnl_c_yobi.Enabled = True
        txt_period_cycle_su.ResetText()
        ckb_c_yobi1.Checked = False
        ckb_c_yobi2.Checked = False
        ckb_c_yobi3.Checked = False
        ckb_c_yobi4.Checked = False
        ckb_c_yobi5.Checked = False
        ckb_c_yobi6.Checked = False
        ckb_c_yobi0.Checked = False
        ckb_c_yobi1.Enabled = True
        ckb_c_yobi2.Enabled = True
        ckb_c_yobi3.Enabled = True
        ckb_c_yobi4.Enabled = True
        ckb_c_yobi5.Enabled = True
        ckb_c_yobi6.Enabled = True
        ckb_c_yobi0.Enabled = True
        dtp_period_dts.ResetText()
        dtp_period_dte.ResetText()
        'body table
        If cmb_period_syohins.Items.Count > 0 Then
            cmb_period_syohins.SelectedIndex = 0
        End If
        If cmb_period_syohins2.Items.Count > 0 Then
            cmb_period_syohins2.SelectedIndex = 0
        End If
        If cmb_period_syohins3.Items.Count > 0 Then
            cmb_period_syohins3.SelectedIndex = 0
        End If
        ' The quantity defaults are 1, 0 and 0, so the total field starts at 1 (1 + 0 + 0).
        ' Integers are converted implicitly to the strings "1" and "0".
        txb_period_syohin_su.Text = 1
        txb_period_syohin_su2.Text = 0
        txb_period_syohin_su3.Text = 0
        txb_period_syohin_su_sum.Text = 1

        '色初期化
        is_color = ini_color
        cb_color.BackColor = System.Drawing.SystemColors.Control
        '色初期化
        is_color_spot = ini_color
        cb_color_spot.BackColor = System.Drawing.SystemColors.Control

        'spot表
        Me.dtp_uketuke_dt.ResetText()
        If cmb_spot_syohin1.Items.Count > 0 Then
            cmb_spot_syohin1.SelectedIndex = 0
        End If
        If cmb_spot_syohin2.Items.Count > 0 Then
            cmb_spot_syohin2.SelectedIndex = 0
        End If
        If cmb_spot_syohin3.Items.Count > 0 Then
            cmb_spot_syohin3.SelectedIndex = 0
        End If

        ' The spot rows start with 0 for price and amount and 1, 0, 0 for quantity, which keeps
        ' the totals consistent: a quantity sum of 1 and an amount sum of 0.
        Me.txb_spot_syohin_tanka1.Text = 0
        Me.txb_spot_syohin_tanka2.Text = 0
        Me.txb_spot_syohin_tanka3.Text = 0
        Me.txb_spot_syohin_su1.Text = 1
        Me.txb_spot_syohin_su2.Text = 0
        Me.txb_spot_syohin_su3.Text = 0
        Me.txb_spot_syohin_su_sum.Text = 1
        Me.txb_spot_syohin_amount1.Text = 0
        Me.txb_spot_syohin_amount2.Text = 0
        Me.txb_spot_syohin_amount3.Text = 0
        Me.txb_spot_syohin_amount_sum.Text = 0

        ' These four controls are switched back on so the form can be edited again.
        cb_color.Enabled = True
        cb_color_spot.Enabled = True
        rb_spot.Enabled = True
        rb_period.Enabled = True

        ls_yoteiflg = "0"

    End Sub

    ''' <summary>
    ''' 初期設定
    ''' </summary>
    ''' <remarks>各コントロールへの動的イベント設定</remarks>
    Private Sub InitialSetup()

        Dim ctl As Object
        ' Controls enumerates only direct children, so each panel and tab page is looped
        ' separately to reach the inputs nested inside it.
        For Each ctl In Me.pnl_header.Controls
            Select Case ctl.GetType.Name
                Case "TextBox", "ExTextBox"
                    AddHandler CType(ctl, TextBox).KeyPress, AddressOf conKeyPress
                Case "ComboBox"
                    ' cmb_dentype is skipped because its own KeyDown handler already moves focus
                    ' on Enter.
                    If CType(ctl, ComboBox).Name <> "cmb_dentype" Then
                        AddHandler CType(ctl, ComboBox).KeyPress, AddressOf conKeyPress
                    End If
                Case "DateTimePicker"
                    AddHandler CType(ctl, DateTimePicker).KeyPress, AddressOf conKeyPress
            End Select
        Next

        For Each ctl In Me.pnl_order_type.Controls
            Select Case ctl.GetType.Name
                Case "RadioButton"
                    AddHandler CType(ctl, RadioButton).KeyPress, AddressOf conKeyPress
            End Select
        Next

        For Each ctl In Me.pnl_goldenweek.Controls
            Select Case ctl.GetType.Name
                Case "RadioButton"
                    AddHandler CType(ctl, RadioButton).KeyPress, AddressOf conKeyPress
            End Select
        Next

        For Each ctl In Me.tp_period.Controls
            Select Case ctl.GetType.Name
                Case "TextBox", "ExTextBox"
                    AddHandler CType(ctl, TextBox).KeyPress, AddressOf conKeyPress
                Case "ComboBox"
                    AddHandler CType(ctl, ComboBox).KeyPress, AddressOf conKeyPress
                Case "DateTimePicker"
                    AddHandler CType(ctl, DateTimePicker).KeyPress, AddressOf conKeyPress
            End Select
        Next
        For Each ctl In Me.tp_spot.Controls
            Select Case ctl.GetType.Name
                Case "TextBox", "ExTextBox"
                    AddHandler CType(ctl, TextBox).KeyPress, AddressOf conKeyPress
                Case "ComboBox"
                    AddHandler CType(ctl, ComboBox).KeyPress, AddressOf conKeyPress
                Case "DateTimePicker"
                    AddHandler CType(ctl, DateTimePicker).KeyPress, AddressOf conKeyPress
            End Select
        Next

        For Each ctl In Me.pnl_c_yobi.Controls
            Select Case ctl.GetType.Name
                Case "CheckBox"
                    AddHandler CType(ctl, CheckBox).KeyPress, AddressOf conKeyPress
            End Select
        Next

        'イベントハンドラを追加
        AddHandler Me.rb_period.CheckedChanged, AddressOf Me.rb_period_CheckedChanged
        AddHandler Me.rb_spot.CheckedChanged, AddressOf Me.rb_spot_CheckedChanged

        '期間の定期設定
        SetPeriodSycle()

        '商品key設定
        GetSyohin()

        '伝票種類設定
        GetDentype()

        'INI 請求書印刷設定 取得
        Dim flge As String
        ' flge starts as "1", so print_on is checked whenever the value after the read is anything
        ' other than "0", including when it is left unchanged.
        flge = "1"
        Call GetIniFile("TYUMONSYO", "seikyu_print", flge)
        If flge = "0" Then
            print_off.Checked = True
        Else
            print_on.Checked = True
        End If

        ' The colour labels and buttons on both tabs are shown only when the Keikaku flag is set.
        Label20.Visible = ClsGloval.ClsUnit.Keikaku
        cb_color.Visible = ClsGloval.ClsUnit.Keikaku
        Label21.Visible = ClsGloval.ClsUnit.Keikaku
        cb_color_spot.Visible = ClsGloval.ClsUnit.Keikaku

        ' Unlike the guarded combos in ue_new, this assignment assumes cmb_huka already has at
        ' least one item.
        cmb_huka.SelectedIndex = 0

    End Sub

End Class
