Partial Class frm_uketuke
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GcMultiRowResizePolicy2 As cmn.GcMultiRowResizePolicy = New cmn.GcMultiRowResizePolicy()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Uc_header1 = New GrapeCity.Win.MultiRow.GcMultiRow()
        Me.Buy1 = New hassou.buy()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.cb_ukedt = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_uke_dt = New ExTextBoxs.ExTextBox()
        Me.txt_no = New ExTextBoxs.ExTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cb_lookupcust = New System.Windows.Forms.Button()
        Me.cb_prvrenzoku = New System.Windows.Forms.Button()
        Me.cb_nextrenzoku = New System.Windows.Forms.Button()
        Me.cb_list = New System.Windows.Forms.Button()
        Me.cb_iraidou = New System.Windows.Forms.Button()
        Me.cb_picking = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.cb_div = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cb_lookup = New System.Windows.Forms.Button()
        Me.cb_row_del = New System.Windows.Forms.Button()
        Me.cb_add_row = New System.Windows.Forms.Button()
        Me.cb_delete = New System.Windows.Forms.Button()
        Me.cb_save = New System.Windows.Forms.Button()
        Me.cb_new = New System.Windows.Forms.Button()
        Me.cb_nohin = New System.Windows.Forms.Button()
        Me.cb_ryosyu = New System.Windows.Forms.Button()
        Me.cb_seikyu = New System.Windows.Forms.Button()
        Me.cb_print = New System.Windows.Forms.Button()
        Me.Uc_detail1 = New GrapeCity.Win.MultiRow.GcMultiRow()
        Me.Buy_detail1 = New hassou.buy_detail()
        Me.cm_Iraiken = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cm_Iraicity = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cm_Iraitown = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GcBalloonTip1 = New GrapeCity.Win.Components.GcBalloonTip()
        Me.cms_iraikazoku = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cms_iraitel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GcResize1 = New GrapeCity.Win.Components.GcResize(Me.components)
        Me.cm_TodokeKen = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cm_TodokeCity = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cm_TodokeTown = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cm_TodokeKazoku = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cm_TodokeTel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.Uc_header1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.Uc_detail1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel4, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel5, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Uc_detail1, 0, 3)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 47.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1008, 729)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Uc_header1)
        Me.Panel4.Controls.Add(Me.Panel9)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 50)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1002, 164)
        Me.Panel4.TabIndex = 1
        '
        'Uc_header1
        '
        Me.Uc_header1.AllowUserToAddRows = False
        Me.Uc_header1.AllowUserToDeleteRows = False
        Me.Uc_header1.BackColor = System.Drawing.Color.White
        Me.Uc_header1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Uc_header1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Uc_header1.EditMode = GrapeCity.Win.MultiRow.EditMode.EditOnEnter
        Me.Uc_header1.HideSelection = True
        Me.Uc_header1.HorizontalScrollBarMode = GrapeCity.Win.MultiRow.ScrollBarMode.Automatic
        Me.Uc_header1.Location = New System.Drawing.Point(122, 0)
        Me.Uc_header1.Name = "Uc_header1"
        Me.Uc_header1.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Uc_header1.Size = New System.Drawing.Size(880, 164)
        Me.Uc_header1.TabIndex = 1
        Me.Uc_header1.Template = Me.Buy1
        Me.Uc_header1.Text = "GcMultiRow1"
        Me.Uc_header1.VerticalScrollBarMode = GrapeCity.Win.MultiRow.ScrollBarMode.Automatic
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.cb_ukedt)
        Me.Panel9.Controls.Add(Me.Label1)
        Me.Panel9.Controls.Add(Me.txt_uke_dt)
        Me.Panel9.Controls.Add(Me.txt_no)
        Me.Panel9.Controls.Add(Me.Label2)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(122, 164)
        Me.Panel9.TabIndex = 0
        '
        'cb_ukedt
        '
        Me.cb_ukedt.BackColor = System.Drawing.SystemColors.Control
        Me.cb_ukedt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_ukedt.Font = New System.Drawing.Font("ＭＳ ゴシック", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_ukedt.Location = New System.Drawing.Point(100, 90)
        Me.cb_ukedt.Name = "cb_ukedt"
        Me.cb_ukedt.Size = New System.Drawing.Size(18, 26)
        Me.cb_ukedt.TabIndex = 7
        Me.cb_ukedt.Text = "▼"
        Me.cb_ukedt.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "受付番号"
        '
        'txt_uke_dt
        '
        Me.txt_uke_dt.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Date
        Me.txt_uke_dt.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_uke_dt.Format = "yyyy/MM/dd"
        Me.txt_uke_dt.GetNonFormatText = ""
        Me.txt_uke_dt.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_uke_dt.Location = New System.Drawing.Point(9, 92)
        Me.txt_uke_dt.MaxLength = 10
        Me.txt_uke_dt.Name = "txt_uke_dt"
        Me.txt_uke_dt.OriginalBackColor = System.Drawing.Color.White
        Me.txt_uke_dt.OriginalText = ""
        Me.txt_uke_dt.Size = New System.Drawing.Size(91, 23)
        Me.txt_uke_dt.TabIndex = 0
        Me.txt_uke_dt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_no
        '
        Me.txt_no.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txt_no.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_no.Enabled = False
        Me.txt_no.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_no.Format = "000000"
        Me.txt_no.GetNonFormatText = ""
        Me.txt_no.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_no.Location = New System.Drawing.Point(9, 32)
        Me.txt_no.MaxLength = 6
        Me.txt_no.Name = "txt_no"
        Me.txt_no.OriginalBackColor = System.Drawing.Color.White
        Me.txt_no.OriginalText = ""
        Me.txt_no.Size = New System.Drawing.Size(94, 28)
        Me.txt_no.TabIndex = 2
        Me.txt_no.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 73)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "受付日"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_lookupcust)
        Me.Panel1.Controls.Add(Me.cb_prvrenzoku)
        Me.Panel1.Controls.Add(Me.cb_nextrenzoku)
        Me.Panel1.Controls.Add(Me.cb_list)
        Me.Panel1.Controls.Add(Me.cb_iraidou)
        Me.Panel1.Controls.Add(Me.cb_picking)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 220)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1002, 25)
        Me.Panel1.TabIndex = 3
        Me.Panel1.TabStop = True
        '
        'cb_lookupcust
        '
        Me.cb_lookupcust.BackColor = System.Drawing.SystemColors.Control
        Me.cb_lookupcust.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_lookupcust.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cb_lookupcust.Location = New System.Drawing.Point(212, 0)
        Me.cb_lookupcust.Name = "cb_lookupcust"
        Me.cb_lookupcust.Size = New System.Drawing.Size(232, 25)
        Me.cb_lookupcust.TabIndex = 4
        Me.cb_lookupcust.Text = "お届け先連続選択"
        Me.cb_lookupcust.UseVisualStyleBackColor = False
        '
        'cb_prvrenzoku
        '
        Me.cb_prvrenzoku.BackColor = System.Drawing.Color.LightSkyBlue
        Me.cb_prvrenzoku.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_prvrenzoku.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_prvrenzoku.Location = New System.Drawing.Point(471, 0)
        Me.cb_prvrenzoku.Name = "cb_prvrenzoku"
        Me.cb_prvrenzoku.Size = New System.Drawing.Size(88, 25)
        Me.cb_prvrenzoku.TabIndex = 4
        Me.cb_prvrenzoku.Text = "<<前へ"
        Me.cb_prvrenzoku.UseVisualStyleBackColor = False
        Me.cb_prvrenzoku.Visible = False
        '
        'cb_nextrenzoku
        '
        Me.cb_nextrenzoku.BackColor = System.Drawing.Color.LightSkyBlue
        Me.cb_nextrenzoku.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_nextrenzoku.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_nextrenzoku.Location = New System.Drawing.Point(559, 0)
        Me.cb_nextrenzoku.Name = "cb_nextrenzoku"
        Me.cb_nextrenzoku.Size = New System.Drawing.Size(88, 25)
        Me.cb_nextrenzoku.TabIndex = 3
        Me.cb_nextrenzoku.Text = "次へ>>"
        Me.cb_nextrenzoku.UseVisualStyleBackColor = False
        Me.cb_nextrenzoku.Visible = False
        '
        'cb_list
        '
        Me.cb_list.BackColor = System.Drawing.Color.LightSkyBlue
        Me.cb_list.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_list.Location = New System.Drawing.Point(647, 0)
        Me.cb_list.Name = "cb_list"
        Me.cb_list.Size = New System.Drawing.Size(166, 25)
        Me.cb_list.TabIndex = 5
        Me.cb_list.Text = "お届け伝票印刷"
        Me.cb_list.UseVisualStyleBackColor = False
        '
        'cb_iraidou
        '
        Me.cb_iraidou.BackColor = System.Drawing.SystemColors.Control
        Me.cb_iraidou.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_iraidou.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cb_iraidou.Location = New System.Drawing.Point(0, 0)
        Me.cb_iraidou.Name = "cb_iraidou"
        Me.cb_iraidou.Size = New System.Drawing.Size(212, 25)
        Me.cb_iraidou.TabIndex = 3
        Me.cb_iraidou.Text = "↓↓依頼主を追加↓↓"
        Me.cb_iraidou.UseVisualStyleBackColor = False
        '
        'cb_picking
        '
        Me.cb_picking.BackColor = System.Drawing.Color.LightSkyBlue
        Me.cb_picking.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_picking.Location = New System.Drawing.Point(813, 0)
        Me.cb_picking.Name = "cb_picking"
        Me.cb_picking.Size = New System.Drawing.Size(189, 25)
        Me.cb_picking.TabIndex = 6
        Me.cb_picking.Text = "ピッキングリスト印刷"
        Me.cb_picking.UseVisualStyleBackColor = False
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.cb_close)
        Me.Panel5.Controls.Add(Me.Button2)
        Me.Panel5.Controls.Add(Me.cb_div)
        Me.Panel5.Controls.Add(Me.Button1)
        Me.Panel5.Controls.Add(Me.cb_lookup)
        Me.Panel5.Controls.Add(Me.cb_row_del)
        Me.Panel5.Controls.Add(Me.cb_add_row)
        Me.Panel5.Controls.Add(Me.cb_delete)
        Me.Panel5.Controls.Add(Me.cb_save)
        Me.Panel5.Controls.Add(Me.cb_new)
        Me.Panel5.Controls.Add(Me.cb_nohin)
        Me.Panel5.Controls.Add(Me.cb_ryosyu)
        Me.Panel5.Controls.Add(Me.cb_seikyu)
        Me.Panel5.Controls.Add(Me.cb_print)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(3, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1002, 41)
        Me.Panel5.TabIndex = 3
        '
        'cb_close
        '
        Me.cb_close.BackColor = System.Drawing.SystemColors.Control
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cb_close.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(576, 0)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(72, 41)
        Me.cb_close.TabIndex = 13
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button2.Location = New System.Drawing.Point(504, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(72, 41)
        Me.Button2.TabIndex = 17
        Me.Button2.Text = "確認印刷"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'cb_div
        '
        Me.cb_div.BackColor = System.Drawing.SystemColors.Control
        Me.cb_div.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_div.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_div.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cb_div.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_div.Location = New System.Drawing.Point(432, 0)
        Me.cb_div.Name = "cb_div"
        Me.cb_div.Size = New System.Drawing.Size(72, 41)
        Me.cb_div.TabIndex = 16
        Me.cb_div.Text = "注文分割"
        Me.cb_div.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.Location = New System.Drawing.Point(647, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(71, 41)
        Me.Button1.TabIndex = 15
        Me.Button1.Text = "カスタマイズ請求書"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'cb_lookup
        '
        Me.cb_lookup.BackColor = System.Drawing.SystemColors.Control
        Me.cb_lookup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_lookup.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_lookup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cb_lookup.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_lookup.Location = New System.Drawing.Point(360, 0)
        Me.cb_lookup.Name = "cb_lookup"
        Me.cb_lookup.Size = New System.Drawing.Size(72, 41)
        Me.cb_lookup.TabIndex = 14
        Me.cb_lookup.Text = "注文修正"
        Me.cb_lookup.UseVisualStyleBackColor = False
        '
        'cb_row_del
        '
        Me.cb_row_del.BackColor = System.Drawing.SystemColors.Control
        Me.cb_row_del.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_row_del.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_row_del.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cb_row_del.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_row_del.Location = New System.Drawing.Point(288, 0)
        Me.cb_row_del.Name = "cb_row_del"
        Me.cb_row_del.Size = New System.Drawing.Size(72, 41)
        Me.cb_row_del.TabIndex = 12
        Me.cb_row_del.Text = "行削除"
        Me.cb_row_del.UseVisualStyleBackColor = False
        '
        'cb_add_row
        '
        Me.cb_add_row.BackColor = System.Drawing.SystemColors.Control
        Me.cb_add_row.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_add_row.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_add_row.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cb_add_row.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_add_row.Location = New System.Drawing.Point(216, 0)
        Me.cb_add_row.Name = "cb_add_row"
        Me.cb_add_row.Size = New System.Drawing.Size(72, 41)
        Me.cb_add_row.TabIndex = 11
        Me.cb_add_row.Text = "行追加"
        Me.cb_add_row.UseVisualStyleBackColor = False
        '
        'cb_delete
        '
        Me.cb_delete.BackColor = System.Drawing.SystemColors.Control
        Me.cb_delete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_delete.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_delete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cb_delete.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_delete.Location = New System.Drawing.Point(144, 0)
        Me.cb_delete.Name = "cb_delete"
        Me.cb_delete.Size = New System.Drawing.Size(72, 41)
        Me.cb_delete.TabIndex = 10
        Me.cb_delete.Text = "削除"
        Me.cb_delete.UseVisualStyleBackColor = False
        '
        'cb_save
        '
        Me.cb_save.BackColor = System.Drawing.SystemColors.Control
        Me.cb_save.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_save.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_save.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cb_save.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_save.Location = New System.Drawing.Point(72, 0)
        Me.cb_save.Name = "cb_save"
        Me.cb_save.Size = New System.Drawing.Size(72, 41)
        Me.cb_save.TabIndex = 9
        Me.cb_save.Text = "保存(&S)"
        Me.cb_save.UseVisualStyleBackColor = False
        '
        'cb_new
        '
        Me.cb_new.BackColor = System.Drawing.SystemColors.Control
        Me.cb_new.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_new.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_new.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cb_new.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_new.Location = New System.Drawing.Point(0, 0)
        Me.cb_new.Name = "cb_new"
        Me.cb_new.Size = New System.Drawing.Size(72, 41)
        Me.cb_new.TabIndex = 8
        Me.cb_new.Text = "新規注文"
        Me.cb_new.UseVisualStyleBackColor = False
        '
        'cb_nohin
        '
        Me.cb_nohin.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cb_nohin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_nohin.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_nohin.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_nohin.Location = New System.Drawing.Point(718, 0)
        Me.cb_nohin.Name = "cb_nohin"
        Me.cb_nohin.Size = New System.Drawing.Size(71, 41)
        Me.cb_nohin.TabIndex = 4
        Me.cb_nohin.Text = "F9:納品書印刷"
        Me.cb_nohin.UseVisualStyleBackColor = False
        '
        'cb_ryosyu
        '
        Me.cb_ryosyu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cb_ryosyu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_ryosyu.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_ryosyu.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_ryosyu.Location = New System.Drawing.Point(789, 0)
        Me.cb_ryosyu.Name = "cb_ryosyu"
        Me.cb_ryosyu.Size = New System.Drawing.Size(71, 41)
        Me.cb_ryosyu.TabIndex = 6
        Me.cb_ryosyu.Text = "F10:領収書印刷"
        Me.cb_ryosyu.UseVisualStyleBackColor = False
        '
        'cb_seikyu
        '
        Me.cb_seikyu.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cb_seikyu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_seikyu.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_seikyu.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_seikyu.Location = New System.Drawing.Point(860, 0)
        Me.cb_seikyu.Name = "cb_seikyu"
        Me.cb_seikyu.Size = New System.Drawing.Size(71, 41)
        Me.cb_seikyu.TabIndex = 5
        Me.cb_seikyu.Text = "F11:請求書印刷"
        Me.cb_seikyu.UseVisualStyleBackColor = False
        '
        'cb_print
        '
        Me.cb_print.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cb_print.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_print.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_print.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_print.Location = New System.Drawing.Point(931, 0)
        Me.cb_print.Name = "cb_print"
        Me.cb_print.Size = New System.Drawing.Size(71, 41)
        Me.cb_print.TabIndex = 7
        Me.cb_print.Text = "F12:送り状印刷"
        Me.cb_print.UseVisualStyleBackColor = False
        '
        'Uc_detail1
        '
        Me.Uc_detail1.AllowUserToAddRows = False
        Me.Uc_detail1.AllowUserToDeleteRows = False
        Me.Uc_detail1.BackColor = System.Drawing.Color.White
        Me.Uc_detail1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Uc_detail1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Uc_detail1.EditMode = GrapeCity.Win.MultiRow.EditMode.EditOnEnter
        Me.Uc_detail1.HorizontalScrollBarMode = GrapeCity.Win.MultiRow.ScrollBarMode.Automatic
        Me.Uc_detail1.Location = New System.Drawing.Point(3, 251)
        Me.Uc_detail1.Name = "Uc_detail1"
        Me.Uc_detail1.Size = New System.Drawing.Size(1002, 475)
        Me.Uc_detail1.TabIndex = 2
        Me.Uc_detail1.Template = Me.Buy_detail1
        Me.Uc_detail1.Text = "GcMultiRow1"
        Me.Uc_detail1.VerticalScrollBarMode = GrapeCity.Win.MultiRow.ScrollBarMode.Automatic
        '
        'cm_Iraiken
        '
        Me.cm_Iraiken.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cm_Iraiken.Name = "cms_tel"
        Me.cm_Iraiken.Size = New System.Drawing.Size(61, 4)
        '
        'cm_Iraicity
        '
        Me.cm_Iraicity.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cm_Iraicity.Name = "cms_tel"
        Me.cm_Iraicity.Size = New System.Drawing.Size(61, 4)
        '
        'cm_Iraitown
        '
        Me.cm_Iraitown.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cm_Iraitown.Name = "cms_tel"
        Me.cm_Iraitown.Size = New System.Drawing.Size(61, 4)
        '
        'cms_iraikazoku
        '
        Me.cms_iraikazoku.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cms_iraikazoku.Name = "cms_kazoku"
        Me.cms_iraikazoku.Size = New System.Drawing.Size(61, 4)
        '
        'cms_iraitel
        '
        Me.cms_iraitel.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cms_iraitel.Name = "cms_tel"
        Me.cms_iraitel.Size = New System.Drawing.Size(61, 4)
        '
        'GcResize1
        '
        Me.GcResize1.ResizePolicies.Add(GcMultiRowResizePolicy2)
        Me.GcResize1.Target = Me
        '
        'cm_TodokeKen
        '
        Me.cm_TodokeKen.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cm_TodokeKen.Name = "cms_tel"
        Me.cm_TodokeKen.Size = New System.Drawing.Size(61, 4)
        '
        'cm_TodokeCity
        '
        Me.cm_TodokeCity.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cm_TodokeCity.Name = "cms_tel"
        Me.cm_TodokeCity.Size = New System.Drawing.Size(61, 4)
        '
        'cm_TodokeTown
        '
        Me.cm_TodokeTown.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cm_TodokeTown.Name = "cms_tel"
        Me.cm_TodokeTown.Size = New System.Drawing.Size(61, 4)
        '
        'cm_TodokeKazoku
        '
        Me.cm_TodokeKazoku.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cm_TodokeKazoku.Name = "cms_kazoku"
        Me.cm_TodokeKazoku.Size = New System.Drawing.Size(61, 4)
        '
        'cm_TodokeTel
        '
        Me.cm_TodokeTel.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cm_TodokeTel.Name = "cms_tel"
        Me.cm_TodokeTel.Size = New System.Drawing.Size(61, 4)
        '
        'frm_uketuke
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frm_uketuke"
        Me.Text = "注文受付登録"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.Uc_header1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        CType(Me.Uc_detail1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
