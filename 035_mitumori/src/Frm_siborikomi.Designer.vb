<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_siborikomi
    Inherits System.Windows.Forms.Form

    'Form はコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.ckxlb_priority = New System.Windows.Forms.CheckedListBox()
        Me.txt_hinmei = New ExTextBoxs.ExTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ckxlb_syohin = New System.Windows.Forms.CheckedListBox()
        Me.gb_syo = New System.Windows.Forms.GroupBox()
        Me.rb_syo_nasi = New System.Windows.Forms.RadioButton()
        Me.rb_syo_bunrui = New System.Windows.Forms.RadioButton()
        Me.rb_syohin = New System.Windows.Forms.RadioButton()
        Me.gb_dt = New System.Windows.Forms.GroupBox()
        Me.cb_calendar_e = New System.Windows.Forms.Button()
        Me.txt_dte = New ExTextBoxs.ExTextBox()
        Me.rb_create_dt = New System.Windows.Forms.RadioButton()
        Me.cb_calendar_s = New System.Windows.Forms.Button()
        Me.rb_dt_nasi = New System.Windows.Forms.RadioButton()
        Me.lbl_dt_kara = New System.Windows.Forms.Label()
        Me.txt_dts = New ExTextBoxs.ExTextBox()
        Me.pnl_cust_joken = New System.Windows.Forms.Panel()
        Me.rb_priority = New System.Windows.Forms.RadioButton()
        Me.rb_tel = New System.Windows.Forms.RadioButton()
        Me.rb_memo = New System.Windows.Forms.RadioButton()
        Me.rb_name = New System.Windows.Forms.RadioButton()
        Me.rb_all = New System.Windows.Forms.RadioButton()
        Me.rb_add = New System.Windows.Forms.RadioButton()
        Me.rb_bunrui = New System.Windows.Forms.RadioButton()
        Me.rb_kana = New System.Windows.Forms.RadioButton()
        Me.txt_con = New ExTextBoxs.ExTextBox()
        Me.ckxlb_cust_bunrui = New System.Windows.Forms.CheckedListBox()
        Me.ckxlb_syo_bunrui = New System.Windows.Forms.CheckedListBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_search = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.gb_syo.SuspendLayout()
        Me.gb_dt.SuspendLayout()
        Me.pnl_cust_joken.SuspendLayout()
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
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(717, 503)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txt_hinmei)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.gb_syo)
        Me.Panel1.Controls.Add(Me.gb_dt)
        Me.Panel1.Controls.Add(Me.pnl_cust_joken)
        Me.Panel1.Controls.Add(Me.txt_con)
        Me.Panel1.Controls.Add(Me.ckxlb_syo_bunrui)
        Me.Panel1.Controls.Add(Me.ckxlb_priority)
        Me.Panel1.Controls.Add(Me.ckxlb_cust_bunrui)
        Me.Panel1.Controls.Add(Me.ckxlb_syohin)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(711, 436)
        Me.Panel1.TabIndex = 0
        '
        'ckxlb_priority
        '
        Me.ckxlb_priority.CheckOnClick = True
        Me.ckxlb_priority.FormattingEnabled = True
        Me.ckxlb_priority.HorizontalScrollbar = True
        Me.ckxlb_priority.Location = New System.Drawing.Point(452, 12)
        Me.ckxlb_priority.Name = "ckxlb_priority"
        Me.ckxlb_priority.ScrollAlwaysVisible = True
        Me.ckxlb_priority.Size = New System.Drawing.Size(248, 166)
        Me.ckxlb_priority.TabIndex = 12
        Me.ckxlb_priority.TabStop = False
        '
        'txt_hinmei
        '
        Me.txt_hinmei.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.FullChar
        Me.txt_hinmei.GetNonFormatText = ""
        Me.txt_hinmei.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_hinmei.Location = New System.Drawing.Point(69, 261)
        Me.txt_hinmei.MaxLength = 50
        Me.txt_hinmei.Name = "txt_hinmei"
        Me.txt_hinmei.OriginalText = ""
        Me.txt_hinmei.Size = New System.Drawing.Size(375, 23)
        Me.txt_hinmei.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(9, 261)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "品目:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ckxlb_syohin
        '
        Me.ckxlb_syohin.CheckOnClick = True
        Me.ckxlb_syohin.FormattingEnabled = True
        Me.ckxlb_syohin.HorizontalScrollbar = True
        Me.ckxlb_syohin.Location = New System.Drawing.Point(452, 195)
        Me.ckxlb_syohin.Name = "ckxlb_syohin"
        Me.ckxlb_syohin.ScrollAlwaysVisible = True
        Me.ckxlb_syohin.Size = New System.Drawing.Size(248, 184)
        Me.ckxlb_syohin.TabIndex = 8
        Me.ckxlb_syohin.TabStop = False
        '
        'gb_syo
        '
        Me.gb_syo.Controls.Add(Me.rb_syo_nasi)
        Me.gb_syo.Controls.Add(Me.rb_syo_bunrui)
        Me.gb_syo.Controls.Add(Me.rb_syohin)
        Me.gb_syo.Location = New System.Drawing.Point(6, 194)
        Me.gb_syo.Name = "gb_syo"
        Me.gb_syo.Size = New System.Drawing.Size(413, 40)
        Me.gb_syo.TabIndex = 6
        Me.gb_syo.TabStop = False
        '
        'rb_syo_nasi
        '
        Me.rb_syo_nasi.AutoSize = True
        Me.rb_syo_nasi.Checked = True
        Me.rb_syo_nasi.Location = New System.Drawing.Point(16, 14)
        Me.rb_syo_nasi.Name = "rb_syo_nasi"
        Me.rb_syo_nasi.Size = New System.Drawing.Size(90, 20)
        Me.rb_syo_nasi.TabIndex = 0
        Me.rb_syo_nasi.TabStop = True
        Me.rb_syo_nasi.Text = "指定なし"
        Me.rb_syo_nasi.UseVisualStyleBackColor = True
        '
        'rb_syo_bunrui
        '
        Me.rb_syo_bunrui.AutoSize = True
        Me.rb_syo_bunrui.Location = New System.Drawing.Point(237, 14)
        Me.rb_syo_bunrui.Name = "rb_syo_bunrui"
        Me.rb_syo_bunrui.Size = New System.Drawing.Size(90, 20)
        Me.rb_syo_bunrui.TabIndex = 2
        Me.rb_syo_bunrui.Text = "商品分類"
        Me.rb_syo_bunrui.UseVisualStyleBackColor = True
        '
        'rb_syohin
        '
        Me.rb_syohin.AutoSize = True
        Me.rb_syohin.Location = New System.Drawing.Point(126, 14)
        Me.rb_syohin.Name = "rb_syohin"
        Me.rb_syohin.Size = New System.Drawing.Size(58, 20)
        Me.rb_syohin.TabIndex = 1
        Me.rb_syohin.Text = "商品"
        Me.rb_syohin.UseVisualStyleBackColor = True
        '
        'gb_dt
        '
        Me.gb_dt.Controls.Add(Me.cb_calendar_e)
        Me.gb_dt.Controls.Add(Me.txt_dte)
        Me.gb_dt.Controls.Add(Me.rb_create_dt)
        Me.gb_dt.Controls.Add(Me.cb_calendar_s)
        Me.gb_dt.Controls.Add(Me.rb_dt_nasi)
        Me.gb_dt.Controls.Add(Me.lbl_dt_kara)
        Me.gb_dt.Controls.Add(Me.txt_dts)
        Me.gb_dt.Location = New System.Drawing.Point(6, 120)
        Me.gb_dt.Name = "gb_dt"
        Me.gb_dt.Size = New System.Drawing.Size(413, 69)
        Me.gb_dt.TabIndex = 5
        Me.gb_dt.TabStop = False
        '
        'cb_calendar_e
        '
        Me.cb_calendar_e.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_calendar_e.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_calendar_e.Location = New System.Drawing.Point(257, 38)
        Me.cb_calendar_e.Name = "cb_calendar_e"
        Me.cb_calendar_e.Size = New System.Drawing.Size(27, 23)
        Me.cb_calendar_e.TabIndex = 6
        Me.cb_calendar_e.TabStop = False
        Me.cb_calendar_e.Text = "▼"
        Me.cb_calendar_e.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cb_calendar_e.UseVisualStyleBackColor = True
        '
        'txt_dte
        '
        Me.txt_dte.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Date
        Me.txt_dte.Format = "yyyy/MM/dd"
        Me.txt_dte.GetNonFormatText = ""
        Me.txt_dte.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_dte.Location = New System.Drawing.Point(169, 38)
        Me.txt_dte.MaxLength = 8
        Me.txt_dte.Name = "txt_dte"
        Me.txt_dte.OriginalText = ""
        Me.txt_dte.Size = New System.Drawing.Size(88, 23)
        Me.txt_dte.TabIndex = 5
        Me.txt_dte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rb_create_dt
        '
        Me.rb_create_dt.AutoSize = True
        Me.rb_create_dt.Location = New System.Drawing.Point(126, 14)
        Me.rb_create_dt.Name = "rb_create_dt"
        Me.rb_create_dt.Size = New System.Drawing.Size(74, 20)
        Me.rb_create_dt.TabIndex = 1
        Me.rb_create_dt.Text = "作成日"
        Me.rb_create_dt.UseVisualStyleBackColor = True
        '
        'cb_calendar_s
        '
        Me.cb_calendar_s.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_calendar_s.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_calendar_s.Location = New System.Drawing.Point(104, 38)
        Me.cb_calendar_s.Name = "cb_calendar_s"
        Me.cb_calendar_s.Size = New System.Drawing.Size(27, 23)
        Me.cb_calendar_s.TabIndex = 4
        Me.cb_calendar_s.TabStop = False
        Me.cb_calendar_s.Text = "▼"
        Me.cb_calendar_s.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cb_calendar_s.UseVisualStyleBackColor = True
        '
        'rb_dt_nasi
        '
        Me.rb_dt_nasi.AutoSize = True
        Me.rb_dt_nasi.Checked = True
        Me.rb_dt_nasi.Location = New System.Drawing.Point(16, 14)
        Me.rb_dt_nasi.Name = "rb_dt_nasi"
        Me.rb_dt_nasi.Size = New System.Drawing.Size(90, 20)
        Me.rb_dt_nasi.TabIndex = 0
        Me.rb_dt_nasi.TabStop = True
        Me.rb_dt_nasi.Text = "指定なし"
        Me.rb_dt_nasi.UseVisualStyleBackColor = True
        '
        'lbl_dt_kara
        '
        Me.lbl_dt_kara.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_dt_kara.Location = New System.Drawing.Point(135, 40)
        Me.lbl_dt_kara.Name = "lbl_dt_kara"
        Me.lbl_dt_kara.Size = New System.Drawing.Size(30, 19)
        Me.lbl_dt_kara.TabIndex = 29
        Me.lbl_dt_kara.Text = "～"
        Me.lbl_dt_kara.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txt_dts
        '
        Me.txt_dts.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Date
        Me.txt_dts.Format = "yyyy/MM/dd"
        Me.txt_dts.GetNonFormatText = ""
        Me.txt_dts.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_dts.Location = New System.Drawing.Point(16, 38)
        Me.txt_dts.MaxLength = 8
        Me.txt_dts.Name = "txt_dts"
        Me.txt_dts.OriginalText = ""
        Me.txt_dts.Size = New System.Drawing.Size(88, 23)
        Me.txt_dts.TabIndex = 3
        Me.txt_dts.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnl_cust_joken
        '
        Me.pnl_cust_joken.Controls.Add(Me.rb_priority)
        Me.pnl_cust_joken.Controls.Add(Me.rb_tel)
        Me.pnl_cust_joken.Controls.Add(Me.rb_memo)
        Me.pnl_cust_joken.Controls.Add(Me.rb_name)
        Me.pnl_cust_joken.Controls.Add(Me.rb_all)
        Me.pnl_cust_joken.Controls.Add(Me.rb_add)
        Me.pnl_cust_joken.Controls.Add(Me.rb_bunrui)
        Me.pnl_cust_joken.Controls.Add(Me.rb_kana)
        Me.pnl_cust_joken.Location = New System.Drawing.Point(6, 12)
        Me.pnl_cust_joken.Name = "pnl_cust_joken"
        Me.pnl_cust_joken.Size = New System.Drawing.Size(444, 51)
        Me.pnl_cust_joken.TabIndex = 1
        '
        'rb_priority
        '
        Me.rb_priority.AutoSize = True
        Me.rb_priority.Location = New System.Drawing.Point(348, 28)
        Me.rb_priority.Name = "rb_priority"
        Me.rb_priority.Size = New System.Drawing.Size(74, 20)
        Me.rb_priority.TabIndex = 7
        Me.rb_priority.Text = "重要度"
        Me.rb_priority.UseVisualStyleBackColor = True
        '
        'rb_tel
        '
        Me.rb_tel.AutoSize = True
        Me.rb_tel.Location = New System.Drawing.Point(348, 3)
        Me.rb_tel.Name = "rb_tel"
        Me.rb_tel.Size = New System.Drawing.Size(90, 20)
        Me.rb_tel.TabIndex = 3
        Me.rb_tel.Text = "電話番号"
        Me.rb_tel.UseVisualStyleBackColor = True
        '
        'rb_memo
        '
        Me.rb_memo.AutoSize = True
        Me.rb_memo.Location = New System.Drawing.Point(237, 28)
        Me.rb_memo.Name = "rb_memo"
        Me.rb_memo.Size = New System.Drawing.Size(58, 20)
        Me.rb_memo.TabIndex = 6
        Me.rb_memo.Text = "メモ"
        Me.rb_memo.UseVisualStyleBackColor = True
        '
        'rb_name
        '
        Me.rb_name.AutoSize = True
        Me.rb_name.Location = New System.Drawing.Point(237, 3)
        Me.rb_name.Name = "rb_name"
        Me.rb_name.Size = New System.Drawing.Size(58, 20)
        Me.rb_name.TabIndex = 2
        Me.rb_name.Text = "氏名"
        Me.rb_name.UseVisualStyleBackColor = True
        '
        'rb_all
        '
        Me.rb_all.AutoSize = True
        Me.rb_all.Checked = True
        Me.rb_all.Location = New System.Drawing.Point(16, 3)
        Me.rb_all.Name = "rb_all"
        Me.rb_all.Size = New System.Drawing.Size(58, 20)
        Me.rb_all.TabIndex = 0
        Me.rb_all.TabStop = True
        Me.rb_all.Text = "全部"
        Me.rb_all.UseVisualStyleBackColor = True
        '
        'rb_add
        '
        Me.rb_add.AutoSize = True
        Me.rb_add.Location = New System.Drawing.Point(16, 28)
        Me.rb_add.Name = "rb_add"
        Me.rb_add.Size = New System.Drawing.Size(58, 20)
        Me.rb_add.TabIndex = 4
        Me.rb_add.Text = "住所"
        Me.rb_add.UseVisualStyleBackColor = True
        '
        'rb_bunrui
        '
        Me.rb_bunrui.AutoSize = True
        Me.rb_bunrui.Location = New System.Drawing.Point(126, 28)
        Me.rb_bunrui.Name = "rb_bunrui"
        Me.rb_bunrui.Size = New System.Drawing.Size(106, 20)
        Me.rb_bunrui.TabIndex = 5
        Me.rb_bunrui.Text = "お客様分類"
        Me.rb_bunrui.UseVisualStyleBackColor = True
        '
        'rb_kana
        '
        Me.rb_kana.AutoSize = True
        Me.rb_kana.Location = New System.Drawing.Point(126, 3)
        Me.rb_kana.Name = "rb_kana"
        Me.rb_kana.Size = New System.Drawing.Size(42, 20)
        Me.rb_kana.TabIndex = 1
        Me.rb_kana.Text = "ｶﾅ"
        Me.rb_kana.UseVisualStyleBackColor = True
        '
        'txt_con
        '
        Me.txt_con.GetNonFormatText = ""
        Me.txt_con.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_con.Location = New System.Drawing.Point(10, 69)
        Me.txt_con.MaxLength = 50
        Me.txt_con.Name = "txt_con"
        Me.txt_con.OriginalText = ""
        Me.txt_con.Size = New System.Drawing.Size(437, 23)
        Me.txt_con.TabIndex = 2
        '
        'ckxlb_cust_bunrui
        '
        Me.ckxlb_cust_bunrui.CheckOnClick = True
        Me.ckxlb_cust_bunrui.FormattingEnabled = True
        Me.ckxlb_cust_bunrui.HorizontalScrollbar = True
        Me.ckxlb_cust_bunrui.Location = New System.Drawing.Point(452, 12)
        Me.ckxlb_cust_bunrui.Name = "ckxlb_cust_bunrui"
        Me.ckxlb_cust_bunrui.ScrollAlwaysVisible = True
        Me.ckxlb_cust_bunrui.Size = New System.Drawing.Size(248, 166)
        Me.ckxlb_cust_bunrui.TabIndex = 3
        Me.ckxlb_cust_bunrui.TabStop = False
        '
        'ckxlb_syo_bunrui
        '
        Me.ckxlb_syo_bunrui.CheckOnClick = True
        Me.ckxlb_syo_bunrui.FormattingEnabled = True
        Me.ckxlb_syo_bunrui.HorizontalScrollbar = True
        Me.ckxlb_syo_bunrui.Location = New System.Drawing.Point(452, 195)
        Me.ckxlb_syo_bunrui.Name = "ckxlb_syo_bunrui"
        Me.ckxlb_syo_bunrui.ScrollAlwaysVisible = True
        Me.ckxlb_syo_bunrui.Size = New System.Drawing.Size(248, 184)
        Me.ckxlb_syo_bunrui.TabIndex = 7
        Me.ckxlb_syo_bunrui.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb_close)
        Me.Panel2.Controls.Add(Me.cb_search)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 445)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(711, 55)
        Me.Panel2.TabIndex = 1
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(419, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 55)
        Me.cb_close.TabIndex = 1
        Me.cb_close.Text = "キャンセル"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_search
        '
        Me.cb_search.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_search.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_search.Location = New System.Drawing.Point(220, 0)
        Me.cb_search.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_search.Name = "cb_search"
        Me.cb_search.Size = New System.Drawing.Size(125, 55)
        Me.cb_search.TabIndex = 0
        Me.cb_search.Text = "検索"
        Me.cb_search.UseVisualStyleBackColor = True
        '
        'Frm_siborikomi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(717, 503)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_siborikomi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "条件絞込み"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.gb_syo.ResumeLayout(False)
        Me.gb_syo.PerformLayout()
        Me.gb_dt.ResumeLayout(False)
        Me.gb_dt.PerformLayout()
        Me.pnl_cust_joken.ResumeLayout(False)
        Me.pnl_cust_joken.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cb_search As System.Windows.Forms.Button
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents pnl_cust_joken As System.Windows.Forms.Panel
    Friend WithEvents rb_tel As System.Windows.Forms.RadioButton
    Friend WithEvents rb_memo As System.Windows.Forms.RadioButton
    Friend WithEvents rb_name As System.Windows.Forms.RadioButton
    Friend WithEvents rb_all As System.Windows.Forms.RadioButton
    Friend WithEvents rb_add As System.Windows.Forms.RadioButton
    Friend WithEvents rb_bunrui As System.Windows.Forms.RadioButton
    Friend WithEvents rb_kana As System.Windows.Forms.RadioButton
    Friend WithEvents txt_con As ExTextBoxs.ExTextBox
    Friend WithEvents ckxlb_cust_bunrui As System.Windows.Forms.CheckedListBox
    Friend WithEvents gb_dt As System.Windows.Forms.GroupBox
    Friend WithEvents rb_create_dt As System.Windows.Forms.RadioButton
    Friend WithEvents rb_dt_nasi As System.Windows.Forms.RadioButton
    Friend WithEvents cb_calendar_e As System.Windows.Forms.Button
    Friend WithEvents txt_dte As ExTextBoxs.ExTextBox
    Friend WithEvents cb_calendar_s As System.Windows.Forms.Button
    Friend WithEvents lbl_dt_kara As System.Windows.Forms.Label
    Friend WithEvents txt_dts As ExTextBoxs.ExTextBox
    Friend WithEvents ckxlb_syohin As System.Windows.Forms.CheckedListBox
    Friend WithEvents gb_syo As System.Windows.Forms.GroupBox
    Friend WithEvents rb_syo_bunrui As System.Windows.Forms.RadioButton
    Friend WithEvents rb_syohin As System.Windows.Forms.RadioButton
    Friend WithEvents ckxlb_syo_bunrui As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_hinmei As ExTextBoxs.ExTextBox
    Friend WithEvents rb_syo_nasi As System.Windows.Forms.RadioButton
    Friend WithEvents rb_priority As System.Windows.Forms.RadioButton
    Friend WithEvents ckxlb_priority As System.Windows.Forms.CheckedListBox
End Class
