''' <summary>
''' A modal dialog that collects five print options from checkboxes and a positive print count, then
''' returns them to the caller through the public properties below. The caller may set is_dentype
''' before showing it: Load reads it once and, for "142", clears and disables the barcode option. OK
''' runs ue_ok, which validates the count, copies the checkbox states and normalised count into the
''' properties, and records in ib_previewflg whether Shift was held. The dialog then closes with
''' DialogResult.OK. Pressing Enter moves focus through hassou, custno, yokogaki, kanji, barcode
''' (only if enabled), the count box and finally OK.
''' </summary>
Public Class Frm_con_hagaki
    Private bln_hassou_ As Boolean
    Private bln_custno_ As Boolean
    Private bln_kanji_ As Boolean
    Private bln_barcode_ As Boolean
    Private bln_yokogaki_ As Boolean
    Private print_su_ As String
    Public ib_previewflg As Boolean = False
    Public is_dentype As String = ""
    Private Sub Frm_con_hagaki_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If is_dentype = "142" Then
            chk_barcode.Checked = False
            chk_barcode.Enabled = False
        End If
    End Sub
    Private Sub ue_ok()
        If txt_print_su.Text = "" Then
            MessageBox.Show("印刷枚数を入力して下さい。")
            txt_print_su.Select()
            Exit Sub
        End If
        ' Zero or negative counts are rejected, and focus goes back to the box so the user can
        ' correct it without the dialog closing.
        If CLng(txt_print_su.Text) <= 0 Then
            MessageBox.Show("印刷枚数は1以上を指定して下さい。")
            txt_print_su.Select()
            Exit Sub
        End If
        ' The properties change only on a successful OK, so a cancelled dialog leaves any earlier
        ' values in place.
        bln_hassou = chk_hassou.Checked
        bln_custno = chk_custno.Checked
        bln_kanji = chk_kanji.Checked
        bln_barcode = chk_barcode.Checked
        bln_yokogaki = chk_yokogaki.Checked
        Dim l_print_su As Long
        Dim s_print1 As String
        ' Converting to Long and back normalises the text, e.g. "007" becomes "7" and "3.6" rounds
        ' to "4".
        l_print_su = CLng(txt_print_su.Text)
        s_print1 = CStr(l_print_su)
        print_su = s_print1
        'ｼﾌﾄキー判断 
        If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
            ib_previewflg = True
        Else
            ib_previewflg = False
        End If
        ' Callers should trust the properties only when the result is OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    ''' <summary>
    ''' Each Enter handler moves focus to the next control, giving the fixed Enter order described
    ''' above.
    ''' </summary>
    Private Sub chk_hassou_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles chk_hassou.KeyDown
        If e.KeyCode = Keys.Enter Then
            chk_custno.Focus()
            Exit Sub
        End If
    End Sub
    Private Sub chk_custno_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles chk_custno.KeyDown
        If e.KeyCode = Keys.Enter Then
            chk_yokogaki.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub txt_print_su_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txt_print_su.KeyDown
        If e.KeyCode = Keys.Enter Then
            cb_ok.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub chk_kanji_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles chk_kanji.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' When chk_barcode is disabled, Enter skips it and moves on to txt_print_su.
            If chk_barcode.Enabled Then
                chk_barcode.Focus()
            Else
                txt_print_su.Select()
            End If
            Exit Sub
        End If
    End Sub

    Private Sub chk_barcode_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles chk_barcode.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt_print_su.Select()
            Exit Sub
        End If
    End Sub

    Private Sub chk_yokogaki_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles chk_yokogaki.KeyDown
        If e.KeyCode = Keys.Enter Then
            chk_kanji.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub cb_close_Click(sender As System.Object, e As System.EventArgs) Handles cb_close.Click
        ' Cancel skips ue_ok, so neither validation nor property updates happen.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cb_ok_Click(sender As System.Object, e As System.EventArgs) Handles cb_ok.Click
        Call ue_ok()
    End Sub

    ''' <summary>
    ''' ue_ok writes these properties and the caller reads them after the dialog closes.
    ''' </summary>
    Public Property bln_hassou() As Boolean
        Get
            Return bln_hassou_
        End Get
        Set(value As Boolean)
            bln_hassou_ = value
        End Set
    End Property

    Public Property bln_custno() As Boolean
        Get
            Return bln_custno_
        End Get
        Set(value As Boolean)
            bln_custno_ = value
        End Set
    End Property

    Public Property bln_kanji() As Boolean
        Get
            Return bln_kanji_
        End Get
        Set(value As Boolean)
            bln_kanji_ = value
        End Set
    End Property

    Public Property bln_barcode() As Boolean
        Get
            Return bln_barcode_
        End Get
        Set(value As Boolean)
            bln_barcode_ = value
        End Set
    End Property

    Public Property print_su() As String
        Get
            Return print_su_
        End Get
        Set(value As String)
            print_su_ = value
        End Set
    End Property

    Public Property bln_yokogaki() As Boolean
        Get
            Return bln_yokogaki_
        End Get
        Set(value As Boolean)
            bln_yokogaki_ = value
        End Set
    End Property
End Class
