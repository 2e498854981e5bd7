Imports cmn.cmnModule
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DMSyohin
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbo_dentype = New System.Windows.Forms.ComboBox()
        Me.txt_top = New ExTextBoxs.ExTextBox()
        Me.txt_left = New ExTextBoxs.ExTextBox()
        Me.ExTextBox4 = New ExTextBoxs.ExTextBox()
        Me.ExTextBox3 = New ExTextBoxs.ExTextBox()
        Me.ExTextBox2 = New ExTextBoxs.ExTextBox()
        Me.ExTextBox1 = New ExTextBoxs.ExTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_ymargin = New ExTextBoxs.ExTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_ymargin2 = New ExTextBoxs.ExTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txt_ymargin3 = New ExTextBoxs.ExTextBox()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(428, 60)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(126, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "フォント選択"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(428, 147)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(126, 23)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "フォント選択"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(428, 231)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(126, 23)
        Me.Button3.TabIndex = 5
        Me.Button3.Text = "フォント選択"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(428, 313)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(126, 23)
        Me.Button4.TabIndex = 7
        Me.Button4.Text = "フォント選択"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "左位置"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(141, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 16)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "mm"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(319, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 16)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "mm"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(188, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "上位置"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(12, 445)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(221, 32)
        Me.Button5.TabIndex = 14
        Me.Button5.Text = "印刷実行"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(334, 445)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(221, 32)
        Me.Button6.TabIndex = 15
        Me.Button6.Text = "閉じる"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(9, 372)
        Me.Label5.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(513, 23)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "送り状種類"
        '
        'cbo_dentype
        '
        Me.cbo_dentype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_dentype.DropDownWidth = 508
        Me.cbo_dentype.FormattingEnabled = True
        Me.cbo_dentype.Location = New System.Drawing.Point(12, 400)
        Me.cbo_dentype.Margin = New System.Windows.Forms.Padding(5)
        Me.cbo_dentype.Name = "cbo_dentype"
        Me.cbo_dentype.Size = New System.Drawing.Size(542, 24)
        Me.cbo_dentype.TabIndex = 22
        '
        'txt_top
        '
        Me.txt_top.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.UValue
        Me.txt_top.Format = "#,##0.0"
        Me.txt_top.GetNonFormatText = ""
        Me.txt_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_top.Location = New System.Drawing.Point(251, 13)
        Me.txt_top.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_top.Name = "txt_top"
        Me.txt_top.OriginalBackColor = System.Drawing.Color.White
        Me.txt_top.OriginalText = ""
        Me.txt_top.Size = New System.Drawing.Size(61, 23)
        Me.txt_top.TabIndex = 9
        Me.txt_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_left
        '
        Me.txt_left.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.UValue
        Me.txt_left.Format = "#,##0.0"
        Me.txt_left.GetNonFormatText = ""
        Me.txt_left.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_left.Location = New System.Drawing.Point(73, 13)
        Me.txt_left.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_left.Name = "txt_left"
        Me.txt_left.OriginalBackColor = System.Drawing.Color.White
        Me.txt_left.OriginalText = ""
        Me.txt_left.Size = New System.Drawing.Size(61, 23)
        Me.txt_left.TabIndex = 8
        Me.txt_left.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ExTextBox4
        '
        Me.ExTextBox4.GetNonFormatText = ""
        Me.ExTextBox4.Location = New System.Drawing.Point(13, 312)
        Me.ExTextBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.ExTextBox4.Name = "ExTextBox4"
        Me.ExTextBox4.OriginalBackColor = System.Drawing.Color.White
        Me.ExTextBox4.OriginalText = ""
        Me.ExTextBox4.Size = New System.Drawing.Size(410, 23)
        Me.ExTextBox4.TabIndex = 6
        '
        'ExTextBox3
        '
        Me.ExTextBox3.GetNonFormatText = ""
        Me.ExTextBox3.Location = New System.Drawing.Point(13, 228)
        Me.ExTextBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.ExTextBox3.Name = "ExTextBox3"
        Me.ExTextBox3.OriginalBackColor = System.Drawing.Color.White
        Me.ExTextBox3.OriginalText = ""
        Me.ExTextBox3.Size = New System.Drawing.Size(410, 23)
        Me.ExTextBox3.TabIndex = 4
        '
        'ExTextBox2
        '
        Me.ExTextBox2.GetNonFormatText = ""
        Me.ExTextBox2.Location = New System.Drawing.Point(13, 144)
        Me.ExTextBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.ExTextBox2.Name = "ExTextBox2"
        Me.ExTextBox2.OriginalBackColor = System.Drawing.Color.White
        Me.ExTextBox2.OriginalText = ""
        Me.ExTextBox2.Size = New System.Drawing.Size(410, 23)
        Me.ExTextBox2.TabIndex = 2
        '
        'ExTextBox1
        '
        Me.ExTextBox1.GetNonFormatText = ""
        Me.ExTextBox1.Location = New System.Drawing.Point(13, 60)
        Me.ExTextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.ExTextBox1.Name = "ExTextBox1"
        Me.ExTextBox1.OriginalBackColor = System.Drawing.Color.White
        Me.ExTextBox1.OriginalText = ""
        Me.ExTextBox1.Size = New System.Drawing.Size(410, 23)
        Me.ExTextBox1.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(157, 109)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 16)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "mm"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(9, 105)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 16)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "上下間隔"
        '
        'txt_ymargin
        '
        Me.txt_ymargin.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.UValue
        Me.txt_ymargin.Format = "#,##0.0"
        Me.txt_ymargin.GetNonFormatText = ""
        Me.txt_ymargin.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_ymargin.Location = New System.Drawing.Point(89, 102)
        Me.txt_ymargin.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_ymargin.Name = "txt_ymargin"
        Me.txt_ymargin.OriginalBackColor = System.Drawing.Color.White
        Me.txt_ymargin.OriginalText = ""
        Me.txt_ymargin.Size = New System.Drawing.Size(61, 23)
        Me.txt_ymargin.TabIndex = 23
        Me.txt_ymargin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(157, 193)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 16)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "mm"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 189)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 16)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "上下間隔"
        '
        'txt_ymargin2
        '
        Me.txt_ymargin2.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.UValue
        Me.txt_ymargin2.Format = "#,##0.0"
        Me.txt_ymargin2.GetNonFormatText = ""
        Me.txt_ymargin2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_ymargin2.Location = New System.Drawing.Point(89, 186)
        Me.txt_ymargin2.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_ymargin2.Name = "txt_ymargin2"
        Me.txt_ymargin2.OriginalBackColor = System.Drawing.Color.White
        Me.txt_ymargin2.OriginalText = ""
        Me.txt_ymargin2.Size = New System.Drawing.Size(61, 23)
        Me.txt_ymargin2.TabIndex = 26
        Me.txt_ymargin2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(157, 277)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 16)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "mm"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(9, 273)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 16)
        Me.Label11.TabIndex = 30
        Me.Label11.Text = "上下間隔"
        '
        'txt_ymargin3
        '
        Me.txt_ymargin3.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.UValue
        Me.txt_ymargin3.Format = "#,##0.0"
        Me.txt_ymargin3.GetNonFormatText = ""
        Me.txt_ymargin3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_ymargin3.Location = New System.Drawing.Point(89, 270)
        Me.txt_ymargin3.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_ymargin3.Name = "txt_ymargin3"
        Me.txt_ymargin3.OriginalBackColor = System.Drawing.Color.White
        Me.txt_ymargin3.OriginalText = ""
        Me.txt_ymargin3.Size = New System.Drawing.Size(61, 23)
        Me.txt_ymargin3.TabIndex = 29
        Me.txt_ymargin3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DMSyohin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(568, 499)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txt_ymargin3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txt_ymargin2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txt_ymargin)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cbo_dentype)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_top)
        Me.Controls.Add(Me.txt_left)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.ExTextBox4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.ExTextBox3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.ExTextBox2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ExTextBox1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "DMSyohin"
        Me.Text = "DM用伝票作成"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ExTextBox1 As ExTextBoxs.ExTextBox
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ExTextBox2 As ExTextBoxs.ExTextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ExTextBox3 As ExTextBoxs.ExTextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ExTextBox4 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_left As ExTextBoxs.ExTextBox
    Friend WithEvents txt_top As ExTextBoxs.ExTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbo_dentype As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_ymargin As ExTextBoxs.ExTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txt_ymargin2 As ExTextBoxs.ExTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txt_ymargin3 As ExTextBoxs.ExTextBox
End Class
