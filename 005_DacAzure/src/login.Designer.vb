<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class login
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_servername = New System.Windows.Forms.TextBox()
        Me.txt_userid = New System.Windows.Forms.TextBox()
        Me.txt_password = New System.Windows.Forms.TextBox()
        Me.cb_ok = New System.Windows.Forms.Button()
        Me.cb_cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Size = New System.Drawing.Size(110, 20)
        Me.Label1.Text = "サーバー名"
        Me.Label2.Location = New System.Drawing.Point(12, 45)
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.Text = "ユーザーID"
        Me.Label3.Location = New System.Drawing.Point(12, 75)
        Me.Label3.Size = New System.Drawing.Size(110, 20)
        Me.Label3.Text = "パスワード"
        Me.txt_servername.Location = New System.Drawing.Point(128, 12)
        Me.txt_servername.Name = "txt_servername"
        Me.txt_servername.Size = New System.Drawing.Size(300, 23)
        Me.txt_userid.Location = New System.Drawing.Point(128, 42)
        Me.txt_userid.Name = "txt_userid"
        Me.txt_userid.Size = New System.Drawing.Size(300, 23)
        Me.txt_password.Location = New System.Drawing.Point(128, 72)
        Me.txt_password.Name = "txt_password"
        Me.txt_password.Size = New System.Drawing.Size(300, 23)
        Me.txt_password.UseSystemPasswordChar = True
        Me.cb_ok.Location = New System.Drawing.Point(246, 110)
        Me.cb_ok.Name = "cb_ok"
        Me.cb_ok.Size = New System.Drawing.Size(88, 30)
        Me.cb_ok.Text = "OK"
        Me.cb_cancel.Location = New System.Drawing.Point(340, 110)
        Me.cb_cancel.Name = "cb_cancel"
        Me.cb_cancel.Size = New System.Drawing.Size(88, 30)
        Me.cb_cancel.Text = "キャンセル"
        Me.AcceptButton = Me.cb_ok
        Me.CancelButton = Me.cb_cancel
        Me.ClientSize = New System.Drawing.Size(444, 152)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.Label2, Me.Label3, Me.txt_servername, Me.txt_userid, Me.txt_password, Me.cb_ok, Me.cb_cancel})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "login"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Azureログイン"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_servername As System.Windows.Forms.TextBox
    Friend WithEvents txt_userid As System.Windows.Forms.TextBox
    Friend WithEvents txt_password As System.Windows.Forms.TextBox
    Friend WithEvents cb_ok As System.Windows.Forms.Button
    Friend WithEvents cb_cancel As System.Windows.Forms.Button
End Class
