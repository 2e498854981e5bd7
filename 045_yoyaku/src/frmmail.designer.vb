<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmmail
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chk_pop = New System.Windows.Forms.ComboBox()
        Me.txt_hyoji = New ExTextBoxs.ExTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_popport = New ExTextBoxs.ExTextBox()
        Me.txt_popserver = New ExTextBoxs.ExTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txt_port = New ExTextBoxs.ExTextBox()
        Me.txt_fromadd = New ExTextBoxs.ExTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_pwd = New ExTextBoxs.ExTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_acc = New ExTextBoxs.ExTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_smtp = New ExTextBoxs.ExTextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.cb_test = New System.Windows.Forms.Button()
        Me.chk_ssl = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 76.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(797, 559)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(4, 80)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(789, 475)
        Me.Panel1.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.chk_ssl)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.chk_pop)
        Me.GroupBox2.Controls.Add(Me.txt_hyoji)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txt_popport)
        Me.GroupBox2.Controls.Add(Me.txt_popserver)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.txt_port)
        Me.GroupBox2.Controls.Add(Me.txt_fromadd)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txt_pwd)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txt_acc)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txt_smtp)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(789, 475)
        Me.GroupBox2.TabIndex = 22
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "メール"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 348)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 16)
        Me.Label4.TabIndex = 49
        Me.Label4.Text = "認証方法"
        '
        'chk_pop
        '
        Me.chk_pop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.chk_pop.FormattingEnabled = True
        Me.chk_pop.Items.AddRange(New Object() {"認証なし", "POP Before SMTP", "AUTH CRAM-MD5", "AUTH LOGIN", "AUTH PLAIN", "自動"})
        Me.chk_pop.Location = New System.Drawing.Point(13, 373)
        Me.chk_pop.Name = "chk_pop"
        Me.chk_pop.Size = New System.Drawing.Size(152, 24)
        Me.chk_pop.TabIndex = 6
        '
        'txt_hyoji
        '
        Me.txt_hyoji.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_hyoji.GetNonFormatText = ""
        Me.txt_hyoji.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt_hyoji.Location = New System.Drawing.Point(13, 120)
        Me.txt_hyoji.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_hyoji.Name = "txt_hyoji"
        Me.txt_hyoji.OriginalText = ""
        Me.txt_hyoji.Size = New System.Drawing.Size(437, 23)
        Me.txt_hyoji.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 97)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 16)
        Me.Label3.TabIndex = 48
        Me.Label3.Text = "送信元表示名"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(457, 417)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 16)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "Port"
        '
        'txt_popport
        '
        Me.txt_popport.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_popport.GetNonFormatText = "110"
        Me.txt_popport.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt_popport.Location = New System.Drawing.Point(461, 443)
        Me.txt_popport.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_popport.Name = "txt_popport"
        Me.txt_popport.OriginalText = "110"
        Me.txt_popport.Size = New System.Drawing.Size(73, 23)
        Me.txt_popport.TabIndex = 8
        Me.txt_popport.Text = "110"
        '
        'txt_popserver
        '
        Me.txt_popserver.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_popserver.GetNonFormatText = ""
        Me.txt_popserver.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt_popserver.Location = New System.Drawing.Point(16, 443)
        Me.txt_popserver.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_popserver.Name = "txt_popserver"
        Me.txt_popserver.OriginalText = ""
        Me.txt_popserver.Size = New System.Drawing.Size(437, 23)
        Me.txt_popserver.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 420)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 16)
        Me.Label1.TabIndex = 43
        Me.Label1.Text = "POPサーバー"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(456, 159)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(38, 16)
        Me.Label16.TabIndex = 41
        Me.Label16.Text = "Port"
        '
        'txt_port
        '
        Me.txt_port.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_port.GetNonFormatText = "25"
        Me.txt_port.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt_port.Location = New System.Drawing.Point(460, 185)
        Me.txt_port.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_port.Name = "txt_port"
        Me.txt_port.OriginalText = "25"
        Me.txt_port.Size = New System.Drawing.Size(73, 23)
        Me.txt_port.TabIndex = 3
        Me.txt_port.Text = "25"
        '
        'txt_fromadd
        '
        Me.txt_fromadd.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_fromadd.GetNonFormatText = ""
        Me.txt_fromadd.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt_fromadd.Location = New System.Drawing.Point(13, 58)
        Me.txt_fromadd.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_fromadd.Name = "txt_fromadd"
        Me.txt_fromadd.OriginalText = ""
        Me.txt_fromadd.Size = New System.Drawing.Size(437, 23)
        Me.txt_fromadd.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(10, 35)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(141, 16)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = "送信元メールアドレス"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(10, 282)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 16)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "パスワード"
        '
        'txt_pwd
        '
        Me.txt_pwd.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_pwd.GetNonFormatText = ""
        Me.txt_pwd.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt_pwd.Location = New System.Drawing.Point(13, 305)
        Me.txt_pwd.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_pwd.Name = "txt_pwd"
        Me.txt_pwd.OriginalText = ""
        Me.txt_pwd.Size = New System.Drawing.Size(437, 23)
        Me.txt_pwd.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(13, 223)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 16)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "アカウント"
        '
        'txt_acc
        '
        Me.txt_acc.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_acc.GetNonFormatText = ""
        Me.txt_acc.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt_acc.Location = New System.Drawing.Point(13, 245)
        Me.txt_acc.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_acc.Name = "txt_acc"
        Me.txt_acc.OriginalText = ""
        Me.txt_acc.Size = New System.Drawing.Size(437, 23)
        Me.txt_acc.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(13, 159)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(102, 16)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "SMTPサーバー"
        '
        'txt_smtp
        '
        Me.txt_smtp.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_smtp.GetNonFormatText = ""
        Me.txt_smtp.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt_smtp.Location = New System.Drawing.Point(13, 185)
        Me.txt_smtp.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_smtp.Name = "txt_smtp"
        Me.txt_smtp.OriginalText = ""
        Me.txt_smtp.Size = New System.Drawing.Size(437, 23)
        Me.txt_smtp.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.cb_test)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(4, 4)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(789, 68)
        Me.Panel2.TabIndex = 2
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button1.Location = New System.Drawing.Point(294, 0)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(147, 68)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "戻る"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button2.Location = New System.Drawing.Point(147, 0)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(147, 68)
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "保存"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'cb_test
        '
        Me.cb_test.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_test.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_test.Location = New System.Drawing.Point(0, 0)
        Me.cb_test.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_test.Name = "cb_test"
        Me.cb_test.Size = New System.Drawing.Size(147, 68)
        Me.cb_test.TabIndex = 1
        Me.cb_test.Text = "テスト送信"
        Me.cb_test.UseVisualStyleBackColor = True
        '
        'chk_ssl
        '
        Me.chk_ssl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.chk_ssl.FormattingEnabled = True
        Me.chk_ssl.Items.AddRange(New Object() {"なし", "SSL", "TLS"})
        Me.chk_ssl.Location = New System.Drawing.Point(205, 373)
        Me.chk_ssl.Name = "chk_ssl"
        Me.chk_ssl.Size = New System.Drawing.Size(152, 24)
        Me.chk_ssl.TabIndex = 50
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(202, 348)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(199, 16)
        Me.Label5.TabIndex = 51
        Me.Label5.Text = "メール送信時の暗号化の種類"
        '
        'frmmail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(797, 559)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmmail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "メール設定"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt_smtp As ExTextBoxs.ExTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_acc As ExTextBoxs.ExTextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_pwd As ExTextBoxs.ExTextBox
    Friend WithEvents txt_fromadd As ExTextBoxs.ExTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txt_port As ExTextBoxs.ExTextBox
    Friend WithEvents cb_test As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_popport As ExTextBoxs.ExTextBox
    Friend WithEvents txt_popserver As ExTextBoxs.ExTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_hyoji As ExTextBoxs.ExTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chk_pop As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chk_ssl As System.Windows.Forms.ComboBox
End Class
