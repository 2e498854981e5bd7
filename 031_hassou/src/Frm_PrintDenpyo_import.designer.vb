<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_PrintDenpyo_import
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_ok = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cb_yupack = New System.Windows.Forms.Button()
        Me.txt_yupack = New ExTextBoxs.ExTextBox()
        Me.chk_yupack = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cb_sagawa = New System.Windows.Forms.Button()
        Me.txt_sagawa = New ExTextBoxs.ExTextBox()
        Me.chk_sagawa = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cb_sollatec = New System.Windows.Forms.Button()
        Me.txt_sollatec = New ExTextBoxs.ExTextBox()
        Me.chk_sollatec = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cb_perikan = New System.Windows.Forms.Button()
        Me.txt_perikan = New ExTextBoxs.ExTextBox()
        Me.chk_perikan = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 85.30806!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(596, 409)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_close)
        Me.Panel1.Controls.Add(Me.cb_ok)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 357)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(590, 49)
        Me.Panel1.TabIndex = 0
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_close.Location = New System.Drawing.Point(484, 0)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(106, 49)
        Me.cb_close.TabIndex = 1
        Me.cb_close.Text = "キャンセル"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_ok
        '
        Me.cb_ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_ok.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_ok.Location = New System.Drawing.Point(0, 0)
        Me.cb_ok.Name = "cb_ok"
        Me.cb_ok.Size = New System.Drawing.Size(106, 49)
        Me.cb_ok.TabIndex = 0
        Me.cb_ok.Text = "OK"
        Me.cb_ok.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GroupBox4)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.GroupBox3)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(590, 348)
        Me.Panel2.TabIndex = 1
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cb_yupack)
        Me.GroupBox4.Controls.Add(Me.txt_yupack)
        Me.GroupBox4.Controls.Add(Me.chk_yupack)
        Me.GroupBox4.Location = New System.Drawing.Point(9, 344)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(572, 83)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "ゆうパック ( ゆうパックプリント ) "
        Me.GroupBox4.Visible = False
        '
        'cb_yupack
        '
        Me.cb_yupack.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_yupack.Location = New System.Drawing.Point(493, 43)
        Me.cb_yupack.Name = "cb_yupack"
        Me.cb_yupack.Size = New System.Drawing.Size(72, 32)
        Me.cb_yupack.TabIndex = 2
        Me.cb_yupack.Text = "参照..."
        Me.cb_yupack.UseVisualStyleBackColor = True
        '
        'txt_yupack
        '
        Me.txt_yupack.GetNonFormatText = ""
        Me.txt_yupack.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt_yupack.Location = New System.Drawing.Point(6, 48)
        Me.txt_yupack.Name = "txt_yupack"
        Me.txt_yupack.OriginalText = ""
        Me.txt_yupack.Size = New System.Drawing.Size(481, 23)
        Me.txt_yupack.TabIndex = 1
        '
        'chk_yupack
        '
        Me.chk_yupack.AutoSize = True
        Me.chk_yupack.Location = New System.Drawing.Point(6, 22)
        Me.chk_yupack.Name = "chk_yupack"
        Me.chk_yupack.Size = New System.Drawing.Size(91, 20)
        Me.chk_yupack.TabIndex = 0
        Me.chk_yupack.Text = "取り込む"
        Me.chk_yupack.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(17, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(467, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "※「取り込む」にチェックを入れないと取り込まれません。"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(280, 16)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "取り込むファイルを指定して下さい。"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cb_sagawa)
        Me.GroupBox3.Controls.Add(Me.txt_sagawa)
        Me.GroupBox3.Controls.Add(Me.chk_sagawa)
        Me.GroupBox3.Location = New System.Drawing.Point(9, 250)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(572, 83)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "佐川 ( e飛伝 ) "
        '
        'cb_sagawa
        '
        Me.cb_sagawa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_sagawa.Location = New System.Drawing.Point(493, 43)
        Me.cb_sagawa.Name = "cb_sagawa"
        Me.cb_sagawa.Size = New System.Drawing.Size(72, 32)
        Me.cb_sagawa.TabIndex = 2
        Me.cb_sagawa.Text = "参照..."
        Me.cb_sagawa.UseVisualStyleBackColor = True
        '
        'txt_sagawa
        '
        Me.txt_sagawa.GetNonFormatText = ""
        Me.txt_sagawa.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt_sagawa.Location = New System.Drawing.Point(6, 48)
        Me.txt_sagawa.Name = "txt_sagawa"
        Me.txt_sagawa.OriginalText = ""
        Me.txt_sagawa.Size = New System.Drawing.Size(481, 23)
        Me.txt_sagawa.TabIndex = 1
        '
        'chk_sagawa
        '
        Me.chk_sagawa.AutoSize = True
        Me.chk_sagawa.Location = New System.Drawing.Point(6, 22)
        Me.chk_sagawa.Name = "chk_sagawa"
        Me.chk_sagawa.Size = New System.Drawing.Size(91, 20)
        Me.chk_sagawa.TabIndex = 0
        Me.chk_sagawa.Text = "取り込む"
        Me.chk_sagawa.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cb_sollatec)
        Me.GroupBox2.Controls.Add(Me.txt_sollatec)
        Me.GroupBox2.Controls.Add(Me.chk_sollatec)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 156)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(572, 83)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "クロネコ ( B2 ) "
        '
        'cb_sollatec
        '
        Me.cb_sollatec.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_sollatec.Location = New System.Drawing.Point(493, 43)
        Me.cb_sollatec.Name = "cb_sollatec"
        Me.cb_sollatec.Size = New System.Drawing.Size(72, 32)
        Me.cb_sollatec.TabIndex = 2
        Me.cb_sollatec.Text = "参照..."
        Me.cb_sollatec.UseVisualStyleBackColor = True
        '
        'txt_sollatec
        '
        Me.txt_sollatec.GetNonFormatText = ""
        Me.txt_sollatec.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt_sollatec.Location = New System.Drawing.Point(6, 48)
        Me.txt_sollatec.Name = "txt_sollatec"
        Me.txt_sollatec.OriginalText = ""
        Me.txt_sollatec.Size = New System.Drawing.Size(481, 23)
        Me.txt_sollatec.TabIndex = 1
        '
        'chk_sollatec
        '
        Me.chk_sollatec.AutoSize = True
        Me.chk_sollatec.Location = New System.Drawing.Point(6, 22)
        Me.chk_sollatec.Name = "chk_sollatec"
        Me.chk_sollatec.Size = New System.Drawing.Size(91, 20)
        Me.chk_sollatec.TabIndex = 0
        Me.chk_sollatec.Text = "取り込む"
        Me.chk_sollatec.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cb_perikan)
        Me.GroupBox1.Controls.Add(Me.txt_perikan)
        Me.GroupBox1.Controls.Add(Me.chk_perikan)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 62)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(572, 83)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ペリカン ( e-発行 ) "
        '
        'cb_perikan
        '
        Me.cb_perikan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_perikan.Location = New System.Drawing.Point(493, 43)
        Me.cb_perikan.Name = "cb_perikan"
        Me.cb_perikan.Size = New System.Drawing.Size(72, 32)
        Me.cb_perikan.TabIndex = 2
        Me.cb_perikan.Text = "参照..."
        Me.cb_perikan.UseVisualStyleBackColor = True
        '
        'txt_perikan
        '
        Me.txt_perikan.GetNonFormatText = ""
        Me.txt_perikan.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt_perikan.Location = New System.Drawing.Point(6, 48)
        Me.txt_perikan.Name = "txt_perikan"
        Me.txt_perikan.OriginalText = ""
        Me.txt_perikan.Size = New System.Drawing.Size(481, 23)
        Me.txt_perikan.TabIndex = 1
        '
        'chk_perikan
        '
        Me.chk_perikan.AutoSize = True
        Me.chk_perikan.Location = New System.Drawing.Point(6, 22)
        Me.chk_perikan.Name = "chk_perikan"
        Me.chk_perikan.Size = New System.Drawing.Size(91, 20)
        Me.chk_perikan.TabIndex = 0
        Me.chk_perikan.Text = "取り込む"
        Me.chk_perikan.UseVisualStyleBackColor = True
        '
        'Frm_PrintDenpyo_import
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(596, 409)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_PrintDenpyo_import"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ファイル指定"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents txt_perikan As ExTextBoxs.ExTextBox
    Friend WithEvents chk_perikan As CheckBox
    Friend WithEvents cb_perikan As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents cb_sagawa As Button
    Friend WithEvents txt_sagawa As ExTextBoxs.ExTextBox
    Friend WithEvents chk_sagawa As CheckBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents cb_sollatec As Button
    Friend WithEvents txt_sollatec As ExTextBoxs.ExTextBox
    Friend WithEvents chk_sollatec As CheckBox
    Friend WithEvents cb_close As Button
    Friend WithEvents cb_ok As Button
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents cb_yupack As Button
    Friend WithEvents txt_yupack As ExTextBoxs.ExTextBox
    Friend WithEvents chk_yupack As CheckBox
End Class
