' Collects a label start number, left and top margins and a barcode flag for printing. The caller
' sets the properties before showing the form. Load copies them into the text boxes. OK parses the
' boxes, writes the values back to the properties and sets DialogResult to OK, so the caller reads
' the properties only after an OK result. Enter moves focus from number to left to top, then to
' the barcode box or OK.
Option Explicit On

Public Class Frm_Margin

    Private top_margin_ As Decimal
    Private left_margin_ As Decimal
    Private startno_ As Integer
    Private ParentName_ As String = ""
    Private bln_barcode_ As Boolean = False
    Public LabelName As String = ""


    Private Sub Frm_Margin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SuspendLayout()
        '----画面表示位置の設定
        Dim dblWidth As Integer
        Dim dblHeight As Integer
        ' A local copy lets the check box be forced off for certain labels without changing the
        ' stored flag before OK is pressed.
        Dim blnBarcode As Boolean = bln_barcode_
        If ParentName_ = "LabelPrint" Then
            dblWidth = System.Windows.Forms.SystemInformation.WorkingArea.Width
            dblHeight = System.Windows.Forms.SystemInformation.WorkingArea.Height
            '基本サイズ
            Me.SetBounds(CInt((dblWidth - 397) / 2), CInt((dblHeight - 487) / 2), 397, 487, BoundsSpecified.All)

        End If
        Select Case LabelName
            ' For these three label names the barcode option is cleared and disabled, and the
            ' local flag is cleared too, so the assignment after the load does not tick it again.
            Case "ゆうﾒｰﾙﾗﾍﾞﾙ-料金印字なし(2列×5段)", "ゆうﾒｰﾙﾗﾍﾞﾙ-料金別納印字あり(2列×5段)", "ゆうﾒｰﾙﾗﾍﾞﾙ-料金後納印字あり(2列×5段)"
                chk_barcode.Checked = False
                chk_barcode.Enabled = False
                blnBarcode = False
        End Select
        Me.ResumeLayout()
        ' A start number left at its default 0 is shown as 1.
        If startno = 0 Then
            startno = 1
        End If
        txt_no.Text = CStr(startno)
        txt_left.Text = CStr(left_margin)
        txt_top.Text = CStr(top_margin)
        chk_barcode.Checked = blnBarcode

        txt_no.Select()
    End Sub
    Private Sub ue_ok()

        Dim intNo As Integer
        Dim decLeft As Decimal
        Dim decTop As Decimal
        Try
            ' Empty boxes default to start number 1 and margins of 0. Non-numeric or out-of-range
            ' text is caught below, and a message is shown while the dialog stays open.
            If txt_no.Text <> "" Then intNo = CInt(txt_no.Text) Else intNo = 1
            If txt_left.Text <> "" Then decLeft = CDec(txt_left.Text) Else decLeft = 0
            If txt_top.Text <> "" Then decTop = CDec(txt_top.Text) Else decTop = 0
        Catch ex As Exception When TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
            System.Windows.Forms.MessageBox.Show("数値を入力してください。")
            Return
        End Try
        ' The properties change only after all three boxes parse, so a failed entry keeps the
        ' earlier values.
        startno = intNo
        left_margin = decLeft
        top_margin = decTop
        bln_barcode = chk_barcode.Checked
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub txt_no_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_no.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt_left.Select()
        End If
    End Sub

    Private Sub txt_left_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_left.KeyDown
        If e.KeyCode = Keys.Enter Then
            txt_top.Select()
        End If
    End Sub

    Private Sub txt_top_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_top.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The barcode box gets focus only for the LabelPrint caller while it is enabled;
            ' otherwise Enter skips to OK.
            If ParentName_ = "LabelPrint" AndAlso chk_barcode.Enabled = True Then
                chk_barcode.Focus()
            Else
                cb_ok.Focus()
            End If
        End If
    End Sub

    Private Sub chk_barcode_KeyDown(sender As Object, e As KeyEventArgs) Handles chk_barcode.KeyDown
        If e.KeyCode = Keys.Enter Then
            cb_ok.Focus()
        End If
    End Sub

    Private Sub cb_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_ok.Click
        ue_ok()
    End Sub

    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        ' Cancel closes without touching the properties.
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Public Property top_margin() As Decimal

        Set(ByVal Value As Decimal)
            Me.top_margin_ = Value
        End Set
        Get
            ' Assigning to the property name sets the getter's return value.
            top_margin = Me.top_margin_
        End Get
    End Property
    Public Property left_margin() As Decimal

        Set(ByVal Value As Decimal)
            Me.left_margin_ = Value
        End Set
        Get
            left_margin = Me.left_margin_
        End Get
    End Property
    Public Property startno() As Integer
        Set(ByVal Value As Integer)
            Me.startno_ = Value
        End Set
        Get
            startno = Me.startno_
        End Get
    End Property
    Public Property ParentName() As String

        Set(ByVal Value As String)
            Me.ParentName_ = Value
        End Set
        Get
            ParentName = Me.ParentName_
        End Get
    End Property
    Public Property bln_barcode() As Boolean
        Set(ByVal Value As Boolean)
            Me.bln_barcode_ = Value
        End Set
        Get
            bln_barcode = Me.bln_barcode_
        End Get
    End Property

    ''' <summary>
    ''' Each grid button copies its caption into the start number box, and the caption is parsed
    ''' only when OK is pressed.
    ''' </summary>
    Private Sub KomasuButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_18_2.Click, cb_18_18.Click, cb_18_17.Click, cb_18_16.Click, cb_18_15.Click, cb_18_14.Click, cb_18_13.Click, cb_18_12.Click, cb_18_11.Click, cb_18_10.Click, cb_18_9.Click, cb_18_8.Click, cb_18_7.Click, cb_18_6.Click, cb_18_5.Click, cb_18_4.Click, cb_18_3.Click, cb_18_1.Click, cb_12_9.Click, cb_12_8.Click, cb_12_7.Click, cb_12_6.Click, cb_12_5.Click, cb_12_4.Click, cb_12_3.Click, cb_12_2.Click, cb_12_12.Click, cb_12_11.Click, cb_12_10.Click, cb_12_1.Click
        txt_no.Text = CType(sender, System.Windows.Forms.Button).Text
    End Sub
End Class
