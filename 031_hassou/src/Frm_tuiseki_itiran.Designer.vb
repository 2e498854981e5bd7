<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_tuiseki_itiran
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
        Me.components = New System.ComponentModel.Container()
        Dim NamedStyle4 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("buttonstyle")
        Dim ButtonCellType2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NamedStyle5 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("leftstyle")
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle6 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("rightstyle")
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle7 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("centerstyle")
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle8 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("datestyle")
        Dim DateTimeCellType2 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_tuiseki_itiran))
        Dim NamedStyle2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("datetimestyle")
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType3 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim SpreadResizePolicy1 As cmn.SpreadResizePolicy = New cmn.SpreadResizePolicy()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_print = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cb_tuiseki = New System.Windows.Forms.Button()
        Me.pnl_joken = New System.Windows.Forms.Panel()
        Me.rb9 = New System.Windows.Forms.RadioButton()
        Me.cb_calendar2_e = New System.Windows.Forms.Button()
        Me.cb_calendar2_s = New System.Windows.Forms.Button()
        Me.dtp_hidukee = New ExTextBoxs.ExTextBox()
        Me.dtp_hidukes = New ExTextBoxs.ExTextBox()
        Me.lbl_kara = New System.Windows.Forms.Label()
        Me.txt_sitei = New ExTextBoxs.ExTextBox()
        Me.cbo_dentype = New System.Windows.Forms.ComboBox()
        Me.cbo_tekiyo = New System.Windows.Forms.ComboBox()
        Me.rb8 = New System.Windows.Forms.RadioButton()
        Me.rb7 = New System.Windows.Forms.RadioButton()
        Me.rb4 = New System.Windows.Forms.RadioButton()
        Me.rb3 = New System.Windows.Forms.RadioButton()
        Me.rb6 = New System.Windows.Forms.RadioButton()
        Me.rb2 = New System.Windows.Forms.RadioButton()
        Me.rb1 = New System.Windows.Forms.RadioButton()
        Me.rb5 = New System.Windows.Forms.RadioButton()
        Me.cb_search = New System.Windows.Forms.Button()
        Me.gb_custkbn = New System.Windows.Forms.GroupBox()
        Me.rb_seikyu = New System.Windows.Forms.RadioButton()
        Me.rb_todoke = New System.Windows.Forms.RadioButton()
        Me.rb_irai = New System.Windows.Forms.RadioButton()
        Me.rb_all = New System.Windows.Forms.RadioButton()
        Me.gb_hiduke = New System.Windows.Forms.GroupBox()
        Me.cb_calendar_e = New System.Windows.Forms.Button()
        Me.cb_calendar_s = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtp_e = New ExTextBoxs.ExTextBox()
        Me.dtp_s = New ExTextBoxs.ExTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.mtb_me = New ExTextBoxs.ExTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.mtb_ms = New ExTextBoxs.ExTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.mtb_y = New ExTextBoxs.ExTextBox()
        Me.rb_dt2 = New System.Windows.Forms.RadioButton()
        Me.rb_dt1 = New System.Windows.Forms.RadioButton()
        Me.fp_list = New FarPoint.Win.Spread.FpSpread()
        Me.fps_list = New FarPoint.Win.Spread.SheetView()
        Me.cms_header = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GcResize1 = New GrapeCity.Win.Components.GcResize(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnl_joken.SuspendLayout()
        Me.gb_custkbn.SuspendLayout()
        Me.gb_hiduke.SuspendLayout()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.fp_list, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 59.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 135.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1008, 729)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_close)
        Me.Panel1.Controls.Add(Me.cb_print)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1002, 53)
        Me.Panel1.TabIndex = 2
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(125, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(7)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 53)
        Me.cb_close.TabIndex = 11
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_print
        '
        Me.cb_print.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_print.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_print.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_print.Location = New System.Drawing.Point(0, 0)
        Me.cb_print.Margin = New System.Windows.Forms.Padding(7)
        Me.cb_print.Name = "cb_print"
        Me.cb_print.Size = New System.Drawing.Size(125, 53)
        Me.cb_print.TabIndex = 12
        Me.cb_print.Text = "抽出者リスト印刷"
        Me.cb_print.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb_tuiseki)
        Me.Panel2.Controls.Add(Me.pnl_joken)
        Me.Panel2.Controls.Add(Me.cb_search)
        Me.Panel2.Controls.Add(Me.gb_custkbn)
        Me.Panel2.Controls.Add(Me.gb_hiduke)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 62)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1002, 129)
        Me.Panel2.TabIndex = 0
        '
        'cb_tuiseki
        '
        Me.cb_tuiseki.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_tuiseki.Location = New System.Drawing.Point(541, 97)
        Me.cb_tuiseki.Name = "cb_tuiseki"
        Me.cb_tuiseki.Size = New System.Drawing.Size(183, 30)
        Me.cb_tuiseki.TabIndex = 8
        Me.cb_tuiseki.Text = "配送状況一括追跡"
        Me.cb_tuiseki.UseVisualStyleBackColor = True
        '
        'pnl_joken
        '
        Me.pnl_joken.Controls.Add(Me.rb9)
        Me.pnl_joken.Controls.Add(Me.cb_calendar2_e)
        Me.pnl_joken.Controls.Add(Me.cb_calendar2_s)
        Me.pnl_joken.Controls.Add(Me.dtp_hidukee)
        Me.pnl_joken.Controls.Add(Me.dtp_hidukes)
        Me.pnl_joken.Controls.Add(Me.lbl_kara)
        Me.pnl_joken.Controls.Add(Me.txt_sitei)
        Me.pnl_joken.Controls.Add(Me.cbo_dentype)
        Me.pnl_joken.Controls.Add(Me.cbo_tekiyo)
        Me.pnl_joken.Controls.Add(Me.rb8)
        Me.pnl_joken.Controls.Add(Me.rb7)
        Me.pnl_joken.Controls.Add(Me.rb4)
        Me.pnl_joken.Controls.Add(Me.rb3)
        Me.pnl_joken.Controls.Add(Me.rb6)
        Me.pnl_joken.Controls.Add(Me.rb2)
        Me.pnl_joken.Controls.Add(Me.rb1)
        Me.pnl_joken.Controls.Add(Me.rb5)
        Me.pnl_joken.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnl_joken.Location = New System.Drawing.Point(334, 42)
        Me.pnl_joken.Name = "pnl_joken"
        Me.pnl_joken.Size = New System.Drawing.Size(666, 52)
        Me.pnl_joken.TabIndex = 1
        '
        'rb9
        '
        Me.rb9.Location = New System.Drawing.Point(283, 28)
        Me.rb9.Name = "rb9"
        Me.rb9.Size = New System.Drawing.Size(95, 18)
        Me.rb9.TabIndex = 38
        Me.rb9.Text = "発送予定日"
        Me.rb9.UseVisualStyleBackColor = True
        '
        'cb_calendar2_e
        '
        Me.cb_calendar2_e.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_calendar2_e.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_calendar2_e.Location = New System.Drawing.Point(494, 27)
        Me.cb_calendar2_e.Name = "cb_calendar2_e"
        Me.cb_calendar2_e.Size = New System.Drawing.Size(27, 23)
        Me.cb_calendar2_e.TabIndex = 37
        Me.cb_calendar2_e.TabStop = False
        Me.cb_calendar2_e.Text = "▼"
        Me.cb_calendar2_e.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cb_calendar2_e.UseVisualStyleBackColor = True
        '
        'cb_calendar2_s
        '
        Me.cb_calendar2_s.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_calendar2_s.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_calendar2_s.Location = New System.Drawing.Point(494, 2)
        Me.cb_calendar2_s.Name = "cb_calendar2_s"
        Me.cb_calendar2_s.Size = New System.Drawing.Size(27, 23)
        Me.cb_calendar2_s.TabIndex = 36
        Me.cb_calendar2_s.TabStop = False
        Me.cb_calendar2_s.Text = "▼"
        Me.cb_calendar2_s.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cb_calendar2_s.UseVisualStyleBackColor = True
        '
        'dtp_hidukee
        '
        Me.dtp_hidukee.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Date
        Me.dtp_hidukee.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtp_hidukee.Format = "yyyy/MM/dd"
        Me.dtp_hidukee.GetNonFormatText = ""
        Me.dtp_hidukee.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.dtp_hidukee.Location = New System.Drawing.Point(405, 27)
        Me.dtp_hidukee.Name = "dtp_hidukee"
        Me.dtp_hidukee.OriginalBackColor = System.Drawing.Color.White
        Me.dtp_hidukee.OriginalText = ""
        Me.dtp_hidukee.Size = New System.Drawing.Size(88, 23)
        Me.dtp_hidukee.TabIndex = 24
        Me.dtp_hidukee.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dtp_hidukes
        '
        Me.dtp_hidukes.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Date
        Me.dtp_hidukes.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtp_hidukes.Format = "yyyy/MM/dd"
        Me.dtp_hidukes.GetNonFormatText = ""
        Me.dtp_hidukes.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.dtp_hidukes.Location = New System.Drawing.Point(405, 2)
        Me.dtp_hidukes.Name = "dtp_hidukes"
        Me.dtp_hidukes.OriginalBackColor = System.Drawing.Color.White
        Me.dtp_hidukes.OriginalText = ""
        Me.dtp_hidukes.Size = New System.Drawing.Size(88, 23)
        Me.dtp_hidukes.TabIndex = 20
        Me.dtp_hidukes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_kara
        '
        Me.lbl_kara.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_kara.Location = New System.Drawing.Point(381, 28)
        Me.lbl_kara.Name = "lbl_kara"
        Me.lbl_kara.Size = New System.Drawing.Size(23, 22)
        Me.lbl_kara.TabIndex = 23
        Me.lbl_kara.Text = "～"
        Me.lbl_kara.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_sitei
        '
        Me.txt_sitei.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_sitei.GetNonFormatText = ""
        Me.txt_sitei.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txt_sitei.Location = New System.Drawing.Point(405, 2)
        Me.txt_sitei.Name = "txt_sitei"
        Me.txt_sitei.OriginalBackColor = System.Drawing.Color.White
        Me.txt_sitei.OriginalText = ""
        Me.txt_sitei.Size = New System.Drawing.Size(248, 22)
        Me.txt_sitei.TabIndex = 19
        '
        'cbo_dentype
        '
        Me.cbo_dentype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_dentype.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbo_dentype.FormattingEnabled = True
        Me.cbo_dentype.Location = New System.Drawing.Point(405, 2)
        Me.cbo_dentype.Name = "cbo_dentype"
        Me.cbo_dentype.Size = New System.Drawing.Size(255, 23)
        Me.cbo_dentype.TabIndex = 21
        '
        'cbo_tekiyo
        '
        Me.cbo_tekiyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbo_tekiyo.FormattingEnabled = True
        Me.cbo_tekiyo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cbo_tekiyo.Location = New System.Drawing.Point(405, 2)
        Me.cbo_tekiyo.Name = "cbo_tekiyo"
        Me.cbo_tekiyo.Size = New System.Drawing.Size(255, 23)
        Me.cbo_tekiyo.TabIndex = 22
        '
        'rb8
        '
        Me.rb8.Location = New System.Drawing.Point(283, 28)
        Me.rb8.Name = "rb8"
        Me.rb8.Size = New System.Drawing.Size(95, 18)
        Me.rb8.TabIndex = 15
        Me.rb8.Text = "注文メモ"
        Me.rb8.UseVisualStyleBackColor = True
        '
        'rb7
        '
        Me.rb7.Location = New System.Drawing.Point(183, 28)
        Me.rb7.Name = "rb7"
        Me.rb7.Size = New System.Drawing.Size(95, 18)
        Me.rb7.TabIndex = 14
        Me.rb7.Text = "配達希望日"
        Me.rb7.UseVisualStyleBackColor = True
        '
        'rb4
        '
        Me.rb4.Location = New System.Drawing.Point(283, 6)
        Me.rb4.Name = "rb4"
        Me.rb4.Size = New System.Drawing.Size(95, 18)
        Me.rb4.TabIndex = 13
        Me.rb4.Text = "摘要"
        Me.rb4.UseVisualStyleBackColor = True
        '
        'rb3
        '
        Me.rb3.Location = New System.Drawing.Point(183, 6)
        Me.rb3.Name = "rb3"
        Me.rb3.Size = New System.Drawing.Size(95, 18)
        Me.rb3.TabIndex = 12
        Me.rb3.Text = "送り状種類"
        Me.rb3.UseVisualStyleBackColor = True
        '
        'rb6
        '
        Me.rb6.Location = New System.Drawing.Point(89, 28)
        Me.rb6.Name = "rb6"
        Me.rb6.Size = New System.Drawing.Size(82, 18)
        Me.rb6.TabIndex = 9
        Me.rb6.Text = "電話番号"
        Me.rb6.UseVisualStyleBackColor = True
        '
        'rb2
        '
        Me.rb2.Location = New System.Drawing.Point(89, 6)
        Me.rb2.Name = "rb2"
        Me.rb2.Size = New System.Drawing.Size(82, 18)
        Me.rb2.TabIndex = 10
        Me.rb2.Text = "住所"
        Me.rb2.UseVisualStyleBackColor = True
        '
        'rb1
        '
        Me.rb1.Location = New System.Drawing.Point(13, 6)
        Me.rb1.Name = "rb1"
        Me.rb1.Size = New System.Drawing.Size(80, 18)
        Me.rb1.TabIndex = 8
        Me.rb1.Text = "氏名"
        Me.rb1.UseVisualStyleBackColor = True
        '
        'rb5
        '
        Me.rb5.Location = New System.Drawing.Point(13, 28)
        Me.rb5.Name = "rb5"
        Me.rb5.Size = New System.Drawing.Size(80, 18)
        Me.rb5.TabIndex = 7
        Me.rb5.Text = "ｶﾅ"
        Me.rb5.UseVisualStyleBackColor = True
        '
        'cb_search
        '
        Me.cb_search.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_search.Location = New System.Drawing.Point(334, 97)
        Me.cb_search.Name = "cb_search"
        Me.cb_search.Size = New System.Drawing.Size(147, 30)
        Me.cb_search.TabIndex = 7
        Me.cb_search.Text = "検索"
        Me.cb_search.UseVisualStyleBackColor = True
        '
        'gb_custkbn
        '
        Me.gb_custkbn.Controls.Add(Me.rb_seikyu)
        Me.gb_custkbn.Controls.Add(Me.rb_todoke)
        Me.gb_custkbn.Controls.Add(Me.rb_irai)
        Me.gb_custkbn.Controls.Add(Me.rb_all)
        Me.gb_custkbn.Location = New System.Drawing.Point(334, -1)
        Me.gb_custkbn.Name = "gb_custkbn"
        Me.gb_custkbn.Size = New System.Drawing.Size(343, 40)
        Me.gb_custkbn.TabIndex = 2
        Me.gb_custkbn.TabStop = False
        '
        'rb_seikyu
        '
        Me.rb_seikyu.Location = New System.Drawing.Point(259, 14)
        Me.rb_seikyu.Name = "rb_seikyu"
        Me.rb_seikyu.Size = New System.Drawing.Size(74, 20)
        Me.rb_seikyu.TabIndex = 9
        Me.rb_seikyu.Text = "請求先"
        Me.rb_seikyu.UseVisualStyleBackColor = True
        '
        'rb_todoke
        '
        Me.rb_todoke.Location = New System.Drawing.Point(177, 14)
        Me.rb_todoke.Name = "rb_todoke"
        Me.rb_todoke.Size = New System.Drawing.Size(74, 20)
        Me.rb_todoke.TabIndex = 8
        Me.rb_todoke.Text = "届け先"
        Me.rb_todoke.UseVisualStyleBackColor = True
        '
        'rb_irai
        '
        Me.rb_irai.Location = New System.Drawing.Point(95, 14)
        Me.rb_irai.Name = "rb_irai"
        Me.rb_irai.Size = New System.Drawing.Size(74, 20)
        Me.rb_irai.TabIndex = 7
        Me.rb_irai.Text = "依頼主"
        Me.rb_irai.UseVisualStyleBackColor = True
        '
        'rb_all
        '
        Me.rb_all.Checked = True
        Me.rb_all.Location = New System.Drawing.Point(13, 14)
        Me.rb_all.Name = "rb_all"
        Me.rb_all.Size = New System.Drawing.Size(74, 20)
        Me.rb_all.TabIndex = 6
        Me.rb_all.TabStop = True
        Me.rb_all.Text = "全部"
        Me.rb_all.UseVisualStyleBackColor = True
        '
        'gb_hiduke
        '
        Me.gb_hiduke.Controls.Add(Me.cb_calendar_e)
        Me.gb_hiduke.Controls.Add(Me.cb_calendar_s)
        Me.gb_hiduke.Controls.Add(Me.Label5)
        Me.gb_hiduke.Controls.Add(Me.dtp_e)
        Me.gb_hiduke.Controls.Add(Me.dtp_s)
        Me.gb_hiduke.Controls.Add(Me.Label4)
        Me.gb_hiduke.Controls.Add(Me.mtb_me)
        Me.gb_hiduke.Controls.Add(Me.Label3)
        Me.gb_hiduke.Controls.Add(Me.Label2)
        Me.gb_hiduke.Controls.Add(Me.mtb_ms)
        Me.gb_hiduke.Controls.Add(Me.Label1)
        Me.gb_hiduke.Controls.Add(Me.mtb_y)
        Me.gb_hiduke.Controls.Add(Me.rb_dt2)
        Me.gb_hiduke.Controls.Add(Me.rb_dt1)
        Me.gb_hiduke.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gb_hiduke.Location = New System.Drawing.Point(9, 13)
        Me.gb_hiduke.Name = "gb_hiduke"
        Me.gb_hiduke.Size = New System.Drawing.Size(320, 90)
        Me.gb_hiduke.TabIndex = 0
        Me.gb_hiduke.TabStop = False
        Me.gb_hiduke.Text = "受付日を指定してください"
        '
        'cb_calendar_e
        '
        Me.cb_calendar_e.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_calendar_e.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_calendar_e.Location = New System.Drawing.Point(282, 58)
        Me.cb_calendar_e.Name = "cb_calendar_e"
        Me.cb_calendar_e.Size = New System.Drawing.Size(27, 23)
        Me.cb_calendar_e.TabIndex = 35
        Me.cb_calendar_e.TabStop = False
        Me.cb_calendar_e.Text = "▼"
        Me.cb_calendar_e.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cb_calendar_e.UseVisualStyleBackColor = True
        '
        'cb_calendar_s
        '
        Me.cb_calendar_s.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_calendar_s.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_calendar_s.Location = New System.Drawing.Point(125, 58)
        Me.cb_calendar_s.Name = "cb_calendar_s"
        Me.cb_calendar_s.Size = New System.Drawing.Size(27, 23)
        Me.cb_calendar_s.TabIndex = 34
        Me.cb_calendar_s.TabStop = False
        Me.cb_calendar_s.Text = "▼"
        Me.cb_calendar_s.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cb_calendar_s.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(158, 60)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 19)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "～"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'dtp_e
        '
        Me.dtp_e.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Date
        Me.dtp_e.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtp_e.Format = "yyyy/MM/dd"
        Me.dtp_e.GetNonFormatText = ""
        Me.dtp_e.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.dtp_e.Location = New System.Drawing.Point(193, 58)
        Me.dtp_e.Name = "dtp_e"
        Me.dtp_e.OriginalBackColor = System.Drawing.Color.White
        Me.dtp_e.OriginalText = ""
        Me.dtp_e.Size = New System.Drawing.Size(88, 23)
        Me.dtp_e.TabIndex = 6
        Me.dtp_e.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dtp_s
        '
        Me.dtp_s.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Date
        Me.dtp_s.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtp_s.Format = "yyyy/MM/dd"
        Me.dtp_s.GetNonFormatText = ""
        Me.dtp_s.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.dtp_s.Location = New System.Drawing.Point(36, 58)
        Me.dtp_s.Name = "dtp_s"
        Me.dtp_s.OriginalBackColor = System.Drawing.Color.White
        Me.dtp_s.OriginalText = ""
        Me.dtp_s.Size = New System.Drawing.Size(88, 23)
        Me.dtp_s.TabIndex = 5
        Me.dtp_s.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(222, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(19, 19)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "月"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'mtb_me
        '
        Me.mtb_me.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.mtb_me.Enabled = False
        Me.mtb_me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.mtb_me.Format = "00"
        Me.mtb_me.GetNonFormatText = ""
        Me.mtb_me.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.mtb_me.Location = New System.Drawing.Point(194, 26)
        Me.mtb_me.Name = "mtb_me"
        Me.mtb_me.OriginalBackColor = System.Drawing.Color.White
        Me.mtb_me.OriginalText = ""
        Me.mtb_me.Size = New System.Drawing.Size(24, 23)
        Me.mtb_me.TabIndex = 3
        Me.mtb_me.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(158, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 19)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "～"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(133, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(19, 19)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "月"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'mtb_ms
        '
        Me.mtb_ms.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.mtb_ms.Enabled = False
        Me.mtb_ms.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.mtb_ms.Format = "00"
        Me.mtb_ms.GetNonFormatText = ""
        Me.mtb_ms.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.mtb_ms.Location = New System.Drawing.Point(105, 26)
        Me.mtb_ms.Name = "mtb_ms"
        Me.mtb_ms.OriginalBackColor = System.Drawing.Color.White
        Me.mtb_ms.OriginalText = ""
        Me.mtb_ms.Size = New System.Drawing.Size(24, 23)
        Me.mtb_ms.TabIndex = 2
        Me.mtb_ms.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(79, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(19, 19)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "年"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'mtb_y
        '
        Me.mtb_y.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.mtb_y.Enabled = False
        Me.mtb_y.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.mtb_y.Format = "0000"
        Me.mtb_y.GetNonFormatText = ""
        Me.mtb_y.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.mtb_y.Location = New System.Drawing.Point(36, 26)
        Me.mtb_y.Name = "mtb_y"
        Me.mtb_y.OriginalBackColor = System.Drawing.Color.White
        Me.mtb_y.OriginalText = ""
        Me.mtb_y.Size = New System.Drawing.Size(39, 23)
        Me.mtb_y.TabIndex = 1
        Me.mtb_y.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rb_dt2
        '
        Me.rb_dt2.AutoSize = True
        Me.rb_dt2.Checked = True
        Me.rb_dt2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb_dt2.Location = New System.Drawing.Point(16, 63)
        Me.rb_dt2.Name = "rb_dt2"
        Me.rb_dt2.Size = New System.Drawing.Size(14, 13)
        Me.rb_dt2.TabIndex = 4
        Me.rb_dt2.TabStop = True
        Me.rb_dt2.UseVisualStyleBackColor = True
        '
        'rb_dt1
        '
        Me.rb_dt1.AutoSize = True
        Me.rb_dt1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb_dt1.Location = New System.Drawing.Point(16, 31)
        Me.rb_dt1.Name = "rb_dt1"
        Me.rb_dt1.Size = New System.Drawing.Size(14, 13)
        Me.rb_dt1.TabIndex = 0
        Me.rb_dt1.UseVisualStyleBackColor = True
        '
        'fp_list
        '
        Me.fp_list.AccessibleDescription = "fp_list, Sheet1, Row 0, Column 0, "
        Me.fp_list.BackColor = System.Drawing.SystemColors.Control
        Me.fp_list.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fp_list.EditModePermanent = True
        Me.fp_list.EditModeReplace = True
        Me.fp_list.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fp_list.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.Location = New System.Drawing.Point(3, 197)
        Me.fp_list.Name = "fp_list"
        ButtonCellType2.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType2.ShadowSize = 3
        ButtonCellType2.Text = "選択"
        NamedStyle4.CellType = ButtonCellType2
        NamedStyle4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        NamedStyle4.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle4.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle4.Renderer = ButtonCellType2
        NamedStyle4.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle4.VisualStyles = FarPoint.Win.VisualStyles.Off
        TextCellType2.AllowEditorVerticalAlign = True
        NamedStyle5.CellType = TextCellType2
        NamedStyle5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        NamedStyle5.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle5.Locked = True
        NamedStyle5.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle5.Renderer = TextCellType2
        NamedStyle5.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle5.VisualStyles = FarPoint.Win.VisualStyles.Off
        TextCellType3.AllowEditorVerticalAlign = True
        NamedStyle6.CellType = TextCellType3
        NamedStyle6.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        NamedStyle6.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        NamedStyle6.Locked = True
        NamedStyle6.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle6.Renderer = TextCellType3
        NamedStyle6.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle6.VisualStyles = FarPoint.Win.VisualStyles.Off
        TextCellType4.AllowEditorVerticalAlign = True
        NamedStyle7.CellType = TextCellType4
        NamedStyle7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        NamedStyle7.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle7.Locked = True
        NamedStyle7.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle7.Renderer = TextCellType4
        NamedStyle7.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle7.VisualStyles = FarPoint.Win.VisualStyles.Off
        DateTimeCellType2.AllowEditorVerticalAlign = True
        DateTimeCellType2.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType2.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType2.DateDefault = New Date(2010, 1, 21, 22, 26, 22, 0)
        DateTimeCellType2.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType2.TimeDefault = New Date(2010, 1, 21, 22, 26, 22, 0)
        NamedStyle8.CellType = DateTimeCellType2
        NamedStyle8.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        NamedStyle8.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle8.Locked = True
        NamedStyle8.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle8.Renderer = DateTimeCellType2
        NamedStyle8.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle8.VisualStyles = FarPoint.Win.VisualStyles.Off
        DateTimeCellType1.AllowEditorVerticalAlign = True
        DateTimeCellType1.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType1.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType1.DateDefault = New Date(2010, 1, 21, 22, 28, 0, 0)
        DateTimeCellType1.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.ShortDateWithTime
        DateTimeCellType1.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType1.TimeDefault = New Date(2010, 1, 21, 22, 28, 0, 0)
        NamedStyle2.CellType = DateTimeCellType1
        NamedStyle2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        NamedStyle2.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle2.Locked = True
        NamedStyle2.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle2.Renderer = DateTimeCellType1
        NamedStyle2.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle2.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fp_list.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle4, NamedStyle5, NamedStyle6, NamedStyle7, NamedStyle8, NamedStyle2})
        Me.fp_list.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(1002, 529)
        Me.fp_list.TabIndex = 1
        Me.fp_list.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fp_list.SetViewportLeftColumn(0, 0, 1)
        Me.fp_list.SetActiveViewport(0, 0, -1)
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_list.ColumnCount = 27
        Me.fps_list.RowCount = 1
        Me.fps_list.RowHeader.ColumnCount = 0
        Me.fps_list.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1
        Me.fps_list.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Lavender
        Me.fps_list.AlternatingRows.Get(1).BackColor = System.Drawing.Color.WhiteSmoke
        Me.fps_list.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Cells.Get(0, 1).ParseFormatString = "E"
        Me.fps_list.Cells.Get(0, 6).Value = New Date(2014, 12, 31, 12, 10, 0, 0)
        Me.fps_list.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnFooter.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnFooterSheetCornerStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Value = "依頼主名"
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).Value = "依頼主電話"
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).Value = "届け先名"
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).Value = "届け先電話"
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).Value = "配達状況"
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).Value = "配達日"
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).Value = "問い合わせ番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 8).Value = "発送日"
        Me.fps_list.ColumnHeader.Cells.Get(0, 9).Value = "配達希望日"
        Me.fps_list.ColumnHeader.Cells.Get(0, 10).Value = "送り状種類"
        Me.fps_list.ColumnHeader.Cells.Get(0, 11).Value = "受付番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 12).Value = "受付日"
        Me.fps_list.ColumnHeader.Cells.Get(0, 13).Value = "商品"
        Me.fps_list.ColumnHeader.Cells.Get(0, 14).Value = "印刷日時"
        Me.fps_list.ColumnHeader.Cells.Get(0, 15).Value = "管理番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 16).Value = "uketuke_no"
        Me.fps_list.ColumnHeader.Cells.Get(0, 17).Value = "rowNo"
        Me.fps_list.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Get(0).Height = 26.0!
        Me.fps_list.Columns.Get(0).Label = " "
        Me.fps_list.Columns.Get(0).StyleName = "buttonstyle"
        Me.fps_list.Columns.Get(0).Width = 65.0!
        Me.fps_list.Columns.Get(1).AllowAutoSort = True
        Me.fps_list.Columns.Get(1).Label = "依頼主名"
        Me.fps_list.Columns.Get(1).StyleName = "leftstyle"
        Me.fps_list.Columns.Get(1).Width = 128.0!
        Me.fps_list.Columns.Get(2).AllowAutoSort = True
        Me.fps_list.Columns.Get(2).Label = "依頼主電話"
        Me.fps_list.Columns.Get(2).StyleName = "leftstyle"
        Me.fps_list.Columns.Get(2).Width = 114.0!
        Me.fps_list.Columns.Get(3).AllowAutoSort = True
        Me.fps_list.Columns.Get(3).Label = "届け先名"
        Me.fps_list.Columns.Get(3).StyleName = "leftstyle"
        Me.fps_list.Columns.Get(3).Width = 128.0!
        Me.fps_list.Columns.Get(4).AllowAutoSort = True
        Me.fps_list.Columns.Get(4).Label = "届け先電話"
        Me.fps_list.Columns.Get(4).StyleName = "leftstyle"
        Me.fps_list.Columns.Get(4).Width = 114.0!
        Me.fps_list.Columns.Get(5).AllowAutoFilter = True
        Me.fps_list.Columns.Get(5).AllowAutoSort = True
        TextCellType5.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(5).CellType = TextCellType5
        Me.fps_list.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(5).Label = "配達状況"
        Me.fps_list.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(5).Width = 275.0!
        Me.fps_list.Columns.Get(6).AllowAutoSort = True
        DateTimeCellType3.AllowEditorVerticalAlign = True
        DateTimeCellType3.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType3.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType3.DateDefault = New Date(2014, 2, 7, 14, 56, 0, 0)
        DateTimeCellType3.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.UserDefined
        DateTimeCellType3.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType3.TimeDefault = New Date(2014, 2, 7, 14, 56, 0, 0)
        DateTimeCellType3.UserDefinedFormat = "yyyy/MM/dd HH:mm"
        Me.fps_list.Columns.Get(6).CellType = DateTimeCellType3
        Me.fps_list.Columns.Get(6).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(6).Label = "配達日"
        Me.fps_list.Columns.Get(6).Locked = True
        Me.fps_list.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(6).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.Columns.Get(6).Width = 150.0!
        Me.fps_list.Columns.Get(7).AllowAutoSort = True
        Me.fps_list.Columns.Get(7).Label = "問い合わせ番号"
        Me.fps_list.Columns.Get(7).StyleName = "leftstyle"
        Me.fps_list.Columns.Get(7).Width = 145.0!
        Me.fps_list.Columns.Get(8).AllowAutoSort = True
        Me.fps_list.Columns.Get(8).Label = "発送日"
        Me.fps_list.Columns.Get(8).StyleName = "datestyle"
        Me.fps_list.Columns.Get(8).Width = 88.0!
        Me.fps_list.Columns.Get(9).AllowAutoSort = True
        Me.fps_list.Columns.Get(9).Label = "配達希望日"
        Me.fps_list.Columns.Get(9).StyleName = "datestyle"
        Me.fps_list.Columns.Get(9).Width = 111.0!
        Me.fps_list.Columns.Get(10).AllowAutoSort = True
        Me.fps_list.Columns.Get(10).Label = "送り状種類"
        Me.fps_list.Columns.Get(10).StyleName = "leftstyle"
        Me.fps_list.Columns.Get(10).Width = 128.0!
        Me.fps_list.Columns.Get(11).AllowAutoSort = True
        Me.fps_list.Columns.Get(11).Label = "受付番号"
        Me.fps_list.Columns.Get(11).StyleName = "centerstyle"
        Me.fps_list.Columns.Get(11).Width = 96.0!
        Me.fps_list.Columns.Get(12).AllowAutoSort = True
        Me.fps_list.Columns.Get(12).Label = "受付日"
        Me.fps_list.Columns.Get(12).StyleName = "datestyle"
        Me.fps_list.Columns.Get(12).Width = 88.0!
        Me.fps_list.Columns.Get(13).AllowAutoSort = True
        Me.fps_list.Columns.Get(13).Label = "商品"
        Me.fps_list.Columns.Get(13).StyleName = "leftstyle"
        Me.fps_list.Columns.Get(13).Width = 168.0!
        Me.fps_list.Columns.Get(14).AllowAutoSort = True
        Me.fps_list.Columns.Get(14).Label = "印刷日時"
        Me.fps_list.Columns.Get(14).StyleName = "datetimestyle"
        Me.fps_list.Columns.Get(14).Width = 160.0!
        Me.fps_list.Columns.Get(15).AllowAutoSort = True
        Me.fps_list.Columns.Get(15).Label = "管理番号"
        Me.fps_list.Columns.Get(15).StyleName = "centerstyle"
        Me.fps_list.Columns.Get(15).Width = 94.0!
        Me.fps_list.Columns.Get(16).Label = "uketuke_no"
        Me.fps_list.Columns.Get(16).StyleName = "centerstyle"
        Me.fps_list.Columns.Get(16).Width = 78.0!
        Me.fps_list.Columns.Get(17).Label = "rowNo"
        Me.fps_list.Columns.Get(17).StyleName = "centerstyle"
        TextCellType7.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(18).CellType = TextCellType7
        Me.fps_list.Columns.Get(18).Visible = False
        TextCellType6.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(19).CellType = TextCellType6
        Me.fps_list.Columns.Get(19).Visible = False
        TextCellType11.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(20).CellType = TextCellType11
        Me.fps_list.Columns.Get(20).Visible = False
        TextCellType10.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(21).CellType = TextCellType10
        Me.fps_list.Columns.Get(21).Visible = False
        TextCellType9.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(22).CellType = TextCellType9
        Me.fps_list.Columns.Get(22).Visible = False
        TextCellType8.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(23).CellType = TextCellType8
        Me.fps_list.Columns.Get(23).Visible = False
        TextCellType12.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(24).CellType = TextCellType12
        Me.fps_list.Columns.Get(24).Visible = False
        TextCellType13.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(25).CellType = TextCellType13
        Me.fps_list.Columns.Get(25).Visible = False
        TextCellType14.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(26).CellType = TextCellType14
        Me.fps_list.Columns.Get(26).Visible = False
        Me.fps_list.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.fps_list.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.fps_list.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_list.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.FilterBar.DefaultStyle.Parent = "FilterBarDefault"
        Me.fps_list.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.fps_list.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.FrozenColumnCount = 1
        Me.fps_list.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.fps_list.RowHeader.Columns.Default.Resizable = False
        Me.fps_list.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.RowHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fps_list.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.Rows.Default.Height = 27.0!
        Me.fps_list.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.SheetCornerStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.SheetCornerStyle.Parent = "CornerDefault"
        Me.fps_list.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'cms_header
        '
        Me.cms_header.Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.cms_header.Name = "cms_header"
        Me.cms_header.Size = New System.Drawing.Size(61, 4)
        '
        'GcResize1
        '
        Me.GcResize1.ResizePolicies.Add(SpreadResizePolicy1)
        Me.GcResize1.Target = Me
        '
        'Frm_tuiseki_itiran
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm_tuiseki_itiran"
        Me.Text = "送り状追跡検索"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.pnl_joken.ResumeLayout(False)
        Me.pnl_joken.PerformLayout()
        Me.gb_custkbn.ResumeLayout(False)
        Me.gb_hiduke.ResumeLayout(False)
        Me.gb_hiduke.PerformLayout()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents gb_hiduke As System.Windows.Forms.GroupBox
    Friend WithEvents mtb_y As ExTextBoxs.ExTextBox
    Friend WithEvents rb_dt2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_dt1 As System.Windows.Forms.RadioButton
    Friend WithEvents mtb_me As ExTextBoxs.ExTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents mtb_ms As ExTextBoxs.ExTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents gb_custkbn As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtp_e As ExTextBoxs.ExTextBox
    Friend WithEvents dtp_s As ExTextBoxs.ExTextBox
    Friend WithEvents cb_search As System.Windows.Forms.Button
    Friend WithEvents pnl_joken As System.Windows.Forms.Panel
    Friend WithEvents rb6 As System.Windows.Forms.RadioButton
    Friend WithEvents rb2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb5 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_irai As System.Windows.Forms.RadioButton
    Friend WithEvents rb_all As System.Windows.Forms.RadioButton
    Friend WithEvents rb_seikyu As System.Windows.Forms.RadioButton
    Friend WithEvents rb_todoke As System.Windows.Forms.RadioButton
    Friend WithEvents rb8 As System.Windows.Forms.RadioButton
    Friend WithEvents rb7 As System.Windows.Forms.RadioButton
    Friend WithEvents rb4 As System.Windows.Forms.RadioButton
    Friend WithEvents rb3 As System.Windows.Forms.RadioButton
    Friend WithEvents dtp_hidukee As ExTextBoxs.ExTextBox
    Friend WithEvents dtp_hidukes As ExTextBoxs.ExTextBox
    Friend WithEvents lbl_kara As System.Windows.Forms.Label
    Friend WithEvents txt_sitei As ExTextBoxs.ExTextBox
    Friend WithEvents cbo_dentype As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_tekiyo As System.Windows.Forms.ComboBox
    Friend WithEvents cb_print As System.Windows.Forms.Button
    Friend WithEvents cb_calendar_e As System.Windows.Forms.Button
    Friend WithEvents cb_calendar_s As System.Windows.Forms.Button
    Friend WithEvents cb_calendar2_e As System.Windows.Forms.Button
    Friend WithEvents cb_calendar2_s As System.Windows.Forms.Button
    Friend WithEvents rb9 As System.Windows.Forms.RadioButton
    Friend WithEvents cms_header As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cb_tuiseki As System.Windows.Forms.Button
    Friend WithEvents GcResize1 As GrapeCity.Win.Components.GcResize
End Class
