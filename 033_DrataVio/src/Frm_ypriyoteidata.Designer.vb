<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ypriyoteidata
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_folder As System.Windows.Forms.TextBox
    Friend WithEvents cb_folder As System.Windows.Forms.Button
    Friend WithEvents chk_hasou As System.Windows.Forms.CheckBox
    Friend WithEvents dtp_hasou As System.Windows.Forms.DateTimePicker
    Friend WithEvents chk_saihako As System.Windows.Forms.CheckBox
    Friend WithEvents dtp_saihako As System.Windows.Forms.DateTimePicker
    Friend WithEvents cb_exec As System.Windows.Forms.Button
    Friend WithEvents cb_close As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txt_folder = New System.Windows.Forms.TextBox()
        Me.cb_folder = New System.Windows.Forms.Button()
        Me.chk_hasou = New System.Windows.Forms.CheckBox()
        Me.dtp_hasou = New System.Windows.Forms.DateTimePicker()
        Me.chk_saihako = New System.Windows.Forms.CheckBox()
        Me.dtp_saihako = New System.Windows.Forms.DateTimePicker()
        Me.cb_exec = New System.Windows.Forms.Button()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txt_folder)
        Me.GroupBox1.Controls.Add(Me.cb_folder)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(652, 70)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "出力先フォルダー"
        '
        'txt_folder
        '
        Me.txt_folder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_folder.Location = New System.Drawing.Point(15, 27)
        Me.txt_folder.Name = "txt_folder"
        Me.txt_folder.Size = New System.Drawing.Size(543, 23)
        Me.txt_folder.TabIndex = 0
        '
        'cb_folder
        '
        Me.cb_folder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_folder.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cb_folder.Location = New System.Drawing.Point(561, 23)
        Me.cb_folder.Name = "cb_folder"
        Me.cb_folder.Size = New System.Drawing.Size(83, 32)
        Me.cb_folder.TabIndex = 1
        Me.cb_folder.Text = "参照..."
        '
        'chk_hasou
        '
        Me.chk_hasou.Location = New System.Drawing.Point(29, 100)
        Me.chk_hasou.Name = "chk_hasou"
        Me.chk_hasou.Size = New System.Drawing.Size(300, 24)
        Me.chk_hasou.TabIndex = 1
        Me.chk_hasou.Text = "発送日を登録する"
        '
        'dtp_hasou
        '
        Me.dtp_hasou.Enabled = False
        Me.dtp_hasou.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtp_hasou.Location = New System.Drawing.Point(340, 100)
        Me.dtp_hasou.Name = "dtp_hasou"
        Me.dtp_hasou.Size = New System.Drawing.Size(150, 23)
        Me.dtp_hasou.TabIndex = 2
        '
        'chk_saihako
        '
        Me.chk_saihako.Location = New System.Drawing.Point(29, 140)
        Me.chk_saihako.Name = "chk_saihako"
        Me.chk_saihako.Size = New System.Drawing.Size(300, 24)
        Me.chk_saihako.TabIndex = 3
        Me.chk_saihako.Text = "再作成する（作成日）"
        '
        'dtp_saihako
        '
        Me.dtp_saihako.Enabled = False
        Me.dtp_saihako.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtp_saihako.Location = New System.Drawing.Point(340, 140)
        Me.dtp_saihako.Name = "dtp_saihako"
        Me.dtp_saihako.Size = New System.Drawing.Size(150, 23)
        Me.dtp_saihako.TabIndex = 4
        '
        'cb_exec
        '
        Me.cb_exec.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_exec.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cb_exec.Location = New System.Drawing.Point(14, 190)
        Me.cb_exec.Name = "cb_exec"
        Me.cb_exec.Size = New System.Drawing.Size(136, 49)
        Me.cb_exec.TabIndex = 5
        Me.cb_exec.Text = "作成"
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cb_close.Location = New System.Drawing.Point(530, 190)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(136, 49)
        Me.cb_close.TabIndex = 6
        Me.cb_close.Text = "閉じる"
        '
        'Frm_ypriyoteidata
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(8, 16)
        Me.ClientSize = New System.Drawing.Size(679, 252)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.chk_hasou)
        Me.Controls.Add(Me.dtp_hasou)
        Me.Controls.Add(Me.chk_saihako)
        Me.Controls.Add(Me.dtp_saihako)
        Me.Controls.Add(Me.cb_exec)
        Me.Controls.Add(Me.cb_close)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_ypriyoteidata"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "出荷伝票データ作成"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
