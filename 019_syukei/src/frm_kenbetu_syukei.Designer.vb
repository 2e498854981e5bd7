<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_kenbetu_syukei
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
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim PercentCellType1 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim PercentCellType2 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim PercentCellType3 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType
        Dim PercentCellType4 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim PercentCellType5 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim PercentCellType6 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim PercentCellType7 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType
        Dim PercentCellType8 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread
        Me.fps_tiku = New FarPoint.Win.Spread.SheetView
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.FpSpread2 = New FarPoint.Win.Spread.FpSpread
        Me.fps_ken = New FarPoint.Win.Spread.SheetView
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.grb_graph = New System.Windows.Forms.GroupBox
        Me.rb_okyaku = New System.Windows.Forms.RadioButton
        Me.grb_okyaku = New System.Windows.Forms.GroupBox
        Me.rb_okyaku_nin_ritu = New System.Windows.Forms.RadioButton
        Me.rb_okyaku_nin = New System.Windows.Forms.RadioButton
        Me.rb_repeat = New System.Windows.Forms.RadioButton
        Me.rb_tyumon = New System.Windows.Forms.RadioButton
        Me.grb_tyumon = New System.Windows.Forms.GroupBox
        Me.rb_tyumon_uri_ritu = New System.Windows.Forms.RadioButton
        Me.rb_tyumon_nin_ritu = New System.Windows.Forms.RadioButton
        Me.rb_tyumon_uri = New System.Windows.Forms.RadioButton
        Me.rb_tyumon_nin = New System.Windows.Forms.RadioButton
        Me.grb_kijun = New System.Windows.Forms.GroupBox
        Me.rb_todoke = New System.Windows.Forms.RadioButton
        Me.rb_irai = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.cb_dte = New System.Windows.Forms.Button
        Me.txt_edt = New ExTextBoxs.ExTextBox
        Me.cb_dts = New System.Windows.Forms.Button
        Me.txt_sdt = New ExTextBoxs.ExTextBox
        Me.rb_hasou = New System.Windows.Forms.RadioButton
        Me.rb_uke = New System.Windows.Forms.RadioButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cb_close = New System.Windows.Forms.Button
        Me.cb_print = New System.Windows.Forms.Button
        Me.pnl_graph = New System.Windows.Forms.Panel
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_tiku, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.FpSpread2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_ken, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.grb_graph.SuspendLayout()
        Me.grb_okyaku.SuspendLayout()
        Me.grb_tyumon.SuspendLayout()
        Me.grb_kijun.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.pnl_graph, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 59.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 340.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1007, 485)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 281.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.TabControl1, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 62)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1001, 334)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(284, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(714, 328)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.FpSpread1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 34)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(706, 290)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "地区別 "
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'FpSpread1
        '
        Me.FpSpread1.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0, "
        Me.FpSpread1.BackColor = System.Drawing.SystemColors.Control
        Me.FpSpread1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FpSpread1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.FpSpread1.Location = New System.Drawing.Point(3, 3)
        Me.FpSpread1.Name = "FpSpread1"
        Me.FpSpread1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_tiku})
        Me.FpSpread1.Size = New System.Drawing.Size(700, 284)
        Me.FpSpread1.TabIndex = 0
        Me.FpSpread1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fps_tiku
        '
        Me.fps_tiku.Reset()
        Me.fps_tiku.SheetName = "Sheet1"
        '数式を設定するための設定
        Me.fps_tiku.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '列数設定
        Me.fps_tiku.ColumnCount = 9
        '列ヘッダの行数設定
        Me.fps_tiku.ColumnHeader.RowCount = 2
        '行数
        Me.fps_tiku.RowCount = 1
        '行ヘッダー
        Me.fps_tiku.RowHeader.ColumnCount = 0
        '全体スキン
        Me.fps_tiku.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1



        '値入力
        Me.fps_tiku.AllowNoteEdit = True


        Me.fps_tiku.Cells.Get(0, 0).Value = "鹿児島県"
        Me.fps_tiku.Cells.Get(0, 1).Value = 123456
        Me.fps_tiku.Cells.Get(0, 2).Value = 1
        Me.fps_tiku.Cells.Get(0, 3).Value = 1235467
        Me.fps_tiku.Cells.Get(0, 4).Value = 123456789012
        Me.fps_tiku.Cells.Get(0, 5).Value = 1
        Me.fps_tiku.Cells.Get(0, 6).Value = 1234567
        Me.fps_tiku.Cells.Get(0, 7).Value = 1
        Me.fps_tiku.Cells.Get(0, 8).Value = 1

        'ヘッダータイトル設定
        Me.fps_tiku.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.fps_tiku.ColumnHeader.Cells.Get(0, 0).Value = "地区"
        Me.fps_tiku.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 5
        Me.fps_tiku.ColumnHeader.Cells.Get(0, 1).Value = "注文"

        Me.fps_tiku.ColumnHeader.Cells.Get(0, 6).ColumnSpan = 2
        Me.fps_tiku.ColumnHeader.Cells.Get(0, 6).Value = "お客様"

        Me.fps_tiku.ColumnHeader.Cells.Get(0, 8).RowSpan = 2
        Me.fps_tiku.ColumnHeader.Cells.Get(0, 8).Value = "リピート率"

        Me.fps_tiku.ColumnHeader.Cells.Get(1, 1).Value = "人数"
        Me.fps_tiku.ColumnHeader.Cells.Get(1, 2).Value = "構成比"
        Me.fps_tiku.ColumnHeader.Cells.Get(1, 3).Value = "数量"
        Me.fps_tiku.ColumnHeader.Cells.Get(1, 4).Value = "売上金額"
        Me.fps_tiku.ColumnHeader.Cells.Get(1, 5).Value = "構成比"
        Me.fps_tiku.ColumnHeader.Cells.Get(1, 6).Value = "人数"
        Me.fps_tiku.ColumnHeader.Cells.Get(1, 7).Value = "構成比"


        '列ヘッダーVisualStyles設定
        CType(Me.fps_tiku.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).VisualStyles = FarPoint.Win.VisualStyles.Off
        '列ヘッダーデフォルトスタイル設定
        Me.fps_tiku.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_tiku.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_tiku.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_tiku.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_tiku.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        '列ヘッダー行VisualStyles設定
        CType(Me.fps_tiku.ColumnHeader.Rows.Default, FarPoint.Win.Spread.Row).VisualStyles = FarPoint.Win.VisualStyles.Off
        '行高さ設定
        Me.fps_tiku.ColumnHeader.Rows.Get(0).Height = 26.0!
        Me.fps_tiku.ColumnHeader.Rows.Get(1).Height = 26.0!


        '１列
        Me.fps_tiku.Columns.Get(0).Locked = True
        Me.fps_tiku.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_tiku.Columns.Get(0).Width = 71.0!
        '２列
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.FixedPoint = False
        NumberCellType4.MaximumValue = 9999999999.0R
        NumberCellType4.MinimumValue = -9999999999.0R
        NumberCellType4.NegativeRed = True
        NumberCellType4.Separator = ","
        NumberCellType4.ShowSeparator = True
        Me.fps_tiku.Columns.Get(1).CellType = NumberCellType4
        Me.fps_tiku.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_tiku.Columns.Get(1).Label = "人数"
        Me.fps_tiku.Columns.Get(1).Locked = True
        Me.fps_tiku.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_tiku.Columns.Get(1).Width = 73.0!
        '３列
        PercentCellType1.NegativeRed = True
        PercentCellType1.PercentSign = "%"
        PercentCellType1.Separator = ","
        PercentCellType1.ShowSeparator = True
        Me.fps_tiku.Columns.Get(2).CellType = PercentCellType1
        Me.fps_tiku.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_tiku.Columns.Get(2).Label = "構成比"
        Me.fps_tiku.Columns.Get(2).Locked = True
        Me.fps_tiku.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_tiku.Columns.Get(2).Width = 64.0!
        '４列
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.FixedPoint = False
        NumberCellType1.MaximumValue = 9999999999.0R
        NumberCellType1.MinimumValue = -9999999999.0R
        NumberCellType1.NegativeRed = True
        NumberCellType1.Separator = ","
        NumberCellType1.ShowSeparator = True
        Me.fps_tiku.Columns.Get(3).CellType = NumberCellType1
        Me.fps_tiku.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_tiku.Columns.Get(3).Label = "数量"
        Me.fps_tiku.Columns.Get(3).Locked = True
        Me.fps_tiku.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_tiku.Columns.Get(3).Width = 77.0!
        '５列
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.FixedPoint = False
        NumberCellType2.MaximumValue = 999999999999.0R
        NumberCellType2.MinimumValue = -999999999999.0R
        NumberCellType2.NegativeRed = True
        NumberCellType2.Separator = ","
        NumberCellType2.ShowSeparator = True
        Me.fps_tiku.Columns.Get(4).CellType = NumberCellType2
        Me.fps_tiku.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_tiku.Columns.Get(4).Label = "売上金額"
        Me.fps_tiku.Columns.Get(4).Locked = True
        Me.fps_tiku.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_tiku.Columns.Get(4).Width = 129.0!
        '６列
        PercentCellType2.NegativeRed = True
        PercentCellType2.PercentSign = "%"
        PercentCellType2.Separator = ","
        PercentCellType2.ShowSeparator = True
        Me.fps_tiku.Columns.Get(5).CellType = PercentCellType2
        Me.fps_tiku.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_tiku.Columns.Get(5).Label = "構成比"
        Me.fps_tiku.Columns.Get(5).Locked = True
        Me.fps_tiku.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_tiku.Columns.Get(5).Width = 64.0!

        '７列
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.FixedPoint = False
        NumberCellType3.MaximumValue = 9999999999.0R
        NumberCellType3.MinimumValue = -9999999999.0R
        NumberCellType3.NegativeRed = True
        NumberCellType3.Separator = ","
        NumberCellType3.ShowSeparator = True
        Me.fps_tiku.Columns.Get(6).CellType = NumberCellType3
        Me.fps_tiku.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_tiku.Columns.Get(6).Label = "人数"
        Me.fps_tiku.Columns.Get(6).Locked = True
        Me.fps_tiku.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_tiku.Columns.Get(6).Width = 73.0!
        '８列
        PercentCellType3.NegativeRed = True
        PercentCellType3.PercentSign = "%"
        PercentCellType3.Separator = ","
        PercentCellType3.ShowSeparator = True
        Me.fps_tiku.Columns.Get(7).CellType = PercentCellType3
        Me.fps_tiku.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_tiku.Columns.Get(7).Label = "構成比"
        Me.fps_tiku.Columns.Get(7).Locked = True
        Me.fps_tiku.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_tiku.Columns.Get(7).Width = 64.0!
        '９列
        PercentCellType4.NegativeRed = True
        PercentCellType4.PercentSign = "%"
        PercentCellType4.Separator = ","
        PercentCellType4.ShowSeparator = True
        Me.fps_tiku.Columns.Get(8).CellType = PercentCellType4
        Me.fps_tiku.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_tiku.Columns.Get(8).Locked = True
        Me.fps_tiku.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_tiku.Columns.Get(8).Width = 64.0!

        'データステートデフォルトスタイル設定
        Me.fps_tiku.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.fps_tiku.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_tiku.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.fps_tiku.DefaultStyle.Parent = "DataAreaDefault"
        '行ヘッダーリサイズ不可設定
        CType(Me.fps_tiku.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        '行ヘッダーVisualStyles設定
        CType(Me.fps_tiku.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).VisualStyles = FarPoint.Win.VisualStyles.Off
        '行ヘッダーデフォルトスタイル設定
        Me.fps_tiku.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_tiku.RowHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_tiku.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_tiku.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fps_tiku.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        '行ヘッダーVisualStyles設定
        CType(Me.fps_tiku.RowHeader.Rows.Default, FarPoint.Win.Spread.Row).VisualStyles = FarPoint.Win.VisualStyles.Off
        '行高さ設定
        CType(Me.fps_tiku.Rows.Default, FarPoint.Win.Spread.Row).Height = 26.0!
        'コーナー背景色
        Me.fps_tiku.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_tiku.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_tiku.SheetCornerStyle.Parent = "CornerDefault"
        Me.fps_tiku.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        '数式を設定するためh戻す
        Me.fps_tiku.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1

        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.FpSpread2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 34)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(706, 290)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "県別 "
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'FpSpread2
        '
        Me.FpSpread2.AccessibleDescription = "FpSpread2, Sheet1, Row 0, Column 0, "
        Me.FpSpread2.BackColor = System.Drawing.SystemColors.Control
        Me.FpSpread2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FpSpread2.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.FpSpread2.Location = New System.Drawing.Point(3, 3)
        Me.FpSpread2.Name = "FpSpread2"
        Me.FpSpread2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FpSpread2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_ken})
        Me.FpSpread2.Size = New System.Drawing.Size(700, 284)
        Me.FpSpread2.TabIndex = 0
        Me.FpSpread2.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fps_ken
        '
        Me.fps_ken.Reset()
        Me.fps_ken.SheetName = "Sheet1"
        '数式を設定するための設定
        Me.fps_ken.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '列数設定
        Me.fps_ken.ColumnCount = 9
        '列ヘッダの行数設定
        Me.fps_ken.ColumnHeader.RowCount = 2
        '行数
        Me.fps_ken.RowCount = 1
        '行ヘッダー
        Me.fps_ken.RowHeader.ColumnCount = 0
        '全体スキン
        Me.fps_ken.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1



        '値入力
        Me.fps_ken.AllowNoteEdit = True


        Me.fps_ken.Cells.Get(0, 0).Value = "鹿児島県"
        Me.fps_ken.Cells.Get(0, 1).Value = 123456
        Me.fps_ken.Cells.Get(0, 2).Value = 1
        Me.fps_ken.Cells.Get(0, 3).Value = 1235467
        Me.fps_ken.Cells.Get(0, 4).Value = 123456789012
        Me.fps_ken.Cells.Get(0, 5).Value = 1
        Me.fps_ken.Cells.Get(0, 6).Value = 1234567
        Me.fps_ken.Cells.Get(0, 7).Value = 1
        Me.fps_ken.Cells.Get(0, 8).Value = 1

        'ヘッダータイトル設定
        Me.fps_ken.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.fps_ken.ColumnHeader.Cells.Get(0, 0).Value = "地区"
        Me.fps_ken.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 5
        Me.fps_ken.ColumnHeader.Cells.Get(0, 1).Value = "注文"

        Me.fps_ken.ColumnHeader.Cells.Get(0, 6).ColumnSpan = 2
        Me.fps_ken.ColumnHeader.Cells.Get(0, 6).Value = "お客様"

        Me.fps_ken.ColumnHeader.Cells.Get(0, 8).RowSpan = 2
        Me.fps_ken.ColumnHeader.Cells.Get(0, 8).Value = "リピート率"

        Me.fps_ken.ColumnHeader.Cells.Get(1, 1).Value = "人数"
        Me.fps_ken.ColumnHeader.Cells.Get(1, 2).Value = "構成比"
        Me.fps_ken.ColumnHeader.Cells.Get(1, 3).Value = "数量"
        Me.fps_ken.ColumnHeader.Cells.Get(1, 4).Value = "売上金額"
        Me.fps_ken.ColumnHeader.Cells.Get(1, 5).Value = "構成比"
        Me.fps_ken.ColumnHeader.Cells.Get(1, 6).Value = "人数"
        Me.fps_ken.ColumnHeader.Cells.Get(1, 7).Value = "構成比"


        '列ヘッダーVisualStyles設定
        CType(Me.fps_ken.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).VisualStyles = FarPoint.Win.VisualStyles.Off
        '列ヘッダーデフォルトスタイル設定
        Me.fps_ken.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_ken.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_ken.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_ken.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_ken.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        '列ヘッダー行VisualStyles設定
        CType(Me.fps_ken.ColumnHeader.Rows.Default, FarPoint.Win.Spread.Row).VisualStyles = FarPoint.Win.VisualStyles.Off
        '行高さ設定
        Me.fps_ken.ColumnHeader.Rows.Get(0).Height = 26.0!
        Me.fps_ken.ColumnHeader.Rows.Get(1).Height = 26.0!


        '１列
        Me.fps_ken.Columns.Get(0).Locked = True
        Me.fps_ken.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_ken.Columns.Get(0).Width = 71.0!
        '２列
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.FixedPoint = False
        NumberCellType5.MaximumValue = 9999999999.0R
        NumberCellType5.MinimumValue = -9999999999.0R
        NumberCellType5.NegativeRed = True
        NumberCellType5.Separator = ","
        NumberCellType5.ShowSeparator = True
        Me.fps_ken.Columns.Get(1).CellType = NumberCellType5
        Me.fps_ken.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_ken.Columns.Get(1).Label = "人数"
        Me.fps_ken.Columns.Get(1).Locked = True
        Me.fps_ken.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_ken.Columns.Get(1).Width = 73.0!
        '３列
        PercentCellType5.NegativeRed = True
        PercentCellType5.PercentSign = "%"
        PercentCellType5.Separator = ","
        PercentCellType5.ShowSeparator = True
        Me.fps_ken.Columns.Get(2).CellType = PercentCellType5
        Me.fps_ken.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_ken.Columns.Get(2).Label = "構成比"
        Me.fps_ken.Columns.Get(2).Locked = True
        Me.fps_ken.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_ken.Columns.Get(2).Width = 64.0!
        '４列
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.FixedPoint = False
        NumberCellType6.MaximumValue = 9999999999.0R
        NumberCellType6.MinimumValue = -9999999999.0R
        NumberCellType6.NegativeRed = True
        NumberCellType6.Separator = ","
        NumberCellType6.ShowSeparator = True
        Me.fps_ken.Columns.Get(3).CellType = NumberCellType6
        Me.fps_ken.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_ken.Columns.Get(3).Label = "数量"
        Me.fps_ken.Columns.Get(3).Locked = True
        Me.fps_ken.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_ken.Columns.Get(3).Width = 77.0!
        '５列
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.FixedPoint = False
        NumberCellType7.MaximumValue = 999999999999.0R
        NumberCellType7.MinimumValue = -999999999999.0R
        NumberCellType7.NegativeRed = True
        NumberCellType7.Separator = ","
        NumberCellType7.ShowSeparator = True
        Me.fps_ken.Columns.Get(4).CellType = NumberCellType7
        Me.fps_ken.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_ken.Columns.Get(4).Label = "売上金額"
        Me.fps_ken.Columns.Get(4).Locked = True
        Me.fps_ken.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_ken.Columns.Get(4).Width = 129.0!
        '６列
        PercentCellType6.NegativeRed = True
        PercentCellType6.PercentSign = "%"
        PercentCellType6.Separator = ","
        PercentCellType6.ShowSeparator = True
        Me.fps_ken.Columns.Get(5).CellType = PercentCellType6
        Me.fps_ken.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_ken.Columns.Get(5).Label = "構成比"
        Me.fps_ken.Columns.Get(5).Locked = True
        Me.fps_ken.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_ken.Columns.Get(5).Width = 64.0!
        '７列
        NumberCellType8.DecimalPlaces = 0
        NumberCellType8.FixedPoint = False
        NumberCellType8.MaximumValue = 9999999999.0R
        NumberCellType8.MinimumValue = -9999999999.0R
        NumberCellType8.NegativeRed = True
        NumberCellType8.Separator = ","
        NumberCellType8.ShowSeparator = True
        Me.fps_ken.Columns.Get(6).CellType = NumberCellType8
        Me.fps_ken.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_ken.Columns.Get(6).Label = "人数"
        Me.fps_ken.Columns.Get(6).Locked = True
        Me.fps_ken.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_ken.Columns.Get(6).Width = 73.0!
        '８列
        PercentCellType7.NegativeRed = True
        PercentCellType7.PercentSign = "%"
        PercentCellType7.Separator = ","
        PercentCellType7.ShowSeparator = True
        Me.fps_ken.Columns.Get(7).CellType = PercentCellType7
        Me.fps_ken.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_ken.Columns.Get(7).Label = "構成比"
        Me.fps_ken.Columns.Get(7).Locked = True
        Me.fps_ken.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_ken.Columns.Get(7).Width = 64.0!
        '９列
        PercentCellType8.NegativeRed = True
        PercentCellType8.PercentSign = "%"
        PercentCellType8.Separator = ","
        PercentCellType8.ShowSeparator = True
        Me.fps_ken.Columns.Get(8).CellType = PercentCellType8
        Me.fps_ken.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_ken.Columns.Get(8).Locked = True
        Me.fps_ken.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_ken.Columns.Get(8).Width = 64.0!

        'データステートデフォルトスタイル設定
        Me.fps_ken.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.fps_ken.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_ken.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.fps_ken.DefaultStyle.Parent = "DataAreaDefault"
        '行ヘッダーリサイズ不可設定
        CType(Me.fps_ken.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        '行ヘッダーVisualStyles設定
        CType(Me.fps_ken.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).VisualStyles = FarPoint.Win.VisualStyles.Off
        '行ヘッダーデフォルトスタイル設定
        Me.fps_ken.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_ken.RowHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_ken.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_ken.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fps_ken.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        '行ヘッダーVisualStyles設定
        CType(Me.fps_ken.RowHeader.Rows.Default, FarPoint.Win.Spread.Row).VisualStyles = FarPoint.Win.VisualStyles.Off
        '行高さ設定
        CType(Me.fps_ken.Rows.Default, FarPoint.Win.Spread.Row).Height = 26.0!
        'コーナー背景色
        Me.fps_ken.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_ken.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_ken.SheetCornerStyle.Parent = "CornerDefault"
        Me.fps_ken.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        '数式を設定するためh戻す
        Me.fps_ken.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.grb_graph)
        Me.Panel1.Controls.Add(Me.grb_kijun)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cb_dte)
        Me.Panel1.Controls.Add(Me.txt_edt)
        Me.Panel1.Controls.Add(Me.cb_dts)
        Me.Panel1.Controls.Add(Me.txt_sdt)
        Me.Panel1.Controls.Add(Me.rb_hasou)
        Me.Panel1.Controls.Add(Me.rb_uke)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(275, 328)
        Me.Panel1.TabIndex = 1
        '
        'grb_graph
        '
        Me.grb_graph.Controls.Add(Me.rb_okyaku)
        Me.grb_graph.Controls.Add(Me.grb_okyaku)
        Me.grb_graph.Controls.Add(Me.rb_repeat)
        Me.grb_graph.Controls.Add(Me.rb_tyumon)
        Me.grb_graph.Controls.Add(Me.grb_tyumon)
        Me.grb_graph.Location = New System.Drawing.Point(6, 119)
        Me.grb_graph.Name = "grb_graph"
        Me.grb_graph.Size = New System.Drawing.Size(264, 203)
        Me.grb_graph.TabIndex = 5
        Me.grb_graph.TabStop = False
        Me.grb_graph.Text = "グラフ表示"
        '
        'rb_okyaku
        '
        Me.rb_okyaku.AutoSize = True
        Me.rb_okyaku.Location = New System.Drawing.Point(16, 107)
        Me.rb_okyaku.Name = "rb_okyaku"
        Me.rb_okyaku.Size = New System.Drawing.Size(74, 20)
        Me.rb_okyaku.TabIndex = 2
        Me.rb_okyaku.Text = "お客様"
        Me.rb_okyaku.UseVisualStyleBackColor = True
        '
        'grb_okyaku
        '
        Me.grb_okyaku.Controls.Add(Me.rb_okyaku_nin_ritu)
        Me.grb_okyaku.Controls.Add(Me.rb_okyaku_nin)
        Me.grb_okyaku.Location = New System.Drawing.Point(6, 108)
        Me.grb_okyaku.Name = "grb_okyaku"
        Me.grb_okyaku.Size = New System.Drawing.Size(252, 58)
        Me.grb_okyaku.TabIndex = 3
        Me.grb_okyaku.TabStop = False
        '
        'rb_okyaku_nin_ritu
        '
        Me.rb_okyaku_nin_ritu.AutoSize = True
        Me.rb_okyaku_nin_ritu.Location = New System.Drawing.Point(129, 25)
        Me.rb_okyaku_nin_ritu.Name = "rb_okyaku_nin_ritu"
        Me.rb_okyaku_nin_ritu.Size = New System.Drawing.Size(106, 20)
        Me.rb_okyaku_nin_ritu.TabIndex = 1
        Me.rb_okyaku_nin_ritu.Text = "人数構成比"
        Me.rb_okyaku_nin_ritu.UseVisualStyleBackColor = True
        '
        'rb_okyaku_nin
        '
        Me.rb_okyaku_nin.AutoSize = True
        Me.rb_okyaku_nin.Checked = True
        Me.rb_okyaku_nin.Location = New System.Drawing.Point(26, 25)
        Me.rb_okyaku_nin.Name = "rb_okyaku_nin"
        Me.rb_okyaku_nin.Size = New System.Drawing.Size(58, 20)
        Me.rb_okyaku_nin.TabIndex = 0
        Me.rb_okyaku_nin.TabStop = True
        Me.rb_okyaku_nin.Text = "人数"
        Me.rb_okyaku_nin.UseVisualStyleBackColor = True
        '
        'rb_repeat
        '
        Me.rb_repeat.AutoSize = True
        Me.rb_repeat.Location = New System.Drawing.Point(16, 172)
        Me.rb_repeat.Name = "rb_repeat"
        Me.rb_repeat.Size = New System.Drawing.Size(106, 20)
        Me.rb_repeat.TabIndex = 4
        Me.rb_repeat.Text = "リピート率"
        Me.rb_repeat.UseVisualStyleBackColor = True
        '
        'rb_tyumon
        '
        Me.rb_tyumon.AutoSize = True
        Me.rb_tyumon.Checked = True
        Me.rb_tyumon.Location = New System.Drawing.Point(16, 21)
        Me.rb_tyumon.Name = "rb_tyumon"
        Me.rb_tyumon.Size = New System.Drawing.Size(58, 20)
        Me.rb_tyumon.TabIndex = 0
        Me.rb_tyumon.TabStop = True
        Me.rb_tyumon.Text = "注文"
        Me.rb_tyumon.UseVisualStyleBackColor = True
        '
        'grb_tyumon
        '
        Me.grb_tyumon.Controls.Add(Me.rb_tyumon_uri_ritu)
        Me.grb_tyumon.Controls.Add(Me.rb_tyumon_nin_ritu)
        Me.grb_tyumon.Controls.Add(Me.rb_tyumon_uri)
        Me.grb_tyumon.Controls.Add(Me.rb_tyumon_nin)
        Me.grb_tyumon.Location = New System.Drawing.Point(6, 22)
        Me.grb_tyumon.Name = "grb_tyumon"
        Me.grb_tyumon.Size = New System.Drawing.Size(252, 80)
        Me.grb_tyumon.TabIndex = 1
        Me.grb_tyumon.TabStop = False
        '
        'rb_tyumon_uri_ritu
        '
        Me.rb_tyumon_uri_ritu.AutoSize = True
        Me.rb_tyumon_uri_ritu.Location = New System.Drawing.Point(129, 51)
        Me.rb_tyumon_uri_ritu.Name = "rb_tyumon_uri_ritu"
        Me.rb_tyumon_uri_ritu.Size = New System.Drawing.Size(106, 20)
        Me.rb_tyumon_uri_ritu.TabIndex = 3
        Me.rb_tyumon_uri_ritu.Text = "売上構成比"
        Me.rb_tyumon_uri_ritu.UseVisualStyleBackColor = True
        '
        'rb_tyumon_nin_ritu
        '
        Me.rb_tyumon_nin_ritu.AutoSize = True
        Me.rb_tyumon_nin_ritu.Location = New System.Drawing.Point(129, 25)
        Me.rb_tyumon_nin_ritu.Name = "rb_tyumon_nin_ritu"
        Me.rb_tyumon_nin_ritu.Size = New System.Drawing.Size(106, 20)
        Me.rb_tyumon_nin_ritu.TabIndex = 2
        Me.rb_tyumon_nin_ritu.Text = "人数構成比"
        Me.rb_tyumon_nin_ritu.UseVisualStyleBackColor = True
        '
        'rb_tyumon_uri
        '
        Me.rb_tyumon_uri.AutoSize = True
        Me.rb_tyumon_uri.Location = New System.Drawing.Point(26, 51)
        Me.rb_tyumon_uri.Name = "rb_tyumon_uri"
        Me.rb_tyumon_uri.Size = New System.Drawing.Size(58, 20)
        Me.rb_tyumon_uri.TabIndex = 1
        Me.rb_tyumon_uri.Text = "売上"
        Me.rb_tyumon_uri.UseVisualStyleBackColor = True
        '
        'rb_tyumon_nin
        '
        Me.rb_tyumon_nin.AutoSize = True
        Me.rb_tyumon_nin.Checked = True
        Me.rb_tyumon_nin.Location = New System.Drawing.Point(26, 25)
        Me.rb_tyumon_nin.Name = "rb_tyumon_nin"
        Me.rb_tyumon_nin.Size = New System.Drawing.Size(58, 20)
        Me.rb_tyumon_nin.TabIndex = 0
        Me.rb_tyumon_nin.TabStop = True
        Me.rb_tyumon_nin.Text = "人数"
        Me.rb_tyumon_nin.UseVisualStyleBackColor = True
        '
        'grb_kijun
        '
        Me.grb_kijun.Controls.Add(Me.rb_todoke)
        Me.grb_kijun.Controls.Add(Me.rb_irai)
        Me.grb_kijun.Location = New System.Drawing.Point(6, 61)
        Me.grb_kijun.Name = "grb_kijun"
        Me.grb_kijun.Size = New System.Drawing.Size(264, 52)
        Me.grb_kijun.TabIndex = 4
        Me.grb_kijun.TabStop = False
        Me.grb_kijun.Text = "集計基準"
        '
        'rb_todoke
        '
        Me.rb_todoke.AutoSize = True
        Me.rb_todoke.Location = New System.Drawing.Point(135, 22)
        Me.rb_todoke.Name = "rb_todoke"
        Me.rb_todoke.Size = New System.Drawing.Size(106, 20)
        Me.rb_todoke.TabIndex = 0
        Me.rb_todoke.Text = "届け先基準"
        Me.rb_todoke.UseVisualStyleBackColor = True
        '
        'rb_irai
        '
        Me.rb_irai.AutoSize = True
        Me.rb_irai.Checked = True
        Me.rb_irai.Location = New System.Drawing.Point(16, 22)
        Me.rb_irai.Name = "rb_irai"
        Me.rb_irai.Size = New System.Drawing.Size(106, 20)
        Me.rb_irai.TabIndex = 1
        Me.rb_irai.TabStop = True
        Me.rb_irai.Text = "依頼主基準"
        Me.rb_irai.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(126, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 16)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "～"
        '
        'cb_dte
        '
        Me.cb_dte.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_dte.Location = New System.Drawing.Point(247, 32)
        Me.cb_dte.Name = "cb_dte"
        Me.cb_dte.Size = New System.Drawing.Size(23, 23)
        Me.cb_dte.TabIndex = 6
        Me.cb_dte.TabStop = False
        Me.cb_dte.Text = "▼"
        Me.cb_dte.UseVisualStyleBackColor = True
        '
        'txt_edt
        '
        Me.txt_edt.AvailableType = CType(160, ExTextBoxs.ExTextBox.EnumAvailableType)
        Me.txt_edt.Format = "yyyy/MM/dd"
        Me.txt_edt.GetNonFormatText = ""
        Me.txt_edt.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_edt.Location = New System.Drawing.Point(156, 32)
        Me.txt_edt.MaxLength = 10
        Me.txt_edt.Name = "txt_edt"
        Me.txt_edt.OriginalText = ""
        Me.txt_edt.Size = New System.Drawing.Size(90, 23)
        Me.txt_edt.TabIndex = 3
        Me.txt_edt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cb_dts
        '
        Me.cb_dts.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_dts.Location = New System.Drawing.Point(97, 32)
        Me.cb_dts.Name = "cb_dts"
        Me.cb_dts.Size = New System.Drawing.Size(23, 23)
        Me.cb_dts.TabIndex = 4
        Me.cb_dts.TabStop = False
        Me.cb_dts.Text = "▼"
        Me.cb_dts.UseVisualStyleBackColor = True
        '
        'txt_sdt
        '
        Me.txt_sdt.AvailableType = CType(160, ExTextBoxs.ExTextBox.EnumAvailableType)
        Me.txt_sdt.Format = "yyyy/MM/dd"
        Me.txt_sdt.GetNonFormatText = ""
        Me.txt_sdt.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_sdt.Location = New System.Drawing.Point(6, 32)
        Me.txt_sdt.MaxLength = 10
        Me.txt_sdt.Name = "txt_sdt"
        Me.txt_sdt.OriginalText = ""
        Me.txt_sdt.Size = New System.Drawing.Size(90, 23)
        Me.txt_sdt.TabIndex = 2
        Me.txt_sdt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rb_hasou
        '
        Me.rb_hasou.AutoSize = True
        Me.rb_hasou.Location = New System.Drawing.Point(141, 6)
        Me.rb_hasou.Name = "rb_hasou"
        Me.rb_hasou.Size = New System.Drawing.Size(74, 20)
        Me.rb_hasou.TabIndex = 1
        Me.rb_hasou.Text = "発送日"
        Me.rb_hasou.UseVisualStyleBackColor = True
        '
        'rb_uke
        '
        Me.rb_uke.AutoSize = True
        Me.rb_uke.Checked = True
        Me.rb_uke.Location = New System.Drawing.Point(22, 6)
        Me.rb_uke.Name = "rb_uke"
        Me.rb_uke.Size = New System.Drawing.Size(74, 20)
        Me.rb_uke.TabIndex = 0
        Me.rb_uke.TabStop = True
        Me.rb_uke.Text = "受付日"
        Me.rb_uke.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb_close)
        Me.Panel2.Controls.Add(Me.cb_print)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1001, 53)
        Me.Panel2.TabIndex = 2
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Location = New System.Drawing.Point(125, 0)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 53)
        Me.cb_close.TabIndex = 1
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_print
        '
        Me.cb_print.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_print.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_print.Location = New System.Drawing.Point(0, 0)
        Me.cb_print.Name = "cb_print"
        Me.cb_print.Size = New System.Drawing.Size(125, 53)
        Me.cb_print.TabIndex = 0
        Me.cb_print.Text = "印刷"
        Me.cb_print.UseVisualStyleBackColor = True
        '
        'pnl_graph
        '
        Me.pnl_graph.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_graph.Location = New System.Drawing.Point(3, 402)
        Me.pnl_graph.Name = "pnl_graph"
        Me.pnl_graph.Size = New System.Drawing.Size(1001, 80)
        Me.pnl_graph.TabIndex = 3
        '
        'frm_kenbetu_syukei
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1007, 485)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frm_kenbetu_syukei"
        Me.Text = "県別発送者一覧表"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_tiku, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.FpSpread2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_ken, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grb_graph.ResumeLayout(False)
        Me.grb_graph.PerformLayout()
        Me.grb_okyaku.ResumeLayout(False)
        Me.grb_okyaku.PerformLayout()
        Me.grb_tyumon.ResumeLayout(False)
        Me.grb_tyumon.PerformLayout()
        Me.grb_kijun.ResumeLayout(False)
        Me.grb_kijun.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_tiku As FarPoint.Win.Spread.SheetView
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents FpSpread2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_ken As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents grb_kijun As System.Windows.Forms.GroupBox
    Friend WithEvents rb_todoke As System.Windows.Forms.RadioButton
    Friend WithEvents rb_irai As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cb_dte As System.Windows.Forms.Button
    Friend WithEvents txt_edt As ExTextBoxs.ExTextBox
    Friend WithEvents cb_dts As System.Windows.Forms.Button
    Friend WithEvents txt_sdt As ExTextBoxs.ExTextBox
    Friend WithEvents rb_hasou As System.Windows.Forms.RadioButton
    Friend WithEvents rb_uke As System.Windows.Forms.RadioButton
    Friend WithEvents grb_graph As System.Windows.Forms.GroupBox
    Friend WithEvents rb_repeat As System.Windows.Forms.RadioButton
    Friend WithEvents rb_okyaku As System.Windows.Forms.RadioButton
    Friend WithEvents rb_tyumon As System.Windows.Forms.RadioButton
    Friend WithEvents grb_tyumon As System.Windows.Forms.GroupBox
    Friend WithEvents rb_tyumon_uri As System.Windows.Forms.RadioButton
    Friend WithEvents rb_tyumon_nin As System.Windows.Forms.RadioButton
    Friend WithEvents grb_okyaku As System.Windows.Forms.GroupBox
    Friend WithEvents rb_okyaku_nin_ritu As System.Windows.Forms.RadioButton
    Friend WithEvents rb_okyaku_nin As System.Windows.Forms.RadioButton
    Friend WithEvents rb_tyumon_uri_ritu As System.Windows.Forms.RadioButton
    Friend WithEvents rb_tyumon_nin_ritu As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents cb_print As System.Windows.Forms.Button
    Friend WithEvents pnl_graph As System.Windows.Forms.Panel
End Class
