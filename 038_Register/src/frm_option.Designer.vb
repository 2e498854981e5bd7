<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_option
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
        Me.cmb_layout = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txt_comment2 = New ExTextBoxs.ExTextBox()
        Me.txt_comment1 = New ExTextBoxs.ExTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_top = New ExTextBoxs.ExTextBox()
        Me.txt_left = New ExTextBoxs.ExTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmb_preview = New System.Windows.Forms.ComboBox()
        Me.cmb_reg = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmb_layout
        '
        Me.cmb_layout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_layout.FormattingEnabled = True
        Me.cmb_layout.Items.AddRange(New Object() {"58mm レシート（サーマルプリンタを使用した用紙になります）", "80mm レシート（サーマルプリンタを使用した用紙になります）", "領収書及び控え（A4用紙に領収書と控えを印字します）", "A4領収書（領収書と控えをA4用紙に別々に印刷します）"})
        Me.cmb_layout.Location = New System.Drawing.Point(223, 15)
        Me.cmb_layout.Margin = New System.Windows.Forms.Padding(6)
        Me.cmb_layout.Name = "cmb_layout"
        Me.cmb_layout.Size = New System.Drawing.Size(515, 32)
        Me.cmb_layout.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(779, 332)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.txt_comment2)
        Me.Panel1.Controls.Add(Me.txt_comment1)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txt_top)
        Me.Panel1.Controls.Add(Me.txt_left)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.cmb_preview)
        Me.Panel1.Controls.Add(Me.cmb_reg)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cmb_layout)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(779, 267)
        Me.Panel1.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label11.Location = New System.Drawing.Point(22, 177)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(192, 24)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "レシートへのコメント印字"
        '
        'txt_comment2
        '
        Me.txt_comment2.AvailableType = CType(128, ExTextBoxs.ExTextBox.EnumAvailableType)
        Me.txt_comment2.GetNonFormatText = ""
        Me.txt_comment2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_comment2.Location = New System.Drawing.Point(223, 212)
        Me.txt_comment2.MaxLength = 19
        Me.txt_comment2.Name = "txt_comment2"
        Me.txt_comment2.OriginalBackColor = System.Drawing.Color.White
        Me.txt_comment2.OriginalText = ""
        Me.txt_comment2.Size = New System.Drawing.Size(391, 32)
        Me.txt_comment2.TabIndex = 4
        '
        'txt_comment1
        '
        Me.txt_comment1.AvailableType = CType(128, ExTextBoxs.ExTextBox.EnumAvailableType)
        Me.txt_comment1.GetNonFormatText = ""
        Me.txt_comment1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_comment1.Location = New System.Drawing.Point(223, 174)
        Me.txt_comment1.MaxLength = 19
        Me.txt_comment1.Name = "txt_comment1"
        Me.txt_comment1.OriginalBackColor = System.Drawing.Color.White
        Me.txt_comment1.OriginalText = ""
        Me.txt_comment1.Size = New System.Drawing.Size(391, 32)
        Me.txt_comment1.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label7.Location = New System.Drawing.Point(637, 121)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 24)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "mm"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label7.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.Location = New System.Drawing.Point(640, 76)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 24)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "mm"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.Location = New System.Drawing.Point(469, 121)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(67, 24)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "上余白"
        Me.Label5.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Location = New System.Drawing.Point(469, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 24)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "左余白"
        Me.Label4.Visible = False
        '
        'txt_top
        '
        Me.txt_top.AvailableType = CType(16, ExTextBoxs.ExTextBox.EnumAvailableType)
        Me.txt_top.Format = "#,##0"
        Me.txt_top.GetNonFormatText = ""
        Me.txt_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_top.Location = New System.Drawing.Point(542, 118)
        Me.txt_top.MaxLength = 10
        Me.txt_top.Name = "txt_top"
        Me.txt_top.OriginalBackColor = System.Drawing.Color.White
        Me.txt_top.OriginalText = ""
        Me.txt_top.Size = New System.Drawing.Size(89, 32)
        Me.txt_top.TabIndex = 6
        Me.txt_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_top.Visible = False
        '
        'txt_left
        '
        Me.txt_left.AvailableType = CType(16, ExTextBoxs.ExTextBox.EnumAvailableType)
        Me.txt_left.Format = "#,##0"
        Me.txt_left.GetNonFormatText = ""
        Me.txt_left.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_left.Location = New System.Drawing.Point(545, 73)
        Me.txt_left.MaxLength = 10
        Me.txt_left.Name = "txt_left"
        Me.txt_left.OriginalBackColor = System.Drawing.Color.White
        Me.txt_left.OriginalText = ""
        Me.txt_left.Size = New System.Drawing.Size(89, 32)
        Me.txt_left.TabIndex = 5
        Me.txt_left.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_left.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.Location = New System.Drawing.Point(93, 124)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(121, 24)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "印刷時の動作"
        '
        'cmb_preview
        '
        Me.cmb_preview.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_preview.FormattingEnabled = True
        Me.cmb_preview.Items.AddRange(New Object() {"プレビュー表示", "直接印刷", "印刷しない"})
        Me.cmb_preview.Location = New System.Drawing.Point(223, 121)
        Me.cmb_preview.Name = "cmb_preview"
        Me.cmb_preview.Size = New System.Drawing.Size(195, 32)
        Me.cmb_preview.TabIndex = 2
        '
        'cmb_reg
        '
        Me.cmb_reg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_reg.FormattingEnabled = True
        Me.cmb_reg.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.cmb_reg.Location = New System.Drawing.Point(223, 68)
        Me.cmb_reg.Name = "cmb_reg"
        Me.cmb_reg.Size = New System.Drawing.Size(121, 32)
        Me.cmb_reg.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Location = New System.Drawing.Point(136, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 24)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "レジ番号"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Location = New System.Drawing.Point(40, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(174, 24)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "領収書レイアウト設定"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 267)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(779, 65)
        Me.Panel2.TabIndex = 1
        '
        'Button2
        '
        Me.Button2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button2.Location = New System.Drawing.Point(528, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(251, 65)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "閉じる"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button1.Location = New System.Drawing.Point(0, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(251, 65)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "設定"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'frm_option
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(779, 332)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Meiryo UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.Name = "frm_option"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "レジ設定"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmb_layout As System.Windows.Forms.ComboBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmb_reg As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmb_preview As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_top As ExTextBoxs.ExTextBox
    Friend WithEvents txt_left As ExTextBoxs.ExTextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txt_comment2 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_comment1 As ExTextBoxs.ExTextBox
End Class
