<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class con_dts_dte_rb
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
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtp_dts = New System.Windows.Forms.DateTimePicker()
        Me.dtp_dte = New System.Windows.Forms.DateTimePicker()
        Me.dtp_dts1 = New System.Windows.Forms.DateTimePicker()
        Me.dtp_dte1 = New System.Windows.Forms.DateTimePicker()
        Me.rb_code = New System.Windows.Forms.RadioButton()
        Me.rb_juni = New System.Windows.Forms.RadioButton()
        Me.cb_ok = New System.Windows.Forms.Button()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 20)
        Me.Label1.Text = "当年期間"
        '
        'dtp_dts
        '
        Me.dtp_dts.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtp_dts.Location = New System.Drawing.Point(108, 15)
        Me.dtp_dts.Name = "dtp_dts"
        Me.dtp_dts.Size = New System.Drawing.Size(120, 23)
        Me.dtp_dts.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(234, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 20)
        Me.Label2.Text = "～"
        '
        'dtp_dte
        '
        Me.dtp_dte.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtp_dte.Location = New System.Drawing.Point(264, 15)
        Me.dtp_dte.Name = "dtp_dte"
        Me.dtp_dte.Size = New System.Drawing.Size(120, 23)
        Me.dtp_dte.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 20)
        Me.Label3.Text = "前年期間"
        '
        'dtp_dts1
        '
        Me.dtp_dts1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtp_dts1.Location = New System.Drawing.Point(108, 49)
        Me.dtp_dts1.Name = "dtp_dts1"
        Me.dtp_dts1.Size = New System.Drawing.Size(120, 23)
        Me.dtp_dts1.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(234, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 20)
        Me.Label4.Text = "～"
        '
        'dtp_dte1
        '
        Me.dtp_dte1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtp_dte1.Location = New System.Drawing.Point(264, 49)
        Me.dtp_dte1.Name = "dtp_dte1"
        Me.dtp_dte1.Size = New System.Drawing.Size(120, 23)
        Me.dtp_dte1.TabIndex = 3
        '
        'rb_code
        '
        Me.rb_code.Checked = True
        Me.rb_code.Location = New System.Drawing.Point(108, 84)
        Me.rb_code.Name = "rb_code"
        Me.rb_code.Size = New System.Drawing.Size(120, 24)
        Me.rb_code.TabIndex = 4
        Me.rb_code.TabStop = True
        Me.rb_code.Text = "商品コード順"
        '
        'rb_juni
        '
        Me.rb_juni.Location = New System.Drawing.Point(264, 84)
        Me.rb_juni.Name = "rb_juni"
        Me.rb_juni.Size = New System.Drawing.Size(120, 24)
        Me.rb_juni.TabIndex = 5
        Me.rb_juni.Text = "順位順"
        '
        'cb_ok
        '
        Me.cb_ok.Location = New System.Drawing.Point(184, 122)
        Me.cb_ok.Name = "cb_ok"
        Me.cb_ok.Size = New System.Drawing.Size(96, 32)
        Me.cb_ok.TabIndex = 6
        Me.cb_ok.Text = "OK"
        '
        'cb_close
        '
        Me.cb_close.Location = New System.Drawing.Point(288, 122)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(96, 32)
        Me.cb_close.TabIndex = 7
        Me.cb_close.Text = "閉じる"
        '
        'con_dts_dte_rb
        '
        Me.AcceptButton = Me.cb_ok
        Me.CancelButton = Me.cb_close
        Me.ClientSize = New System.Drawing.Size(400, 166)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.dtp_dts, Me.Label2, Me.dtp_dte, Me.Label3, Me.dtp_dts1, Me.Label4, Me.dtp_dte1, Me.rb_code, Me.rb_juni, Me.cb_ok, Me.cb_close})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "con_dts_dte_rb"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "期間指定"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtp_dts As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtp_dte As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtp_dts1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtp_dte1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents rb_code As System.Windows.Forms.RadioButton
    Friend WithEvents rb_juni As System.Windows.Forms.RadioButton
    Friend WithEvents cb_ok As System.Windows.Forms.Button
    Friend WithEvents cb_close As System.Windows.Forms.Button
End Class
