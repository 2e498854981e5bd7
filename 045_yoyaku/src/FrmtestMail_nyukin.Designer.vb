<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmtestMail_nyukin
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cb_new = New System.Windows.Forms.Button()
        Me.cb_del = New System.Windows.Forms.Button()
        Me.cb_save = New System.Windows.Forms.Button()
        Me.cb_select = New System.Windows.Forms.Button()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_test = New System.Windows.Forms.Button()
        Me.rt_honbun = New System.Windows.Forms.RichTextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txt_kenmei = New ExTextBoxs.ExTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txt_hinagata = New ExTextBoxs.ExTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txt_mail = New ExTextBoxs.ExTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.cmb_nyukin = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmb_syurui = New System.Windows.Forms.ComboBox()
        Me.flp_button = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.rt_honbun, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel4, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel5, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 6
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 63.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(670, 515)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb_new)
        Me.Panel2.Controls.Add(Me.cb_del)
        Me.Panel2.Controls.Add(Me.cb_save)
        Me.Panel2.Controls.Add(Me.cb_select)
        Me.Panel2.Controls.Add(Me.cb_close)
        Me.Panel2.Controls.Add(Me.cb_test)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(4, 456)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(662, 55)
        Me.Panel2.TabIndex = 2
        '
        'cb_new
        '
        Me.cb_new.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_new.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_new.Location = New System.Drawing.Point(448, 0)
        Me.cb_new.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_new.Name = "cb_new"
        Me.cb_new.Size = New System.Drawing.Size(112, 55)
        Me.cb_new.TabIndex = 5
        Me.cb_new.Text = "新規"
        Me.cb_new.UseVisualStyleBackColor = True
        '
        'cb_del
        '
        Me.cb_del.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_del.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_del.Location = New System.Drawing.Point(336, 0)
        Me.cb_del.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_del.Name = "cb_del"
        Me.cb_del.Size = New System.Drawing.Size(112, 55)
        Me.cb_del.TabIndex = 4
        Me.cb_del.Text = "削除"
        Me.cb_del.UseVisualStyleBackColor = True
        '
        'cb_save
        '
        Me.cb_save.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_save.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_save.Location = New System.Drawing.Point(224, 0)
        Me.cb_save.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_save.Name = "cb_save"
        Me.cb_save.Size = New System.Drawing.Size(112, 55)
        Me.cb_save.TabIndex = 0
        Me.cb_save.Text = "保存"
        Me.cb_save.UseVisualStyleBackColor = True
        '
        'cb_select
        '
        Me.cb_select.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_select.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_select.Location = New System.Drawing.Point(112, 0)
        Me.cb_select.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_select.Name = "cb_select"
        Me.cb_select.Size = New System.Drawing.Size(112, 55)
        Me.cb_select.TabIndex = 3
        Me.cb_select.Text = "選択"
        Me.cb_select.UseVisualStyleBackColor = True
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_close.Location = New System.Drawing.Point(562, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(100, 55)
        Me.cb_close.TabIndex = 2
        Me.cb_close.Text = "閉じる"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_test
        '
        Me.cb_test.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_test.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_test.Location = New System.Drawing.Point(0, 0)
        Me.cb_test.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_test.Name = "cb_test"
        Me.cb_test.Size = New System.Drawing.Size(112, 55)
        Me.cb_test.TabIndex = 1
        Me.cb_test.Text = "テストメール送信"
        Me.cb_test.UseVisualStyleBackColor = True
        '
        'rt_honbun
        '
        Me.rt_honbun.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rt_honbun.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.rt_honbun.Location = New System.Drawing.Point(4, 122)
        Me.rt_honbun.Margin = New System.Windows.Forms.Padding(4)
        Me.rt_honbun.MaxLength = 4000
        Me.rt_honbun.Name = "rt_honbun"
        Me.rt_honbun.Size = New System.Drawing.Size(662, 326)
        Me.rt_honbun.TabIndex = 0
        Me.rt_honbun.Text = ""
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txt_kenmei)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 90)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(670, 28)
        Me.Panel1.TabIndex = 4
        '
        'txt_kenmei
        '
        Me.txt_kenmei.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_kenmei.GetNonFormatText = ""
        Me.txt_kenmei.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_kenmei.Location = New System.Drawing.Point(87, 0)
        Me.txt_kenmei.MaxLength = 255
        Me.txt_kenmei.Name = "txt_kenmei"
        Me.txt_kenmei.OriginalBackColor = System.Drawing.Color.White
        Me.txt_kenmei.OriginalText = ""
        Me.txt_kenmei.Size = New System.Drawing.Size(583, 23)
        Me.txt_kenmei.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 28)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "件名:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.txt_hinagata)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 62)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(670, 28)
        Me.Panel3.TabIndex = 5
        '
        'txt_hinagata
        '
        Me.txt_hinagata.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_hinagata.GetNonFormatText = ""
        Me.txt_hinagata.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_hinagata.Location = New System.Drawing.Point(88, 0)
        Me.txt_hinagata.MaxLength = 50
        Me.txt_hinagata.Name = "txt_hinagata"
        Me.txt_hinagata.OriginalBackColor = System.Drawing.Color.White
        Me.txt_hinagata.OriginalText = ""
        Me.txt_hinagata.Size = New System.Drawing.Size(582, 23)
        Me.txt_hinagata.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 28)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "雛形名："
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.txt_mail)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 35)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(670, 27)
        Me.Panel4.TabIndex = 6
        '
        'txt_mail
        '
        Me.txt_mail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_mail.GetNonFormatText = ""
        Me.txt_mail.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt_mail.Location = New System.Drawing.Point(132, 0)
        Me.txt_mail.MaxLength = 155
        Me.txt_mail.Name = "txt_mail"
        Me.txt_mail.OriginalBackColor = System.Drawing.Color.White
        Me.txt_mail.OriginalText = ""
        Me.txt_mail.Size = New System.Drawing.Size(538, 23)
        Me.txt_mail.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(132, 27)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "送信アドレス："
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.cmb_nyukin)
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(3, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(664, 29)
        Me.Panel5.TabIndex = 7
        '
        'cmb_nyukin
        '
        Me.cmb_nyukin.Dock = System.Windows.Forms.DockStyle.Left
        Me.cmb_nyukin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_nyukin.FormattingEnabled = True
        Me.cmb_nyukin.Location = New System.Drawing.Point(132, 0)
        Me.cmb_nyukin.Name = "cmb_nyukin"
        Me.cmb_nyukin.Size = New System.Drawing.Size(317, 24)
        Me.cmb_nyukin.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(132, 29)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "支払方法："
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.AutoScroll = True
        Me.SplitContainer1.Panel1.Controls.Add(Me.TableLayoutPanel2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TableLayoutPanel1)
        Me.SplitContainer1.Size = New System.Drawing.Size(946, 515)
        Me.SplitContainer1.SplitterDistance = 272
        Me.SplitContainer1.TabIndex = 1
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.cmb_syurui, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.flp_button, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(272, 515)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'cmb_syurui
        '
        Me.cmb_syurui.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmb_syurui.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_syurui.FormattingEnabled = True
        Me.cmb_syurui.Location = New System.Drawing.Point(3, 3)
        Me.cmb_syurui.Name = "cmb_syurui"
        Me.cmb_syurui.Size = New System.Drawing.Size(266, 24)
        Me.cmb_syurui.TabIndex = 1
        '
        'flp_button
        '
        Me.flp_button.AutoScroll = True
        Me.flp_button.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flp_button.Location = New System.Drawing.Point(3, 35)
        Me.flp_button.Name = "flp_button"
        Me.flp_button.Size = New System.Drawing.Size(266, 477)
        Me.flp_button.TabIndex = 2
        '
        'FrmtestMail_nyukin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(946, 515)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmtestMail_nyukin"
        Me.Text = "入金確認連絡メール雛形作成"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents cb_test As System.Windows.Forms.Button
    Friend WithEvents rt_honbun As System.Windows.Forms.RichTextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txt_kenmei As ExTextBoxs.ExTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cmb_syurui As System.Windows.Forms.ComboBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents flp_button As System.Windows.Forms.Panel
    Friend WithEvents cb_save As System.Windows.Forms.Button
    Friend WithEvents cb_select As System.Windows.Forms.Button
    Friend WithEvents txt_hinagata As ExTextBoxs.ExTextBox
    Friend WithEvents cb_del As System.Windows.Forms.Button
    Friend WithEvents cb_new As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txt_mail As ExTextBoxs.ExTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmb_nyukin As System.Windows.Forms.ComboBox
End Class
