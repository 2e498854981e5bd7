<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_con_hagaki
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
        Me.chk_yokogaki = New System.Windows.Forms.CheckBox()
        Me.chk_barcode = New System.Windows.Forms.CheckBox()
        Me.chk_kanji = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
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
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(323, 278)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chk_yokogaki)
        Me.Panel1.Controls.Add(Me.chk_barcode)
        Me.Panel1.Controls.Add(Me.chk_kanji)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txt_print_su)
        Me.Panel1.Controls.Add(Me.chk_custno)
        Me.Panel1.Controls.Add(Me.chk_hassou)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(317, 213)
        Me.Panel1.TabIndex = 0
        '
        'chk_yokogaki
        '
        Me.chk_yokogaki.Location = New System.Drawing.Point(34, 75)
        Me.chk_yokogaki.Name = "chk_yokogaki"
        Me.chk_yokogaki.Size = New System.Drawing.Size(274, 23)
        Me.chk_yokogaki.TabIndex = 2
        Me.chk_yokogaki.Text = "住所/宛名を横書きにする"
        Me.chk_yokogaki.UseVisualStyleBackColor = True
        '
        'chk_barcode
        '
        Me.chk_barcode.Location = New System.Drawing.Point(34, 141)
        Me.chk_barcode.Name = "chk_barcode"
        Me.chk_barcode.Size = New System.Drawing.Size(274, 23)
        Me.chk_barcode.TabIndex = 4
        Me.chk_barcode.Text = "カスタマバーコードを表示"
        Me.chk_barcode.UseVisualStyleBackColor = True
        '
        'chk_kanji
        '
        Me.chk_kanji.Location = New System.Drawing.Point(34, 108)
        Me.chk_kanji.Name = "chk_kanji"
        Me.chk_kanji.Size = New System.Drawing.Size(274, 23)
        Me.chk_kanji.TabIndex = 3
        Me.chk_kanji.Text = "住所の数字を漢数字に変換する" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.chk_kanji.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(26, 175)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 23)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "印刷枚数:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_print_su
        '
        Me.txt_print_su.AvailableType = CType(16, ExTextBoxs.ExTextBox.EnumAvailableType)
        Me.txt_print_su.Format = "#,##0"
        Me.txt_print_su.GetNonFormatText = "1"
        Me.txt_print_su.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_print_su.Location = New System.Drawing.Point(119, 175)
        Me.txt_print_su.MaxLength = 4
        Me.txt_print_su.Name = "txt_print_su"
        Me.txt_print_su.OriginalText = "1"
        Me.txt_print_su.Size = New System.Drawing.Size(52, 23)
        Me.txt_print_su.TabIndex = 5
        Me.txt_print_su.Text = "1"
        Me.txt_print_su.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chk_custno
        '
        Me.chk_custno.Location = New System.Drawing.Point(34, 42)
        Me.chk_custno.Name = "chk_custno"
        Me.chk_custno.Size = New System.Drawing.Size(155, 23)
        Me.chk_custno.TabIndex = 1
        Me.chk_custno.Text = "お客様番号を表示"
        Me.chk_custno.UseVisualStyleBackColor = True
        '
        'chk_hassou
        '
        Me.chk_hassou.Location = New System.Drawing.Point(34, 9)
        Me.chk_hassou.Name = "chk_hassou"
        Me.chk_hassou.Size = New System.Drawing.Size(155, 23)
        Me.chk_hassou.TabIndex = 0
        Me.chk_hassou.Text = "発送元を表示"
        Me.chk_hassou.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb_close)
        Me.Panel2.Controls.Add(Me.cb_ok)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 222)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(317, 53)
        Me.Panel2.TabIndex = 1
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_close.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(192, 0)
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
        'Frm_con_hagaki
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(323, 278)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_con_hagaki"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "条件指定"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cb_ok As System.Windows.Forms.Button
    Friend WithEvents chk_custno As System.Windows.Forms.CheckBox
    Friend WithEvents chk_hassou As System.Windows.Forms.CheckBox
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents txt_print_su As ExTextBoxs.ExTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chk_kanji As System.Windows.Forms.CheckBox
    Friend WithEvents chk_barcode As System.Windows.Forms.CheckBox
    Friend WithEvents chk_yokogaki As System.Windows.Forms.CheckBox
End Class
