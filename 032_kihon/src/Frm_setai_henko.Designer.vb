<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_setai_henko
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
        Me.lst_kazoku = New System.Windows.Forms.ListBox()
        Me.cb_update = New System.Windows.Forms.Button()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "世帯主を選択して下さい"
        '
        'lst_kazoku
        '
        Me.lst_kazoku.Location = New System.Drawing.Point(12, 36)
        Me.lst_kazoku.Name = "lst_kazoku"
        Me.lst_kazoku.Size = New System.Drawing.Size(360, 200)
        Me.lst_kazoku.TabIndex = 0
        '
        'cb_update
        '
        Me.cb_update.Location = New System.Drawing.Point(176, 246)
        Me.cb_update.Name = "cb_update"
        Me.cb_update.Size = New System.Drawing.Size(90, 30)
        Me.cb_update.TabIndex = 1
        Me.cb_update.Text = "変更"
        '
        'cb_close
        '
        Me.cb_close.Location = New System.Drawing.Point(282, 246)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(90, 30)
        Me.cb_close.TabIndex = 2
        Me.cb_close.Text = "閉じる"
        '
        'Frm_setai_henko
        '
        Me.ClientSize = New System.Drawing.Size(384, 288)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lst_kazoku)
        Me.Controls.Add(Me.cb_update)
        Me.Controls.Add(Me.cb_close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_setai_henko"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "世帯変更"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lst_kazoku As System.Windows.Forms.ListBox
    Friend WithEvents cb_update As System.Windows.Forms.Button
    Friend WithEvents cb_close As System.Windows.Forms.Button
End Class
