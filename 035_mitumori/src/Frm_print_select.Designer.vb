<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_print_select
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
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_ok = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rb_nouhin = New System.Windows.Forms.RadioButton()
        Me.rb_seikyu = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 57.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(289, 130)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.cb_close)
        Me.Panel3.Controls.Add(Me.cb_ok)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 76)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(283, 51)
        Me.Panel3.TabIndex = 5
        '
        'cb_close
        '
        Me.cb_close.BackColor = System.Drawing.SystemColors.Control
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_close.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(158, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 51)
        Me.cb_close.TabIndex = 1
        Me.cb_close.TabStop = False
        Me.cb_close.Text = "閉じる"
        Me.cb_close.UseVisualStyleBackColor = False
        '
        'cb_ok
        '
        Me.cb_ok.BackColor = System.Drawing.SystemColors.Control
        Me.cb_ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_ok.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_ok.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_ok.Location = New System.Drawing.Point(0, 0)
        Me.cb_ok.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_ok.Name = "cb_ok"
        Me.cb_ok.Size = New System.Drawing.Size(125, 51)
        Me.cb_ok.TabIndex = 0
        Me.cb_ok.TabStop = False
        Me.cb_ok.Text = "OK"
        Me.cb_ok.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rb_nouhin)
        Me.Panel1.Controls.Add(Me.rb_seikyu)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(283, 67)
        Me.Panel1.TabIndex = 0
        '
        'rb_nouhin
        '
        Me.rb_nouhin.Location = New System.Drawing.Point(150, 23)
        Me.rb_nouhin.Name = "rb_nouhin"
        Me.rb_nouhin.Size = New System.Drawing.Size(108, 20)
        Me.rb_nouhin.TabIndex = 1
        Me.rb_nouhin.Text = "納品書"
        Me.rb_nouhin.UseVisualStyleBackColor = True
        '
        'rb_seikyu
        '
        Me.rb_seikyu.Checked = True
        Me.rb_seikyu.Location = New System.Drawing.Point(52, 23)
        Me.rb_seikyu.Name = "rb_seikyu"
        Me.rb_seikyu.Size = New System.Drawing.Size(92, 20)
        Me.rb_seikyu.TabIndex = 0
        Me.rb_seikyu.TabStop = True
        Me.rb_seikyu.Text = "請求書"
        Me.rb_seikyu.UseVisualStyleBackColor = True
        '
        'Frm_print_select
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(289, 130)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_print_select"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "印刷種類"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents cb_close As Button
    Friend WithEvents cb_ok As Button
    Friend WithEvents rb_nouhin As RadioButton
    Friend WithEvents rb_seikyu As RadioButton
End Class
