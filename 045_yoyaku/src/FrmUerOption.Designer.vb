<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUerOption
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtp_golden_s = New System.Windows.Forms.DateTimePicker()
        Me.dtp_golden_e = New System.Windows.Forms.DateTimePicker()
        Me.cb_update = New System.Windows.Forms.Button()
        Me.cb_back = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 23)
        Me.Label1.Text = "祝日期間:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtp_golden_s
        '
        Me.dtp_golden_s.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtp_golden_s.Location = New System.Drawing.Point(128, 20)
        Me.dtp_golden_s.Name = "dtp_golden_s"
        Me.dtp_golden_s.ShowCheckBox = True
        Me.dtp_golden_s.Size = New System.Drawing.Size(130, 23)
        Me.dtp_golden_s.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(262, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 23)
        Me.Label2.Text = "～"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtp_golden_e
        '
        Me.dtp_golden_e.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtp_golden_e.Location = New System.Drawing.Point(290, 20)
        Me.dtp_golden_e.Name = "dtp_golden_e"
        Me.dtp_golden_e.ShowCheckBox = True
        Me.dtp_golden_e.Size = New System.Drawing.Size(130, 23)
        Me.dtp_golden_e.TabIndex = 1
        '
        'cb_update
        '
        Me.cb_update.Location = New System.Drawing.Point(220, 64)
        Me.cb_update.Name = "cb_update"
        Me.cb_update.Size = New System.Drawing.Size(96, 34)
        Me.cb_update.TabIndex = 2
        Me.cb_update.Text = "保存"
        Me.cb_update.UseVisualStyleBackColor = True
        '
        'cb_back
        '
        Me.cb_back.Location = New System.Drawing.Point(324, 64)
        Me.cb_back.Name = "cb_back"
        Me.cb_back.Size = New System.Drawing.Size(96, 34)
        Me.cb_back.TabIndex = 3
        Me.cb_back.Text = "閉じる"
        Me.cb_back.UseVisualStyleBackColor = True
        '
        'FrmUerOption
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(440, 112)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtp_golden_s)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtp_golden_e)
        Me.Controls.Add(Me.cb_update)
        Me.Controls.Add(Me.cb_back)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmUerOption"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "祝日期間設定"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtp_golden_s As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtp_golden_e As System.Windows.Forms.DateTimePicker
    Friend WithEvents cb_update As System.Windows.Forms.Button
    Friend WithEvents cb_back As System.Windows.Forms.Button
End Class
