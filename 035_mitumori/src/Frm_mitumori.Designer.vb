<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_mitumori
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
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ButtonCellType2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ButtonCellType3 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType4 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim GcMultiRowResizePolicy1 As cmn.GcMultiRowResizePolicy = New cmn.GcMultiRowResizePolicy()
        Dim SpreadResizePolicy1 As cmn.SpreadResizePolicy = New cmn.SpreadResizePolicy()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.fp_list = New FarPoint.Win.Spread.FpSpread()
        Me.fps_list = New FarPoint.Win.Spread.SheetView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_detail_add = New System.Windows.Forms.Button()
        Me.cb_detail_insert = New System.Windows.Forms.Button()
        Me.cb_query = New System.Windows.Forms.Button()
        Me.cb_delete = New System.Windows.Forms.Button()
        Me.cb_detail_delete = New System.Windows.Forms.Button()
        Me.cb_update = New System.Windows.Forms.Button()
        Me.cb_new = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GcButton2 = New GrapeCity.Win.Buttons.GcButton()
        Me.GcButton1 = New GrapeCity.Win.Buttons.GcButton()
        Me.cmb_status = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cb_print = New GrapeCity.Win.Buttons.GcButton()
        Me.lbl_t_hasusyori = New System.Windows.Forms.Label()
        Me.lbl_tax_kbn = New System.Windows.Forms.Label()
        Me.lbl_cust_cd = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lbl_hasu_name = New System.Windows.Forms.Label()
        Me.lbl_tax_rate = New System.Windows.Forms.Label()
        Me.lbl_taxkbn_name = New System.Windows.Forms.Label()
        Me.lbl_mitumori_no = New System.Windows.Forms.Label()
        Me.txt_biko3 = New ExTextBoxs.ExTextBox()
        Me.txt_biko2 = New ExTextBoxs.ExTextBox()
        Me.txt_biko1 = New ExTextBoxs.ExTextBox()
        Me.cbo_siharaijouken = New System.Windows.Forms.ComboBox()
        Me.txt_ukewatasi = New ExTextBoxs.ExTextBox()
        Me.txt_nouki = New ExTextBoxs.ExTextBox()
        Me.dtp_yukoukigen = New System.Windows.Forms.DateTimePicker()
        Me.txt_kenmei = New ExTextBoxs.ExTextBox()
        Me.dtp_teisyutu_dt = New System.Windows.Forms.DateTimePicker()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cb_cust = New GrapeCity.Win.Buttons.GcButton()
        Me.dtp_sakusei_dt = New System.Windows.Forms.DateTimePicker()
        Me.lbl_cust_name = New System.Windows.Forms.Label()
        Me.GcBalloonTip1 = New GrapeCity.Win.Components.GcBalloonTip()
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
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 57.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 275.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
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
        Me.fp_list.Location = New System.Drawing.Point(3, 335)
        Me.fp_list.Name = "fp_list"
        Me.fp_list.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(1002, 391)
        Me.fp_list.TabIndex = 5
        Me.fp_list.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_list.ColumnCount = 14
        Me.fps_list.RowCount = 4
        Me.fps_list.RowHeader.ColumnCount = 0
        Me.fps_list.Cells.Get(1, 0).ColumnSpan = 8
        Me.fps_list.Cells.Get(1, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Cells.Get(1, 0).Locked = True
        Me.fps_list.Cells.Get(1, 0).Value = "小計"
        Me.fps_list.Cells.Get(1, 1).Locked = True
        Me.fps_list.Cells.Get(1, 3).Locked = True
        Me.fps_list.Cells.Get(1, 5).Locked = True
        Me.fps_list.Cells.Get(1, 6).Locked = True
        Me.fps_list.Cells.Get(1, 7).Locked = True
        Me.fps_list.Cells.Get(1, 8).Locked = True
        Me.fps_list.Cells.Get(1, 9).Locked = False
        Me.fps_list.Cells.Get(1, 10).Locked = False
        Me.fps_list.Cells.Get(1, 11).Locked = False
        TextCellType1.AllowEditorVerticalAlign = True
        Me.fps_list.Cells.Get(1, 12).CellType = TextCellType1
        Me.fps_list.Cells.Get(1, 12).ColumnSpan = 2
        Me.fps_list.Cells.Get(1, 12).Locked = True
        Me.fps_list.Cells.Get(1, 12).RowSpan = 3
        TextCellType2.AllowEditorVerticalAlign = True
        Me.fps_list.Cells.Get(1, 13).CellType = TextCellType2
        Me.fps_list.Cells.Get(1, 13).Locked = True
        Me.fps_list.Cells.Get(2, 0).ColumnSpan = 8
        Me.fps_list.Cells.Get(2, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Cells.Get(2, 0).Locked = True
        Me.fps_list.Cells.Get(2, 0).Value = "消費税"
        Me.fps_list.Cells.Get(2, 1).Locked = True
        Me.fps_list.Cells.Get(2, 3).Locked = True
        Me.fps_list.Cells.Get(2, 5).Locked = True
        Me.fps_list.Cells.Get(2, 6).Locked = True
        Me.fps_list.Cells.Get(2, 7).Locked = True
        Me.fps_list.Cells.Get(2, 8).Locked = True
        Me.fps_list.Cells.Get(2, 9).Locked = False
        Me.fps_list.Cells.Get(2, 10).Locked = False
        Me.fps_list.Cells.Get(2, 11).Locked = False
        TextCellType3.AllowEditorVerticalAlign = True
        Me.fps_list.Cells.Get(2, 12).CellType = TextCellType3
        Me.fps_list.Cells.Get(2, 12).Locked = True
        TextCellType4.AllowEditorVerticalAlign = True
        Me.fps_list.Cells.Get(2, 13).CellType = TextCellType4
        Me.fps_list.Cells.Get(2, 13).Locked = True
        Me.fps_list.Cells.Get(3, 0).ColumnSpan = 8
        Me.fps_list.Cells.Get(3, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Cells.Get(3, 0).Locked = True
        Me.fps_list.Cells.Get(3, 0).Value = "合計金額"
        Me.fps_list.Cells.Get(3, 1).Locked = True
        Me.fps_list.Cells.Get(3, 3).Locked = True
        Me.fps_list.Cells.Get(3, 5).Locked = True
        Me.fps_list.Cells.Get(3, 6).Locked = True
        Me.fps_list.Cells.Get(3, 7).Locked = True
        Me.fps_list.Cells.Get(3, 8).Locked = True
        Me.fps_list.Cells.Get(3, 9).Locked = False
        Me.fps_list.Cells.Get(3, 10).Locked = False
        Me.fps_list.Cells.Get(3, 11).Locked = False
        TextCellType5.AllowEditorVerticalAlign = True
        Me.fps_list.Cells.Get(3, 12).CellType = TextCellType5
        Me.fps_list.Cells.Get(3, 12).Locked = True
        TextCellType6.AllowEditorVerticalAlign = True
        Me.fps_list.Cells.Get(3, 13).CellType = TextCellType6
        Me.fps_list.Cells.Get(3, 13).Locked = True
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Value = "項目"
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 2
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Value = "コード"
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).ColumnSpan = 2
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).Value = "品名"
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).Value = "数量"
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).Value = "単位"
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).Value = "単価"
        Me.fps_list.ColumnHeader.Cells.Get(0, 8).Value = "金額"
        Me.fps_list.ColumnHeader.Cells.Get(0, 9).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 9).Value = "row_no"
        Me.fps_list.ColumnHeader.Cells.Get(0, 10).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 10).Value = "更新FLG"
        Me.fps_list.ColumnHeader.Cells.Get(0, 11).Value = "手入力"
        Me.fps_list.ColumnHeader.Cells.Get(0, 12).ColumnSpan = 2
        Me.fps_list.ColumnHeader.Cells.Get(0, 12).Value = "移動"
        Me.fps_list.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fps_list.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fps_list.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fps_list.ColumnHeader.Rows.Get(0).Height = 26.0!
        TextCellType7.AllowEditorVerticalAlign = True
        TextCellType7.CharacterSet = CType(9, FarPoint.Win.Spread.CellType.CharacterSet)
        TextCellType7.MaxLength = 10
        Me.fps_list.Columns.Get(0).CellType = TextCellType7
        Me.fps_list.Columns.Get(0).Label = "項目"
        Me.fps_list.Columns.Get(0).Locked = False
        Me.fps_list.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(0).Width = 89.0!
        TextCellType8.AllowEditorVerticalAlign = True
        TextCellType8.CharacterSet = CType(9, FarPoint.Win.Spread.CellType.CharacterSet)
        TextCellType8.MaxLength = 10
        Me.fps_list.Columns.Get(1).CellType = TextCellType8
        Me.fps_list.Columns.Get(1).Label = "コード"
        Me.fps_list.Columns.Get(1).Locked = False
        Me.fps_list.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(1).Width = 65.0!
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.ShadowSize = 2
        ButtonCellType1.Text = "▼"
        Me.fps_list.Columns.Get(2).CellType = ButtonCellType1
        Me.fps_list.Columns.Get(2).Font = New System.Drawing.Font("ＭＳ ゴシック", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(2).Width = 24.0!
        TextCellType9.AllowEditorVerticalAlign = True
        TextCellType9.CharacterSet = CType(9, FarPoint.Win.Spread.CellType.CharacterSet)
        TextCellType9.MaxLength = 50
        Me.fps_list.Columns.Get(3).CellType = TextCellType9
        Me.fps_list.Columns.Get(3).Label = "品名"
        Me.fps_list.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(3).Width = 361.0!
        ButtonCellType2.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType2.ShadowSize = 2
        ButtonCellType2.Text = "▼"
        Me.fps_list.Columns.Get(4).CellType = ButtonCellType2
        Me.fps_list.Columns.Get(4).Font = New System.Drawing.Font("ＭＳ ゴシック", 6.75!)
        Me.fps_list.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(4).Width = 24.0!
        NumberCellType1.AllowEditorVerticalAlign = True
        NumberCellType1.DecimalPlaces = 1
        NumberCellType1.MaximumValue = 999999.9R
        NumberCellType1.MinimumValue = -999999.9R
        NumberCellType1.ShowSeparator = True
        Me.fps_list.Columns.Get(5).CellType = NumberCellType1
        Me.fps_list.Columns.Get(5).Label = "数量"
        Me.fps_list.Columns.Get(5).Width = 81.0!
        TextCellType10.AllowEditorVerticalAlign = True
        TextCellType10.CharacterSet = CType(9, FarPoint.Win.Spread.CellType.CharacterSet)
        TextCellType10.MaxLength = 10
        Me.fps_list.Columns.Get(6).CellType = TextCellType10
        Me.fps_list.Columns.Get(6).Label = "単位"
        Me.fps_list.Columns.Get(6).Width = 73.0!
        NumberCellType2.AllowEditorVerticalAlign = True
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.FixedPoint = False
        NumberCellType2.MaximumValue = 999999999.0R
        NumberCellType2.MinimumValue = -999999999.0R
        NumberCellType2.ShowSeparator = True
        Me.fps_list.Columns.Get(7).CellType = NumberCellType2
        Me.fps_list.Columns.Get(7).Label = "単価"
        Me.fps_list.Columns.Get(7).Width = 97.0!
        NumberCellType3.AllowEditorVerticalAlign = True
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.FixedPoint = False
        NumberCellType3.MaximumValue = 99999999999.0R
        NumberCellType3.MinimumValue = -99999999999.0R
        NumberCellType3.ShowSeparator = True
        Me.fps_list.Columns.Get(8).CellType = NumberCellType3
        Me.fps_list.Columns.Get(8).Label = "金額"
        Me.fps_list.Columns.Get(8).Width = 121.0!
        TextCellType11.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(9).CellType = TextCellType11
        Me.fps_list.Columns.Get(9).Label = "row_no"
        Me.fps_list.Columns.Get(9).Width = 82.0!
        Me.fps_list.Columns.Get(10).Label = "更新FLG"
        Me.fps_list.Columns.Get(10).Width = 72.0!
        Me.fps_list.Columns.Get(11).Label = "手入力"
        Me.fps_list.Columns.Get(11).Width = 67.0!
        ButtonCellType3.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType3.ShadowSize = 3
        ButtonCellType3.Text = "↑"
        Me.fps_list.Columns.Get(12).CellType = ButtonCellType3
        Me.fps_list.Columns.Get(12).Label = "移動"
        Me.fps_list.Columns.Get(12).Width = 38.0!
        ButtonCellType4.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType4.ShadowSize = 3
        ButtonCellType4.Text = "↓"
        Me.fps_list.Columns.Get(13).CellType = ButtonCellType4
        Me.fps_list.Columns.Get(13).Width = 33.0!
        Me.fps_list.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_list.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.FrozenTrailingRowCount = 3
        Me.fps_list.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Silver)
        Me.fps_list.LockForeColor = System.Drawing.Color.Black
        Me.fps_list.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.fps_list.RowHeader.Columns.Default.Resizable = False
        Me.fps_list.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fps_list.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fps_list.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fps_list.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fps_list.Rows.Default.Height = 26.0!
        Me.fps_list.Rows.Get(1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Rows.Get(2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Rows.Get(3).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Silver)
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_close)
        Me.Panel1.Controls.Add(Me.cb_detail_add)
        Me.Panel1.Controls.Add(Me.cb_detail_insert)
        Me.Panel1.Controls.Add(Me.cb_query)
        Me.Panel1.Controls.Add(Me.cb_delete)
        Me.Panel1.Controls.Add(Me.cb_detail_delete)
        Me.Panel1.Controls.Add(Me.cb_update)
        Me.Panel1.Controls.Add(Me.cb_new)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1002, 51)
        Me.Panel1.TabIndex = 3
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Location = New System.Drawing.Point(735, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(105, 51)
        Me.cb_close.TabIndex = 4
        Me.cb_close.TabStop = False
        Me.cb_close.Text = "F6:戻る"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_detail_add
        '
        Me.cb_detail_add.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_detail_add.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_detail_add.Location = New System.Drawing.Point(630, 0)
        Me.cb_detail_add.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_detail_add.Name = "cb_detail_add"
        Me.cb_detail_add.Size = New System.Drawing.Size(105, 51)
        Me.cb_detail_add.TabIndex = 11
        Me.cb_detail_add.TabStop = False
        Me.cb_detail_add.Text = "F12:行追加"
        Me.cb_detail_add.UseVisualStyleBackColor = True
        '
        'cb_detail_insert
        '
        Me.cb_detail_insert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_detail_insert.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_detail_insert.Location = New System.Drawing.Point(525, 0)
        Me.cb_detail_insert.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_detail_insert.Name = "cb_detail_insert"
        Me.cb_detail_insert.Size = New System.Drawing.Size(105, 51)
        Me.cb_detail_insert.TabIndex = 10
        Me.cb_detail_insert.TabStop = False
        Me.cb_detail_insert.Text = "F11:行挿入"
        Me.cb_detail_insert.UseVisualStyleBackColor = True
        '
        'cb_query
        '
        Me.cb_query.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_query.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_query.Location = New System.Drawing.Point(420, 0)
        Me.cb_query.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_query.Name = "cb_query"
        Me.cb_query.Size = New System.Drawing.Size(105, 51)
        Me.cb_query.TabIndex = 8
        Me.cb_query.TabStop = False
        Me.cb_query.Text = "F5:修正"
        Me.cb_query.UseVisualStyleBackColor = True
        '
        'cb_delete
        '
        Me.cb_delete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_delete.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_delete.Location = New System.Drawing.Point(315, 0)
        Me.cb_delete.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_delete.Name = "cb_delete"
        Me.cb_delete.Size = New System.Drawing.Size(105, 51)
        Me.cb_delete.TabIndex = 6
        Me.cb_delete.TabStop = False
        Me.cb_delete.Text = "F4:削除"
        Me.cb_delete.UseVisualStyleBackColor = True
        '
        'cb_detail_delete
        '
        Me.cb_detail_delete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_detail_delete.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_detail_delete.Location = New System.Drawing.Point(210, 0)
        Me.cb_detail_delete.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_detail_delete.Name = "cb_detail_delete"
        Me.cb_detail_delete.Size = New System.Drawing.Size(105, 51)
        Me.cb_detail_delete.TabIndex = 7
        Me.cb_detail_delete.TabStop = False
        Me.cb_detail_delete.Text = "F3:行削除"
        Me.cb_detail_delete.UseVisualStyleBackColor = True
        '
        'cb_update
        '
        Me.cb_update.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_update.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_update.Location = New System.Drawing.Point(105, 0)
        Me.cb_update.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_update.Name = "cb_update"
        Me.cb_update.Size = New System.Drawing.Size(105, 51)
        Me.cb_update.TabIndex = 1
        Me.cb_update.TabStop = False
        Me.cb_update.Text = "F2:保存"
        Me.cb_update.UseVisualStyleBackColor = True
        '
        'cb_new
        '
        Me.cb_new.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_new.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_new.Location = New System.Drawing.Point(0, 0)
        Me.cb_new.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_new.Name = "cb_new"
        Me.cb_new.Size = New System.Drawing.Size(105, 51)
        Me.cb_new.TabIndex = 5
        Me.cb_new.TabStop = False
        Me.cb_new.Text = "F1:新規"
        Me.cb_new.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GcButton2)
        Me.Panel2.Controls.Add(Me.GcButton1)
        Me.Panel2.Controls.Add(Me.cmb_status)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.cb_print)
        Me.Panel2.Controls.Add(Me.lbl_t_hasusyori)
        Me.Panel2.Controls.Add(Me.lbl_tax_kbn)
        Me.Panel2.Controls.Add(Me.lbl_cust_cd)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.lbl_hasu_name)
        Me.Panel2.Controls.Add(Me.lbl_tax_rate)
        Me.Panel2.Controls.Add(Me.lbl_taxkbn_name)
        Me.Panel2.Controls.Add(Me.lbl_mitumori_no)
        Me.Panel2.Controls.Add(Me.txt_biko3)
        Me.Panel2.Controls.Add(Me.txt_biko2)
        Me.Panel2.Controls.Add(Me.txt_biko1)
        Me.Panel2.Controls.Add(Me.cbo_siharaijouken)
        Me.Panel2.Controls.Add(Me.txt_ukewatasi)
        Me.Panel2.Controls.Add(Me.txt_nouki)
        Me.Panel2.Controls.Add(Me.dtp_yukoukigen)
        Me.Panel2.Controls.Add(Me.txt_kenmei)
        Me.Panel2.Controls.Add(Me.dtp_teisyutu_dt)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.cb_cust)
        Me.Panel2.Controls.Add(Me.dtp_sakusei_dt)
        Me.Panel2.Controls.Add(Me.lbl_cust_name)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 60)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1002, 269)
        Me.Panel2.TabIndex = 4
        '
        'GcButton2
        '
        Me.GcButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GcButton2.Location = New System.Drawing.Point(567, 6)
        Me.GcButton2.Name = "GcButton2"
        Me.GcButton2.Size = New System.Drawing.Size(57, 29)
        Me.GcButton2.TabIndex = 36
        Me.GcButton2.TabStop = False
        Me.GcButton2.Text = "修正"
        Me.GcButton2.UseVisualStyleBackColor = True
        '
        'GcButton1
        '
        Me.GcButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GcButton1.Location = New System.Drawing.Point(504, 6)
        Me.GcButton1.Name = "GcButton1"
        Me.GcButton1.Size = New System.Drawing.Size(57, 29)
        Me.GcButton1.TabIndex = 35
        Me.GcButton1.TabStop = False
        Me.GcButton1.Text = "新規"
        Me.GcButton1.UseVisualStyleBackColor = True
        '
        'cmb_status
        '
        Me.cmb_status.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_status.FormattingEnabled = True
        Me.cmb_status.Items.AddRange(New Object() {"作成中", "作成済", "承認依頼", "承認済", "提出済", "受注済", "破棄"})
        Me.cmb_status.Location = New System.Drawing.Point(706, 159)
        Me.cmb_status.Name = "cmb_status"
        Me.cmb_status.Size = New System.Drawing.Size(114, 24)
        Me.cmb_status.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(594, 159)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 23)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "ステータス:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cb_print
        '
        Me.cb_print.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_print.Location = New System.Drawing.Point(788, 6)
        Me.cb_print.Name = "cb_print"
        Me.cb_print.Size = New System.Drawing.Size(145, 44)
        Me.cb_print.TabIndex = 33
        Me.cb_print.TabStop = False
        Me.cb_print.Text = "見積書印刷"
        Me.cb_print.UseVisualStyleBackColor = True
        '
        'lbl_t_hasusyori
        '
        Me.lbl_t_hasusyori.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_t_hasusyori.Location = New System.Drawing.Point(788, 116)
        Me.lbl_t_hasusyori.Name = "lbl_t_hasusyori"
        Me.lbl_t_hasusyori.Size = New System.Drawing.Size(60, 23)
        Me.lbl_t_hasusyori.TabIndex = 32
        Me.lbl_t_hasusyori.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_t_hasusyori.Visible = False
        '
        'lbl_tax_kbn
        '
        Me.lbl_tax_kbn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_tax_kbn.Location = New System.Drawing.Point(772, 56)
        Me.lbl_tax_kbn.Name = "lbl_tax_kbn"
        Me.lbl_tax_kbn.Size = New System.Drawing.Size(60, 23)
        Me.lbl_tax_kbn.TabIndex = 31
        Me.lbl_tax_kbn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_tax_kbn.Visible = False
        '
        'lbl_cust_cd
        '
        Me.lbl_cust_cd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_cust_cd.Location = New System.Drawing.Point(509, 41)
        Me.lbl_cust_cd.Name = "lbl_cust_cd"
        Me.lbl_cust_cd.Size = New System.Drawing.Size(60, 23)
        Me.lbl_cust_cd.TabIndex = 30
        Me.lbl_cust_cd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_cust_cd.Visible = False
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(736, 86)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(17, 23)
        Me.Label19.TabIndex = 29
        Me.Label19.Text = "%"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_hasu_name
        '
        Me.lbl_hasu_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_hasu_name.Location = New System.Drawing.Point(706, 116)
        Me.lbl_hasu_name.Name = "lbl_hasu_name"
        Me.lbl_hasu_name.Size = New System.Drawing.Size(76, 23)
        Me.lbl_hasu_name.TabIndex = 28
        Me.lbl_hasu_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_tax_rate
        '
        Me.lbl_tax_rate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_tax_rate.Location = New System.Drawing.Point(706, 86)
        Me.lbl_tax_rate.Name = "lbl_tax_rate"
        Me.lbl_tax_rate.Size = New System.Drawing.Size(29, 23)
        Me.lbl_tax_rate.TabIndex = 27
        Me.lbl_tax_rate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_taxkbn_name
        '
        Me.lbl_taxkbn_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_taxkbn_name.Location = New System.Drawing.Point(706, 56)
        Me.lbl_taxkbn_name.Name = "lbl_taxkbn_name"
        Me.lbl_taxkbn_name.Size = New System.Drawing.Size(60, 23)
        Me.lbl_taxkbn_name.TabIndex = 26
        Me.lbl_taxkbn_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_mitumori_no
        '
        Me.lbl_mitumori_no.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_mitumori_no.Location = New System.Drawing.Point(706, 9)
        Me.lbl_mitumori_no.Name = "lbl_mitumori_no"
        Me.lbl_mitumori_no.Size = New System.Drawing.Size(60, 23)
        Me.lbl_mitumori_no.TabIndex = 25
        Me.lbl_mitumori_no.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_biko3
        '
        Me.txt_biko3.GetNonFormatText = ""
        Me.txt_biko3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_biko3.Location = New System.Drawing.Point(95, 240)
        Me.txt_biko3.MaxLength = 100
        Me.txt_biko3.Name = "txt_biko3"
        Me.txt_biko3.OriginalBackColor = System.Drawing.Color.White
        Me.txt_biko3.OriginalText = ""
        Me.txt_biko3.Size = New System.Drawing.Size(810, 23)
        Me.txt_biko3.TabIndex = 10
        '
        'txt_biko2
        '
        Me.txt_biko2.GetNonFormatText = ""
        Me.txt_biko2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_biko2.Location = New System.Drawing.Point(95, 215)
        Me.txt_biko2.MaxLength = 100
        Me.txt_biko2.Name = "txt_biko2"
        Me.txt_biko2.OriginalBackColor = System.Drawing.Color.White
        Me.txt_biko2.OriginalText = ""
        Me.txt_biko2.Size = New System.Drawing.Size(810, 23)
        Me.txt_biko2.TabIndex = 9
        '
        'txt_biko1
        '
        Me.txt_biko1.GetNonFormatText = ""
        Me.txt_biko1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_biko1.Location = New System.Drawing.Point(95, 190)
        Me.txt_biko1.MaxLength = 100
        Me.txt_biko1.Name = "txt_biko1"
        Me.txt_biko1.OriginalBackColor = System.Drawing.Color.White
        Me.txt_biko1.OriginalText = ""
        Me.txt_biko1.Size = New System.Drawing.Size(810, 23)
        Me.txt_biko1.TabIndex = 8
        '
        'cbo_siharaijouken
        '
        Me.cbo_siharaijouken.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_siharaijouken.FormattingEnabled = True
        Me.cbo_siharaijouken.Location = New System.Drawing.Point(95, 159)
        Me.cbo_siharaijouken.Name = "cbo_siharaijouken"
        Me.cbo_siharaijouken.Size = New System.Drawing.Size(412, 24)
        Me.cbo_siharaijouken.TabIndex = 6
        '
        'txt_ukewatasi
        '
        Me.txt_ukewatasi.GetNonFormatText = ""
        Me.txt_ukewatasi.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_ukewatasi.Location = New System.Drawing.Point(95, 129)
        Me.txt_ukewatasi.MaxLength = 50
        Me.txt_ukewatasi.Name = "txt_ukewatasi"
        Me.txt_ukewatasi.OriginalBackColor = System.Drawing.Color.White
        Me.txt_ukewatasi.OriginalText = ""
        Me.txt_ukewatasi.Size = New System.Drawing.Size(412, 23)
        Me.txt_ukewatasi.TabIndex = 5
        '
        'txt_nouki
        '
        Me.txt_nouki.GetNonFormatText = ""
        Me.txt_nouki.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_nouki.Location = New System.Drawing.Point(334, 99)
        Me.txt_nouki.MaxLength = 30
        Me.txt_nouki.Name = "txt_nouki"
        Me.txt_nouki.OriginalBackColor = System.Drawing.Color.White
        Me.txt_nouki.OriginalText = ""
        Me.txt_nouki.Size = New System.Drawing.Size(248, 23)
        Me.txt_nouki.TabIndex = 4
        '
        'dtp_yukoukigen
        '
        Me.dtp_yukoukigen.Location = New System.Drawing.Point(95, 99)
        Me.dtp_yukoukigen.Name = "dtp_yukoukigen"
        Me.dtp_yukoukigen.Size = New System.Drawing.Size(151, 23)
        Me.dtp_yukoukigen.TabIndex = 3
        '
        'txt_kenmei
        '
        Me.txt_kenmei.GetNonFormatText = ""
        Me.txt_kenmei.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_kenmei.Location = New System.Drawing.Point(95, 69)
        Me.txt_kenmei.MaxLength = 50
        Me.txt_kenmei.Name = "txt_kenmei"
        Me.txt_kenmei.OriginalBackColor = System.Drawing.Color.White
        Me.txt_kenmei.OriginalText = ""
        Me.txt_kenmei.Size = New System.Drawing.Size(412, 23)
        Me.txt_kenmei.TabIndex = 2
        '
        'dtp_teisyutu_dt
        '
        Me.dtp_teisyutu_dt.Location = New System.Drawing.Point(334, 39)
        Me.dtp_teisyutu_dt.Name = "dtp_teisyutu_dt"
        Me.dtp_teisyutu_dt.Size = New System.Drawing.Size(151, 23)
        Me.dtp_teisyutu_dt.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(9, 190)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(83, 23)
        Me.Label14.TabIndex = 15
        Me.Label14.Text = "備考:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(9, 159)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(83, 23)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "支払条件:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(9, 129)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(83, 23)
        Me.Label12.TabIndex = 13
        Me.Label12.Text = "受渡場所:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(258, 99)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(73, 23)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "納期:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(9, 99)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(83, 23)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "有効期限:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(622, 116)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(83, 23)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "端数処理:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(622, 86)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(83, 23)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "税率:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(622, 56)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 23)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "税区分:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(622, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 23)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "見積№:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(9, 69)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 23)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "件名:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(258, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 23)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "提出日:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(9, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 23)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "作成日:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(9, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 23)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "お客様名:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cb_cust
        '
        Me.cb_cust.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_cust.Location = New System.Drawing.Point(441, 6)
        Me.cb_cust.Name = "cb_cust"
        Me.cb_cust.Size = New System.Drawing.Size(57, 29)
        Me.cb_cust.TabIndex = 2
        Me.cb_cust.TabStop = False
        Me.cb_cust.Text = "検索"
        Me.cb_cust.UseVisualStyleBackColor = True
        '
        'dtp_sakusei_dt
        '
        Me.dtp_sakusei_dt.Location = New System.Drawing.Point(95, 39)
        Me.dtp_sakusei_dt.Name = "dtp_sakusei_dt"
        Me.dtp_sakusei_dt.Size = New System.Drawing.Size(151, 23)
        Me.dtp_sakusei_dt.TabIndex = 0
        '
        'lbl_cust_name
        '
        Me.lbl_cust_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_cust_name.Location = New System.Drawing.Point(95, 9)
        Me.lbl_cust_name.Name = "lbl_cust_name"
        Me.lbl_cust_name.Size = New System.Drawing.Size(340, 23)
        Me.lbl_cust_name.TabIndex = 0
        Me.lbl_cust_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GcResize1
        '
        Me.GcResize1.ResizePolicies.Add(GcMultiRowResizePolicy1)
        Me.GcResize1.ResizePolicies.Add(SpreadResizePolicy1)
        Me.GcResize1.Target = Me
        '
        'Frm_mitumori
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm_mitumori"
        Me.Text = "見積入力"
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
    Friend WithEvents cb_delete As System.Windows.Forms.Button
    Friend WithEvents cb_update As System.Windows.Forms.Button
    Friend WithEvents cb_new As System.Windows.Forms.Button
    Friend WithEvents cb_detail_insert As System.Windows.Forms.Button
    Friend WithEvents cb_query As System.Windows.Forms.Button
    Friend WithEvents cb_detail_delete As System.Windows.Forms.Button
    Friend WithEvents cb_detail_add As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents dtp_sakusei_dt As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_cust_name As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cb_cust As GrapeCity.Win.Buttons.GcButton
    Friend WithEvents dtp_teisyutu_dt As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtp_yukoukigen As System.Windows.Forms.DateTimePicker
    Friend WithEvents txt_kenmei As ExTextBoxs.ExTextBox
    Friend WithEvents txt_nouki As ExTextBoxs.ExTextBox
    Friend WithEvents txt_ukewatasi As ExTextBoxs.ExTextBox
    Friend WithEvents txt_biko3 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_biko2 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_biko1 As ExTextBoxs.ExTextBox
    Friend WithEvents cbo_siharaijouken As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_hasu_name As System.Windows.Forms.Label
    Friend WithEvents lbl_tax_rate As System.Windows.Forms.Label
    Friend WithEvents lbl_taxkbn_name As System.Windows.Forms.Label
    Friend WithEvents lbl_mitumori_no As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents lbl_cust_cd As System.Windows.Forms.Label
    Friend WithEvents lbl_t_hasusyori As System.Windows.Forms.Label
    Friend WithEvents lbl_tax_kbn As System.Windows.Forms.Label
    Friend WithEvents cb_print As GrapeCity.Win.Buttons.GcButton
    Friend WithEvents cmb_status As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GcButton1 As GrapeCity.Win.Buttons.GcButton
    Friend WithEvents GcBalloonTip1 As GrapeCity.Win.Components.GcBalloonTip
    Friend WithEvents GcButton2 As GrapeCity.Win.Buttons.GcButton
    Friend WithEvents GcResize1 As GrapeCity.Win.Components.GcResize
End Class
