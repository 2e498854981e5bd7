<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_zennen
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
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_zennen))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_print = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lb_syohin = New System.Windows.Forms.ListBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rb_todoke = New System.Windows.Forms.RadioButton()
        Me.rb_irai = New System.Windows.Forms.RadioButton()
        Me.fp_list = New FarPoint.Win.Spread.FpSpread()
        Me.fps_list = New FarPoint.Win.Spread.SheetView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cb_search = New System.Windows.Forms.Button()
        Me.lbl_tuki = New System.Windows.Forms.Label()
        Me.txt_tuki = New ExTextBoxs.ExTextBox()
        Me.cb_back = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_nen = New ExTextBoxs.ExTextBox()
        Me.rb_hassou = New System.Windows.Forms.RadioButton()
        Me.rb_uketuke = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.SplitContainer1, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 59.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(980, 689)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_close)
        Me.Panel1.Controls.Add(Me.cb_print)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(4, 4)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(972, 51)
        Me.Panel1.TabIndex = 1
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Location = New System.Drawing.Point(125, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 51)
        Me.cb_close.TabIndex = 1
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_print
        '
        Me.cb_print.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_print.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_print.Location = New System.Drawing.Point(0, 0)
        Me.cb_print.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_print.Name = "cb_print"
        Me.cb_print.Size = New System.Drawing.Size(125, 51)
        Me.cb_print.TabIndex = 0
        Me.cb_print.Text = "印刷"
        Me.cb_print.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(4, 63)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lb_syohin)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.fp_list)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel2)
        Me.SplitContainer1.Size = New System.Drawing.Size(972, 622)
        Me.SplitContainer1.SplitterDistance = 233
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 2
        '
        'lb_syohin
        '
        Me.lb_syohin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lb_syohin.FormattingEnabled = True
        Me.lb_syohin.ItemHeight = 16
        Me.lb_syohin.Location = New System.Drawing.Point(0, 55)
        Me.lb_syohin.Margin = New System.Windows.Forms.Padding(4)
        Me.lb_syohin.Name = "lb_syohin"
        Me.lb_syohin.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lb_syohin.Size = New System.Drawing.Size(233, 564)
        Me.lb_syohin.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rb_todoke)
        Me.GroupBox1.Controls.Add(Me.rb_irai)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(233, 55)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "集計基準"
        '
        'rb_todoke
        '
        Me.rb_todoke.AutoSize = True
        Me.rb_todoke.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb_todoke.ForeColor = System.Drawing.Color.Black
        Me.rb_todoke.Location = New System.Drawing.Point(120, 23)
        Me.rb_todoke.Name = "rb_todoke"
        Me.rb_todoke.Size = New System.Drawing.Size(106, 20)
        Me.rb_todoke.TabIndex = 1
        Me.rb_todoke.Text = "届け先基準"
        Me.rb_todoke.UseVisualStyleBackColor = True
        '
        'rb_irai
        '
        Me.rb_irai.AutoSize = True
        Me.rb_irai.Checked = True
        Me.rb_irai.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb_irai.ForeColor = System.Drawing.Color.Black
        Me.rb_irai.Location = New System.Drawing.Point(8, 23)
        Me.rb_irai.Name = "rb_irai"
        Me.rb_irai.Size = New System.Drawing.Size(106, 20)
        Me.rb_irai.TabIndex = 0
        Me.rb_irai.TabStop = True
        Me.rb_irai.Text = "依頼主基準"
        Me.rb_irai.UseVisualStyleBackColor = True
        '
        'fp_list
        '
        Me.fp_list.AccessibleDescription = "fp_list, Sheet1, Row 0, Column 0, 5月"
        Me.fp_list.BackColor = System.Drawing.SystemColors.Control
        Me.fp_list.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fp_list.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.Location = New System.Drawing.Point(0, 55)
        Me.fp_list.Margin = New System.Windows.Forms.Padding(4)
        Me.fp_list.Name = "fp_list"
        Me.fp_list.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(734, 567)
        Me.fp_list.TabIndex = 1
        Me.fp_list.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_list.ColumnCount = 11
        Me.fps_list.ColumnHeader.RowCount = 2
        Me.fps_list.RowCount = 1
        Me.fps_list.RowHeader.ColumnCount = 0
        Me.fps_list.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1
        Me.fps_list.AllowNoteEdit = True
        Me.fps_list.Cells.Get(0, 0).Value = "5月"
        Me.fps_list.Cells.Get(0, 1).Value = 123456
        Me.fps_list.Cells.Get(0, 2).Value = 1234567
        Me.fps_list.Cells.Get(0, 3).Value = 123456789
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 3
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Value = "今年"
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).ColumnSpan = 3
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).Value = "前年"
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).ColumnSpan = 3
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).Value = "前々年"
        Me.fps_list.ColumnHeader.Cells.Get(1, 1).Value = "人数"
        Me.fps_list.ColumnHeader.Cells.Get(1, 2).Value = "数量"
        Me.fps_list.ColumnHeader.Cells.Get(1, 3).Value = "金額"
        Me.fps_list.ColumnHeader.Cells.Get(1, 4).Value = "人数"
        Me.fps_list.ColumnHeader.Cells.Get(1, 5).Value = "数量"
        Me.fps_list.ColumnHeader.Cells.Get(1, 6).Value = "金額"
        Me.fps_list.ColumnHeader.Cells.Get(1, 7).Value = "人数"
        Me.fps_list.ColumnHeader.Cells.Get(1, 8).Value = "数量"
        Me.fps_list.ColumnHeader.Cells.Get(1, 9).Value = "金額"
        Me.fps_list.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Get(0).Height = 26.0!
        Me.fps_list.ColumnHeader.Rows.Get(1).Height = 26.0!
        Me.fps_list.Columns.Get(0).CellType = TextCellType1
        Me.fps_list.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(0).Locked = True
        Me.fps_list.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(0).Width = 47.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.FixedPoint = False
        NumberCellType1.MaximumValue = 99999999999.0R
        NumberCellType1.MinimumValue = -99999999999.0R
        NumberCellType1.Separator = ","
        NumberCellType1.ShowSeparator = True
        Me.fps_list.Columns.Get(1).CellType = NumberCellType1
        Me.fps_list.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(1).Label = "人数"
        Me.fps_list.Columns.Get(1).Locked = True
        Me.fps_list.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(1).Width = 57.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.FixedPoint = False
        NumberCellType2.MaximumValue = 99999999999.0R
        NumberCellType2.MinimumValue = -99999999999.0R
        NumberCellType2.Separator = ","
        NumberCellType2.ShowSeparator = True
        Me.fps_list.Columns.Get(2).CellType = NumberCellType2
        Me.fps_list.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(2).Label = "数量"
        Me.fps_list.Columns.Get(2).Locked = True
        Me.fps_list.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(2).Width = 76.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.FixedPoint = False
        NumberCellType3.MaximumValue = 99999999999.0R
        NumberCellType3.MinimumValue = -99999999999.0R
        NumberCellType3.Separator = ","
        NumberCellType3.ShowSeparator = True
        Me.fps_list.Columns.Get(3).CellType = NumberCellType3
        Me.fps_list.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(3).Label = "金額"
        Me.fps_list.Columns.Get(3).Locked = True
        Me.fps_list.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(3).Width = 94.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.FixedPoint = False
        NumberCellType4.MaximumValue = 99999999999.0R
        NumberCellType4.MinimumValue = -99999999999.0R
        NumberCellType4.Separator = ","
        NumberCellType4.ShowSeparator = True
        Me.fps_list.Columns.Get(4).CellType = NumberCellType4
        Me.fps_list.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(4).Label = "人数"
        Me.fps_list.Columns.Get(4).Locked = True
        Me.fps_list.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(4).Width = 57.0!
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.FixedPoint = False
        NumberCellType5.MaximumValue = 99999999999.0R
        NumberCellType5.MinimumValue = -99999999999.0R
        NumberCellType5.Separator = ","
        NumberCellType5.ShowSeparator = True
        Me.fps_list.Columns.Get(5).CellType = NumberCellType5
        Me.fps_list.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(5).Label = "数量"
        Me.fps_list.Columns.Get(5).Locked = True
        Me.fps_list.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(5).Width = 76.0!
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.FixedPoint = False
        NumberCellType6.MaximumValue = 99999999999.0R
        NumberCellType6.MinimumValue = -99999999999.0R
        NumberCellType6.Separator = ","
        NumberCellType6.ShowSeparator = True
        Me.fps_list.Columns.Get(6).CellType = NumberCellType6
        Me.fps_list.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(6).Label = "金額"
        Me.fps_list.Columns.Get(6).Locked = True
        Me.fps_list.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(6).Width = 94.0!
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.FixedPoint = False
        NumberCellType7.MaximumValue = 99999999999.0R
        NumberCellType7.MinimumValue = -99999999999.0R
        NumberCellType7.Separator = ","
        NumberCellType7.ShowSeparator = True
        Me.fps_list.Columns.Get(7).CellType = NumberCellType7
        Me.fps_list.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(7).Label = "人数"
        Me.fps_list.Columns.Get(7).Locked = True
        Me.fps_list.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(7).Width = 57.0!
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.FixedPoint = False
        NumberCellType8.MaximumValue = 99999999999.0R
        NumberCellType8.MinimumValue = -99999999999.0R
        NumberCellType8.Separator = ","
        NumberCellType8.ShowSeparator = True
        Me.fps_list.Columns.Get(8).CellType = NumberCellType8
        Me.fps_list.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(8).Label = "数量"
        Me.fps_list.Columns.Get(8).Locked = True
        Me.fps_list.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(8).Width = 76.0!
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.FixedPoint = False
        NumberCellType9.MaximumValue = 99999999999.0R
        NumberCellType9.MinimumValue = -99999999999.0R
        NumberCellType9.Separator = ","
        NumberCellType9.ShowSeparator = True
        Me.fps_list.Columns.Get(9).CellType = NumberCellType9
        Me.fps_list.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(9).Label = "金額"
        Me.fps_list.Columns.Get(9).Locked = True
        Me.fps_list.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(9).Width = 94.0!
        DateTimeCellType1.Calendar = CType(resources.GetObject("DateTimeCellType1.Calendar"), System.Globalization.Calendar)
        DateTimeCellType1.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType1.DateDefault = New Date(2009, 6, 6, 16, 16, 14, 0)
        DateTimeCellType1.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType1.TimeDefault = New Date(2009, 6, 6, 16, 16, 14, 0)
        Me.fps_list.Columns.Get(10).CellType = DateTimeCellType1
        Me.fps_list.Columns.Get(10).Locked = True
        Me.fps_list.Columns.Get(10).Width = 88.0!
        Me.fps_list.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.fps_list.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.fps_list.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_list.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.fps_list.RowHeader.Columns.Default.Resizable = False
        Me.fps_list.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.RowHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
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
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb_search)
        Me.Panel2.Controls.Add(Me.lbl_tuki)
        Me.Panel2.Controls.Add(Me.txt_tuki)
        Me.Panel2.Controls.Add(Me.cb_back)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.txt_nen)
        Me.Panel2.Controls.Add(Me.rb_hassou)
        Me.Panel2.Controls.Add(Me.rb_uketuke)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(734, 55)
        Me.Panel2.TabIndex = 0
        '
        'cb_search
        '
        Me.cb_search.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_search.Location = New System.Drawing.Point(395, 8)
        Me.cb_search.Name = "cb_search"
        Me.cb_search.Size = New System.Drawing.Size(153, 40)
        Me.cb_search.TabIndex = 7
        Me.cb_search.Text = "検索"
        Me.cb_search.UseVisualStyleBackColor = True
        '
        'lbl_tuki
        '
        Me.lbl_tuki.AutoSize = True
        Me.lbl_tuki.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_tuki.Location = New System.Drawing.Point(355, 15)
        Me.lbl_tuki.Name = "lbl_tuki"
        Me.lbl_tuki.Size = New System.Drawing.Size(34, 24)
        Me.lbl_tuki.TabIndex = 6
        Me.lbl_tuki.Text = "月"
        Me.lbl_tuki.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_tuki.Visible = False
        '
        'txt_tuki
        '
        Me.txt_tuki.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txt_tuki.Enabled = False
        Me.txt_tuki.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_tuki.GetNonFormatText = ""
        Me.txt_tuki.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_tuki.Location = New System.Drawing.Point(305, 12)
        Me.txt_tuki.MaxLength = 4
        Me.txt_tuki.Name = "txt_tuki"
        Me.txt_tuki.OriginalText = ""
        Me.txt_tuki.Size = New System.Drawing.Size(44, 31)
        Me.txt_tuki.TabIndex = 5
        Me.txt_tuki.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt_tuki.Visible = False
        '
        'cb_back
        '
        Me.cb_back.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_back.Location = New System.Drawing.Point(17, 8)
        Me.cb_back.Name = "cb_back"
        Me.cb_back.Size = New System.Drawing.Size(153, 40)
        Me.cb_back.TabIndex = 4
        Me.cb_back.Text = "月別表示に戻る"
        Me.cb_back.UseVisualStyleBackColor = True
        Me.cb_back.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(265, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 24)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "年"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_nen
        '
        Me.txt_nen.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txt_nen.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_nen.GetNonFormatText = ""
        Me.txt_nen.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_nen.Location = New System.Drawing.Point(197, 12)
        Me.txt_nen.MaxLength = 4
        Me.txt_nen.Name = "txt_nen"
        Me.txt_nen.OriginalText = ""
        Me.txt_nen.Size = New System.Drawing.Size(62, 31)
        Me.txt_nen.TabIndex = 2
        Me.txt_nen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'rb_hassou
        '
        Me.rb_hassou.AutoSize = True
        Me.rb_hassou.Location = New System.Drawing.Point(97, 23)
        Me.rb_hassou.Name = "rb_hassou"
        Me.rb_hassou.Size = New System.Drawing.Size(74, 20)
        Me.rb_hassou.TabIndex = 1
        Me.rb_hassou.Text = "発送日"
        Me.rb_hassou.UseVisualStyleBackColor = True
        '
        'rb_uketuke
        '
        Me.rb_uketuke.AutoSize = True
        Me.rb_uketuke.Checked = True
        Me.rb_uketuke.Location = New System.Drawing.Point(17, 23)
        Me.rb_uketuke.Name = "rb_uketuke"
        Me.rb_uketuke.Size = New System.Drawing.Size(74, 20)
        Me.rb_uketuke.TabIndex = 0
        Me.rb_uketuke.TabStop = True
        Me.rb_uketuke.Text = "受付日"
        Me.rb_uketuke.UseVisualStyleBackColor = True
        '
        'frm_zennen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(980, 689)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frm_zennen"
        Me.Text = "前年同月売上対比表"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cb_print As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents lb_syohin As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rb_todoke As System.Windows.Forms.RadioButton
    Friend WithEvents rb_irai As System.Windows.Forms.RadioButton
    Friend WithEvents rb_hassou As System.Windows.Forms.RadioButton
    Friend WithEvents rb_uketuke As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_nen As ExTextBoxs.ExTextBox
    Friend WithEvents cb_back As System.Windows.Forms.Button
    Friend WithEvents lbl_tuki As System.Windows.Forms.Label
    Friend WithEvents txt_tuki As ExTextBoxs.ExTextBox
    Friend WithEvents cb_search As System.Windows.Forms.Button
End Class
