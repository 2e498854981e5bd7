<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_print_setting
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
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_ok = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl_nohin_dt = New System.Windows.Forms.Label()
        Me.txt_nohin_dt = New ExTextBoxs.ExTextBox()
        Me.lbl_biko = New System.Windows.Forms.Label()
        Me.cb_calendar = New System.Windows.Forms.Button()
        Me.txt_biko4 = New ExTextBoxs.ExTextBox()
        Me.txt_biko3 = New ExTextBoxs.ExTextBox()
        Me.txt_biko2 = New ExTextBoxs.ExTextBox()
        Me.txt_biko1 = New ExTextBoxs.ExTextBox()
        Me.cbo_atena = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 61.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(810, 215)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb_close)
        Me.Panel2.Controls.Add(Me.cb_ok)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 157)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(804, 55)
        Me.Panel2.TabIndex = 2
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_close.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(679, 0)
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
        Me.cb_ok.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_ok.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_ok.Location = New System.Drawing.Point(0, 0)
        Me.cb_ok.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_ok.Name = "cb_ok"
        Me.cb_ok.Size = New System.Drawing.Size(125, 55)
        Me.cb_ok.TabIndex = 0
        Me.cb_ok.TabStop = False
        Me.cb_ok.Text = "OK"
        Me.cb_ok.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lbl_nohin_dt)
        Me.Panel1.Controls.Add(Me.txt_nohin_dt)
        Me.Panel1.Controls.Add(Me.lbl_biko)
        Me.Panel1.Controls.Add(Me.cb_calendar)
        Me.Panel1.Controls.Add(Me.txt_biko4)
        Me.Panel1.Controls.Add(Me.txt_biko3)
        Me.Panel1.Controls.Add(Me.txt_biko2)
        Me.Panel1.Controls.Add(Me.txt_biko1)
        Me.Panel1.Controls.Add(Me.cbo_atena)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(804, 148)
        Me.Panel1.TabIndex = 0
        '
        'lbl_nohin_dt
        '
        Me.lbl_nohin_dt.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_nohin_dt.Location = New System.Drawing.Point(173, 12)
        Me.lbl_nohin_dt.Name = "lbl_nohin_dt"
        Me.lbl_nohin_dt.Size = New System.Drawing.Size(64, 23)
        Me.lbl_nohin_dt.TabIndex = 43
        Me.lbl_nohin_dt.Text = "納品日:"
        Me.lbl_nohin_dt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_nohin_dt.Visible = False
        '
        'txt_nohin_dt
        '
        Me.txt_nohin_dt.AvailableType = CType(160, ExTextBoxs.ExTextBox.EnumAvailableType)
        Me.txt_nohin_dt.Format = "yyyy/MM/dd"
        Me.txt_nohin_dt.GetNonFormatText = ""
        Me.txt_nohin_dt.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_nohin_dt.Location = New System.Drawing.Point(240, 12)
        Me.txt_nohin_dt.MaxLength = 8
        Me.txt_nohin_dt.Name = "txt_nohin_dt"
        Me.txt_nohin_dt.OriginalBackColor = System.Drawing.Color.White
        Me.txt_nohin_dt.OriginalText = ""
        Me.txt_nohin_dt.Size = New System.Drawing.Size(88, 23)
        Me.txt_nohin_dt.TabIndex = 1
        Me.txt_nohin_dt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_nohin_dt.Visible = False
        '
        'lbl_biko
        '
        Me.lbl_biko.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_biko.Location = New System.Drawing.Point(9, 45)
        Me.lbl_biko.Name = "lbl_biko"
        Me.lbl_biko.Size = New System.Drawing.Size(49, 24)
        Me.lbl_biko.TabIndex = 51
        Me.lbl_biko.Text = "備考:"
        Me.lbl_biko.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cb_calendar
        '
        Me.cb_calendar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_calendar.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_calendar.Location = New System.Drawing.Point(328, 12)
        Me.cb_calendar.Name = "cb_calendar"
        Me.cb_calendar.Size = New System.Drawing.Size(27, 23)
        Me.cb_calendar.TabIndex = 2
        Me.cb_calendar.TabStop = False
        Me.cb_calendar.Text = "▼"
        Me.cb_calendar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cb_calendar.UseVisualStyleBackColor = True
        Me.cb_calendar.Visible = False
        '
        'txt_biko4
        '
        Me.txt_biko4.GetNonFormatText = ""
        Me.txt_biko4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_biko4.Location = New System.Drawing.Point(61, 118)
        Me.txt_biko4.MaxLength = 100
        Me.txt_biko4.Name = "txt_biko4"
        Me.txt_biko4.OriginalBackColor = System.Drawing.Color.White
        Me.txt_biko4.OriginalText = ""
        Me.txt_biko4.Size = New System.Drawing.Size(732, 23)
        Me.txt_biko4.TabIndex = 5
        '
        'txt_biko3
        '
        Me.txt_biko3.GetNonFormatText = ""
        Me.txt_biko3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_biko3.Location = New System.Drawing.Point(61, 93)
        Me.txt_biko3.MaxLength = 100
        Me.txt_biko3.Name = "txt_biko3"
        Me.txt_biko3.OriginalBackColor = System.Drawing.Color.White
        Me.txt_biko3.OriginalText = ""
        Me.txt_biko3.Size = New System.Drawing.Size(732, 23)
        Me.txt_biko3.TabIndex = 4
        '
        'txt_biko2
        '
        Me.txt_biko2.GetNonFormatText = ""
        Me.txt_biko2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_biko2.Location = New System.Drawing.Point(61, 69)
        Me.txt_biko2.MaxLength = 100
        Me.txt_biko2.Name = "txt_biko2"
        Me.txt_biko2.OriginalBackColor = System.Drawing.Color.White
        Me.txt_biko2.OriginalText = ""
        Me.txt_biko2.Size = New System.Drawing.Size(732, 23)
        Me.txt_biko2.TabIndex = 3
        '
        'txt_biko1
        '
        Me.txt_biko1.GetNonFormatText = ""
        Me.txt_biko1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_biko1.Location = New System.Drawing.Point(61, 45)
        Me.txt_biko1.MaxLength = 100
        Me.txt_biko1.Name = "txt_biko1"
        Me.txt_biko1.OriginalBackColor = System.Drawing.Color.White
        Me.txt_biko1.OriginalText = ""
        Me.txt_biko1.Size = New System.Drawing.Size(732, 23)
        Me.txt_biko1.TabIndex = 2
        '
        'cbo_atena
        '
        Me.cbo_atena.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_atena.FormattingEnabled = True
        Me.cbo_atena.Items.AddRange(New Object() {"氏名", "会社名"})
        Me.cbo_atena.Location = New System.Drawing.Point(61, 12)
        Me.cbo_atena.Name = "cbo_atena"
        Me.cbo_atena.Size = New System.Drawing.Size(88, 24)
        Me.cbo_atena.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 24)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "宛名:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Frm_nohindt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(810, 215)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_nohindt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "印刷設定"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents cb_close As Button
    Friend WithEvents cb_ok As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents cb_calendar As Button
    Friend WithEvents txt_nohin_dt As ExTextBoxs.ExTextBox
    Friend WithEvents lbl_nohin_dt As Label
    Friend WithEvents cbo_atena As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents lbl_biko As Label
    Friend WithEvents txt_biko4 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_biko3 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_biko2 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_biko1 As ExTextBoxs.ExTextBox
End Class
