<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_con_cvs
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txt_filename = New ExTextBoxs.ExTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cb_ref = New System.Windows.Forms.Button()
        Me.rb_add = New System.Windows.Forms.RadioButton()
        Me.rb_rep = New System.Windows.Forms.RadioButton()
        Me.cb_ok = New System.Windows.Forms.Button()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_hinmei = New ExTextBoxs.ExTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_biko = New ExTextBoxs.ExTextBox()
        Me.SuspendLayout()
        '
        'txt_filename
        '
        Me.txt_filename.GetNonFormatText = ""
        Me.txt_filename.Location = New System.Drawing.Point(83, 22)
        Me.txt_filename.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_filename.Name = "txt_filename"
        Me.txt_filename.OriginalBackColor = System.Drawing.Color.White
        Me.txt_filename.OriginalText = ""
        Me.txt_filename.Size = New System.Drawing.Size(464, 23)
        Me.txt_filename.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "保存先:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cb_ref
        '
        Me.cb_ref.Location = New System.Drawing.Point(554, 21)
        Me.cb_ref.Name = "cb_ref"
        Me.cb_ref.Size = New System.Drawing.Size(75, 25)
        Me.cb_ref.TabIndex = 2
        Me.cb_ref.Text = "参照..."
        Me.cb_ref.UseVisualStyleBackColor = True
        '
        'rb_add
        '
        Me.rb_add.AutoSize = True
        Me.rb_add.Checked = True
        Me.rb_add.Location = New System.Drawing.Point(86, 160)
        Me.rb_add.Name = "rb_add"
        Me.rb_add.Size = New System.Drawing.Size(170, 20)
        Me.rb_add.TabIndex = 3
        Me.rb_add.TabStop = True
        Me.rb_add.Text = "ファイルに追記する"
        Me.rb_add.UseVisualStyleBackColor = True
        '
        'rb_rep
        '
        Me.rb_rep.AutoSize = True
        Me.rb_rep.Location = New System.Drawing.Point(294, 160)
        Me.rb_rep.Name = "rb_rep"
        Me.rb_rep.Size = New System.Drawing.Size(186, 20)
        Me.rb_rep.TabIndex = 4
        Me.rb_rep.Text = "ファイル内を置換える"
        Me.rb_rep.UseVisualStyleBackColor = True
        '
        'cb_ok
        '
        Me.cb_ok.Location = New System.Drawing.Point(58, 205)
        Me.cb_ok.Name = "cb_ok"
        Me.cb_ok.Size = New System.Drawing.Size(214, 47)
        Me.cb_ok.TabIndex = 5
        Me.cb_ok.Text = "OK"
        Me.cb_ok.UseVisualStyleBackColor = True
        '
        'cb_close
        '
        Me.cb_close.Location = New System.Drawing.Point(352, 205)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(214, 47)
        Me.cb_close.TabIndex = 6
        Me.cb_close.Text = "閉じる"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(28, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 16)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "品名:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_hinmei
        '
        Me.txt_hinmei.GetNonFormatText = ""
        Me.txt_hinmei.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_hinmei.Location = New System.Drawing.Point(83, 68)
        Me.txt_hinmei.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_hinmei.MaxLength = 25
        Me.txt_hinmei.Name = "txt_hinmei"
        Me.txt_hinmei.OriginalBackColor = System.Drawing.Color.White
        Me.txt_hinmei.OriginalText = ""
        Me.txt_hinmei.Size = New System.Drawing.Size(464, 23)
        Me.txt_hinmei.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(28, 102)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 16)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "備考:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_biko
        '
        Me.txt_biko.GetNonFormatText = ""
        Me.txt_biko.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_biko.Location = New System.Drawing.Point(83, 99)
        Me.txt_biko.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_biko.MaxLength = 14
        Me.txt_biko.Name = "txt_biko"
        Me.txt_biko.OriginalBackColor = System.Drawing.Color.White
        Me.txt_biko.OriginalText = ""
        Me.txt_biko.Size = New System.Drawing.Size(464, 23)
        Me.txt_biko.TabIndex = 9
        '
        'frm_con_cvs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(644, 268)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt_biko)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_hinmei)
        Me.Controls.Add(Me.cb_close)
        Me.Controls.Add(Me.cb_ok)
        Me.Controls.Add(Me.rb_rep)
        Me.Controls.Add(Me.rb_add)
        Me.Controls.Add(Me.cb_ref)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_filename)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_con_cvs"
        Me.Text = "ヤマト収納代行出力指定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_filename As ExTextBoxs.ExTextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents cb_ref As Button
    Friend WithEvents rb_add As RadioButton
    Friend WithEvents rb_rep As RadioButton
    Friend WithEvents cb_ok As Button
    Friend WithEvents cb_close As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents txt_hinmei As ExTextBoxs.ExTextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txt_biko As ExTextBoxs.ExTextBox
End Class
