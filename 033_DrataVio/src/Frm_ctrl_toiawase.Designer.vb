<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ctrl_toiawase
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
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_ctrl_toiawase))
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim SpreadResizePolicy1 As cmn.SpreadResizePolicy = New cmn.SpreadResizePolicy()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.fp_list = New FarPoint.Win.Spread.FpSpread()
        Me.fps_list = New FarPoint.Win.Spread.SheetView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_update = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cb_import = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbo_gyosya = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GcResize1 = New GrapeCity.Win.Components.GcResize(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.fp_list, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 61.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 69.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1008, 729)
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
        Me.fp_list.Location = New System.Drawing.Point(3, 133)
        Me.fp_list.Name = "fp_list"
        Me.fp_list.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(1002, 593)
        Me.fp_list.TabIndex = 5
        Me.fp_list.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_list.ColumnCount = 13
        Me.fps_list.ColumnHeader.RowCount = 2
        Me.fps_list.RowCount = 1
        Me.fps_list.RowHeader.ColumnCount = 0
        Me.fps_list.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1
        Me.fps_list.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Lavender
        Me.fps_list.AlternatingRows.Get(1).BackColor = System.Drawing.Color.WhiteSmoke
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
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Value = "送り状種類"
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 5
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Value = "問い合わせ番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).RowSpan = 2
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).Value = "DBｺｰﾄﾞ"
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).RowSpan = 2
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).Value = "更新FLG"
        Me.fps_list.ColumnHeader.Cells.Get(0, 8).RowSpan = 2
        Me.fps_list.ColumnHeader.Cells.Get(0, 8).Value = "開始番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 10).ColumnSpan = 5
        Me.fps_list.ColumnHeader.Cells.Get(0, 10).Value = "問い合わせ番号２"
        Me.fps_list.ColumnHeader.Cells.Get(1, 1).Value = "割当数"
        Me.fps_list.ColumnHeader.Cells.Get(1, 2).Value = "開始番号"
        Me.fps_list.ColumnHeader.Cells.Get(1, 3).Value = "終了番号"
        Me.fps_list.ColumnHeader.Cells.Get(1, 4).Value = "現在の番号"
        Me.fps_list.ColumnHeader.Cells.Get(1, 5).Value = "利用期限"
        Me.fps_list.ColumnHeader.Cells.Get(1, 10).Value = "割当数"
        Me.fps_list.ColumnHeader.Cells.Get(1, 11).Value = "開始番号"
        Me.fps_list.ColumnHeader.Cells.Get(1, 12).Value = "終了番号"
        Me.fps_list.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.MidnightBlue
        Me.fps_list.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Get(0).Height = 26.0!
        Me.fps_list.ColumnHeader.Rows.Get(1).Height = 26.0!
        Me.fps_list.Columns.Get(0).Locked = True
        Me.fps_list.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(0).Width = 169.0!
        NumberCellType1.AllowEditorVerticalAlign = True
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.FixedPoint = False
        NumberCellType1.MaximumValue = 99999999999996.0R
        NumberCellType1.MinimumValue = 0.0R
        NumberCellType1.ShowSeparator = True
        Me.fps_list.Columns.Get(1).CellType = NumberCellType1
        Me.fps_list.Columns.Get(1).Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Columns.Get(1).Label = "割当数"
        Me.fps_list.Columns.Get(1).Width = 81.0!
        TextCellType1.AllowEditorVerticalAlign = True
        TextCellType1.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType1.MaxLength = 14
        Me.fps_list.Columns.Get(2).CellType = TextCellType1
        Me.fps_list.Columns.Get(2).Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(2).Label = "開始番号"
        Me.fps_list.Columns.Get(2).Width = 155.0!
        TextCellType2.AllowEditorVerticalAlign = True
        TextCellType2.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType2.MaxLength = 50
        Me.fps_list.Columns.Get(3).CellType = TextCellType2
        Me.fps_list.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(3).Label = "終了番号"
        Me.fps_list.Columns.Get(3).Width = 108.0!
        TextCellType3.AllowEditorVerticalAlign = True
        TextCellType3.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType3.MaxLength = 50
        Me.fps_list.Columns.Get(4).CellType = TextCellType3
        Me.fps_list.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(4).Label = "現在の番号"
        Me.fps_list.Columns.Get(4).Locked = False
        Me.fps_list.Columns.Get(4).Width = 108.0!
        DateTimeCellType1.AllowEditorVerticalAlign = True
        DateTimeCellType1.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType1.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType1.DateDefault = New Date(2012, 7, 6, 14, 11, 34, 0)
        DateTimeCellType1.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType1.TimeDefault = New Date(2012, 7, 6, 14, 11, 34, 0)
        Me.fps_list.Columns.Get(5).CellType = DateTimeCellType1
        Me.fps_list.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(5).Label = "利用期限"
        Me.fps_list.Columns.Get(5).Width = 89.0!
        TextCellType4.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(6).CellType = TextCellType4
        Me.fps_list.Columns.Get(6).Width = 66.0!
        Me.fps_list.Columns.Get(7).Width = 72.0!
        TextCellType5.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(8).CellType = TextCellType5
        TextCellType6.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(9).CellType = TextCellType6
        Me.fps_list.Columns.Get(9).Visible = False
        NumberCellType2.AllowEditorVerticalAlign = True
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.FixedPoint = False
        NumberCellType2.MaximumValue = 99999999999996.0R
        NumberCellType2.MinimumValue = 0.0R
        NumberCellType2.ShowSeparator = True
        Me.fps_list.Columns.Get(10).CellType = NumberCellType2
        Me.fps_list.Columns.Get(10).Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold)
        Me.fps_list.Columns.Get(10).Label = "割当数"
        Me.fps_list.Columns.Get(10).Width = 81.0!
        TextCellType7.AllowEditorVerticalAlign = True
        TextCellType7.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType7.MaxLength = 14
        Me.fps_list.Columns.Get(11).CellType = TextCellType7
        Me.fps_list.Columns.Get(11).Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold)
        Me.fps_list.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(11).Label = "開始番号"
        Me.fps_list.Columns.Get(11).Width = 155.0!
        TextCellType8.AllowEditorVerticalAlign = True
        TextCellType8.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType8.MaxLength = 50
        Me.fps_list.Columns.Get(12).CellType = TextCellType8
        Me.fps_list.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(12).Label = "終了番号"
        Me.fps_list.Columns.Get(12).Locked = True
        Me.fps_list.Columns.Get(12).Width = 108.0!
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
        Me.fps_list.LockForeColor = System.Drawing.Color.Black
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
        Me.fps_list.Rows.Default.Height = 26.0!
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
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_close)
        Me.Panel1.Controls.Add(Me.cb_update)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(998, 51)
        Me.Panel1.TabIndex = 3
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(125, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 51)
        Me.cb_close.TabIndex = 0
        Me.cb_close.TabStop = False
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_update
        '
        Me.cb_update.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_update.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_update.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_update.Location = New System.Drawing.Point(0, 0)
        Me.cb_update.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_update.Name = "cb_update"
        Me.cb_update.Size = New System.Drawing.Size(125, 51)
        Me.cb_update.TabIndex = 0
        Me.cb_update.TabStop = False
        Me.cb_update.Text = "保存(&S)"
        Me.cb_update.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb_import)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.cbo_gyosya)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 61)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1008, 69)
        Me.Panel2.TabIndex = 4
        '
        'cb_import
        '
        Me.cb_import.Location = New System.Drawing.Point(22, 38)
        Me.cb_import.Name = "cb_import"
        Me.cb_import.Size = New System.Drawing.Size(332, 29)
        Me.cb_import.TabIndex = 34
        Me.cb_import.Text = "問合せ番号ファイル取り込み"
        Me.cb_import.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(389, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(367, 15)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "保存後、自動的に付加されます。(末尾に1桁付加)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(389, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(463, 15)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "また、入力された開始番号に「C/D」が付加されていない場合、"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(375, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(455, 15)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "※開始番号は「－(ハイフン)」を入れずに入力してください。"
        '
        'cbo_gyosya
        '
        Me.cbo_gyosya.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_gyosya.FormattingEnabled = True
        Me.cbo_gyosya.Location = New System.Drawing.Point(106, 9)
        Me.cbo_gyosya.Name = "cbo_gyosya"
        Me.cbo_gyosya.Size = New System.Drawing.Size(248, 24)
        Me.cbo_gyosya.TabIndex = 29
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(6, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(94, 24)
        Me.Label8.TabIndex = 30
        Me.Label8.Text = "運送業者:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GcResize1
        '
        Me.GcResize1.ResizePolicies.Add(SpreadResizePolicy1)
        Me.GcResize1.Target = Me
        '
        'Frm_ctrl_toiawase
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm_ctrl_toiawase"
        Me.Text = "独自問合せ番号設定"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents cb_update As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cbo_gyosya As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cb_import As System.Windows.Forms.Button
    Friend WithEvents GcResize1 As GrapeCity.Win.Components.GcResize
End Class
