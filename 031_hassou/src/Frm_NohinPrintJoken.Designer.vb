<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_NohinPrintJoken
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
        Me.rb_nohin = New System.Windows.Forms.RadioButton()
        Me.rb_meisai = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rb_tate = New System.Windows.Forms.RadioButton()
        Me.rb_yoko = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_ok = New System.Windows.Forms.Button()
        Me.rb_tate2 = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 68.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(255, 322)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rb_nohin)
        Me.Panel1.Controls.Add(Me.rb_meisai)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(249, 248)
        Me.Panel1.TabIndex = 0
        '
        'rb_nohin
        '
        Me.rb_nohin.AutoSize = True
        Me.rb_nohin.Checked = True
        Me.rb_nohin.Location = New System.Drawing.Point(36, 18)
        Me.rb_nohin.Name = "rb_nohin"
        Me.rb_nohin.Size = New System.Drawing.Size(154, 20)
        Me.rb_nohin.TabIndex = 0
        Me.rb_nohin.TabStop = True
        Me.rb_nohin.Text = "納品書を印刷する"
        Me.rb_nohin.UseVisualStyleBackColor = True
        '
        'rb_meisai
        '
        Me.rb_meisai.AutoSize = True
        Me.rb_meisai.Location = New System.Drawing.Point(36, 201)
        Me.rb_meisai.Name = "rb_meisai"
        Me.rb_meisai.Size = New System.Drawing.Size(202, 20)
        Me.rb_meisai.TabIndex = 2
        Me.rb_meisai.TabStop = True
        Me.rb_meisai.Text = "お届け明細票を印刷する"
        Me.rb_meisai.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rb_tate2)
        Me.GroupBox1.Controls.Add(Me.rb_tate)
        Me.GroupBox1.Controls.Add(Me.rb_yoko)
        Me.GroupBox1.Location = New System.Drawing.Point(24, 19)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(191, 161)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'rb_tate
        '
        Me.rb_tate.AutoSize = True
        Me.rb_tate.Checked = True
        Me.rb_tate.Location = New System.Drawing.Point(20, 38)
        Me.rb_tate.Name = "rb_tate"
        Me.rb_tate.Size = New System.Drawing.Size(154, 20)
        Me.rb_tate.TabIndex = 0
        Me.rb_tate.Text = "Ａ４縦レイアウト"
        Me.rb_tate.UseVisualStyleBackColor = True
        '
        'rb_yoko
        '
        Me.rb_yoko.AutoSize = True
        Me.rb_yoko.Location = New System.Drawing.Point(20, 116)
        Me.rb_yoko.Name = "rb_yoko"
        Me.rb_yoko.Size = New System.Drawing.Size(154, 20)
        Me.rb_yoko.TabIndex = 1
        Me.rb_yoko.Text = "Ａ４横レイアウト"
        Me.rb_yoko.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb_close)
        Me.Panel2.Controls.Add(Me.cb_ok)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 257)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(249, 62)
        Me.Panel2.TabIndex = 1
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_close.Location = New System.Drawing.Point(135, 0)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(114, 62)
        Me.cb_close.TabIndex = 1
        Me.cb_close.Text = "閉じる"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_ok
        '
        Me.cb_ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_ok.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_ok.Location = New System.Drawing.Point(0, 0)
        Me.cb_ok.Name = "cb_ok"
        Me.cb_ok.Size = New System.Drawing.Size(112, 62)
        Me.cb_ok.TabIndex = 0
        Me.cb_ok.Text = "OK"
        Me.cb_ok.UseVisualStyleBackColor = True
        '
        'rb_tate2
        '
        Me.rb_tate2.AutoSize = True
        Me.rb_tate2.Location = New System.Drawing.Point(18, 77)
        Me.rb_tate2.Name = "rb_tate2"
        Me.rb_tate2.Size = New System.Drawing.Size(162, 20)
        Me.rb_tate2.TabIndex = 2
        Me.rb_tate2.Text = "Ａ４縦レイアウト2"
        Me.rb_tate2.UseVisualStyleBackColor = True
        '
        'Frm_NohinPrintJoken
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(255, 322)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_NohinPrintJoken"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "納品書印刷条件"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents rb_yoko As RadioButton
    Friend WithEvents rb_tate As RadioButton
    Friend WithEvents Panel2 As Panel
    Friend WithEvents cb_close As Button
    Friend WithEvents cb_ok As Button
    Friend WithEvents rb_meisai As RadioButton
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents rb_nohin As RadioButton
    Friend WithEvents rb_tate2 As RadioButton
End Class
