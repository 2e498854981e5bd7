Partial Class Frm_create_tyumon
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType2 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType3 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType4 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CheckBoxCellType5 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType6 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType7 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CheckBoxCellType8 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_create_tyumon))
        Dim ButtonCellType2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim DateTimeCellType2 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim ButtonCellType3 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim ButtonCellType4 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim ButtonCellType5 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CheckBoxCellType9 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType10 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType11 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TextCellType26 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.fp_list = New FarPoint.Win.Spread.FpSpread
        Me.fps_list = New FarPoint.Win.Spread.SheetView
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cb_print_taisyo = New System.Windows.Forms.Button
        Me.cb_print = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cb_update = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rb_tag3 = New System.Windows.Forms.RadioButton
        Me.rb_tag2 = New System.Windows.Forms.RadioButton
        Me.rb_tag1 = New System.Windows.Forms.RadioButton
        Me.rb_print = New System.Windows.Forms.RadioButton
        Me.cb_on = New System.Windows.Forms.Button
        Me.cb_off = New System.Windows.Forms.Button
        Me.cb_search = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lbl_kensu = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cb_close = New System.Windows.Forms.Button
        Me.GcTabControl1 = New GrapeCity.Win.Containers.GcTabControl
        Me.tp_hanpu = New GrapeCity.Win.Containers.GcTabPage
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.fp_hanpu = New FarPoint.Win.Spread.FpSpread
        Me.fps_hanpu = New FarPoint.Win.Spread.SheetView
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.cb_kaiin_search = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txt_tel = New ExTextBoxs.ExTextBox
        Me.cb_tel_add = New System.Windows.Forms.Button
        Me.cb_hanpu_search = New System.Windows.Forms.Button
        Me.cb_row_del = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.cb_nyukai_calendar = New System.Windows.Forms.Button
        Me.dtp_nyukai = New ExTextBoxs.ExTextBox
        Me.cb_new_cust = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.txt_meiboname = New ExTextBoxs.ExTextBox
        Me.cb_exec_hanpu = New System.Windows.Forms.Button
        Me.cb_off_hanpu = New System.Windows.Forms.Button
        Me.cb_on_hanpu = New System.Windows.Forms.Button
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.lbl_total = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lbl_taikai = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lbl_nyukai = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.cb_back = New System.Windows.Forms.Button
        Me.cb_print_hanpu = New System.Windows.Forms.Button
        Me.cb_syusei = New System.Windows.Forms.Button
        Me.cb_save = New System.Windows.Forms.Button
        Me.cb_delete = New System.Windows.Forms.Button
        Me.cb_new = New System.Windows.Forms.Button
        Me.tp_tairyo = New GrapeCity.Win.Containers.GcTabPage
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GcTabControl1.SuspendLayout()
        Me.tp_hanpu.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.fp_hanpu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_hanpu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.tp_tairyo.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.fp_list, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 61.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 115.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(767, 387)
        Me.TableLayoutPanel1.TabIndex = 0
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
        Me.fp_list.Location = New System.Drawing.Point(0, 176)
        Me.fp_list.Margin = New System.Windows.Forms.Padding(0)
        Me.fp_list.Name = "fp_list"
        Me.fp_list.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(767, 181)
        Me.fp_list.TabIndex = 2
        Me.fp_list.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_list.ColumnCount = 25
        Me.fps_list.RowCount = 1
        Me.fps_list.RowHeader.ColumnCount = 0
        Me.fps_list.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1
        Me.fps_list.AllowNoteEdit = True
        Me.fps_list.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Lavender
        Me.fps_list.AlternatingRows.Get(1).BackColor = System.Drawing.Color.WhiteSmoke
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Value = "付箋1"
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Value = "付箋2"
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).Value = "付箋3"
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).Value = "作成"
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).Value = " "
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).Value = "お届け先名"
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).Value = "様方/会社名"
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).Value = "ｶﾅ"
        Me.fps_list.ColumnHeader.Cells.Get(0, 8).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 8).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 8).Value = "郵便番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 9).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 9).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 9).Value = "県"
        Me.fps_list.ColumnHeader.Cells.Get(0, 10).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 10).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 10).Value = "住所1"
        Me.fps_list.ColumnHeader.Cells.Get(0, 11).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 11).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 11).Value = "住所2"
        Me.fps_list.ColumnHeader.Cells.Get(0, 12).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 12).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 12).Value = "電話番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 13).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 13).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 13).Value = "FAX番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 14).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 14).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 14).Value = "依頼主"
        Me.fps_list.ColumnHeader.Cells.Get(0, 15).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 15).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 15).Value = "届け先"
        Me.fps_list.ColumnHeader.Cells.Get(0, 16).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 16).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 16).Value = "請求先"
        Me.fps_list.ColumnHeader.Cells.Get(0, 17).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 17).Value = "お客様分類1"
        Me.fps_list.ColumnHeader.Cells.Get(0, 18).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 18).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 18).Value = "メモ"
        Me.fps_list.ColumnHeader.Cells.Get(0, 19).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 19).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 19).Value = "重要度"
        Me.fps_list.ColumnHeader.Cells.Get(0, 20).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 20).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 20).Value = "重要度メモ"
        Me.fps_list.ColumnHeader.Cells.Get(0, 21).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 21).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 21).Value = "お客様番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 22).Value = "DBコード"
        Me.fps_list.ColumnHeader.Cells.Get(0, 23).Value = "更新FLG"
        Me.fps_list.ColumnHeader.Cells.Get(0, 24).Value = "敬称"
        Me.fps_list.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.MidnightBlue
        Me.fps_list.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.fps_list.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Get(0).Height = 26.0!
        Me.fps_list.Columns.Get(0).AllowAutoSort = True
        Me.fps_list.Columns.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fps_list.Columns.Get(0).CellType = CheckBoxCellType1
        Me.fps_list.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(0).Label = "付箋1"
        Me.fps_list.Columns.Get(0).Locked = False
        Me.fps_list.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(0).Width = 71.0!
        Me.fps_list.Columns.Get(1).AllowAutoSort = True
        Me.fps_list.Columns.Get(1).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fps_list.Columns.Get(1).CellType = CheckBoxCellType2
        Me.fps_list.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(1).Label = "付箋2"
        Me.fps_list.Columns.Get(1).Locked = False
        Me.fps_list.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(1).Width = 71.0!
        Me.fps_list.Columns.Get(2).AllowAutoSort = True
        Me.fps_list.Columns.Get(2).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fps_list.Columns.Get(2).CellType = CheckBoxCellType3
        Me.fps_list.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(2).Label = "付箋3"
        Me.fps_list.Columns.Get(2).Locked = False
        Me.fps_list.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(2).Width = 71.0!
        Me.fps_list.Columns.Get(3).AllowAutoSort = True
        Me.fps_list.Columns.Get(3).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fps_list.Columns.Get(3).CellType = CheckBoxCellType4
        Me.fps_list.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(3).Label = "作成"
        Me.fps_list.Columns.Get(3).Locked = False
        Me.fps_list.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.ShadowSize = 3
        ButtonCellType1.Text = "お客様参照"
        Me.fps_list.Columns.Get(4).CellType = ButtonCellType1
        Me.fps_list.Columns.Get(4).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Columns.Get(4).Label = " "
        Me.fps_list.Columns.Get(4).Width = 98.0!
        Me.fps_list.Columns.Get(5).AllowAutoSort = True
        TextCellType1.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Kanji
        TextCellType1.MaxLength = 50
        Me.fps_list.Columns.Get(5).CellType = TextCellType1
        Me.fps_list.Columns.Get(5).Label = "お届け先名"
        Me.fps_list.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(5).Width = 170.0!
        Me.fps_list.Columns.Get(6).AllowAutoSort = True
        TextCellType2.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Kanji
        TextCellType2.MaxLength = 50
        Me.fps_list.Columns.Get(6).CellType = TextCellType2
        Me.fps_list.Columns.Get(6).Label = "様方/会社名"
        Me.fps_list.Columns.Get(6).Width = 170.0!
        Me.fps_list.Columns.Get(7).AllowAutoSort = True
        TextCellType3.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Kanji
        TextCellType3.MaxLength = 30
        Me.fps_list.Columns.Get(7).CellType = TextCellType3
        Me.fps_list.Columns.Get(7).Label = "ｶﾅ"
        Me.fps_list.Columns.Get(7).Width = 130.0!
        Me.fps_list.Columns.Get(8).AllowAutoSort = True
        MaskCellType1.Mask = "###-####"
        MaskCellType1.StringTrim = System.Drawing.StringTrimming.Word
        Me.fps_list.Columns.Get(8).CellType = MaskCellType1
        Me.fps_list.Columns.Get(8).Label = "郵便番号"
        Me.fps_list.Columns.Get(8).Width = 95.0!
        Me.fps_list.Columns.Get(9).AllowAutoSort = True
        TextCellType4.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Kanji
        TextCellType4.MaxLength = 50
        Me.fps_list.Columns.Get(9).CellType = TextCellType4
        Me.fps_list.Columns.Get(9).Label = "県"
        Me.fps_list.Columns.Get(9).Width = 73.0!
        Me.fps_list.Columns.Get(10).AllowAutoSort = True
        TextCellType5.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Kanji
        TextCellType5.MaxLength = 50
        Me.fps_list.Columns.Get(10).CellType = TextCellType5
        Me.fps_list.Columns.Get(10).Label = "住所1"
        Me.fps_list.Columns.Get(10).Width = 180.0!
        Me.fps_list.Columns.Get(11).AllowAutoSort = True
        TextCellType6.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Kanji
        TextCellType6.MaxLength = 50
        Me.fps_list.Columns.Get(11).CellType = TextCellType6
        Me.fps_list.Columns.Get(11).Label = "住所2"
        Me.fps_list.Columns.Get(11).Width = 180.0!
        Me.fps_list.Columns.Get(12).AllowAutoSort = True
        TextCellType7.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Kanji
        TextCellType7.MaxLength = 15
        Me.fps_list.Columns.Get(12).CellType = TextCellType7
        Me.fps_list.Columns.Get(12).Label = "電話番号"
        Me.fps_list.Columns.Get(12).Width = 113.0!
        Me.fps_list.Columns.Get(13).AllowAutoSort = True
        TextCellType8.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Kanji
        TextCellType8.MaxLength = 15
        Me.fps_list.Columns.Get(13).CellType = TextCellType8
        Me.fps_list.Columns.Get(13).Label = "FAX番号"
        Me.fps_list.Columns.Get(13).Width = 113.0!
        Me.fps_list.Columns.Get(14).AllowAutoSort = True
        Me.fps_list.Columns.Get(14).CellType = CheckBoxCellType5
        Me.fps_list.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(14).Label = "依頼主"
        Me.fps_list.Columns.Get(14).Width = 77.0!
        Me.fps_list.Columns.Get(15).AllowAutoSort = True
        Me.fps_list.Columns.Get(15).CellType = CheckBoxCellType6
        Me.fps_list.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(15).Label = "届け先"
        Me.fps_list.Columns.Get(15).Width = 77.0!
        Me.fps_list.Columns.Get(16).AllowAutoSort = True
        Me.fps_list.Columns.Get(16).CellType = CheckBoxCellType7
        Me.fps_list.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(16).Label = "請求先"
        Me.fps_list.Columns.Get(16).Width = 77.0!
        Me.fps_list.Columns.Get(17).AllowAutoSort = True
        Me.fps_list.Columns.Get(17).Label = "お客様分類1"
        Me.fps_list.Columns.Get(17).Width = 201.0!
        Me.fps_list.Columns.Get(18).AllowAutoSort = True
        TextCellType9.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Kanji
        TextCellType9.MaxLength = 200
        Me.fps_list.Columns.Get(18).CellType = TextCellType9
        Me.fps_list.Columns.Get(18).Label = "メモ"
        Me.fps_list.Columns.Get(18).Width = 409.0!
        Me.fps_list.Columns.Get(19).AllowAutoSort = True
        TextCellType10.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Kanji
        TextCellType10.MaxLength = 200
        Me.fps_list.Columns.Get(19).CellType = TextCellType10
        Me.fps_list.Columns.Get(19).Label = "重要度"
        Me.fps_list.Columns.Get(19).Locked = True
        Me.fps_list.Columns.Get(19).Width = 131.0!
        Me.fps_list.Columns.Get(20).AllowAutoSort = True
        TextCellType11.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Kanji
        TextCellType11.MaxLength = 200
        Me.fps_list.Columns.Get(20).CellType = TextCellType11
        Me.fps_list.Columns.Get(20).Label = "重要度メモ"
        Me.fps_list.Columns.Get(20).Locked = True
        Me.fps_list.Columns.Get(20).Width = 185.0!
        Me.fps_list.Columns.Get(21).AllowAutoSort = True
        Me.fps_list.Columns.Get(21).CellType = TextCellType12
        Me.fps_list.Columns.Get(21).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(21).Label = "お客様番号"
        Me.fps_list.Columns.Get(21).Locked = False
        Me.fps_list.Columns.Get(21).Width = 111.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 9999999.0R
        NumberCellType1.MinimumValue = 0.0R
        Me.fps_list.Columns.Get(22).CellType = NumberCellType1
        Me.fps_list.Columns.Get(22).Label = "DBコード"
        Me.fps_list.Columns.Get(22).Width = 82.0!
        Me.fps_list.Columns.Get(23).Label = "更新FLG"
        Me.fps_list.Columns.Get(23).Width = 74.0!
        Me.fps_list.Columns.Get(24).CellType = TextCellType13
        Me.fps_list.Columns.Get(24).Label = "敬称"
        Me.fps_list.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.fps_list.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.fps_list.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_list.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.LockForeColor = System.Drawing.Color.Black
        Me.fps_list.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.fps_list.RowHeader.Columns.Default.Resizable = False
        Me.fps_list.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.MidnightBlue
        Me.fps_list.RowHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fps_list.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.Rows.Default.Height = 26.0!
        Me.fps_list.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.SheetCornerStyle.Parent = "CornerDefault"
        Me.fps_list.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_print_taisyo)
        Me.Panel1.Controls.Add(Me.cb_print)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.cb_search)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 61)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(767, 115)
        Me.Panel1.TabIndex = 0
        '
        'cb_print_taisyo
        '
        Me.cb_print_taisyo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_print_taisyo.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_print_taisyo.Location = New System.Drawing.Point(157, 13)
        Me.cb_print_taisyo.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_print_taisyo.Name = "cb_print_taisyo"
        Me.cb_print_taisyo.Size = New System.Drawing.Size(193, 37)
        Me.cb_print_taisyo.TabIndex = 11
        Me.cb_print_taisyo.TabStop = False
        Me.cb_print_taisyo.Text = "印刷事前作成データ呼び出し"
        Me.cb_print_taisyo.UseVisualStyleBackColor = True
        Me.cb_print_taisyo.Visible = False
        '
        'cb_print
        '
        Me.cb_print.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_print.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_print.Location = New System.Drawing.Point(573, 63)
        Me.cb_print.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_print.Name = "cb_print"
        Me.cb_print.Size = New System.Drawing.Size(135, 37)
        Me.cb_print.TabIndex = 8
        Me.cb_print.TabStop = False
        Me.cb_print.Text = "データ作成"
        Me.cb_print.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cb_update)
        Me.GroupBox2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(431, 57)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(135, 50)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "付箋チェック保存"
        '
        'cb_update
        '
        Me.cb_update.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_update.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_update.Location = New System.Drawing.Point(23, 16)
        Me.cb_update.Name = "cb_update"
        Me.cb_update.Size = New System.Drawing.Size(86, 28)
        Me.cb_update.TabIndex = 8
        Me.cb_update.TabStop = False
        Me.cb_update.Text = "ON/OFF保存"
        Me.cb_update.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rb_tag3)
        Me.GroupBox1.Controls.Add(Me.rb_tag2)
        Me.GroupBox1.Controls.Add(Me.rb_tag1)
        Me.GroupBox1.Controls.Add(Me.rb_print)
        Me.GroupBox1.Controls.Add(Me.cb_on)
        Me.GroupBox1.Controls.Add(Me.cb_off)
        Me.GroupBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(10, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(416, 50)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "チェックON/OFF"
        '
        'rb_tag3
        '
        Me.rb_tag3.AutoSize = True
        Me.rb_tag3.Location = New System.Drawing.Point(143, 21)
        Me.rb_tag3.Name = "rb_tag3"
        Me.rb_tag3.Size = New System.Drawing.Size(60, 17)
        Me.rb_tag3.TabIndex = 7
        Me.rb_tag3.Text = "付箋3"
        Me.rb_tag3.UseVisualStyleBackColor = True
        '
        'rb_tag2
        '
        Me.rb_tag2.AutoSize = True
        Me.rb_tag2.Location = New System.Drawing.Point(78, 21)
        Me.rb_tag2.Name = "rb_tag2"
        Me.rb_tag2.Size = New System.Drawing.Size(60, 17)
        Me.rb_tag2.TabIndex = 6
        Me.rb_tag2.Text = "付箋2"
        Me.rb_tag2.UseVisualStyleBackColor = True
        '
        'rb_tag1
        '
        Me.rb_tag1.AutoSize = True
        Me.rb_tag1.Location = New System.Drawing.Point(13, 21)
        Me.rb_tag1.Name = "rb_tag1"
        Me.rb_tag1.Size = New System.Drawing.Size(60, 17)
        Me.rb_tag1.TabIndex = 5
        Me.rb_tag1.Text = "付箋1"
        Me.rb_tag1.UseVisualStyleBackColor = True
        '
        'rb_print
        '
        Me.rb_print.AutoSize = True
        Me.rb_print.Checked = True
        Me.rb_print.Location = New System.Drawing.Point(208, 21)
        Me.rb_print.Name = "rb_print"
        Me.rb_print.Size = New System.Drawing.Size(53, 17)
        Me.rb_print.TabIndex = 4
        Me.rb_print.TabStop = True
        Me.rb_print.Text = "作成"
        Me.rb_print.UseVisualStyleBackColor = True
        '
        'cb_on
        '
        Me.cb_on.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_on.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_on.Location = New System.Drawing.Point(274, 16)
        Me.cb_on.Name = "cb_on"
        Me.cb_on.Size = New System.Drawing.Size(65, 28)
        Me.cb_on.TabIndex = 2
        Me.cb_on.TabStop = False
        Me.cb_on.Text = "全てON"
        Me.cb_on.UseVisualStyleBackColor = True
        '
        'cb_off
        '
        Me.cb_off.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_off.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_off.Location = New System.Drawing.Point(338, 16)
        Me.cb_off.Name = "cb_off"
        Me.cb_off.Size = New System.Drawing.Size(65, 28)
        Me.cb_off.TabIndex = 3
        Me.cb_off.TabStop = False
        Me.cb_off.Text = "全てOFF"
        Me.cb_off.UseVisualStyleBackColor = True
        '
        'cb_search
        '
        Me.cb_search.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_search.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_search.Location = New System.Drawing.Point(9, 13)
        Me.cb_search.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_search.Name = "cb_search"
        Me.cb_search.Size = New System.Drawing.Size(138, 37)
        Me.cb_search.TabIndex = 1
        Me.cb_search.TabStop = False
        Me.cb_search.Text = "条件絞込み"
        Me.cb_search.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lbl_kensu)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 357)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(767, 30)
        Me.Panel3.TabIndex = 3
        '
        'lbl_kensu
        '
        Me.lbl_kensu.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_kensu.Location = New System.Drawing.Point(119, 1)
        Me.lbl_kensu.Name = "lbl_kensu"
        Me.lbl_kensu.Size = New System.Drawing.Size(176, 24)
        Me.lbl_kensu.TabIndex = 3
        Me.lbl_kensu.Text = "0/0"
        Me.lbl_kensu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(1, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 24)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "印刷選択件数:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb_close)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(767, 61)
        Me.Panel2.TabIndex = 1
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(0, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 61)
        Me.cb_close.TabIndex = 2
        Me.cb_close.TabStop = False
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'GcTabControl1
        '
        Me.GcTabControl1.Appearance = GrapeCity.Win.Containers.TabAppearance.Normal
        Me.GcTabControl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.GcTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GcTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.GcTabControl1.Name = "GcTabControl1"
        Me.GcTabControl1.SelectedStyle = New GrapeCity.Win.Containers.TabStyle(System.Drawing.Color.RoyalBlue, System.Drawing.Color.White, New System.Drawing.Font("ＭＳ ゴシック", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte)), GrapeCity.Win.Common.TextEffect.Default, CType(5, GrapeCity.Win.Common.TextHAlign), GrapeCity.Win.Common.TextVAlign.Default, GrapeCity.Win.Common.ImageAlign.Default, GrapeCity.Win.Common.TextWrapMode.Default, GrapeCity.Win.Common.EllipsisMode.Default, Nothing, Nothing, New GrapeCity.Win.Common.Margins(0, 0, 0, 0), New System.Drawing.Size(0, 0))
        Me.GcTabControl1.Size = New System.Drawing.Size(781, 440)
        Me.GcTabControl1.TabIndex = 1
        Me.GcTabControl1.TabPages.Add(Me.tp_hanpu)
        Me.GcTabControl1.TabPages.Add(Me.tp_tairyo)
        Me.GcTabControl1.TabStyle = New GrapeCity.Win.Containers.TabStyle(System.Drawing.Color.Empty, System.Drawing.Color.Black, New System.Drawing.Font("ＭＳ ゴシック", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte)), GrapeCity.Win.Common.TextEffect.Default, GrapeCity.Win.Common.TextHAlign.[Default], GrapeCity.Win.Common.TextVAlign.Default, GrapeCity.Win.Common.ImageAlign.Default, GrapeCity.Win.Common.TextWrapMode.Default, GrapeCity.Win.Common.EllipsisMode.Default, Nothing, Nothing, New GrapeCity.Win.Common.Margins(0, 0, 0, 0), New System.Drawing.Size(0, 0))
        Me.GcTabControl1.TransparentBackground = True
        '
        'tp_hanpu
        '
        Me.tp_hanpu.Controls.Add(Me.TableLayoutPanel2)
        Me.tp_hanpu.Location = New System.Drawing.Point(4, 43)
        Me.tp_hanpu.Name = "tp_hanpu"
        Me.tp_hanpu.Size = New System.Drawing.Size(773, 393)
        Me.tp_hanpu.TabIndex = 1
        Me.tp_hanpu.Text = "頒布会データ作成"
        Me.tp_hanpu.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.fp_hanpu, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel4, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel5, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel6, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 4
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 61.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 228.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(767, 387)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'fp_hanpu
        '
        Me.fp_hanpu.AccessibleDescription = "fp_hanpu, Sheet1, Row 0, Column 0, "
        Me.fp_hanpu.BackColor = System.Drawing.SystemColors.Control
        Me.fp_hanpu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fp_hanpu.EditModePermanent = True
        Me.fp_hanpu.EditModeReplace = True
        Me.fp_hanpu.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fp_hanpu.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_hanpu.Location = New System.Drawing.Point(0, 289)
        Me.fp_hanpu.Margin = New System.Windows.Forms.Padding(0)
        Me.fp_hanpu.Name = "fp_hanpu"
        Me.fp_hanpu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_hanpu.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_hanpu})
        Me.fp_hanpu.Size = New System.Drawing.Size(767, 68)
        Me.fp_hanpu.TabIndex = 0
        Me.fp_hanpu.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_hanpu.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'fps_hanpu
        '
        Me.fps_hanpu.Reset()
        Me.fps_hanpu.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fps_hanpu.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_hanpu.ColumnCount = 28
        Me.fps_hanpu.RowCount = 1
        Me.fps_hanpu.RowHeader.ColumnCount = 0
        Me.fps_hanpu.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1
        Me.fps_hanpu.AllowNoteEdit = True
        Me.fps_hanpu.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Lavender
        Me.fps_hanpu.AlternatingRows.Get(1).BackColor = System.Drawing.Color.WhiteSmoke
        Me.fps_hanpu.Cells.Get(0, 1).Value = New Date(2012, 5, 21, 0, 0, 0, 0)
        Me.fps_hanpu.Cells.Get(0, 3).Value = New Date(2012, 5, 20, 0, 0, 0, 0)
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 0).ForeColor = System.Drawing.Color.White
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 0).Value = "作成"
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 2
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 1).ForeColor = System.Drawing.Color.White
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 1).Value = "入会日"
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 3).ColumnSpan = 2
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 3).ForeColor = System.Drawing.Color.White
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 3).Value = "退会日"
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 5).ForeColor = System.Drawing.Color.White
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 5).Value = " "
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 6).Value = " "
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 7).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 7).ForeColor = System.Drawing.Color.White
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 7).Value = "お届け先名"
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 8).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 8).ForeColor = System.Drawing.Color.White
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 8).Value = "様方/会社名"
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 9).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 9).ForeColor = System.Drawing.Color.White
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 9).Value = "ｶﾅ"
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 10).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 10).ForeColor = System.Drawing.Color.White
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 10).Value = "郵便番号"
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 11).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 11).ForeColor = System.Drawing.Color.White
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 11).Value = "県"
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 12).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 12).ForeColor = System.Drawing.Color.White
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 12).Value = "住所1"
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 13).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 13).ForeColor = System.Drawing.Color.White
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 13).Value = "住所2"
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 14).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 14).ForeColor = System.Drawing.Color.White
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 14).Value = "電話番号"
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 15).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 15).ForeColor = System.Drawing.Color.White
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 15).Value = "FAX番号"
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 16).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 16).ForeColor = System.Drawing.Color.White
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 16).Value = "依頼主"
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 17).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 17).ForeColor = System.Drawing.Color.White
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 17).Value = "届け先"
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 18).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 18).ForeColor = System.Drawing.Color.White
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 18).Value = "請求先"
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 19).ForeColor = System.Drawing.Color.White
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 19).Value = "お客様分類1"
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 20).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 20).ForeColor = System.Drawing.Color.White
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 20).Value = "メモ"
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 21).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 21).ForeColor = System.Drawing.Color.White
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 21).Value = "重要度"
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 22).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 22).ForeColor = System.Drawing.Color.White
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 22).Value = "重要度メモ"
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 23).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 23).ForeColor = System.Drawing.Color.White
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 23).Value = "お客様番号"
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 24).Value = "DBコード"
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 25).Value = "更新FLG"
        Me.fps_hanpu.ColumnHeader.Cells.Get(0, 26).Value = "敬称"
        Me.fps_hanpu.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_hanpu.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.MidnightBlue
        Me.fps_hanpu.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_hanpu.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.fps_hanpu.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_hanpu.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_hanpu.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_hanpu.ColumnHeader.Rows.Get(0).Height = 26.0!
        Me.fps_hanpu.Columns.Get(0).AllowAutoSort = True
        Me.fps_hanpu.Columns.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fps_hanpu.Columns.Get(0).CellType = CheckBoxCellType8
        Me.fps_hanpu.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_hanpu.Columns.Get(0).Label = "作成"
        Me.fps_hanpu.Columns.Get(0).Locked = False
        Me.fps_hanpu.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_hanpu.Columns.Get(1).AllowAutoSort = True
        Me.fps_hanpu.Columns.Get(1).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        DateTimeCellType1.Calendar = CType(resources.GetObject("DateTimeCellType1.Calendar"), System.Globalization.Calendar)
        DateTimeCellType1.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType1.DateDefault = New Date(2013, 5, 20, 11, 53, 39, 0)
        DateTimeCellType1.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType1.TimeDefault = New Date(2013, 5, 20, 11, 53, 39, 0)
        Me.fps_hanpu.Columns.Get(1).CellType = DateTimeCellType1
        Me.fps_hanpu.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_hanpu.Columns.Get(1).Label = "入会日"
        Me.fps_hanpu.Columns.Get(1).Locked = False
        Me.fps_hanpu.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_hanpu.Columns.Get(1).Width = 100.0!
        ButtonCellType2.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType2.ShadowSize = 3
        ButtonCellType2.Text = "▼"
        Me.fps_hanpu.Columns.Get(2).CellType = ButtonCellType2
        Me.fps_hanpu.Columns.Get(2).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_hanpu.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_hanpu.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_hanpu.Columns.Get(2).Width = 32.0!
        Me.fps_hanpu.Columns.Get(3).AllowAutoSort = True
        Me.fps_hanpu.Columns.Get(3).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        DateTimeCellType2.Calendar = CType(resources.GetObject("DateTimeCellType2.Calendar"), System.Globalization.Calendar)
        DateTimeCellType2.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType2.DateDefault = New Date(2013, 5, 20, 11, 53, 39, 0)
        DateTimeCellType2.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType2.TimeDefault = New Date(2013, 5, 20, 11, 53, 39, 0)
        Me.fps_hanpu.Columns.Get(3).CellType = DateTimeCellType2
        Me.fps_hanpu.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_hanpu.Columns.Get(3).Label = "退会日"
        Me.fps_hanpu.Columns.Get(3).Locked = False
        Me.fps_hanpu.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_hanpu.Columns.Get(3).Width = 100.0!
        ButtonCellType3.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType3.ShadowSize = 3
        ButtonCellType3.Text = "▼"
        Me.fps_hanpu.Columns.Get(4).CellType = ButtonCellType3
        Me.fps_hanpu.Columns.Get(4).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.fps_hanpu.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_hanpu.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_hanpu.Columns.Get(4).Width = 32.0!
        Me.fps_hanpu.Columns.Get(5).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        ButtonCellType4.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType4.ShadowSize = 3
        ButtonCellType4.Text = "注文書参照"
        Me.fps_hanpu.Columns.Get(5).CellType = ButtonCellType4
        Me.fps_hanpu.Columns.Get(5).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_hanpu.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_hanpu.Columns.Get(5).Label = " "
        Me.fps_hanpu.Columns.Get(5).Locked = False
        Me.fps_hanpu.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_hanpu.Columns.Get(5).Width = 103.0!
        ButtonCellType5.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType5.ShadowSize = 3
        ButtonCellType5.Text = "お客様参照"
        Me.fps_hanpu.Columns.Get(6).CellType = ButtonCellType5
        Me.fps_hanpu.Columns.Get(6).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_hanpu.Columns.Get(6).Label = " "
        Me.fps_hanpu.Columns.Get(6).Width = 98.0!
        Me.fps_hanpu.Columns.Get(7).AllowAutoSort = True
        TextCellType14.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Kanji
        TextCellType14.MaxLength = 50
        Me.fps_hanpu.Columns.Get(7).CellType = TextCellType14
        Me.fps_hanpu.Columns.Get(7).Label = "お届け先名"
        Me.fps_hanpu.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_hanpu.Columns.Get(7).Width = 170.0!
        Me.fps_hanpu.Columns.Get(8).AllowAutoSort = True
        TextCellType15.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Kanji
        TextCellType15.MaxLength = 50
        Me.fps_hanpu.Columns.Get(8).CellType = TextCellType15
        Me.fps_hanpu.Columns.Get(8).Label = "様方/会社名"
        Me.fps_hanpu.Columns.Get(8).Width = 170.0!
        Me.fps_hanpu.Columns.Get(9).AllowAutoSort = True
        TextCellType16.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Kanji
        TextCellType16.MaxLength = 30
        Me.fps_hanpu.Columns.Get(9).CellType = TextCellType16
        Me.fps_hanpu.Columns.Get(9).Label = "ｶﾅ"
        Me.fps_hanpu.Columns.Get(9).Width = 130.0!
        Me.fps_hanpu.Columns.Get(10).AllowAutoSort = True
        MaskCellType2.Mask = "###-####"
        MaskCellType2.StringTrim = System.Drawing.StringTrimming.Word
        Me.fps_hanpu.Columns.Get(10).CellType = MaskCellType2
        Me.fps_hanpu.Columns.Get(10).Label = "郵便番号"
        Me.fps_hanpu.Columns.Get(10).Width = 95.0!
        Me.fps_hanpu.Columns.Get(11).AllowAutoSort = True
        TextCellType17.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Kanji
        TextCellType17.MaxLength = 50
        Me.fps_hanpu.Columns.Get(11).CellType = TextCellType17
        Me.fps_hanpu.Columns.Get(11).Label = "県"
        Me.fps_hanpu.Columns.Get(11).Width = 73.0!
        Me.fps_hanpu.Columns.Get(12).AllowAutoSort = True
        TextCellType18.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Kanji
        TextCellType18.MaxLength = 50
        Me.fps_hanpu.Columns.Get(12).CellType = TextCellType18
        Me.fps_hanpu.Columns.Get(12).Label = "住所1"
        Me.fps_hanpu.Columns.Get(12).Width = 180.0!
        Me.fps_hanpu.Columns.Get(13).AllowAutoSort = True
        TextCellType19.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Kanji
        TextCellType19.MaxLength = 50
        Me.fps_hanpu.Columns.Get(13).CellType = TextCellType19
        Me.fps_hanpu.Columns.Get(13).Label = "住所2"
        Me.fps_hanpu.Columns.Get(13).Width = 180.0!
        Me.fps_hanpu.Columns.Get(14).AllowAutoSort = True
        TextCellType20.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Kanji
        TextCellType20.MaxLength = 15
        Me.fps_hanpu.Columns.Get(14).CellType = TextCellType20
        Me.fps_hanpu.Columns.Get(14).Label = "電話番号"
        Me.fps_hanpu.Columns.Get(14).Width = 113.0!
        Me.fps_hanpu.Columns.Get(15).AllowAutoSort = True
        TextCellType21.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Kanji
        TextCellType21.MaxLength = 15
        Me.fps_hanpu.Columns.Get(15).CellType = TextCellType21
        Me.fps_hanpu.Columns.Get(15).Label = "FAX番号"
        Me.fps_hanpu.Columns.Get(15).Width = 113.0!
        Me.fps_hanpu.Columns.Get(16).AllowAutoSort = True
        Me.fps_hanpu.Columns.Get(16).CellType = CheckBoxCellType9
        Me.fps_hanpu.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_hanpu.Columns.Get(16).Label = "依頼主"
        Me.fps_hanpu.Columns.Get(16).Width = 77.0!
        Me.fps_hanpu.Columns.Get(17).AllowAutoSort = True
        Me.fps_hanpu.Columns.Get(17).CellType = CheckBoxCellType10
        Me.fps_hanpu.Columns.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_hanpu.Columns.Get(17).Label = "届け先"
        Me.fps_hanpu.Columns.Get(17).Width = 77.0!
        Me.fps_hanpu.Columns.Get(18).AllowAutoSort = True
        Me.fps_hanpu.Columns.Get(18).CellType = CheckBoxCellType11
        Me.fps_hanpu.Columns.Get(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_hanpu.Columns.Get(18).Label = "請求先"
        Me.fps_hanpu.Columns.Get(18).Width = 77.0!
        Me.fps_hanpu.Columns.Get(19).AllowAutoSort = True
        Me.fps_hanpu.Columns.Get(19).Label = "お客様分類1"
        Me.fps_hanpu.Columns.Get(19).Width = 201.0!
        Me.fps_hanpu.Columns.Get(20).AllowAutoSort = True
        TextCellType22.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Kanji
        TextCellType22.MaxLength = 200
        Me.fps_hanpu.Columns.Get(20).CellType = TextCellType22
        Me.fps_hanpu.Columns.Get(20).Label = "メモ"
        Me.fps_hanpu.Columns.Get(20).Width = 409.0!
        Me.fps_hanpu.Columns.Get(21).AllowAutoSort = True
        TextCellType23.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Kanji
        TextCellType23.MaxLength = 200
        Me.fps_hanpu.Columns.Get(21).CellType = TextCellType23
        Me.fps_hanpu.Columns.Get(21).Label = "重要度"
        Me.fps_hanpu.Columns.Get(21).Locked = True
        Me.fps_hanpu.Columns.Get(21).Width = 131.0!
        Me.fps_hanpu.Columns.Get(22).AllowAutoSort = True
        TextCellType24.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Kanji
        TextCellType24.MaxLength = 200
        Me.fps_hanpu.Columns.Get(22).CellType = TextCellType24
        Me.fps_hanpu.Columns.Get(22).Label = "重要度メモ"
        Me.fps_hanpu.Columns.Get(22).Locked = True
        Me.fps_hanpu.Columns.Get(22).Width = 185.0!
        Me.fps_hanpu.Columns.Get(23).AllowAutoSort = True
        Me.fps_hanpu.Columns.Get(23).CellType = TextCellType25
        Me.fps_hanpu.Columns.Get(23).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_hanpu.Columns.Get(23).Label = "お客様番号"
        Me.fps_hanpu.Columns.Get(23).Locked = False
        Me.fps_hanpu.Columns.Get(23).Width = 111.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 9999999.0R
        NumberCellType2.MinimumValue = 0.0R
        Me.fps_hanpu.Columns.Get(24).CellType = NumberCellType2
        Me.fps_hanpu.Columns.Get(24).Label = "DBコード"
        Me.fps_hanpu.Columns.Get(24).Width = 82.0!
        Me.fps_hanpu.Columns.Get(25).Label = "更新FLG"
        Me.fps_hanpu.Columns.Get(25).Width = 74.0!
        Me.fps_hanpu.Columns.Get(26).CellType = TextCellType26
        Me.fps_hanpu.Columns.Get(26).Label = "敬称"
        Me.fps_hanpu.Columns.Get(27).Visible = False
        Me.fps_hanpu.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.fps_hanpu.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.fps_hanpu.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_hanpu.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_hanpu.LockForeColor = System.Drawing.Color.Black
        Me.fps_hanpu.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.fps_hanpu.RowHeader.Columns.Default.Resizable = False
        Me.fps_hanpu.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_hanpu.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.MidnightBlue
        Me.fps_hanpu.RowHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_hanpu.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_hanpu.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fps_hanpu.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_hanpu.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_hanpu.Rows.Default.Height = 26.0!
        Me.fps_hanpu.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_hanpu.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_hanpu.SheetCornerStyle.Parent = "CornerDefault"
        Me.fps_hanpu.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_hanpu.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.cb_kaiin_search)
        Me.Panel4.Controls.Add(Me.GroupBox3)
        Me.Panel4.Controls.Add(Me.cb_hanpu_search)
        Me.Panel4.Controls.Add(Me.cb_row_del)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.cb_nyukai_calendar)
        Me.Panel4.Controls.Add(Me.dtp_nyukai)
        Me.Panel4.Controls.Add(Me.cb_new_cust)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.txt_meiboname)
        Me.Panel4.Controls.Add(Me.cb_exec_hanpu)
        Me.Panel4.Controls.Add(Me.cb_off_hanpu)
        Me.Panel4.Controls.Add(Me.cb_on_hanpu)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 61)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(767, 228)
        Me.Panel4.TabIndex = 0
        '
        'cb_kaiin_search
        '
        Me.cb_kaiin_search.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_kaiin_search.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_kaiin_search.Location = New System.Drawing.Point(196, 187)
        Me.cb_kaiin_search.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_kaiin_search.Name = "cb_kaiin_search"
        Me.cb_kaiin_search.Size = New System.Drawing.Size(141, 32)
        Me.cb_kaiin_search.TabIndex = 4
        Me.cb_kaiin_search.TabStop = False
        Me.cb_kaiin_search.Text = "登録会員検索"
        Me.cb_kaiin_search.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.txt_tel)
        Me.GroupBox3.Controls.Add(Me.cb_tel_add)
        Me.GroupBox3.Location = New System.Drawing.Point(14, 100)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(367, 73)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "電話番号簡易検索"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 41)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 16)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "電話番号："
        '
        'txt_tel
        '
        Me.txt_tel.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_tel.GetNonFormatText = ""
        Me.txt_tel.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt_tel.Location = New System.Drawing.Point(100, 31)
        Me.txt_tel.MaxLength = 13
        Me.txt_tel.Name = "txt_tel"
        Me.txt_tel.OriginalBackColor = System.Drawing.Color.White
        Me.txt_tel.OriginalText = ""
        Me.txt_tel.Size = New System.Drawing.Size(178, 31)
        Me.txt_tel.TabIndex = 0
        Me.txt_tel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cb_tel_add
        '
        Me.cb_tel_add.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_tel_add.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_tel_add.Location = New System.Drawing.Point(283, 31)
        Me.cb_tel_add.Name = "cb_tel_add"
        Me.cb_tel_add.Size = New System.Drawing.Size(77, 33)
        Me.cb_tel_add.TabIndex = 1
        Me.cb_tel_add.TabStop = False
        Me.cb_tel_add.Text = "会員追加"
        Me.cb_tel_add.UseVisualStyleBackColor = True
        '
        'cb_hanpu_search
        '
        Me.cb_hanpu_search.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_hanpu_search.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_hanpu_search.Location = New System.Drawing.Point(389, 131)
        Me.cb_hanpu_search.Name = "cb_hanpu_search"
        Me.cb_hanpu_search.Size = New System.Drawing.Size(77, 33)
        Me.cb_hanpu_search.TabIndex = 2
        Me.cb_hanpu_search.TabStop = False
        Me.cb_hanpu_search.Text = "会員検索"
        Me.cb_hanpu_search.UseVisualStyleBackColor = True
        '
        'cb_row_del
        '
        Me.cb_row_del.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_row_del.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_row_del.Location = New System.Drawing.Point(389, 187)
        Me.cb_row_del.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_row_del.Name = "cb_row_del"
        Me.cb_row_del.Size = New System.Drawing.Size(141, 32)
        Me.cb_row_del.TabIndex = 5
        Me.cb_row_del.TabStop = False
        Me.cb_row_del.Text = "登録会員削除"
        Me.cb_row_del.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(11, 62)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 16)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "入会日："
        '
        'cb_nyukai_calendar
        '
        Me.cb_nyukai_calendar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_nyukai_calendar.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_nyukai_calendar.Location = New System.Drawing.Point(225, 51)
        Me.cb_nyukai_calendar.Name = "cb_nyukai_calendar"
        Me.cb_nyukai_calendar.Size = New System.Drawing.Size(30, 33)
        Me.cb_nyukai_calendar.TabIndex = 2
        Me.cb_nyukai_calendar.Text = "▼"
        Me.cb_nyukai_calendar.UseVisualStyleBackColor = True
        '
        'dtp_nyukai
        '
        Me.dtp_nyukai.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Date
        Me.dtp_nyukai.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtp_nyukai.Format = "yyyy/MM/dd"
        Me.dtp_nyukai.GetNonFormatText = "20091231"
        Me.dtp_nyukai.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.dtp_nyukai.Location = New System.Drawing.Point(89, 52)
        Me.dtp_nyukai.MaxLength = 10
        Me.dtp_nyukai.Name = "dtp_nyukai"
        Me.dtp_nyukai.OriginalBackColor = System.Drawing.Color.White
        Me.dtp_nyukai.OriginalText = "2009/12/31"
        Me.dtp_nyukai.Size = New System.Drawing.Size(135, 31)
        Me.dtp_nyukai.TabIndex = 1
        Me.dtp_nyukai.Text = "2009/12/31"
        Me.dtp_nyukai.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cb_new_cust
        '
        Me.cb_new_cust.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_new_cust.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_new_cust.Location = New System.Drawing.Point(472, 131)
        Me.cb_new_cust.Name = "cb_new_cust"
        Me.cb_new_cust.Size = New System.Drawing.Size(77, 33)
        Me.cb_new_cust.TabIndex = 3
        Me.cb_new_cust.TabStop = False
        Me.cb_new_cust.Text = "会員新規"
        Me.cb_new_cust.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 16)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "名簿名："
        '
        'txt_meiboname
        '
        Me.txt_meiboname.GetNonFormatText = ""
        Me.txt_meiboname.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_meiboname.Location = New System.Drawing.Point(89, 12)
        Me.txt_meiboname.MaxLength = 30
        Me.txt_meiboname.Name = "txt_meiboname"
        Me.txt_meiboname.OriginalBackColor = System.Drawing.Color.White
        Me.txt_meiboname.OriginalText = ""
        Me.txt_meiboname.Size = New System.Drawing.Size(367, 23)
        Me.txt_meiboname.TabIndex = 0
        '
        'cb_exec_hanpu
        '
        Me.cb_exec_hanpu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_exec_hanpu.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_exec_hanpu.Location = New System.Drawing.Point(587, 110)
        Me.cb_exec_hanpu.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_exec_hanpu.Name = "cb_exec_hanpu"
        Me.cb_exec_hanpu.Size = New System.Drawing.Size(158, 76)
        Me.cb_exec_hanpu.TabIndex = 6
        Me.cb_exec_hanpu.TabStop = False
        Me.cb_exec_hanpu.Text = "データ作成"
        Me.cb_exec_hanpu.UseVisualStyleBackColor = True
        '
        'cb_off_hanpu
        '
        Me.cb_off_hanpu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_off_hanpu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_off_hanpu.Location = New System.Drawing.Point(70, 191)
        Me.cb_off_hanpu.Name = "cb_off_hanpu"
        Me.cb_off_hanpu.Size = New System.Drawing.Size(65, 28)
        Me.cb_off_hanpu.TabIndex = 3
        Me.cb_off_hanpu.TabStop = False
        Me.cb_off_hanpu.Text = "全てOFF"
        Me.cb_off_hanpu.UseVisualStyleBackColor = True
        '
        'cb_on_hanpu
        '
        Me.cb_on_hanpu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_on_hanpu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_on_hanpu.Location = New System.Drawing.Point(2, 191)
        Me.cb_on_hanpu.Name = "cb_on_hanpu"
        Me.cb_on_hanpu.Size = New System.Drawing.Size(65, 28)
        Me.cb_on_hanpu.TabIndex = 2
        Me.cb_on_hanpu.TabStop = False
        Me.cb_on_hanpu.Text = "全てON"
        Me.cb_on_hanpu.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.lbl_total)
        Me.Panel5.Controls.Add(Me.Label9)
        Me.Panel5.Controls.Add(Me.lbl_taikai)
        Me.Panel5.Controls.Add(Me.Label7)
        Me.Panel5.Controls.Add(Me.lbl_nyukai)
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 357)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(767, 30)
        Me.Panel5.TabIndex = 3
        '
        'lbl_total
        '
        Me.lbl_total.Dock = System.Windows.Forms.DockStyle.Left
        Me.lbl_total.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_total.Location = New System.Drawing.Point(546, 0)
        Me.lbl_total.Name = "lbl_total"
        Me.lbl_total.Size = New System.Drawing.Size(176, 30)
        Me.lbl_total.TabIndex = 7
        Me.lbl_total.Text = "12,345 件"
        Me.lbl_total.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(451, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(95, 30)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "合計件数:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_taikai
        '
        Me.lbl_taikai.Dock = System.Windows.Forms.DockStyle.Left
        Me.lbl_taikai.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_taikai.Location = New System.Drawing.Point(337, 0)
        Me.lbl_taikai.Name = "lbl_taikai"
        Me.lbl_taikai.Size = New System.Drawing.Size(114, 30)
        Me.lbl_taikai.TabIndex = 5
        Me.lbl_taikai.Text = "12,345 件"
        Me.lbl_taikai.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(224, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(113, 30)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "退会者件数:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_nyukai
        '
        Me.lbl_nyukai.Dock = System.Windows.Forms.DockStyle.Left
        Me.lbl_nyukai.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_nyukai.Location = New System.Drawing.Point(112, 0)
        Me.lbl_nyukai.Name = "lbl_nyukai"
        Me.lbl_nyukai.Size = New System.Drawing.Size(112, 30)
        Me.lbl_nyukai.TabIndex = 3
        Me.lbl_nyukai.Text = "12,345 件"
        Me.lbl_nyukai.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 30)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "入会者件数:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.cb_back)
        Me.Panel6.Controls.Add(Me.cb_print_hanpu)
        Me.Panel6.Controls.Add(Me.cb_syusei)
        Me.Panel6.Controls.Add(Me.cb_save)
        Me.Panel6.Controls.Add(Me.cb_delete)
        Me.Panel6.Controls.Add(Me.cb_new)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(767, 61)
        Me.Panel6.TabIndex = 1
        '
        'cb_back
        '
        Me.cb_back.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_back.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_back.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_back.Location = New System.Drawing.Point(570, 0)
        Me.cb_back.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_back.Name = "cb_back"
        Me.cb_back.Size = New System.Drawing.Size(114, 61)
        Me.cb_back.TabIndex = 4
        Me.cb_back.TabStop = False
        Me.cb_back.Text = "戻る"
        Me.cb_back.UseVisualStyleBackColor = True
        '
        'cb_print_hanpu
        '
        Me.cb_print_hanpu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_print_hanpu.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_print_hanpu.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_print_hanpu.Location = New System.Drawing.Point(456, 0)
        Me.cb_print_hanpu.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_print_hanpu.Name = "cb_print_hanpu"
        Me.cb_print_hanpu.Size = New System.Drawing.Size(114, 61)
        Me.cb_print_hanpu.TabIndex = 6
        Me.cb_print_hanpu.TabStop = False
        Me.cb_print_hanpu.Text = "会員名簿印刷"
        Me.cb_print_hanpu.UseVisualStyleBackColor = True
        '
        'cb_syusei
        '
        Me.cb_syusei.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_syusei.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_syusei.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_syusei.Location = New System.Drawing.Point(342, 0)
        Me.cb_syusei.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_syusei.Name = "cb_syusei"
        Me.cb_syusei.Size = New System.Drawing.Size(114, 61)
        Me.cb_syusei.TabIndex = 5
        Me.cb_syusei.TabStop = False
        Me.cb_syusei.Text = "会員名簿修正"
        Me.cb_syusei.UseVisualStyleBackColor = True
        '
        'cb_save
        '
        Me.cb_save.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_save.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_save.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_save.Location = New System.Drawing.Point(228, 0)
        Me.cb_save.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_save.Name = "cb_save"
        Me.cb_save.Size = New System.Drawing.Size(114, 61)
        Me.cb_save.TabIndex = 9
        Me.cb_save.TabStop = False
        Me.cb_save.Text = "会員名簿保存"
        Me.cb_save.UseVisualStyleBackColor = True
        '
        'cb_delete
        '
        Me.cb_delete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_delete.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_delete.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_delete.Location = New System.Drawing.Point(114, 0)
        Me.cb_delete.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_delete.Name = "cb_delete"
        Me.cb_delete.Size = New System.Drawing.Size(114, 61)
        Me.cb_delete.TabIndex = 8
        Me.cb_delete.TabStop = False
        Me.cb_delete.Text = "会員名簿削除"
        Me.cb_delete.UseVisualStyleBackColor = True
        '
        'cb_new
        '
        Me.cb_new.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_new.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_new.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_new.Location = New System.Drawing.Point(0, 0)
        Me.cb_new.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_new.Name = "cb_new"
        Me.cb_new.Size = New System.Drawing.Size(114, 61)
        Me.cb_new.TabIndex = 7
        Me.cb_new.TabStop = False
        Me.cb_new.Text = "会員名簿新規作成"
        Me.cb_new.UseVisualStyleBackColor = True
        '
        'tp_tairyo
        '
        Me.tp_tairyo.Controls.Add(Me.TableLayoutPanel1)
        Me.tp_tairyo.Location = New System.Drawing.Point(4, 43)
        Me.tp_tairyo.Margin = New System.Windows.Forms.Padding(0)
        Me.tp_tairyo.Name = "tp_tairyo"
        Me.tp_tairyo.Size = New System.Drawing.Size(773, 393)
        Me.tp_tairyo.TabIndex = 0
        Me.tp_tairyo.Text = "大量データ作成"
        Me.tp_tairyo.UseVisualStyleBackColor = True
        '
        'Frm_create_tyumon
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(781, 440)
        Me.ControlBox = False
        Me.Controls.Add(Me.GcTabControl1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm_create_tyumon"
        Me.Text = " 大量データ作成支援"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GcTabControl1.ResumeLayout(False)
        Me.tp_hanpu.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.fp_hanpu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_hanpu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.tp_tairyo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
