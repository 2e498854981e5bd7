<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_con_meibo
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.rb_page = New System.Windows.Forms.RadioButton()
        Me.rb_list = New System.Windows.Forms.RadioButton()
        Me.cb_ok = New System.Windows.Forms.Button()
        Me.cb_cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'rb_page
        '
        Me.rb_page.AutoSize = True
        Me.rb_page.Checked = True
        Me.rb_page.Location = New System.Drawing.Point(24, 20)
        Me.rb_page.Name = "rb_page"
        Me.rb_page.TabIndex = 0
        Me.rb_page.TabStop = True
        Me.rb_page.Text = "名簿（届け先付き）"
        '
        'rb_list
        '
        Me.rb_list.AutoSize = True
        Me.rb_list.Location = New System.Drawing.Point(24, 50)
        Me.rb_list.Name = "rb_list"
        Me.rb_list.TabIndex = 1
        Me.rb_list.Text = "名簿（一覧）"
        '
        'cb_ok
        '
        Me.cb_ok.Location = New System.Drawing.Point(24, 90)
        Me.cb_ok.Name = "cb_ok"
        Me.cb_ok.Size = New System.Drawing.Size(90, 30)
        Me.cb_ok.TabIndex = 2
        Me.cb_ok.Text = "印刷"
        '
        'cb_cancel
        '
        Me.cb_cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cb_cancel.Location = New System.Drawing.Point(124, 90)
        Me.cb_cancel.Name = "cb_cancel"
        Me.cb_cancel.Size = New System.Drawing.Size(90, 30)
        Me.cb_cancel.TabIndex = 3
        Me.cb_cancel.Text = "キャンセル"
        '
        'Frm_con_meibo
        '
        Me.AcceptButton = Me.cb_ok
        Me.CancelButton = Me.cb_cancel
        Me.ClientSize = New System.Drawing.Size(240, 140)
        Me.Controls.Add(Me.rb_page)
        Me.Controls.Add(Me.rb_list)
        Me.Controls.Add(Me.cb_ok)
        Me.Controls.Add(Me.cb_cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_con_meibo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "お客様名簿印刷"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents rb_page As System.Windows.Forms.RadioButton
    Friend WithEvents rb_list As System.Windows.Forms.RadioButton
    Friend WithEvents cb_ok As System.Windows.Forms.Button
    Friend WithEvents cb_cancel As System.Windows.Forms.Button
End Class
