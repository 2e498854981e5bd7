<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_labelSelect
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbo_label = New System.Windows.Forms.ComboBox()
        Me.cb_ok = New System.Windows.Forms.Button()
        Me.cb_cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "ラベル用紙"
        '
        'cbo_label
        '
        Me.cbo_label.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_label.Location = New System.Drawing.Point(90, 12)
        Me.cbo_label.Name = "cbo_label"
        Me.cbo_label.Size = New System.Drawing.Size(320, 20)
        Me.cbo_label.TabIndex = 0
        '
        'cb_ok
        '
        Me.cb_ok.Location = New System.Drawing.Point(230, 50)
        Me.cb_ok.Name = "cb_ok"
        Me.cb_ok.Size = New System.Drawing.Size(85, 28)
        Me.cb_ok.TabIndex = 1
        Me.cb_ok.Text = "OK"
        '
        'cb_cancel
        '
        Me.cb_cancel.Location = New System.Drawing.Point(325, 50)
        Me.cb_cancel.Name = "cb_cancel"
        Me.cb_cancel.Size = New System.Drawing.Size(85, 28)
        Me.cb_cancel.TabIndex = 2
        Me.cb_cancel.Text = "キャンセル"
        '
        'Frm_labelSelect
        '
        Me.AcceptButton = Me.cb_ok
        Me.CancelButton = Me.cb_cancel
        Me.ClientSize = New System.Drawing.Size(424, 90)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cbo_label)
        Me.Controls.Add(Me.cb_ok)
        Me.Controls.Add(Me.cb_cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_labelSelect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ラベル選択"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbo_label As System.Windows.Forms.ComboBox
    Friend WithEvents cb_ok As System.Windows.Forms.Button
    Friend WithEvents cb_cancel As System.Windows.Forms.Button
End Class
