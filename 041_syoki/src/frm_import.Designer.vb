<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_import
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
        Me.txt_file = New System.Windows.Forms.TextBox()
        Me.cb_file = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cb_import = New System.Windows.Forms.Button()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "ファイル"
        '
        'txt_file
        '
        Me.txt_file.Location = New System.Drawing.Point(90, 17)
        Me.txt_file.Name = "txt_file"
        Me.txt_file.Size = New System.Drawing.Size(420, 23)
        Me.txt_file.TabIndex = 0
        '
        'cb_file
        '
        Me.cb_file.Location = New System.Drawing.Point(520, 14)
        Me.cb_file.Name = "cb_file"
        Me.cb_file.Size = New System.Drawing.Size(90, 30)
        Me.cb_file.TabIndex = 1
        Me.cb_file.Text = "参照..."
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(600, 45)
        Me.Label2.Text = "1行目は見出しです。列の順：お客様名, フリガナ, 郵便番号, 住所1, 住所2, 住所3, 電話番号, FAX番号, 携帯番号, メールアドレス"
        '
        'cb_import
        '
        Me.cb_import.Location = New System.Drawing.Point(360, 110)
        Me.cb_import.Name = "cb_import"
        Me.cb_import.Size = New System.Drawing.Size(120, 45)
        Me.cb_import.TabIndex = 2
        Me.cb_import.Text = "取込"
        '
        'cb_close
        '
        Me.cb_close.Location = New System.Drawing.Point(490, 110)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(120, 45)
        Me.cb_close.TabIndex = 3
        Me.cb_close.Text = "戻る"
        '
        'frm_import
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 170)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_file)
        Me.Controls.Add(Me.cb_file)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cb_import)
        Me.Controls.Add(Me.cb_close)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "frm_import"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "お客様データ取り込み"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_file As System.Windows.Forms.TextBox
    Friend WithEvents cb_file As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cb_import As System.Windows.Forms.Button
    Friend WithEvents cb_close As System.Windows.Forms.Button
End Class
