<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLookupSyohinUtiwake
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
        Dim CellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim CellType9 As FarPoint.Win.Spread.CellType.CurrencyCellType = New FarPoint.Win.Spread.CellType.CurrencyCellType()
        Dim CellType10 As FarPoint.Win.Spread.CellType.CurrencyCellType = New FarPoint.Win.Spread.CellType.CurrencyCellType()
        Dim CellType11 As FarPoint.Win.Spread.CellType.CurrencyCellType = New FarPoint.Win.Spread.CellType.CurrencyCellType()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.fp_list = New FarPoint.Win.Spread.FpSpread()
        Me.fps_list = New FarPoint.Win.Spread.SheetView()
        Me.pnl_header = New System.Windows.Forms.Panel()
        Me.txt_joken = New ExTextBoxs.ExTextBox()
        Me.cb_search = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cb_del = New System.Windows.Forms.Button()
        Me.cb_add = New System.Windows.Forms.Button()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.fp_list2 = New FarPoint.Win.Spread.FpSpread()
        Me.fps_list2 = New FarPoint.Win.Spread.SheetView()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_back = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_header.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.fp_list2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.pnl_header, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(354, 418)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.fp_list)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 41)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(348, 374)
        Me.Panel2.TabIndex = 1
        '
        'fp_list
        '
        Me.fp_list.AccessibleDescription = "fp_list, Sheet1, Row 0, Column 0, "
        Me.fp_list.BackColor = System.Drawing.SystemColors.Control
        Me.fp_list.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fp_list.EditModePermanent = True
        Me.fp_list.EditModeReplace = True
        Me.fp_list.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fp_list.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.Location = New System.Drawing.Point(0, 0)
        Me.fp_list.Margin = New System.Windows.Forms.Padding(5)
        Me.fp_list.Name = "fp_list"
        Me.fp_list.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(348, 374)
        Me.fp_list.TabIndex = 0
        Me.fp_list.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        '数式を()の形式で指定
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        'オブジェクト初期化
        Me.fps_list.ColumnCount = 6
        Me.fps_list.RowCount = 1
        Me.fps_list.RowHeader.ColumnCount = 0
        Me.fps_list.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1
        Me.fps_list.AllowNoteEdit = True
        Me.fps_list.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Lavender
        Me.fps_list.AlternatingRows.Get(1).BackColor = System.Drawing.Color.WhiteSmoke
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Value = "検索CD+'　'+商品名"
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Value = "商品CD"
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).Value = "商品名"
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).Value = "単価"
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).Value = "手入力FLG"
        Me.fps_list.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fps_list.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Get(0).Height = 23.0!
        Me.fps_list.Columns.Get(0).CellType = CellType1
        Me.fps_list.Columns.Get(0).Label = "検索CD+'　'+商品名"
        Me.fps_list.Columns.Get(0).Width = 264.0!
        Me.fps_list.Columns.Get(1).CellType = CellType2
        Me.fps_list.Columns.Get(1).Label = "商品CD"
        Me.fps_list.Columns.Get(1).Width = 64.0!
        Me.fps_list.Columns.Get(2).CellType = CellType3
        Me.fps_list.Columns.Get(2).Label = "商品名"
        Me.fps_list.Columns.Get(4).Label = "手入力FLG"
        Me.fps_list.Columns.Get(4).Width = 80.0!
        Me.fps_list.Columns.Get(5).CellType = CellType4
        Me.fps_list.Columns.Get(5).Visible = False
        Me.fps_list.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.fps_list.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.fps_list.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_list.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.fps_list.PrintInfo.ZoomFactor = 1.0!
        Me.fps_list.RowHeader.Columns.Default.Resizable = False
        Me.fps_list.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.RowHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fps_list.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.Rows.Default.Height = 27.0!
        Me.fps_list.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fps_list.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fps_list.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.SheetCornerStyle.Parent = "CornerDefault"
        Me.fps_list.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'pnl_header
        '
        Me.pnl_header.Controls.Add(Me.txt_joken)
        Me.pnl_header.Controls.Add(Me.cb_search)
        Me.pnl_header.Controls.Add(Me.Label1)
        Me.pnl_header.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_header.Location = New System.Drawing.Point(3, 3)
        Me.pnl_header.Name = "pnl_header"
        Me.pnl_header.Size = New System.Drawing.Size(348, 32)
        Me.pnl_header.TabIndex = 0
        '
        'txt_joken
        '
        Me.txt_joken.GetNonFormatText = ""
        Me.txt_joken.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_joken.Location = New System.Drawing.Point(95, 5)
        Me.txt_joken.MaxLength = 5
        Me.txt_joken.Name = "txt_joken"
        Me.txt_joken.OriginalBackColor = System.Drawing.Color.White
        Me.txt_joken.OriginalText = ""
        Me.txt_joken.Size = New System.Drawing.Size(151, 23)
        Me.txt_joken.TabIndex = 0
        '
        'cb_search
        '
        Me.cb_search.BackColor = System.Drawing.SystemColors.Control
        Me.cb_search.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_search.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_search.Location = New System.Drawing.Point(250, 4)
        Me.cb_search.Name = "cb_search"
        Me.cb_search.Size = New System.Drawing.Size(90, 25)
        Me.cb_search.TabIndex = 1
        Me.cb_search.Text = "すべて検索"
        Me.cb_search.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 23)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "絞込みCD:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 360.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel3, 2, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(988, 424)
        Me.TableLayoutPanel2.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_del)
        Me.Panel1.Controls.Add(Me.cb_add)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(363, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(49, 418)
        Me.Panel1.TabIndex = 2
        '
        'cb_del
        '
        Me.cb_del.BackColor = System.Drawing.SystemColors.Control
        Me.cb_del.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_del.Location = New System.Drawing.Point(0, 205)
        Me.cb_del.Name = "cb_del"
        Me.cb_del.Size = New System.Drawing.Size(49, 49)
        Me.cb_del.TabIndex = 1
        Me.cb_del.Text = "←"
        Me.cb_del.UseVisualStyleBackColor = False
        '
        'cb_add
        '
        Me.cb_add.BackColor = System.Drawing.SystemColors.Control
        Me.cb_add.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_add.Location = New System.Drawing.Point(0, 116)
        Me.cb_add.Name = "cb_add"
        Me.cb_add.Size = New System.Drawing.Size(49, 46)
        Me.cb_add.TabIndex = 0
        Me.cb_add.Text = "→"
        Me.cb_add.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.fp_list2, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel3, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel4, 0, 2)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(418, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 43.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(567, 418)
        Me.TableLayoutPanel3.TabIndex = 3
        '
        'fp_list2
        '
        Me.fp_list2.AccessibleDescription = "fp_list2, Sheet1, Row 0, Column 0, "
        Me.fp_list2.BackColor = System.Drawing.SystemColors.Control
        Me.fp_list2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fp_list2.EditModePermanent = True
        Me.fp_list2.EditModeReplace = True
        Me.fp_list2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fp_list2.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list2.Location = New System.Drawing.Point(5, 43)
        Me.fp_list2.Margin = New System.Windows.Forms.Padding(5)
        Me.fp_list2.Name = "fp_list2"
        Me.fp_list2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list2})
        Me.fp_list2.Size = New System.Drawing.Size(557, 327)
        Me.fp_list2.TabIndex = 2
        Me.fp_list2.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list2.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'fps_list2
        '
        Me.fps_list2.Reset()
        Me.fps_list2.SheetName = "Sheet1"
        '数式を()の形式で指定
        Me.fps_list2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        'オブジェクト初期化
        Me.fps_list2.ColumnCount = 8
        Me.fps_list2.RowCount = 2
        Me.fps_list2.RowHeader.ColumnCount = 0
        Me.fps_list2.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1
        Me.fps_list2.AllowNoteEdit = True
        Me.fps_list2.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Lavender
        Me.fps_list2.AlternatingRows.Get(1).BackColor = System.Drawing.Color.WhiteSmoke
        Me.fps_list2.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list2.ColumnHeader.Cells.Get(0, 0).Value = "商品CD"
        Me.fps_list2.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list2.ColumnHeader.Cells.Get(0, 1).Value = "商品名"
        Me.fps_list2.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list2.ColumnHeader.Cells.Get(0, 2).Value = "単位"
        Me.fps_list2.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list2.ColumnHeader.Cells.Get(0, 3).Value = "重量"
        Me.fps_list2.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list2.ColumnHeader.Cells.Get(0, 4).Value = "数量"
        Me.fps_list2.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list2.ColumnHeader.Cells.Get(0, 5).Value = "単価"
        Me.fps_list2.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list2.ColumnHeader.Cells.Get(0, 6).Value = "金額"
        Me.fps_list2.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list2.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fps_list2.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list2.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list2.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list2.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list2.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list2.ColumnHeader.Rows.Get(0).Height = 23.0!
        Me.fps_list2.Columns.Get(0).CellType = CellType5
        Me.fps_list2.Columns.Get(0).Label = "商品CD"
        Me.fps_list2.Columns.Get(0).Locked = True
        CellType6.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.ZenkakuAndHankaku
        CellType6.MaxLength = 50
        Me.fps_list2.Columns.Get(1).CellType = CellType6
        Me.fps_list2.Columns.Get(1).Label = "商品名"
        Me.fps_list2.Columns.Get(1).Locked = False
        Me.fps_list2.Columns.Get(1).Width = 180.0!
        CellType7.MaxLength = 5
        Me.fps_list2.Columns.Get(2).CellType = CellType7
        Me.fps_list2.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list2.Columns.Get(2).Label = "単位"
        Me.fps_list2.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list2.Columns.Get(2).Width = 45.0!
        CellType8.DecimalPlaces = 1
        CellType8.MaximumValue = 999.89999999999998R
        CellType8.MinimumValue = -999.89999999999998R
        Me.fps_list2.Columns.Get(3).CellType = CellType8
        Me.fps_list2.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list2.Columns.Get(3).Label = "重量"
        Me.fps_list2.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list2.Columns.Get(3).Width = 49.0!
        CellType9.DecimalPlaces = 0
        CellType9.FixedPoint = False
        CellType9.MaximumValue = New Decimal(New Integer() {99999, 0, 0, 0})
        CellType9.MinimumValue = New Decimal(New Integer() {99999, 0, 0, -2147483648})
        CellType9.ShowCurrencySymbol = False
        CellType9.ShowSeparator = True
        Me.fps_list2.Columns.Get(4).CellType = CellType9
        Me.fps_list2.Columns.Get(4).Label = "数量"
        CellType10.DecimalPlaces = 0
        CellType10.MaximumValue = New Decimal(New Integer() {999999, 0, 0, 0})
        CellType10.MinimumValue = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        CellType10.ShowCurrencySymbol = False
        CellType10.ShowSeparator = True
        Me.fps_list2.Columns.Get(5).CellType = CellType10
        Me.fps_list2.Columns.Get(5).Label = "単価"
        Me.fps_list2.Columns.Get(5).Width = 65.0!
        CellType11.DecimalPlaces = 0
        CellType11.MaximumValue = New Decimal(New Integer() {999999999, 0, 0, 0})
        CellType11.MinimumValue = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        CellType11.ShowCurrencySymbol = False
        CellType11.ShowSeparator = True
        Me.fps_list2.Columns.Get(6).CellType = CellType11
        Me.fps_list2.Columns.Get(6).Label = "金額"
        Me.fps_list2.Columns.Get(6).Width = 85.0!
        Me.fps_list2.Columns.Get(7).Visible = False
        Me.fps_list2.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.fps_list2.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.fps_list2.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_list2.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list2.FrozenTrailingRowCount = 1
        Me.fps_list2.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.fps_list2.PrintInfo.ZoomFactor = 1.0!
        Me.fps_list2.RowHeader.Columns.Default.Resizable = False
        Me.fps_list2.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list2.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list2.RowHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list2.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list2.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fps_list2.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list2.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list2.Rows.Default.Height = 27.0!
        Me.fps_list2.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list2.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list2.SheetCornerStyle.Parent = "CornerDefault"
        Me.fps_list2.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(561, 32)
        Me.Panel3.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(0, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(474, 15)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "[削除]:削除したい内訳商品を選択し、[←]ボタンを押します。"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(489, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "[追加]:左側の商品一覧で内訳商品を選択し、[→]ボタンを押します。"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.cb_close)
        Me.Panel4.Controls.Add(Me.cb_back)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 378)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(561, 37)
        Me.Panel4.TabIndex = 3
        '
        'cb_close
        '
        Me.cb_close.BackColor = System.Drawing.SystemColors.Control
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_close.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(351, 0)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(210, 37)
        Me.cb_close.TabIndex = 1
        Me.cb_close.Text = "閉じる"
        Me.cb_close.UseVisualStyleBackColor = False
        '
        'cb_back
        '
        Me.cb_back.BackColor = System.Drawing.SystemColors.Control
        Me.cb_back.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_back.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_back.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_back.Location = New System.Drawing.Point(0, 0)
        Me.cb_back.Name = "cb_back"
        Me.cb_back.Size = New System.Drawing.Size(210, 37)
        Me.cb_back.TabIndex = 0
        Me.cb_back.Text = "商品選択に戻る"
        Me.cb_back.UseVisualStyleBackColor = False
        '
        'FrmLookupSyohinUtiwake
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Linen
        Me.ClientSize = New System.Drawing.Size(988, 424)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmLookupSyohinUtiwake"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "商品検索"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_header.ResumeLayout(False)
        Me.pnl_header.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        CType(Me.fp_list2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents pnl_header As Panel
    Friend WithEvents txt_joken As ExTextBoxs.ExTextBox
    Friend WithEvents cb_search As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents cb_add As Button
    Friend WithEvents cb_del As Button
    Friend WithEvents TableLayoutPanel3 As TableLayoutPanel
    Friend WithEvents fp_list2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list2 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents cb_back As Button
    Friend WithEvents cb_close As Button
    Friend WithEvents Label3 As Label
End Class
