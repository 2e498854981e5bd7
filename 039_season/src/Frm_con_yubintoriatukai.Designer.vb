<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_con_yubintoriatukai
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
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_tusin = New ExTextBoxs.ExTextBox()
        Me.cb_calendar = New System.Windows.Forms.Button()
        Me.txt_kigen_dt = New ExTextBoxs.ExTextBox()
        Me.chk_kigen = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_print_amount = New ExTextBoxs.ExTextBox()
        Me.txt_print_su = New ExTextBoxs.ExTextBox()
        Me.chk_custno = New System.Windows.Forms.CheckBox()
        Me.chk_hassou = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_ok = New System.Windows.Forms.Button()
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
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 59.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(637, 348)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txt_tusin)
        Me.Panel1.Controls.Add(Me.cb_calendar)
        Me.Panel1.Controls.Add(Me.txt_kigen_dt)
        Me.Panel1.Controls.Add(Me.chk_kigen)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txt_print_amount)
        Me.Panel1.Controls.Add(Me.txt_print_su)
        Me.Panel1.Controls.Add(Me.chk_custno)
        Me.Panel1.Controls.Add(Me.chk_hassou)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(631, 283)
        Me.Panel1.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "通信欄"
        '
        'txt_tusin
        '
        Me.txt_tusin.GetNonFormatText = ""
        Me.txt_tusin.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_tusin.Location = New System.Drawing.Point(18, 123)
        Me.txt_tusin.MaxLength = 500
        Me.txt_tusin.Multiline = True
        Me.txt_tusin.Name = "txt_tusin"
        Me.txt_tusin.OriginalBackColor = System.Drawing.Color.White
        Me.txt_tusin.OriginalText = ""
        Me.txt_tusin.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_tusin.Size = New System.Drawing.Size(593, 64)
        Me.txt_tusin.TabIndex = 5
        '
        'cb_calendar
        '
        Me.cb_calendar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_calendar.Enabled = False
        Me.cb_calendar.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_calendar.Location = New System.Drawing.Point(267, 68)
        Me.cb_calendar.Name = "cb_calendar"
        Me.cb_calendar.Size = New System.Drawing.Size(27, 23)
        Me.cb_calendar.TabIndex = 4
        Me.cb_calendar.TabStop = False
        Me.cb_calendar.Text = "▼"
        Me.cb_calendar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cb_calendar.UseVisualStyleBackColor = True
        '
        'txt_kigen_dt
        '
        Me.txt_kigen_dt.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Date
        Me.txt_kigen_dt.Enabled = False
        Me.txt_kigen_dt.Format = "yyyy/MM/dd"
        Me.txt_kigen_dt.GetNonFormatText = ""
        Me.txt_kigen_dt.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_kigen_dt.Location = New System.Drawing.Point(179, 68)
        Me.txt_kigen_dt.MaxLength = 8
        Me.txt_kigen_dt.Name = "txt_kigen_dt"
        Me.txt_kigen_dt.OriginalBackColor = System.Drawing.Color.White
        Me.txt_kigen_dt.OriginalText = ""
        Me.txt_kigen_dt.Size = New System.Drawing.Size(88, 23)
        Me.txt_kigen_dt.TabIndex = 3
        Me.txt_kigen_dt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chk_kigen
        '
        Me.chk_kigen.Location = New System.Drawing.Point(18, 69)
        Me.chk_kigen.Name = "chk_kigen"
        Me.chk_kigen.Size = New System.Drawing.Size(155, 23)
        Me.chk_kigen.TabIndex = 2
        Me.chk_kigen.Text = "支払期限を表示"
        Me.chk_kigen.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(15, 236)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 23)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "印刷金額:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(15, 206)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 23)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "印刷枚数:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_print_amount
        '
        Me.txt_print_amount.AvailableType = CType(ExTextBoxs.ExTextBox.EnumAvailableType.Int, ExTextBoxs.ExTextBox.EnumAvailableType)
        Me.txt_print_amount.Format = "#,##0"
        Me.txt_print_amount.GetNonFormatText = ""
        Me.txt_print_amount.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_print_amount.Location = New System.Drawing.Point(108, 236)
        Me.txt_print_amount.MaxLength = 7
        Me.txt_print_amount.Name = "txt_print_amount"
        Me.txt_print_amount.OriginalBackColor = System.Drawing.Color.White
        Me.txt_print_amount.OriginalText = ""
        Me.txt_print_amount.Size = New System.Drawing.Size(90, 23)
        Me.txt_print_amount.TabIndex = 7
        Me.txt_print_amount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_print_su
        '
        Me.txt_print_su.AvailableType = CType(ExTextBoxs.ExTextBox.EnumAvailableType.Int, ExTextBoxs.ExTextBox.EnumAvailableType)
        Me.txt_print_su.Format = "#,##0"
        Me.txt_print_su.GetNonFormatText = "1"
        Me.txt_print_su.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_print_su.Location = New System.Drawing.Point(108, 206)
        Me.txt_print_su.MaxLength = 4
        Me.txt_print_su.Name = "txt_print_su"
        Me.txt_print_su.OriginalBackColor = System.Drawing.Color.White
        Me.txt_print_su.OriginalText = "1"
        Me.txt_print_su.Size = New System.Drawing.Size(52, 23)
        Me.txt_print_su.TabIndex = 6
        Me.txt_print_su.Text = "1"
        Me.txt_print_su.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chk_custno
        '
        Me.chk_custno.Location = New System.Drawing.Point(18, 39)
        Me.chk_custno.Name = "chk_custno"
        Me.chk_custno.Size = New System.Drawing.Size(155, 23)
        Me.chk_custno.TabIndex = 1
        Me.chk_custno.Text = "お客様番号を表示"
        Me.chk_custno.UseVisualStyleBackColor = True
        '
        'chk_hassou
        '
        Me.chk_hassou.Location = New System.Drawing.Point(18, 9)
        Me.chk_hassou.Name = "chk_hassou"
        Me.chk_hassou.Size = New System.Drawing.Size(219, 23)
        Me.chk_hassou.TabIndex = 0
        Me.chk_hassou.Text = "口座名・口座番号を表示"
        Me.chk_hassou.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb_close)
        Me.Panel2.Controls.Add(Me.cb_ok)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 292)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(631, 53)
        Me.Panel2.TabIndex = 1
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_close.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(506, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 53)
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
        Me.cb_ok.Size = New System.Drawing.Size(125, 53)
        Me.cb_ok.TabIndex = 0
        Me.cb_ok.TabStop = False
        Me.cb_ok.Text = "OK"
        Me.cb_ok.UseVisualStyleBackColor = True
        '
        'Frm_con_yubintoriatukai
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(637, 348)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_con_yubintoriatukai"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "条件指定"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As Windows.Forms.Panel
    Friend WithEvents Panel2 As Windows.Forms.Panel
    Friend WithEvents cb_ok As Windows.Forms.Button
    Friend WithEvents chk_custno As Windows.Forms.CheckBox
    Friend WithEvents chk_hassou As Windows.Forms.CheckBox
    Friend WithEvents cb_close As Windows.Forms.Button
    Friend WithEvents txt_print_amount As ExTextBoxs.ExTextBox
    Friend WithEvents txt_print_su As ExTextBoxs.ExTextBox
    Friend WithEvents Label2 As Windows.Forms.Label
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents Label3 As Windows.Forms.Label
    Friend WithEvents txt_tusin As ExTextBoxs.ExTextBox
    Friend WithEvents cb_calendar As Windows.Forms.Button
    Friend WithEvents txt_kigen_dt As ExTextBoxs.ExTextBox
    Friend WithEvents chk_kigen As Windows.Forms.CheckBox
End Class
