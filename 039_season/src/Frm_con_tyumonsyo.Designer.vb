<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm_con_tyumonsyo
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lbl_mojisu = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_detbiko6 = New ExTextBoxs.ExTextBox()
        Me.txt_detbiko5 = New ExTextBoxs.ExTextBox()
        Me.txt_detbiko4 = New ExTextBoxs.ExTextBox()
        Me.txt_detbiko3 = New ExTextBoxs.ExTextBox()
        Me.txt_detbiko2 = New ExTextBoxs.ExTextBox()
        Me.txt_detbiko1 = New ExTextBoxs.ExTextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txt_biko2 = New ExTextBoxs.ExTextBox()
        Me.txt_biko1 = New ExTextBoxs.ExTextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chk_suryo = New System.Windows.Forms.CheckBox()
        Me.chk_syohin = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txt_syohin3 = New ExTextBoxs.ExTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_syohin2 = New ExTextBoxs.ExTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_syohin1 = New ExTextBoxs.ExTextBox()
        Me.ckxlb_syo_bunrui = New System.Windows.Forms.CheckedListBox()
        Me.ckxlb_syohin = New System.Windows.Forms.CheckedListBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.rb_syo_kotei = New System.Windows.Forms.RadioButton()
        Me.rb_syo_nasi = New System.Windows.Forms.RadioButton()
        Me.rb_syo_bunrui = New System.Windows.Forms.RadioButton()
        Me.rb_syohin = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cb_calendar_e = New System.Windows.Forms.Button()
        Me.txt_dte = New ExTextBoxs.ExTextBox()
        Me.cb_calendar_s = New System.Windows.Forms.Button()
        Me.lbl_dt_kara = New System.Windows.Forms.Label()
        Me.txt_dts = New ExTextBoxs.ExTextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_ok = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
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
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(612, 630)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(612, 571)
        Me.Panel1.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.lbl_mojisu)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.txt_detbiko6)
        Me.GroupBox5.Controls.Add(Me.txt_detbiko5)
        Me.GroupBox5.Controls.Add(Me.txt_detbiko4)
        Me.GroupBox5.Controls.Add(Me.txt_detbiko3)
        Me.GroupBox5.Controls.Add(Me.txt_detbiko2)
        Me.GroupBox5.Controls.Add(Me.txt_detbiko1)
        Me.GroupBox5.Location = New System.Drawing.Point(10, 408)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(593, 159)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "届け先備考欄"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(330, 91)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(252, 21)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "文字まで表示がされます"
        '
        'lbl_mojisu
        '
        Me.lbl_mojisu.AutoSize = True
        Me.lbl_mojisu.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_mojisu.Location = New System.Drawing.Point(292, 91)
        Me.lbl_mojisu.Name = "lbl_mojisu"
        Me.lbl_mojisu.Size = New System.Drawing.Size(34, 21)
        Me.lbl_mojisu.TabIndex = 7
        Me.lbl_mojisu.Text = "00"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(289, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(109, 21)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "1行ごとに"
        '
        'txt_detbiko6
        '
        Me.txt_detbiko6.GetNonFormatText = ""
        Me.txt_detbiko6.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_detbiko6.Location = New System.Drawing.Point(15, 130)
        Me.txt_detbiko6.MaxLength = 15
        Me.txt_detbiko6.Name = "txt_detbiko6"
        Me.txt_detbiko6.OriginalBackColor = System.Drawing.Color.White
        Me.txt_detbiko6.OriginalText = ""
        Me.txt_detbiko6.Size = New System.Drawing.Size(249, 23)
        Me.txt_detbiko6.TabIndex = 5
        '
        'txt_detbiko5
        '
        Me.txt_detbiko5.GetNonFormatText = ""
        Me.txt_detbiko5.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_detbiko5.Location = New System.Drawing.Point(15, 108)
        Me.txt_detbiko5.MaxLength = 15
        Me.txt_detbiko5.Name = "txt_detbiko5"
        Me.txt_detbiko5.OriginalBackColor = System.Drawing.Color.White
        Me.txt_detbiko5.OriginalText = ""
        Me.txt_detbiko5.Size = New System.Drawing.Size(249, 23)
        Me.txt_detbiko5.TabIndex = 4
        '
        'txt_detbiko4
        '
        Me.txt_detbiko4.GetNonFormatText = ""
        Me.txt_detbiko4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_detbiko4.Location = New System.Drawing.Point(15, 86)
        Me.txt_detbiko4.MaxLength = 15
        Me.txt_detbiko4.Name = "txt_detbiko4"
        Me.txt_detbiko4.OriginalBackColor = System.Drawing.Color.White
        Me.txt_detbiko4.OriginalText = ""
        Me.txt_detbiko4.Size = New System.Drawing.Size(249, 23)
        Me.txt_detbiko4.TabIndex = 3
        '
        'txt_detbiko3
        '
        Me.txt_detbiko3.GetNonFormatText = ""
        Me.txt_detbiko3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_detbiko3.Location = New System.Drawing.Point(15, 64)
        Me.txt_detbiko3.MaxLength = 15
        Me.txt_detbiko3.Name = "txt_detbiko3"
        Me.txt_detbiko3.OriginalBackColor = System.Drawing.Color.White
        Me.txt_detbiko3.OriginalText = ""
        Me.txt_detbiko3.Size = New System.Drawing.Size(249, 23)
        Me.txt_detbiko3.TabIndex = 2
        '
        'txt_detbiko2
        '
        Me.txt_detbiko2.GetNonFormatText = ""
        Me.txt_detbiko2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_detbiko2.Location = New System.Drawing.Point(15, 42)
        Me.txt_detbiko2.MaxLength = 15
        Me.txt_detbiko2.Name = "txt_detbiko2"
        Me.txt_detbiko2.OriginalBackColor = System.Drawing.Color.White
        Me.txt_detbiko2.OriginalText = ""
        Me.txt_detbiko2.Size = New System.Drawing.Size(249, 23)
        Me.txt_detbiko2.TabIndex = 1
        '
        'txt_detbiko1
        '
        Me.txt_detbiko1.GetNonFormatText = ""
        Me.txt_detbiko1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_detbiko1.Location = New System.Drawing.Point(15, 21)
        Me.txt_detbiko1.MaxLength = 15
        Me.txt_detbiko1.Name = "txt_detbiko1"
        Me.txt_detbiko1.OriginalBackColor = System.Drawing.Color.White
        Me.txt_detbiko1.OriginalText = ""
        Me.txt_detbiko1.Size = New System.Drawing.Size(249, 23)
        Me.txt_detbiko1.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txt_biko2)
        Me.GroupBox4.Controls.Add(Me.txt_biko1)
        Me.GroupBox4.Location = New System.Drawing.Point(9, 571)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(593, 71)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "備考欄"
        '
        'txt_biko2
        '
        Me.txt_biko2.GetNonFormatText = ""
        Me.txt_biko2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_biko2.Location = New System.Drawing.Point(15, 42)
        Me.txt_biko2.MaxLength = 100
        Me.txt_biko2.Name = "txt_biko2"
        Me.txt_biko2.OriginalBackColor = System.Drawing.Color.White
        Me.txt_biko2.OriginalText = ""
        Me.txt_biko2.Size = New System.Drawing.Size(570, 23)
        Me.txt_biko2.TabIndex = 1
        '
        'txt_biko1
        '
        Me.txt_biko1.GetNonFormatText = ""
        Me.txt_biko1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_biko1.Location = New System.Drawing.Point(15, 21)
        Me.txt_biko1.MaxLength = 100
        Me.txt_biko1.Name = "txt_biko1"
        Me.txt_biko1.OriginalBackColor = System.Drawing.Color.White
        Me.txt_biko1.OriginalText = ""
        Me.txt_biko1.Size = New System.Drawing.Size(570, 23)
        Me.txt_biko1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chk_suryo)
        Me.GroupBox1.Controls.Add(Me.chk_syohin)
        Me.GroupBox1.Location = New System.Drawing.Point(10, -5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(593, 48)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'chk_suryo
        '
        Me.chk_suryo.Location = New System.Drawing.Point(233, 19)
        Me.chk_suryo.Name = "chk_suryo"
        Me.chk_suryo.Size = New System.Drawing.Size(155, 23)
        Me.chk_suryo.TabIndex = 1
        Me.chk_suryo.Text = "数量を印字しない"
        Me.chk_suryo.UseVisualStyleBackColor = True
        '
        'chk_syohin
        '
        Me.chk_syohin.Location = New System.Drawing.Point(14, 19)
        Me.chk_syohin.Name = "chk_syohin"
        Me.chk_syohin.Size = New System.Drawing.Size(237, 23)
        Me.chk_syohin.TabIndex = 0
        Me.chk_syohin.Text = "商品を表示しない"
        Me.chk_syohin.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel3)
        Me.GroupBox2.Controls.Add(Me.ckxlb_syo_bunrui)
        Me.GroupBox2.Controls.Add(Me.ckxlb_syohin)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.cb_calendar_e)
        Me.GroupBox2.Controls.Add(Me.txt_dte)
        Me.GroupBox2.Controls.Add(Me.cb_calendar_s)
        Me.GroupBox2.Controls.Add(Me.lbl_dt_kara)
        Me.GroupBox2.Controls.Add(Me.txt_dts)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 49)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(593, 350)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "注文書に表示する商品の絞込み条件を指定します"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.txt_syohin3)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.txt_syohin2)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.txt_syohin1)
        Me.Panel3.Location = New System.Drawing.Point(181, 193)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(323, 92)
        Me.Panel3.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(7, 62)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 23)
        Me.Label10.TabIndex = 45
        Me.Label10.Text = "商品3:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_syohin3
        '
        Me.txt_syohin3.GetNonFormatText = ""
        Me.txt_syohin3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_syohin3.Location = New System.Drawing.Point(69, 62)
        Me.txt_syohin3.MaxLength = 30
        Me.txt_syohin3.Name = "txt_syohin3"
        Me.txt_syohin3.OriginalBackColor = System.Drawing.Color.White
        Me.txt_syohin3.OriginalText = ""
        Me.txt_syohin3.Size = New System.Drawing.Size(248, 23)
        Me.txt_syohin3.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(7, 33)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 23)
        Me.Label9.TabIndex = 43
        Me.Label9.Text = "商品2:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_syohin2
        '
        Me.txt_syohin2.GetNonFormatText = ""
        Me.txt_syohin2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_syohin2.Location = New System.Drawing.Point(69, 33)
        Me.txt_syohin2.MaxLength = 30
        Me.txt_syohin2.Name = "txt_syohin2"
        Me.txt_syohin2.OriginalBackColor = System.Drawing.Color.White
        Me.txt_syohin2.OriginalText = ""
        Me.txt_syohin2.Size = New System.Drawing.Size(248, 23)
        Me.txt_syohin2.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(7, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 23)
        Me.Label8.TabIndex = 41
        Me.Label8.Text = "商品1:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_syohin1
        '
        Me.txt_syohin1.GetNonFormatText = ""
        Me.txt_syohin1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_syohin1.Location = New System.Drawing.Point(69, 4)
        Me.txt_syohin1.MaxLength = 30
        Me.txt_syohin1.Name = "txt_syohin1"
        Me.txt_syohin1.OriginalBackColor = System.Drawing.Color.White
        Me.txt_syohin1.OriginalText = ""
        Me.txt_syohin1.Size = New System.Drawing.Size(248, 23)
        Me.txt_syohin1.TabIndex = 0
        '
        'ckxlb_syo_bunrui
        '
        Me.ckxlb_syo_bunrui.CheckOnClick = True
        Me.ckxlb_syo_bunrui.FormattingEnabled = True
        Me.ckxlb_syo_bunrui.HorizontalScrollbar = True
        Me.ckxlb_syo_bunrui.Location = New System.Drawing.Point(100, 193)
        Me.ckxlb_syo_bunrui.Name = "ckxlb_syo_bunrui"
        Me.ckxlb_syo_bunrui.ScrollAlwaysVisible = True
        Me.ckxlb_syo_bunrui.Size = New System.Drawing.Size(333, 148)
        Me.ckxlb_syo_bunrui.TabIndex = 3
        Me.ckxlb_syo_bunrui.TabStop = False
        '
        'ckxlb_syohin
        '
        Me.ckxlb_syohin.CheckOnClick = True
        Me.ckxlb_syohin.FormattingEnabled = True
        Me.ckxlb_syohin.HorizontalScrollbar = True
        Me.ckxlb_syohin.Location = New System.Drawing.Point(15, 193)
        Me.ckxlb_syohin.Name = "ckxlb_syohin"
        Me.ckxlb_syohin.ScrollAlwaysVisible = True
        Me.ckxlb_syohin.Size = New System.Drawing.Size(333, 148)
        Me.ckxlb_syohin.TabIndex = 2
        Me.ckxlb_syohin.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.rb_syo_kotei)
        Me.GroupBox3.Controls.Add(Me.rb_syo_nasi)
        Me.GroupBox3.Controls.Add(Me.rb_syo_bunrui)
        Me.GroupBox3.Controls.Add(Me.rb_syohin)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 56)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(568, 130)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(178, 85)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(210, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "最新の購入商品を3つ表示します"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(163, 106)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(364, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "…すべての届け先に入力された商品名(3つ)を表示します"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(163, 70)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(385, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "…上記の受付日の範囲、かつ指定された商品分類に該当する"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(163, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(399, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "…上記の受付日の範囲、かつ指定された購入商品を表示します"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(163, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(364, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "…上記の受付日の範囲で最新の購入商品を3つ表示します"
        '
        'rb_syo_kotei
        '
        Me.rb_syo_kotei.AutoSize = True
        Me.rb_syo_kotei.Location = New System.Drawing.Point(9, 102)
        Me.rb_syo_kotei.Name = "rb_syo_kotei"
        Me.rb_syo_kotei.Size = New System.Drawing.Size(154, 20)
        Me.rb_syo_kotei.TabIndex = 3
        Me.rb_syo_kotei.Text = "表示商品を手入力"
        Me.rb_syo_kotei.UseVisualStyleBackColor = True
        '
        'rb_syo_nasi
        '
        Me.rb_syo_nasi.AutoSize = True
        Me.rb_syo_nasi.Checked = True
        Me.rb_syo_nasi.Location = New System.Drawing.Point(9, 14)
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
        Me.rb_syo_bunrui.Location = New System.Drawing.Point(9, 69)
        Me.rb_syo_bunrui.Name = "rb_syo_bunrui"
        Me.rb_syo_bunrui.Size = New System.Drawing.Size(90, 20)
        Me.rb_syo_bunrui.TabIndex = 2
        Me.rb_syo_bunrui.Text = "商品分類"
        Me.rb_syo_bunrui.UseVisualStyleBackColor = True
        '
        'rb_syohin
        '
        Me.rb_syohin.AutoSize = True
        Me.rb_syohin.Location = New System.Drawing.Point(9, 40)
        Me.rb_syohin.Name = "rb_syohin"
        Me.rb_syohin.Size = New System.Drawing.Size(58, 20)
        Me.rb_syohin.TabIndex = 1
        Me.rb_syohin.Text = "商品"
        Me.rb_syohin.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 23)
        Me.Label1.TabIndex = 48
        Me.Label1.Text = "受付日:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cb_calendar_e
        '
        Me.cb_calendar_e.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_calendar_e.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_calendar_e.Location = New System.Drawing.Point(321, 30)
        Me.cb_calendar_e.Name = "cb_calendar_e"
        Me.cb_calendar_e.Size = New System.Drawing.Size(27, 23)
        Me.cb_calendar_e.TabIndex = 46
        Me.cb_calendar_e.TabStop = False
        Me.cb_calendar_e.Text = "▼"
        Me.cb_calendar_e.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cb_calendar_e.UseVisualStyleBackColor = True
        '
        'txt_dte
        '
        Me.txt_dte.AvailableType = CType(160, ExTextBoxs.ExTextBox.EnumAvailableType)
        Me.txt_dte.Format = "yyyy/MM/dd"
        Me.txt_dte.GetNonFormatText = ""
        Me.txt_dte.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_dte.Location = New System.Drawing.Point(233, 30)
        Me.txt_dte.MaxLength = 8
        Me.txt_dte.Name = "txt_dte"
        Me.txt_dte.OriginalBackColor = System.Drawing.Color.White
        Me.txt_dte.OriginalText = ""
        Me.txt_dte.Size = New System.Drawing.Size(88, 23)
        Me.txt_dte.TabIndex = 1
        Me.txt_dte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cb_calendar_s
        '
        Me.cb_calendar_s.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_calendar_s.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_calendar_s.Location = New System.Drawing.Point(168, 30)
        Me.cb_calendar_s.Name = "cb_calendar_s"
        Me.cb_calendar_s.Size = New System.Drawing.Size(27, 23)
        Me.cb_calendar_s.TabIndex = 45
        Me.cb_calendar_s.TabStop = False
        Me.cb_calendar_s.Text = "▼"
        Me.cb_calendar_s.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cb_calendar_s.UseVisualStyleBackColor = True
        '
        'lbl_dt_kara
        '
        Me.lbl_dt_kara.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_dt_kara.Location = New System.Drawing.Point(199, 32)
        Me.lbl_dt_kara.Name = "lbl_dt_kara"
        Me.lbl_dt_kara.Size = New System.Drawing.Size(30, 19)
        Me.lbl_dt_kara.TabIndex = 47
        Me.lbl_dt_kara.Text = "～"
        Me.lbl_dt_kara.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txt_dts
        '
        Me.txt_dts.AvailableType = CType(160, ExTextBoxs.ExTextBox.EnumAvailableType)
        Me.txt_dts.Format = "yyyy/MM/dd"
        Me.txt_dts.GetNonFormatText = ""
        Me.txt_dts.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_dts.Location = New System.Drawing.Point(80, 30)
        Me.txt_dts.MaxLength = 8
        Me.txt_dts.Name = "txt_dts"
        Me.txt_dts.OriginalBackColor = System.Drawing.Color.White
        Me.txt_dts.OriginalText = ""
        Me.txt_dts.Size = New System.Drawing.Size(88, 23)
        Me.txt_dts.TabIndex = 0
        Me.txt_dts.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb_close)
        Me.Panel2.Controls.Add(Me.cb_ok)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 571)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(612, 59)
        Me.Panel2.TabIndex = 1
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_close.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(487, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 59)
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
        Me.cb_ok.Size = New System.Drawing.Size(125, 59)
        Me.cb_ok.TabIndex = 0
        Me.cb_ok.TabStop = False
        Me.cb_ok.Text = "OK"
        Me.cb_ok.UseVisualStyleBackColor = True
        '
        'Frm_con_tyumonsyo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(612, 630)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_con_tyumonsyo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "条件指定"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents cb_close As Button
    Friend WithEvents cb_ok As Button
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Label10 As Label
    Friend WithEvents txt_syohin3 As ExTextBoxs.ExTextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents txt_syohin2 As ExTextBoxs.ExTextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txt_syohin1 As ExTextBoxs.ExTextBox
    Friend WithEvents ckxlb_syo_bunrui As CheckedListBox
    Friend WithEvents ckxlb_syohin As CheckedListBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents rb_syo_kotei As RadioButton
    Friend WithEvents rb_syo_nasi As RadioButton
    Friend WithEvents rb_syo_bunrui As RadioButton
    Friend WithEvents rb_syohin As RadioButton
    Friend WithEvents Label1 As Label
    Friend WithEvents cb_calendar_e As Button
    Friend WithEvents txt_dte As ExTextBoxs.ExTextBox
    Friend WithEvents cb_calendar_s As Button
    Friend WithEvents lbl_dt_kara As Label
    Friend WithEvents txt_dts As ExTextBoxs.ExTextBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents chk_suryo As CheckBox
    Friend WithEvents chk_syohin As CheckBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents txt_biko2 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_biko1 As ExTextBoxs.ExTextBox
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents txt_detbiko4 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_detbiko3 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_detbiko2 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_detbiko1 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_detbiko6 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_detbiko5 As ExTextBoxs.ExTextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents lbl_mojisu As Label
    Friend WithEvents Label2 As Label
End Class
