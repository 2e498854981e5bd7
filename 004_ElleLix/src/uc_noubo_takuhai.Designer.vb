<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_noubo_takuhai
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim CellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.fp_list = New FarPoint.Win.Spread.FpSpread()
        Me.fps_list = New FarPoint.Win.Spread.SheetView()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtp_e = New System.Windows.Forms.DateTimePicker()
        Me.dtp_s = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rb_seikyu = New System.Windows.Forms.RadioButton()
        Me.rb_day = New System.Windows.Forms.RadioButton()
        Me.rb_month = New System.Windows.Forms.RadioButton()
        Me.rb_year = New System.Windows.Forms.RadioButton()
        Me.cb_create = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmb_company = New System.Windows.Forms.ComboBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.rb_soryo_todoke = New System.Windows.Forms.RadioButton()
        Me.rb_soryo_hibetu = New System.Windows.Forms.RadioButton()
        Me.rb_soryo_tuki = New System.Windows.Forms.RadioButton()
        Me.rb_soryo_nen = New System.Windows.Forms.RadioButton()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dtp_soryo_e = New System.Windows.Forms.DateTimePicker()
        Me.dtp_soryo_s = New System.Windows.Forms.DateTimePicker()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.fp_okurijo = New FarPoint.Win.Spread.FpSpread()
        Me.fps_okurijo = New FarPoint.Win.Spread.SheetView()
        Me.cmb_company2 = New System.Windows.Forms.ComboBox()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        CType(Me.fp_okurijo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_okurijo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fp_list
        '
        Me.fp_list.AccessibleDescription = "fp_list, Sheet1, Row 0, Column 0, "
        Me.fp_list.BackColor = System.Drawing.SystemColors.Control
        Me.fp_list.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fp_list.EditModePermanent = True
        Me.fp_list.EditModeReplace = True
        Me.fp_list.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.Location = New System.Drawing.Point(3, 33)
        Me.fp_list.Name = "fp_list"
        Me.fp_list.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(342, 413)
        Me.fp_list.TabIndex = 0
        Me.fp_list.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_list.ColumnCount = 3
        Me.fps_list.RowCount = 1
        Me.fps_list.RowHeader.ColumnCount = 0
        Me.fps_list.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1
        Me.fps_list.AllowNoteEdit = True
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Value = "宅配入金方法"
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Value = "農簿科目"
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).Value = "入金CD"
        Me.fps_list.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fps_list.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fps_list.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fps_list.ColumnHeader.Rows.Get(0).Height = 22.0!
        Me.fps_list.Columns.Get(0).CellType = CellType1
        Me.fps_list.Columns.Get(0).Label = "宅配入金方法"
        Me.fps_list.Columns.Get(0).Locked = True
        Me.fps_list.Columns.Get(0).Width = 169.0!
        Me.fps_list.Columns.Get(1).Label = "農簿科目"
        Me.fps_list.Columns.Get(1).Width = 169.0!
        Me.fps_list.Columns.Get(2).CellType = CellType2
        Me.fps_list.Columns.Get(2).Label = "入金CD"
        Me.fps_list.Columns.Get(2).Visible = False
        Me.fps_list.Columns.Get(2).Width = 76.0!
        Me.fps_list.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.fps_list.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.fps_list.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_list.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.fps_list.RowHeader.Columns.Default.Resizable = False
        Me.fps_list.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fps_list.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.RowHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fps_list.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fps_list.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fps_list.Rows.Default.Height = 22.0!
        Me.fps_list.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.SheetCornerStyle.Parent = "CornerDefault"
        Me.fps_list.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 354.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(881, 455)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.cb_create)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(357, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(535, 449)
        Me.Panel1.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.GroupBox2)
        Me.GroupBox3.Controls.Add(Me.GroupBox1)
        Me.GroupBox3.Location = New System.Drawing.Point(5, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(223, 203)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "販売金額作成"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.dtp_e)
        Me.GroupBox2.Controls.Add(Me.dtp_s)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 25)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(211, 85)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "集計期間(入金日)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(164, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "まで"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(164, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "～"
        '
        'dtp_e
        '
        Me.dtp_e.Location = New System.Drawing.Point(12, 51)
        Me.dtp_e.Name = "dtp_e"
        Me.dtp_e.Size = New System.Drawing.Size(150, 23)
        Me.dtp_e.TabIndex = 3
        '
        'dtp_s
        '
        Me.dtp_s.Location = New System.Drawing.Point(12, 22)
        Me.dtp_s.Name = "dtp_s"
        Me.dtp_s.Size = New System.Drawing.Size(150, 23)
        Me.dtp_s.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rb_seikyu)
        Me.GroupBox1.Controls.Add(Me.rb_day)
        Me.GroupBox1.Controls.Add(Me.rb_month)
        Me.GroupBox1.Controls.Add(Me.rb_year)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 116)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(211, 78)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "集計方法"
        '
        'rb_seikyu
        '
        Me.rb_seikyu.AutoSize = True
        Me.rb_seikyu.Location = New System.Drawing.Point(107, 48)
        Me.rb_seikyu.Name = "rb_seikyu"
        Me.rb_seikyu.Size = New System.Drawing.Size(90, 20)
        Me.rb_seikyu.TabIndex = 3
        Me.rb_seikyu.Text = "請求№別"
        Me.rb_seikyu.UseVisualStyleBackColor = True
        '
        'rb_day
        '
        Me.rb_day.AutoSize = True
        Me.rb_day.Checked = True
        Me.rb_day.Location = New System.Drawing.Point(14, 22)
        Me.rb_day.Name = "rb_day"
        Me.rb_day.Size = New System.Drawing.Size(58, 20)
        Me.rb_day.TabIndex = 0
        Me.rb_day.TabStop = True
        Me.rb_day.Text = "日別"
        Me.rb_day.UseVisualStyleBackColor = True
        '
        'rb_month
        '
        Me.rb_month.AutoSize = True
        Me.rb_month.Location = New System.Drawing.Point(107, 22)
        Me.rb_month.Name = "rb_month"
        Me.rb_month.Size = New System.Drawing.Size(58, 20)
        Me.rb_month.TabIndex = 1
        Me.rb_month.Text = "月別"
        Me.rb_month.UseVisualStyleBackColor = True
        '
        'rb_year
        '
        Me.rb_year.AutoSize = True
        Me.rb_year.Location = New System.Drawing.Point(14, 48)
        Me.rb_year.Name = "rb_year"
        Me.rb_year.Size = New System.Drawing.Size(74, 20)
        Me.rb_year.TabIndex = 2
        Me.rb_year.Text = "年一括"
        Me.rb_year.UseVisualStyleBackColor = True
        '
        'cb_create
        '
        Me.cb_create.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_create.Location = New System.Drawing.Point(5, 215)
        Me.cb_create.Name = "cb_create"
        Me.cb_create.Size = New System.Drawing.Size(223, 67)
        Me.cb_create.TabIndex = 3
        Me.cb_create.Text = "作成"
        Me.cb_create.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TableLayoutPanel2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(348, 449)
        Me.Panel2.TabIndex = 2
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.fp_list, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cmb_company, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(348, 449)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'cmb_company
        '
        Me.cmb_company.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmb_company.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_company.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_company.FormattingEnabled = True
        Me.cmb_company.Location = New System.Drawing.Point(4, 4)
        Me.cmb_company.Margin = New System.Windows.Forms.Padding(4)
        Me.cmb_company.Name = "cmb_company"
        Me.cmb_company.Size = New System.Drawing.Size(340, 24)
        Me.cmb_company.TabIndex = 3
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(895, 491)
        Me.TabControl1.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 26)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(887, 461)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = " 販売金額作成 "
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TableLayoutPanel3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 26)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(887, 461)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = " 荷造運賃手数料作成 "
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 354.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.Controls.Add(Me.Panel3, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel4, 0, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(881, 455)
        Me.TableLayoutPanel3.TabIndex = 2
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.GroupBox7)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(357, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(535, 449)
        Me.Panel3.TabIndex = 0
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.GroupBox8)
        Me.GroupBox7.Controls.Add(Me.GroupBox9)
        Me.GroupBox7.Location = New System.Drawing.Point(9, 4)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(229, 204)
        Me.GroupBox7.TabIndex = 7
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "荷造運賃手数料作成"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.rb_soryo_todoke)
        Me.GroupBox8.Controls.Add(Me.rb_soryo_hibetu)
        Me.GroupBox8.Controls.Add(Me.rb_soryo_tuki)
        Me.GroupBox8.Controls.Add(Me.rb_soryo_nen)
        Me.GroupBox8.Location = New System.Drawing.Point(8, 115)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(211, 78)
        Me.GroupBox8.TabIndex = 4
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "集計方法"
        '
        'rb_soryo_todoke
        '
        Me.rb_soryo_todoke.AutoSize = True
        Me.rb_soryo_todoke.Location = New System.Drawing.Point(107, 48)
        Me.rb_soryo_todoke.Name = "rb_soryo_todoke"
        Me.rb_soryo_todoke.Size = New System.Drawing.Size(90, 20)
        Me.rb_soryo_todoke.TabIndex = 3
        Me.rb_soryo_todoke.Text = "届け先別"
        Me.rb_soryo_todoke.UseVisualStyleBackColor = True
        '
        'rb_soryo_hibetu
        '
        Me.rb_soryo_hibetu.AutoSize = True
        Me.rb_soryo_hibetu.Checked = True
        Me.rb_soryo_hibetu.Location = New System.Drawing.Point(14, 22)
        Me.rb_soryo_hibetu.Name = "rb_soryo_hibetu"
        Me.rb_soryo_hibetu.Size = New System.Drawing.Size(58, 20)
        Me.rb_soryo_hibetu.TabIndex = 0
        Me.rb_soryo_hibetu.TabStop = True
        Me.rb_soryo_hibetu.Text = "日別"
        Me.rb_soryo_hibetu.UseVisualStyleBackColor = True
        '
        'rb_soryo_tuki
        '
        Me.rb_soryo_tuki.AutoSize = True
        Me.rb_soryo_tuki.Location = New System.Drawing.Point(107, 22)
        Me.rb_soryo_tuki.Name = "rb_soryo_tuki"
        Me.rb_soryo_tuki.Size = New System.Drawing.Size(58, 20)
        Me.rb_soryo_tuki.TabIndex = 1
        Me.rb_soryo_tuki.Text = "月別"
        Me.rb_soryo_tuki.UseVisualStyleBackColor = True
        '
        'rb_soryo_nen
        '
        Me.rb_soryo_nen.AutoSize = True
        Me.rb_soryo_nen.Location = New System.Drawing.Point(14, 48)
        Me.rb_soryo_nen.Name = "rb_soryo_nen"
        Me.rb_soryo_nen.Size = New System.Drawing.Size(74, 20)
        Me.rb_soryo_nen.TabIndex = 2
        Me.rb_soryo_nen.Text = "年一括"
        Me.rb_soryo_nen.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label6)
        Me.GroupBox9.Controls.Add(Me.Label7)
        Me.GroupBox9.Controls.Add(Me.dtp_soryo_e)
        Me.GroupBox9.Controls.Add(Me.dtp_soryo_s)
        Me.GroupBox9.Location = New System.Drawing.Point(8, 23)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(211, 85)
        Me.GroupBox9.TabIndex = 4
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "集計期間(発送日)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(164, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 16)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "まで"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(164, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 16)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "～"
        '
        'dtp_soryo_e
        '
        Me.dtp_soryo_e.Location = New System.Drawing.Point(12, 51)
        Me.dtp_soryo_e.Name = "dtp_soryo_e"
        Me.dtp_soryo_e.Size = New System.Drawing.Size(150, 23)
        Me.dtp_soryo_e.TabIndex = 3
        '
        'dtp_soryo_s
        '
        Me.dtp_soryo_s.Location = New System.Drawing.Point(12, 22)
        Me.dtp_soryo_s.Name = "dtp_soryo_s"
        Me.dtp_soryo_s.Size = New System.Drawing.Size(150, 23)
        Me.dtp_soryo_s.TabIndex = 2
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Location = New System.Drawing.Point(9, 214)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(223, 67)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "作成"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.TableLayoutPanel4)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(348, 449)
        Me.Panel4.TabIndex = 2
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.fp_okurijo, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.cmb_company2, 0, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(348, 449)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'fp_okurijo
        '
        Me.fp_okurijo.AccessibleDescription = "fp_okurijo, Sheet1, Row 0, Column 0, "
        Me.fp_okurijo.BackColor = System.Drawing.SystemColors.Control
        Me.fp_okurijo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fp_okurijo.EditModePermanent = True
        Me.fp_okurijo.EditModeReplace = True
        Me.fp_okurijo.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_okurijo.Location = New System.Drawing.Point(3, 33)
        Me.fp_okurijo.Name = "fp_okurijo"
        Me.fp_okurijo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_okurijo.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_okurijo})
        Me.fp_okurijo.Size = New System.Drawing.Size(342, 413)
        Me.fp_okurijo.TabIndex = 0
        Me.fp_okurijo.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fps_okurijo
        '
        Me.fps_okurijo.Reset()
        Me.fps_okurijo.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fps_okurijo.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_okurijo.ColumnCount = 3
        Me.fps_okurijo.RowCount = 1
        Me.fps_okurijo.RowHeader.ColumnCount = 0
        Me.fps_okurijo.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1
        Me.fps_okurijo.AllowNoteEdit = True
        Me.fps_okurijo.ColumnHeader.Cells.Get(0, 0).Value = "使用送り状"
        Me.fps_okurijo.ColumnHeader.Cells.Get(0, 1).Value = "農簿科目"
        Me.fps_okurijo.ColumnHeader.Cells.Get(0, 2).Value = "入金CD"
        Me.fps_okurijo.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fps_okurijo.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_okurijo.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_okurijo.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_okurijo.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_okurijo.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fps_okurijo.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fps_okurijo.ColumnHeader.Rows.Get(0).Height = 22.0!
        Me.fps_okurijo.Columns.Get(0).CellType = CellType3
        Me.fps_okurijo.Columns.Get(0).Label = "使用送り状"
        Me.fps_okurijo.Columns.Get(0).Locked = True
        Me.fps_okurijo.Columns.Get(0).Width = 169.0!
        Me.fps_okurijo.Columns.Get(1).Label = "農簿科目"
        Me.fps_okurijo.Columns.Get(1).Width = 169.0!
        Me.fps_okurijo.Columns.Get(2).CellType = CellType4
        Me.fps_okurijo.Columns.Get(2).Label = "入金CD"
        Me.fps_okurijo.Columns.Get(2).Visible = False
        Me.fps_okurijo.Columns.Get(2).Width = 76.0!
        Me.fps_okurijo.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.fps_okurijo.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_okurijo.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.fps_okurijo.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_okurijo.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.fps_okurijo.RowHeader.Columns.Default.Resizable = False
        Me.fps_okurijo.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fps_okurijo.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_okurijo.RowHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_okurijo.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_okurijo.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fps_okurijo.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fps_okurijo.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fps_okurijo.Rows.Default.Height = 22.0!
        Me.fps_okurijo.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_okurijo.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_okurijo.SheetCornerStyle.Parent = "CornerDefault"
        Me.fps_okurijo.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fps_okurijo.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'cmb_company2
        '
        Me.cmb_company2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmb_company2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_company2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_company2.FormattingEnabled = True
        Me.cmb_company2.Location = New System.Drawing.Point(4, 4)
        Me.cmb_company2.Margin = New System.Windows.Forms.Padding(4)
        Me.cmb_company2.Name = "cmb_company2"
        Me.cmb_company2.Size = New System.Drawing.Size(340, 24)
        Me.cmb_company2.TabIndex = 3
        '
        'uc_noubo_takuhai
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "uc_noubo_takuhai"
        Me.Size = New System.Drawing.Size(895, 491)
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        CType(Me.fp_okurijo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_okurijo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtp_e As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtp_s As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rb_day As System.Windows.Forms.RadioButton
    Friend WithEvents rb_month As System.Windows.Forms.RadioButton
    Friend WithEvents rb_year As System.Windows.Forms.RadioButton
    Friend WithEvents cb_create As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmb_company As System.Windows.Forms.ComboBox
    Friend WithEvents rb_seikyu As System.Windows.Forms.RadioButton
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents rb_soryo_todoke As System.Windows.Forms.RadioButton
    Friend WithEvents rb_soryo_hibetu As System.Windows.Forms.RadioButton
    Friend WithEvents rb_soryo_tuki As System.Windows.Forms.RadioButton
    Friend WithEvents rb_soryo_nen As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtp_soryo_e As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtp_soryo_s As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents fp_okurijo As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_okurijo As FarPoint.Win.Spread.SheetView
    Friend WithEvents cmb_company2 As System.Windows.Forms.ComboBox

End Class
