Imports cls.Cls_PrintJoken

''' <summary>
''' Print-conditions dialog. The caller sets joken (and ibl_koguti for small-parcel slips), shows it,
''' and reads joken back when ib_rt is True.
''' </summary>
Public Class frm_PrintJoken
    Public joken As New cls.Cls_PrintJoken
    Public ibl_koguti As Boolean = False
    Public ib_rt As Boolean = False

    Private Sub frm_PrintJoken_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The counts come from the caller's rows.
        Label5.Visible = False
        txt_print_su.Visible = False
        Label6.Visible = False
        txt_koguti_su.Visible = False

        For Each OBJ As Control In Me.Panel1.Controls
            AddHandler OBJ.KeyPress, AddressOf Me.conKeyPress
        Next
        For Each OBJ As Control In Me.GroupBox1.Controls
            AddHandler OBJ.KeyPress, AddressOf Me.conKeyPress
        Next

        Dim al As New System.Collections.ArrayList
        If ibl_koguti = True Then
            al.Add(New cmn.clsComboList(Koguti.KogutiOnly, "小口伝票の印刷"))
        Else
            al.Add(New cmn.clsComboList(Koguti.OkuriOnly, "送り状のみ印刷"))
            al.Add(New cmn.clsComboList(Koguti.OkuriKogutiBoth, "送り状と小口伝票を印刷(異なるプリンタの設定が必要です)"))
        End If
        cbo_koguti_print.DataSource = al
        cbo_koguti_print.DisplayMember = "strDisplay"
        cbo_koguti_print.ValueMember = "strValue"
        cbo_koguti_print.SelectedIndex = 0

        ' joken starts with the OKURIJOU defaults of takuhai.ini (Cls_PrintJoken reads them).
        chk_hassou_print.Checked = joken.HasouPrint
        If joken.TakuhaiPrinting = TakuhaiPrint.TakuhaiPrint Then
            rb_takuhai_print.Checked = True
        ElseIf joken.TakuhaiPrinting = TakuhaiPrint.NonPrint Then
            rb_irai_nonprint.Checked = True
        Else
            rb_irai_print.Checked = True
        End If
        chk_uketuke_print.Checked = Not joken.UketukeNonPrint
        If joken.UketukeSitei = True Then rb_ukedt_sitei.Checked = True Else rb_ukedt.Checked = True
        txt_n.Text = joken.UketukeYear
        txt_tuki.Text = joken.UketukeMonth
        txt_hi.Text = joken.UketukeDay
        chk_uketuke_print_CheckedChanged(Nothing, Nothing)
        chk_haitatu_print.Checked = Not joken.HaitatuNonPrint
        chk_denno_print.Checked = Not joken.DennoNonPrint
        chk_custno_print.Checked = joken.CustNoPrint
        chk_soryo_print.Checked = Not joken.SoryoNonPrint
        chk_tekiyo_print.Checked = joken.TekiyoPrint
        chk_nosi_print.Checked = joken.NoshiPrint
        If ibl_koguti = False Then cbo_koguti_print.SelectedValue = CInt(joken.KogutiPrint).ToString

        chk_hassou_print.Select()
    End Sub

    Private Sub GetData()
        joken.HasouPrint = chk_hassou_print.Checked
        If rb_takuhai_print.Checked = True Then
            joken.TakuhaiPrinting = TakuhaiPrint.TakuhaiPrint
        ElseIf rb_irai_nonprint.Checked = True Then
            joken.TakuhaiPrinting = TakuhaiPrint.NonPrint
        Else
            joken.TakuhaiPrinting = TakuhaiPrint.IraiPrint
        End If
        joken.UketukeNonPrint = Not chk_uketuke_print.Checked
        joken.UketukeSitei = rb_ukedt_sitei.Checked
        joken.UketukeYear = txt_n.Text
        joken.UketukeMonth = txt_tuki.Text
        joken.UketukeDay = txt_hi.Text
        joken.HaitatuNonPrint = Not chk_haitatu_print.Checked
        joken.DennoNonPrint = Not chk_denno_print.Checked
        joken.CustNoPrint = chk_custno_print.Checked
        joken.SoryoNonPrint = Not chk_soryo_print.Checked
        joken.TekiyoPrint = chk_tekiyo_print.Checked
        joken.NoshiPrint = chk_nosi_print.Checked
        joken.KogutiPrint = cbo_koguti_print.SelectedValue
        ' Shift held while pressing print previews instead.
        joken.PreviewFlg = ((Control.ModifierKeys And Keys.Shift) = Keys.Shift)
    End Sub

    Private Sub conKeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            SelectNextControl(Me.ActiveControl, True, True, True, True)
            If TypeOf Me.ActiveControl Is TextBox Then CType(Me.ActiveControl, TextBox).SelectAll()
        End If
    End Sub

    Private Sub chk_uketuke_print_CheckedChanged(sender As Object, e As EventArgs) Handles chk_uketuke_print.CheckedChanged
        If chk_uketuke_print.Checked = False Then rb_ukedt.Checked = True
        rb_ukedt.Enabled = chk_uketuke_print.Checked
        rb_ukedt_sitei.Enabled = chk_uketuke_print.Checked
        rb_ukedt_sitei_CheckedChanged(sender, e)
    End Sub

    Private Sub rb_ukedt_sitei_CheckedChanged(sender As Object, e As EventArgs) Handles rb_ukedt_sitei.CheckedChanged
        Dim on_ As Boolean = rb_ukedt_sitei.Checked And chk_uketuke_print.Checked
        txt_n.Enabled = on_
        txt_tuki.Enabled = on_
        txt_hi.Enabled = on_
    End Sub

    Private Sub btn_next_Click(sender As Object, e As EventArgs) Handles btn_next.Click
        GetData()
        ib_rt = True
        Me.Close()
    End Sub

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        ib_rt = False
        Me.Close()
    End Sub
End Class

''' <summary>
''' The same print-conditions dialog, opened from the delivery-slip print screen.
''' </summary>
Public Class frm_todoke_PrintJoken
    Inherits frm_PrintJoken
End Class
