<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm_nyukin_list
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_dts As ExTextBoxs.ExTextBox
    Friend WithEvents txt_dte As ExTextBoxs.ExTextBox
    Friend WithEvents cb_print As System.Windows.Forms.Button
    Friend WithEvents cb_close As System.Windows.Forms.Button

    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_dts = New ExTextBoxs.ExTextBox()
        Me.txt_dte = New ExTextBoxs.ExTextBox()
        Me.cb_print = New System.Windows.Forms.Button()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.Name = "Label1"
        Me.Label2.Name = "Label2"
        Me.txt_dts.Name = "txt_dts"
        Me.txt_dte.Name = "txt_dte"
        Me.cb_print.Name = "cb_print"
        Me.cb_close.Name = "cb_close"
        Me.Label1.SetBounds(10, 18, 60, 20)
        Me.Label1.Text = "期間"
        Me.txt_dts.SetBounds(70, 15, 100, 20)
        Me.Label2.SetBounds(175, 18, 20, 20)
        Me.Label2.Text = "～"
        Me.txt_dte.SetBounds(195, 15, 100, 20)
        Me.cb_print.SetBounds(120, 55, 85, 28)
        Me.cb_print.Text = "印刷"
        Me.cb_close.SetBounds(210, 55, 85, 28)
        Me.cb_close.Text = "閉じる"
        Me.ClientSize = New System.Drawing.Size(310, 95)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.txt_dts, Me.Label2, Me.txt_dte, Me.cb_print, Me.cb_close})
        Me.Name = "Frm_nyukin_list"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
