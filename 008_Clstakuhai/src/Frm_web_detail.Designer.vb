<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_web_detail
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
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NoPrinterPrintInfo1 As FarPoint.Win.Spread.NoPrinterPrintInfo = New FarPoint.Win.Spread.NoPrinterPrintInfo()
        Dim SpreadResizePolicy_Portal1 As ElleLix.SpreadResizePolicy_Portal = New ElleLix.SpreadResizePolicy_Portal()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.fp_list = New FarPoint.Win.Spread.FpSpread()
        Me.fps_list = New FarPoint.Win.Spread.SheetView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_delete = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cb_dentype = New System.Windows.Forms.Button()
        Me.cb_nyukin = New System.Windows.Forms.Button()
        Me.txt_kibo_jikan = New System.Windows.Forms.TextBox()
        Me.txt_biko = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cb_todoke_new = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lbl_todokeid = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cb_todoke = New System.Windows.Forms.Button()
        Me.lbl_todokefax = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lbl_todoketel = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.lbl_todokeadd3 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lbl_todokepref = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.lbl_todokeadd2 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.lbl_todokeadd1 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.lbl_todokekana = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.lbl_todokezip = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.lbl_todokename = New System.Windows.Forms.Label()
        Me.cb_create = New System.Windows.Forms.Button()
        Me.chk_torikomi_flg = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lbl_hasoujikan = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lbl_hasouhoho = New System.Windows.Forms.Label()
        Me.lbl_siharaihoho = New System.Windows.Forms.Label()
        Me.lbl_orderdate = New System.Windows.Forms.Label()
        Me.lbl_orderno = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cb_irai_new = New System.Windows.Forms.Button()
        Me.lbl_iraiid = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cb_irai = New System.Windows.Forms.Button()
        Me.lbl_iraiemail = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lbl_iraifax = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lbl_iraitel = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lbl_iraiadd3 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lbl_iraipref = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lbl_iraiadd2 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lbl_iraiadd1 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lbl_iraikana = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lbl_iraizip = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lbl_irainame = New System.Windows.Forms.Label()
        Me.cms_nyukin = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cms_dentype = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GcResize1 = New GrapeCity.Win.Components.GcResize(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.fp_list, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 59.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 349.0!))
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
        Me.fp_list.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.Location = New System.Drawing.Point(5, 413)
        Me.fp_list.Margin = New System.Windows.Forms.Padding(5)
        Me.fp_list.Name = "fp_list"
        Me.fp_list.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(998, 311)
        Me.fp_list.TabIndex = 5
        Me.fp_list.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_list.ColumnCount = 8
        Me.fps_list.RowCount = 1
        Me.fps_list.RowHeader.ColumnCount = 0
        Me.fps_list.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1
        CType(Me.fps_list.ColumnFooter.Columns.Default, FarPoint.Win.Spread.Column).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnFooter.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        CType(Me.fps_list.ColumnFooter.Rows.Default, FarPoint.Win.Spread.Row).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnFooterSheetCornerStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Value = "№"
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 2
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Value = "商品名"
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).Value = "単価"
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).Value = "数量"
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).Value = "金額"
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).Value = "WEBｺｰﾄﾞ"
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).Value = "宅配ｺｰﾄﾞ"
        CType(Me.fps_list.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        CType(Me.fps_list.ColumnHeader.Rows.Default, FarPoint.Win.Spread.Row).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Get(0).Height = 26.0!
        TextCellType1.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(0).CellType = TextCellType1
        Me.fps_list.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(0).Label = "№"
        Me.fps_list.Columns.Get(0).Locked = True
        Me.fps_list.Columns.Get(0).Width = 33.0!
        TextCellType2.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(1).CellType = TextCellType2
        Me.fps_list.Columns.Get(1).Label = "商品名"
        Me.fps_list.Columns.Get(1).Locked = True
        Me.fps_list.Columns.Get(1).Width = 252.0!
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.ShadowSize = 3
        ButtonCellType1.Text = "▼"
        Me.fps_list.Columns.Get(2).CellType = ButtonCellType1
        Me.fps_list.Columns.Get(2).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Columns.Get(2).Width = 30.0!
        NumberCellType1.AllowEditorVerticalAlign = True
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.FixedPoint = False
        NumberCellType1.MaximumValue = 999999999.0R
        NumberCellType1.MinimumValue = -999999999.0R
        NumberCellType1.ShowSeparator = True
        Me.fps_list.Columns.Get(3).CellType = NumberCellType1
        Me.fps_list.Columns.Get(3).Label = "単価"
        Me.fps_list.Columns.Get(3).Locked = True
        Me.fps_list.Columns.Get(3).Width = 97.0!
        NumberCellType2.AllowEditorVerticalAlign = True
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.FixedPoint = False
        NumberCellType2.MaximumValue = 999999999.0R
        NumberCellType2.MinimumValue = -999999999.0R
        NumberCellType2.ShowSeparator = True
        Me.fps_list.Columns.Get(4).CellType = NumberCellType2
        Me.fps_list.Columns.Get(4).Label = "数量"
        Me.fps_list.Columns.Get(4).Locked = True
        Me.fps_list.Columns.Get(4).Width = 97.0!
        Me.fps_list.Columns.Get(5).Label = "金額"
        Me.fps_list.Columns.Get(5).Locked = True
        Me.fps_list.Columns.Get(5).Width = 113.0!
        TextCellType3.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(6).CellType = TextCellType3
        Me.fps_list.Columns.Get(6).Label = "WEBｺｰﾄﾞ"
        Me.fps_list.Columns.Get(6).Width = 74.0!
        TextCellType4.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(7).CellType = TextCellType4
        Me.fps_list.Columns.Get(7).Label = "宅配ｺｰﾄﾞ"
        Me.fps_list.Columns.Get(7).Width = 83.0!
        Me.fps_list.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.fps_list.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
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
        Me.fps_list.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        NoPrinterPrintInfo1.Bounds = New System.Drawing.Rectangle(0, 0, 816, 11)
        NoPrinterPrintInfo1.HardMarginX = 0.0!
        NoPrinterPrintInfo1.HardMarginY = 0.0!
        NoPrinterPrintInfo1.SupportColor = True
        Me.fps_list.PrintInfo.NoPrinterSetting = NoPrinterPrintInfo1
        Me.fps_list.PrintInfo.ZoomFactor = 1.0!
        CType(Me.fps_list.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        CType(Me.fps_list.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.RowHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fps_list.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        CType(Me.fps_list.RowHeader.Rows.Default, FarPoint.Win.Spread.Row).VisualStyles = FarPoint.Win.VisualStyles.Off
        CType(Me.fps_list.Rows.Default, FarPoint.Win.Spread.Row).Height = 26.0!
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
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb_close)
        Me.Panel2.Controls.Add(Me.cb_delete)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1002, 53)
        Me.Panel2.TabIndex = 3
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(125, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 53)
        Me.cb_close.TabIndex = 2
        Me.cb_close.TabStop = False
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_delete
        '
        Me.cb_delete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_delete.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_delete.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_delete.Location = New System.Drawing.Point(0, 0)
        Me.cb_delete.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_delete.Name = "cb_delete"
        Me.cb_delete.Size = New System.Drawing.Size(125, 53)
        Me.cb_delete.TabIndex = 3
        Me.cb_delete.TabStop = False
        Me.cb_delete.Text = "削除"
        Me.cb_delete.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.cb_dentype)
        Me.Panel1.Controls.Add(Me.cb_nyukin)
        Me.Panel1.Controls.Add(Me.txt_kibo_jikan)
        Me.Panel1.Controls.Add(Me.txt_biko)
        Me.Panel1.Controls.Add(Me.Label48)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.cb_create)
        Me.Panel1.Controls.Add(Me.chk_torikomi_flg)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.lbl_hasoujikan)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.lbl_hasouhoho)
        Me.Panel1.Controls.Add(Me.lbl_siharaihoho)
        Me.Panel1.Controls.Add(Me.lbl_orderdate)
        Me.Panel1.Controls.Add(Me.lbl_orderno)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 62)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1002, 343)
        Me.Panel1.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(792, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 21)
        Me.Label2.TabIndex = 79
        Me.Label2.Text = "時"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cb_dentype
        '
        Me.cb_dentype.Location = New System.Drawing.Point(184, 25)
        Me.cb_dentype.Name = "cb_dentype"
        Me.cb_dentype.Size = New System.Drawing.Size(96, 25)
        Me.cb_dentype.TabIndex = 78
        Me.cb_dentype.Text = "送り状種類"
        Me.cb_dentype.UseVisualStyleBackColor = True
        '
        'cb_nyukin
        '
        Me.cb_nyukin.Location = New System.Drawing.Point(184, 0)
        Me.cb_nyukin.Name = "cb_nyukin"
        Me.cb_nyukin.Size = New System.Drawing.Size(96, 25)
        Me.cb_nyukin.TabIndex = 77
        Me.cb_nyukin.Text = "支払方法"
        Me.cb_nyukin.UseVisualStyleBackColor = True
        '
        'txt_kibo_jikan
        '
        Me.txt_kibo_jikan.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_kibo_jikan.Location = New System.Drawing.Point(761, 26)
        Me.txt_kibo_jikan.MaxLength = 2
        Me.txt_kibo_jikan.Name = "txt_kibo_jikan"
        Me.txt_kibo_jikan.Size = New System.Drawing.Size(29, 23)
        Me.txt_kibo_jikan.TabIndex = 76
        '
        'txt_biko
        '
        Me.txt_biko.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_biko.Location = New System.Drawing.Point(89, 291)
        Me.txt_biko.Multiline = True
        Me.txt_biko.Name = "txt_biko"
        Me.txt_biko.ReadOnly = True
        Me.txt_biko.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_biko.Size = New System.Drawing.Size(832, 52)
        Me.txt_biko.TabIndex = 75
        Me.txt_biko.TabStop = False
        '
        'Label48
        '
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(2, 291)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(84, 21)
        Me.Label48.TabIndex = 73
        Me.Label48.Text = "備考:"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.cb_todoke_new)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.lbl_todokeid)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.cb_todoke)
        Me.GroupBox2.Controls.Add(Me.lbl_todokefax)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.lbl_todoketel)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.lbl_todokeadd3)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.lbl_todokepref)
        Me.GroupBox2.Controls.Add(Me.Label36)
        Me.GroupBox2.Controls.Add(Me.lbl_todokeadd2)
        Me.GroupBox2.Controls.Add(Me.Label38)
        Me.GroupBox2.Controls.Add(Me.lbl_todokeadd1)
        Me.GroupBox2.Controls.Add(Me.Label40)
        Me.GroupBox2.Controls.Add(Me.lbl_todokekana)
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Controls.Add(Me.lbl_todokezip)
        Me.GroupBox2.Controls.Add(Me.Label44)
        Me.GroupBox2.Controls.Add(Me.lbl_todokename)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2.Location = New System.Drawing.Point(485, 54)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(469, 231)
        Me.GroupBox2.TabIndex = 72
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "届け先"
        '
        'cb_todoke_new
        '
        Me.cb_todoke_new.Location = New System.Drawing.Point(298, 15)
        Me.cb_todoke_new.Name = "cb_todoke_new"
        Me.cb_todoke_new.Size = New System.Drawing.Size(62, 25)
        Me.cb_todoke_new.TabIndex = 96
        Me.cb_todoke_new.Text = "新規"
        Me.cb_todoke_new.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(6, 41)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(113, 21)
        Me.Label11.TabIndex = 97
        Me.Label11.Text = "氏名:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_todokeid
        '
        Me.lbl_todokeid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_todokeid.Location = New System.Drawing.Point(122, 18)
        Me.lbl_todokeid.Name = "lbl_todokeid"
        Me.lbl_todokeid.Size = New System.Drawing.Size(75, 21)
        Me.lbl_todokeid.TabIndex = 96
        Me.lbl_todokeid.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(7, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(113, 21)
        Me.Label8.TabIndex = 95
        Me.Label8.Text = "お客様番号:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cb_todoke
        '
        Me.cb_todoke.Location = New System.Drawing.Point(203, 15)
        Me.cb_todoke.Name = "cb_todoke"
        Me.cb_todoke.Size = New System.Drawing.Size(96, 25)
        Me.cb_todoke.TabIndex = 92
        Me.cb_todoke.Text = "お客様検索"
        Me.cb_todoke.UseVisualStyleBackColor = True
        '
        'lbl_todokefax
        '
        Me.lbl_todokefax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_todokefax.Location = New System.Drawing.Point(321, 179)
        Me.lbl_todokefax.Name = "lbl_todokefax"
        Me.lbl_todokefax.Size = New System.Drawing.Size(115, 21)
        Me.lbl_todokefax.TabIndex = 89
        Me.lbl_todokefax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(240, 179)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(78, 21)
        Me.Label30.TabIndex = 88
        Me.Label30.Text = "FAX:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_todoketel
        '
        Me.lbl_todoketel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_todoketel.Location = New System.Drawing.Point(122, 179)
        Me.lbl_todoketel.Name = "lbl_todoketel"
        Me.lbl_todoketel.Size = New System.Drawing.Size(115, 21)
        Me.lbl_todoketel.TabIndex = 87
        Me.lbl_todoketel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(6, 179)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(113, 21)
        Me.Label32.TabIndex = 86
        Me.Label32.Text = "TEL:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_todokeadd3
        '
        Me.lbl_todokeadd3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_todokeadd3.Location = New System.Drawing.Point(122, 156)
        Me.lbl_todokeadd3.Name = "lbl_todokeadd3"
        Me.lbl_todokeadd3.Size = New System.Drawing.Size(338, 21)
        Me.lbl_todokeadd3.TabIndex = 85
        Me.lbl_todokeadd3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(6, 156)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(113, 21)
        Me.Label34.TabIndex = 84
        Me.Label34.Text = "様方/会社名:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_todokepref
        '
        Me.lbl_todokepref.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_todokepref.Location = New System.Drawing.Point(321, 87)
        Me.lbl_todokepref.Name = "lbl_todokepref"
        Me.lbl_todokepref.Size = New System.Drawing.Size(75, 21)
        Me.lbl_todokepref.TabIndex = 83
        Me.lbl_todokepref.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label36
        '
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(205, 87)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(113, 21)
        Me.Label36.TabIndex = 82
        Me.Label36.Text = "都道府県:"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_todokeadd2
        '
        Me.lbl_todokeadd2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_todokeadd2.Location = New System.Drawing.Point(122, 133)
        Me.lbl_todokeadd2.Name = "lbl_todokeadd2"
        Me.lbl_todokeadd2.Size = New System.Drawing.Size(338, 21)
        Me.lbl_todokeadd2.TabIndex = 81
        Me.lbl_todokeadd2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label38
        '
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(6, 133)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(113, 21)
        Me.Label38.TabIndex = 80
        Me.Label38.Text = "住所2:"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_todokeadd1
        '
        Me.lbl_todokeadd1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_todokeadd1.Location = New System.Drawing.Point(122, 110)
        Me.lbl_todokeadd1.Name = "lbl_todokeadd1"
        Me.lbl_todokeadd1.Size = New System.Drawing.Size(338, 21)
        Me.lbl_todokeadd1.TabIndex = 79
        Me.lbl_todokeadd1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label40
        '
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(6, 110)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(113, 21)
        Me.Label40.TabIndex = 78
        Me.Label40.Text = "住所1:"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_todokekana
        '
        Me.lbl_todokekana.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_todokekana.Location = New System.Drawing.Point(122, 64)
        Me.lbl_todokekana.Name = "lbl_todokekana"
        Me.lbl_todokekana.Size = New System.Drawing.Size(338, 21)
        Me.lbl_todokekana.TabIndex = 77
        Me.lbl_todokekana.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(6, 64)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(113, 21)
        Me.Label42.TabIndex = 76
        Me.Label42.Text = "ｶﾅ:"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_todokezip
        '
        Me.lbl_todokezip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_todokezip.Location = New System.Drawing.Point(122, 87)
        Me.lbl_todokezip.Name = "lbl_todokezip"
        Me.lbl_todokezip.Size = New System.Drawing.Size(75, 21)
        Me.lbl_todokezip.TabIndex = 75
        Me.lbl_todokezip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(6, 87)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(113, 21)
        Me.Label44.TabIndex = 74
        Me.Label44.Text = "郵便番号:"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_todokename
        '
        Me.lbl_todokename.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_todokename.Location = New System.Drawing.Point(122, 41)
        Me.lbl_todokename.Name = "lbl_todokename"
        Me.lbl_todokename.Size = New System.Drawing.Size(338, 21)
        Me.lbl_todokename.TabIndex = 73
        Me.lbl_todokename.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cb_create
        '
        Me.cb_create.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_create.Location = New System.Drawing.Point(816, 2)
        Me.cb_create.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_create.Name = "cb_create"
        Me.cb_create.Size = New System.Drawing.Size(138, 47)
        Me.cb_create.TabIndex = 70
        Me.cb_create.Text = "注文データ作成"
        Me.cb_create.UseVisualStyleBackColor = True
        '
        'chk_torikomi_flg
        '
        Me.chk_torikomi_flg.AutoSize = True
        Me.chk_torikomi_flg.Enabled = False
        Me.chk_torikomi_flg.Location = New System.Drawing.Point(684, 6)
        Me.chk_torikomi_flg.Name = "chk_torikomi_flg"
        Me.chk_torikomi_flg.Size = New System.Drawing.Size(15, 14)
        Me.chk_torikomi_flg.TabIndex = 69
        Me.chk_torikomi_flg.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(583, 2)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(98, 21)
        Me.Label10.TabIndex = 68
        Me.Label10.Text = "取込済:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_hasoujikan
        '
        Me.lbl_hasoujikan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_hasoujikan.Location = New System.Drawing.Point(685, 27)
        Me.lbl_hasoujikan.Name = "lbl_hasoujikan"
        Me.lbl_hasoujikan.Size = New System.Drawing.Size(74, 21)
        Me.lbl_hasoujikan.TabIndex = 67
        Me.lbl_hasoujikan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(584, 27)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(98, 21)
        Me.Label9.TabIndex = 66
        Me.Label9.Text = "配送時間帯:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_hasouhoho
        '
        Me.lbl_hasouhoho.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_hasouhoho.Location = New System.Drawing.Point(283, 27)
        Me.lbl_hasouhoho.Name = "lbl_hasouhoho"
        Me.lbl_hasouhoho.Size = New System.Drawing.Size(298, 21)
        Me.lbl_hasouhoho.TabIndex = 65
        Me.lbl_hasouhoho.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_siharaihoho
        '
        Me.lbl_siharaihoho.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_siharaihoho.Location = New System.Drawing.Point(283, 2)
        Me.lbl_siharaihoho.Name = "lbl_siharaihoho"
        Me.lbl_siharaihoho.Size = New System.Drawing.Size(298, 21)
        Me.lbl_siharaihoho.TabIndex = 64
        Me.lbl_siharaihoho.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_orderdate
        '
        Me.lbl_orderdate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_orderdate.Location = New System.Drawing.Point(86, 27)
        Me.lbl_orderdate.Name = "lbl_orderdate"
        Me.lbl_orderdate.Size = New System.Drawing.Size(92, 21)
        Me.lbl_orderdate.TabIndex = 61
        Me.lbl_orderdate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_orderno
        '
        Me.lbl_orderno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_orderno.Location = New System.Drawing.Point(86, 2)
        Me.lbl_orderno.Name = "lbl_orderno"
        Me.lbl_orderno.Size = New System.Drawing.Size(66, 21)
        Me.lbl_orderno.TabIndex = 60
        Me.lbl_orderno.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(2, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 21)
        Me.Label1.TabIndex = 59
        Me.Label1.Text = "注文日:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(2, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 21)
        Me.Label5.TabIndex = 58
        Me.Label5.Text = "注文番号:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cb_irai_new)
        Me.GroupBox1.Controls.Add(Me.lbl_iraiid)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cb_irai)
        Me.GroupBox1.Controls.Add(Me.lbl_iraiemail)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.lbl_iraifax)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.lbl_iraitel)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.lbl_iraiadd3)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.lbl_iraipref)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.lbl_iraiadd2)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.lbl_iraiadd1)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.lbl_iraikana)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.lbl_iraizip)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.lbl_irainame)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Location = New System.Drawing.Point(5, 54)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(469, 231)
        Me.GroupBox1.TabIndex = 71
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "依頼主"
        '
        'cb_irai_new
        '
        Me.cb_irai_new.Location = New System.Drawing.Point(298, 15)
        Me.cb_irai_new.Name = "cb_irai_new"
        Me.cb_irai_new.Size = New System.Drawing.Size(62, 25)
        Me.cb_irai_new.TabIndex = 95
        Me.cb_irai_new.Text = "新規"
        Me.cb_irai_new.UseVisualStyleBackColor = True
        '
        'lbl_iraiid
        '
        Me.lbl_iraiid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_iraiid.Location = New System.Drawing.Point(122, 18)
        Me.lbl_iraiid.Name = "lbl_iraiid"
        Me.lbl_iraiid.Size = New System.Drawing.Size(75, 21)
        Me.lbl_iraiid.TabIndex = 94
        Me.lbl_iraiid.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(7, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(113, 21)
        Me.Label4.TabIndex = 93
        Me.Label4.Text = "お客様番号:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(6, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 21)
        Me.Label3.TabIndex = 92
        Me.Label3.Text = "氏名:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cb_irai
        '
        Me.cb_irai.Location = New System.Drawing.Point(203, 15)
        Me.cb_irai.Name = "cb_irai"
        Me.cb_irai.Size = New System.Drawing.Size(96, 25)
        Me.cb_irai.TabIndex = 80
        Me.cb_irai.Text = "お客様検索"
        Me.cb_irai.UseVisualStyleBackColor = True
        '
        'lbl_iraiemail
        '
        Me.lbl_iraiemail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_iraiemail.Location = New System.Drawing.Point(122, 202)
        Me.lbl_iraiemail.Name = "lbl_iraiemail"
        Me.lbl_iraiemail.Size = New System.Drawing.Size(338, 21)
        Me.lbl_iraiemail.TabIndex = 91
        Me.lbl_iraiemail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(6, 202)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(113, 21)
        Me.Label6.TabIndex = 90
        Me.Label6.Text = "E-MAIL:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_iraifax
        '
        Me.lbl_iraifax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_iraifax.Location = New System.Drawing.Point(321, 179)
        Me.lbl_iraifax.Name = "lbl_iraifax"
        Me.lbl_iraifax.Size = New System.Drawing.Size(115, 21)
        Me.lbl_iraifax.TabIndex = 89
        Me.lbl_iraifax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(240, 179)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(78, 21)
        Me.Label28.TabIndex = 88
        Me.Label28.Text = "FAX:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_iraitel
        '
        Me.lbl_iraitel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_iraitel.Location = New System.Drawing.Point(122, 179)
        Me.lbl_iraitel.Name = "lbl_iraitel"
        Me.lbl_iraitel.Size = New System.Drawing.Size(115, 21)
        Me.lbl_iraitel.TabIndex = 87
        Me.lbl_iraitel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(6, 179)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(113, 21)
        Me.Label26.TabIndex = 86
        Me.Label26.Text = "TEL:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_iraiadd3
        '
        Me.lbl_iraiadd3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_iraiadd3.Location = New System.Drawing.Point(122, 156)
        Me.lbl_iraiadd3.Name = "lbl_iraiadd3"
        Me.lbl_iraiadd3.Size = New System.Drawing.Size(338, 21)
        Me.lbl_iraiadd3.TabIndex = 85
        Me.lbl_iraiadd3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(6, 156)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(113, 21)
        Me.Label24.TabIndex = 84
        Me.Label24.Text = "様方/会社名:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_iraipref
        '
        Me.lbl_iraipref.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_iraipref.Location = New System.Drawing.Point(321, 87)
        Me.lbl_iraipref.Name = "lbl_iraipref"
        Me.lbl_iraipref.Size = New System.Drawing.Size(75, 21)
        Me.lbl_iraipref.TabIndex = 83
        Me.lbl_iraipref.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(205, 87)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(113, 21)
        Me.Label22.TabIndex = 82
        Me.Label22.Text = "都道府県:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_iraiadd2
        '
        Me.lbl_iraiadd2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_iraiadd2.Location = New System.Drawing.Point(122, 133)
        Me.lbl_iraiadd2.Name = "lbl_iraiadd2"
        Me.lbl_iraiadd2.Size = New System.Drawing.Size(338, 21)
        Me.lbl_iraiadd2.TabIndex = 81
        Me.lbl_iraiadd2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(6, 133)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(113, 21)
        Me.Label20.TabIndex = 80
        Me.Label20.Text = "住所2:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_iraiadd1
        '
        Me.lbl_iraiadd1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_iraiadd1.Location = New System.Drawing.Point(122, 110)
        Me.lbl_iraiadd1.Name = "lbl_iraiadd1"
        Me.lbl_iraiadd1.Size = New System.Drawing.Size(338, 21)
        Me.lbl_iraiadd1.TabIndex = 79
        Me.lbl_iraiadd1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(6, 110)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(113, 21)
        Me.Label18.TabIndex = 78
        Me.Label18.Text = "住所1:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_iraikana
        '
        Me.lbl_iraikana.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_iraikana.Location = New System.Drawing.Point(122, 64)
        Me.lbl_iraikana.Name = "lbl_iraikana"
        Me.lbl_iraikana.Size = New System.Drawing.Size(338, 21)
        Me.lbl_iraikana.TabIndex = 77
        Me.lbl_iraikana.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(6, 64)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(113, 21)
        Me.Label16.TabIndex = 76
        Me.Label16.Text = "ｶﾅ:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_iraizip
        '
        Me.lbl_iraizip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_iraizip.Location = New System.Drawing.Point(122, 87)
        Me.lbl_iraizip.Name = "lbl_iraizip"
        Me.lbl_iraizip.Size = New System.Drawing.Size(75, 21)
        Me.lbl_iraizip.TabIndex = 75
        Me.lbl_iraizip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(6, 87)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(113, 21)
        Me.Label14.TabIndex = 74
        Me.Label14.Text = "郵便番号:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_irainame
        '
        Me.lbl_irainame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_irainame.Location = New System.Drawing.Point(122, 41)
        Me.lbl_irainame.Name = "lbl_irainame"
        Me.lbl_irainame.Size = New System.Drawing.Size(338, 21)
        Me.lbl_irainame.TabIndex = 73
        Me.lbl_irainame.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cms_nyukin
        '
        Me.cms_nyukin.Name = "cms_nyukin"
        Me.cms_nyukin.Size = New System.Drawing.Size(61, 4)
        '
        'cms_dentype
        '
        Me.cms_dentype.Name = "cms_dentype"
        Me.cms_dentype.Size = New System.Drawing.Size(61, 4)
        '
        'GcResize1
        '
        Me.GcResize1.ResizePolicies.Add(SpreadResizePolicy_Portal1)
        Me.GcResize1.Target = Me
        '
        'Frm_web_detail
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm_web_detail"
        Me.Text = "詳細"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents cb_close As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents lbl_orderno As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents lbl_hasoujikan As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents lbl_hasouhoho As Label
    Friend WithEvents lbl_siharaihoho As Label
    Friend WithEvents lbl_orderdate As Label
    Friend WithEvents chk_torikomi_flg As CheckBox
    Friend WithEvents Label10 As Label
    Friend WithEvents cb_create As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents lbl_irainame As Label
    Friend WithEvents lbl_iraitel As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents lbl_iraiadd3 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents lbl_iraipref As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents lbl_iraiadd2 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents lbl_iraiadd1 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents lbl_iraikana As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents lbl_iraizip As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents lbl_iraifax As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents lbl_todokefax As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents lbl_todoketel As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents lbl_todokeadd3 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents lbl_todokepref As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents lbl_todokeadd2 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents lbl_todokeadd1 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents lbl_todokekana As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents lbl_todokezip As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents lbl_todokename As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents lbl_iraiemail As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents txt_biko As TextBox
    Friend WithEvents txt_kibo_jikan As TextBox
    Friend WithEvents cms_nyukin As ContextMenuStrip
    Friend WithEvents cms_dentype As ContextMenuStrip
    Friend WithEvents cb_nyukin As Button
    Friend WithEvents cb_dentype As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents cb_irai As Button
    Friend WithEvents cb_todoke As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents lbl_iraiid As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents lbl_todokeid As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents cb_todoke_new As Button
    Friend WithEvents cb_irai_new As Button
    Friend WithEvents cb_delete As Button
    Friend WithEvents GcResize1 As GrapeCity.Win.Components.GcResize
End Class
