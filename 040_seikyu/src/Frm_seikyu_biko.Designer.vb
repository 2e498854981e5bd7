<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_seikyu_biko
    Inherits System.Windows.Forms.Form

    'Form は dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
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
        Me.txt_biko3 = New ExTextBoxs.ExTextBox()
        Me.txt_biko2 = New ExTextBoxs.ExTextBox()
        Me.txt_biko1 = New ExTextBoxs.ExTextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_ok = New System.Windows.Forms.Button()
        Me.txt_biko4 = New ExTextBoxs.ExTextBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 61.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(755, 174)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txt_biko4)
        Me.Panel1.Controls.Add(Me.txt_biko3)
        Me.Panel1.Controls.Add(Me.txt_biko2)
        Me.Panel1.Controls.Add(Me.txt_biko1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(749, 107)
        Me.Panel1.TabIndex = 0
        '
        'txt_biko3
        '
        Me.txt_biko3.GetNonFormatText = ""
        Me.txt_biko3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_biko3.Location = New System.Drawing.Point(8, 56)
        Me.txt_biko3.MaxLength = 100
        Me.txt_biko3.Name = "txt_biko3"
        Me.txt_biko3.OriginalText = ""
        Me.txt_biko3.Size = New System.Drawing.Size(732, 22)
        Me.txt_biko3.TabIndex = 2
        '
        'txt_biko2
        '
        Me.txt_biko2.GetNonFormatText = ""
        Me.txt_biko2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_biko2.Location = New System.Drawing.Point(8, 32)
        Me.txt_biko2.MaxLength = 100
        Me.txt_biko2.Name = "txt_biko2"
        Me.txt_biko2.OriginalText = ""
        Me.txt_biko2.Size = New System.Drawing.Size(732, 22)
        Me.txt_biko2.TabIndex = 1
        '
        'txt_biko1
        '
        Me.txt_biko1.GetNonFormatText = ""
        Me.txt_biko1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_biko1.Location = New System.Drawing.Point(8, 8)
        Me.txt_biko1.MaxLength = 100
        Me.txt_biko1.Name = "txt_biko1"
        Me.txt_biko1.OriginalText = ""
        Me.txt_biko1.Size = New System.Drawing.Size(732, 22)
        Me.txt_biko1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb_close)
        Me.Panel2.Controls.Add(Me.cb_ok)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 116)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(749, 55)
        Me.Panel2.TabIndex = 1
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(449, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 55)
        Me.cb_close.TabIndex = 1
        Me.cb_close.TabStop = False
        Me.cb_close.Text = "キャンセル"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_ok
        '
        Me.cb_ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_ok.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_ok.Location = New System.Drawing.Point(250, 0)
        Me.cb_ok.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_ok.Name = "cb_ok"
        Me.cb_ok.Size = New System.Drawing.Size(125, 55)
        Me.cb_ok.TabIndex = 0
        Me.cb_ok.TabStop = False
        Me.cb_ok.Text = "OK"
        Me.cb_ok.UseVisualStyleBackColor = True
        '
        'txt_biko4
        '
        Me.txt_biko4.GetNonFormatText = ""
        Me.txt_biko4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_biko4.Location = New System.Drawing.Point(8, 81)
        Me.txt_biko4.MaxLength = 100
        Me.txt_biko4.Name = "txt_biko4"
        Me.txt_biko4.OriginalText = ""
        Me.txt_biko4.Size = New System.Drawing.Size(732, 22)
        Me.txt_biko4.TabIndex = 3
        '
        'Frm_seikyu_biko
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(755, 174)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_seikyu_biko"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "備考入力"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents cb_close As Button
    Friend WithEvents cb_ok As Button
    Friend WithEvents txt_biko1 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_biko3 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_biko2 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_biko4 As ExTextBoxs.ExTextBox
End Class
