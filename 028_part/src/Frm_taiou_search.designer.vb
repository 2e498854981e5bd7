<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_taiou_search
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
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_taiou_search))
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.fp_list = New FarPoint.Win.Spread.FpSpread()
        Me.fps_list = New FarPoint.Win.Spread.SheetView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txt_no = New ExTextBoxs.ExTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbo_status_syagai = New System.Windows.Forms.ComboBox()
        Me.cb_search = New System.Windows.Forms.Button()
        Me.txt_taiou_naiyo = New ExTextBoxs.ExTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cb_calendar_e = New System.Windows.Forms.Button()
        Me.txt_dte = New ExTextBoxs.ExTextBox()
        Me.cb_calendar_s = New System.Windows.Forms.Button()
        Me.lbl_dt_kara = New System.Windows.Forms.Label()
        Me.txt_dts = New ExTextBoxs.ExTextBox()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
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
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 134.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(977, 445)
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
        Me.fp_list.Location = New System.Drawing.Point(3, 194)
        Me.fp_list.Name = "fp_list"
        Me.fp_list.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(971, 248)
        Me.fp_list.TabIndex = 5
        Me.fp_list.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_list.ColumnCount = 16
        Me.fps_list.RowCount = 1
        Me.fps_list.RowHeader.ColumnCount = 0
        Me.fps_list.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1
        Me.fps_list.AllowNoteEdit = True
        Me.fps_list.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Lavender
        Me.fps_list.AlternatingRows.Get(1).BackColor = System.Drawing.Color.WhiteSmoke
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Value = "お客様名"
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).Value = "対応状況"
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).Value = "技術開発ST"
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).Value = "対応日"
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).Value = "対応内容"
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).Value = "エラー"
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).Value = "発生IO"
        Me.fps_list.ColumnHeader.Cells.Get(0, 8).Value = "商品"
        Me.fps_list.ColumnHeader.Cells.Get(0, 9).Value = "カテゴリ1"
        Me.fps_list.ColumnHeader.Cells.Get(0, 10).Value = "カテゴリ2"
        Me.fps_list.ColumnHeader.Cells.Get(0, 11).Value = "OS"
        Me.fps_list.ColumnHeader.Cells.Get(0, 12).Value = "SP"
        Me.fps_list.ColumnHeader.Cells.Get(0, 13).Value = "№"
        Me.fps_list.ColumnHeader.Cells.Get(0, 14).Value = "顧客番号"
        Me.fps_list.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.fps_list.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list.ColumnHeader.Rows.Get(0).Height = 26.0!
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.ShadowSize = 3
        ButtonCellType1.Text = "詳細"
        Me.fps_list.Columns.Get(0).CellType = ButtonCellType1
        Me.fps_list.Columns.Get(0).Label = " "
        Me.fps_list.Columns.Get(0).Locked = False
        Me.fps_list.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(0).Width = 70.0!
        Me.fps_list.Columns.Get(1).AllowAutoSort = True
        Me.fps_list.Columns.Get(1).CellType = TextCellType1
        Me.fps_list.Columns.Get(1).Label = "お客様名"
        Me.fps_list.Columns.Get(1).Width = 169.0!
        Me.fps_list.Columns.Get(2).AllowAutoSort = True
        Me.fps_list.Columns.Get(2).CellType = TextCellType2
        Me.fps_list.Columns.Get(2).Label = "対応状況"
        Me.fps_list.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(2).Width = 145.0!
        Me.fps_list.Columns.Get(3).AllowAutoSort = True
        Me.fps_list.Columns.Get(3).CellType = TextCellType3
        Me.fps_list.Columns.Get(3).Label = "技術開発ST"
        Me.fps_list.Columns.Get(3).Visible = False
        Me.fps_list.Columns.Get(3).Width = 145.0!
        Me.fps_list.Columns.Get(4).AllowAutoSort = True
        DateTimeCellType1.Calendar = CType(resources.GetObject("DateTimeCellType1.Calendar"), System.Globalization.Calendar)
        DateTimeCellType1.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType1.DateDefault = New Date(2010, 2, 25, 17, 14, 35, 0)
        DateTimeCellType1.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType1.TimeDefault = New Date(2010, 2, 25, 17, 14, 35, 0)
        Me.fps_list.Columns.Get(4).CellType = DateTimeCellType1
        Me.fps_list.Columns.Get(4).Label = "対応日"
        Me.fps_list.Columns.Get(4).Width = 89.0!
        Me.fps_list.Columns.Get(5).AllowAutoSort = True
        Me.fps_list.Columns.Get(5).Label = "対応内容"
        Me.fps_list.Columns.Get(5).Width = 329.0!
        Me.fps_list.Columns.Get(6).AllowAutoSort = True
        Me.fps_list.Columns.Get(6).Label = "エラー"
        Me.fps_list.Columns.Get(6).Visible = False
        Me.fps_list.Columns.Get(6).Width = 77.0!
        Me.fps_list.Columns.Get(7).AllowAutoSort = True
        Me.fps_list.Columns.Get(7).CellType = TextCellType4
        Me.fps_list.Columns.Get(7).Label = "発生IO"
        Me.fps_list.Columns.Get(7).Visible = False
        Me.fps_list.Columns.Get(7).Width = 165.0!
        Me.fps_list.Columns.Get(8).AllowAutoSort = True
        Me.fps_list.Columns.Get(8).Label = "商品"
        Me.fps_list.Columns.Get(8).Visible = False
        Me.fps_list.Columns.Get(8).Width = 150.0!
        Me.fps_list.Columns.Get(9).AllowAutoSort = True
        Me.fps_list.Columns.Get(9).Label = "カテゴリ1"
        Me.fps_list.Columns.Get(9).Visible = False
        Me.fps_list.Columns.Get(9).Width = 150.0!
        Me.fps_list.Columns.Get(10).AllowAutoSort = True
        Me.fps_list.Columns.Get(10).Label = "カテゴリ2"
        Me.fps_list.Columns.Get(10).Visible = False
        Me.fps_list.Columns.Get(10).Width = 150.0!
        Me.fps_list.Columns.Get(11).AllowAutoSort = True
        Me.fps_list.Columns.Get(11).Label = "OS"
        Me.fps_list.Columns.Get(11).Visible = False
        Me.fps_list.Columns.Get(11).Width = 153.0!
        Me.fps_list.Columns.Get(12).AllowAutoSort = True
        Me.fps_list.Columns.Get(12).Label = "SP"
        Me.fps_list.Columns.Get(12).Visible = False
        Me.fps_list.Columns.Get(13).AllowAutoSort = True
        Me.fps_list.Columns.Get(13).CellType = TextCellType5
        Me.fps_list.Columns.Get(13).Label = "№"
        Me.fps_list.Columns.Get(14).Label = "顧客番号"
        Me.fps_list.Columns.Get(14).Width = 82.0!
        Me.fps_list.Columns.Get(15).CellType = TextCellType6
        Me.fps_list.Columns.Get(15).Visible = False
        Me.fps_list.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.fps_list.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.fps_list.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_list.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.LockForeColor = System.Drawing.Color.Black
        Me.fps_list.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.fps_list.RowHeader.Columns.Default.Resizable = False
        Me.fps_list.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.MidnightBlue
        Me.fps_list.RowHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fps_list.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list.Rows.Default.Height = 26.0!
        Me.fps_list.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.SheetCornerStyle.Parent = "CornerDefault"
        Me.fps_list.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_close)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(967, 47)
        Me.Panel1.TabIndex = 3
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(0, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 47)
        Me.cb_close.TabIndex = 0
        Me.cb_close.TabStop = False
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.txt_no)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.cbo_status_syagai)
        Me.Panel2.Controls.Add(Me.cb_search)
        Me.Panel2.Controls.Add(Me.txt_taiou_naiyo)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.cb_calendar_e)
        Me.Panel2.Controls.Add(Me.txt_dte)
        Me.Panel2.Controls.Add(Me.cb_calendar_s)
        Me.Panel2.Controls.Add(Me.lbl_dt_kara)
        Me.Panel2.Controls.Add(Me.txt_dts)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel2.Location = New System.Drawing.Point(3, 60)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(971, 128)
        Me.Panel2.TabIndex = 4
        '
        'txt_no
        '
        Me.txt_no.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.HalfRoma
        Me.txt_no.GetNonFormatText = ""
        Me.txt_no.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_no.Location = New System.Drawing.Point(110, 99)
        Me.txt_no.MaxLength = 13
        Me.txt_no.Name = "txt_no"
        Me.txt_no.OriginalText = ""
        Me.txt_no.Size = New System.Drawing.Size(110, 23)
        Me.txt_no.TabIndex = 14
        Me.txt_no.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(48, 98)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 24)
        Me.Label6.TabIndex = 58
        Me.Label6.Text = "№:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbo_status_syagai
        '
        Me.cbo_status_syagai.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_status_syagai.FormattingEnabled = True
        Me.cbo_status_syagai.Location = New System.Drawing.Point(110, 40)
        Me.cbo_status_syagai.Name = "cbo_status_syagai"
        Me.cbo_status_syagai.Size = New System.Drawing.Size(163, 24)
        Me.cbo_status_syagai.TabIndex = 4
        '
        'cb_search
        '
        Me.cb_search.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_search.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_search.Location = New System.Drawing.Point(526, 70)
        Me.cb_search.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_search.Name = "cb_search"
        Me.cb_search.Size = New System.Drawing.Size(138, 42)
        Me.cb_search.TabIndex = 15
        Me.cb_search.Text = "検索"
        Me.cb_search.UseVisualStyleBackColor = True
        '
        'txt_taiou_naiyo
        '
        Me.txt_taiou_naiyo.GetNonFormatText = ""
        Me.txt_taiou_naiyo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_taiou_naiyo.Location = New System.Drawing.Point(110, 70)
        Me.txt_taiou_naiyo.MaxLength = 50
        Me.txt_taiou_naiyo.Name = "txt_taiou_naiyo"
        Me.txt_taiou_naiyo.OriginalText = ""
        Me.txt_taiou_naiyo.Size = New System.Drawing.Size(409, 23)
        Me.txt_taiou_naiyo.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(27, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 23)
        Me.Label2.TabIndex = 46
        Me.Label2.Text = "対応内容:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(9, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 24)
        Me.Label5.TabIndex = 43
        Me.Label5.Text = "対応状況:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(9, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(98, 23)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "対応日:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cb_calendar_e
        '
        Me.cb_calendar_e.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_calendar_e.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_calendar_e.Location = New System.Drawing.Point(351, 11)
        Me.cb_calendar_e.Name = "cb_calendar_e"
        Me.cb_calendar_e.Size = New System.Drawing.Size(27, 23)
        Me.cb_calendar_e.TabIndex = 3
        Me.cb_calendar_e.TabStop = False
        Me.cb_calendar_e.Text = "▼"
        Me.cb_calendar_e.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cb_calendar_e.UseVisualStyleBackColor = True
        '
        'txt_dte
        '
        Me.txt_dte.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txt_dte.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_dte.Format = "yyyy/MM/dd"
        Me.txt_dte.GetNonFormatText = ""
        Me.txt_dte.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_dte.Location = New System.Drawing.Point(263, 11)
        Me.txt_dte.MaxLength = 8
        Me.txt_dte.Name = "txt_dte"
        Me.txt_dte.OriginalText = ""
        Me.txt_dte.Size = New System.Drawing.Size(88, 23)
        Me.txt_dte.TabIndex = 2
        Me.txt_dte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cb_calendar_s
        '
        Me.cb_calendar_s.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_calendar_s.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_calendar_s.Location = New System.Drawing.Point(198, 11)
        Me.cb_calendar_s.Name = "cb_calendar_s"
        Me.cb_calendar_s.Size = New System.Drawing.Size(27, 23)
        Me.cb_calendar_s.TabIndex = 1
        Me.cb_calendar_s.TabStop = False
        Me.cb_calendar_s.Text = "▼"
        Me.cb_calendar_s.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cb_calendar_s.UseVisualStyleBackColor = True
        '
        'lbl_dt_kara
        '
        Me.lbl_dt_kara.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_dt_kara.Location = New System.Drawing.Point(229, 12)
        Me.lbl_dt_kara.Name = "lbl_dt_kara"
        Me.lbl_dt_kara.Size = New System.Drawing.Size(30, 19)
        Me.lbl_dt_kara.TabIndex = 39
        Me.lbl_dt_kara.Text = "～"
        Me.lbl_dt_kara.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txt_dts
        '
        Me.txt_dts.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txt_dts.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_dts.Format = "yyyy/MM/dd"
        Me.txt_dts.GetNonFormatText = ""
        Me.txt_dts.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_dts.Location = New System.Drawing.Point(110, 11)
        Me.txt_dts.MaxLength = 8
        Me.txt_dts.Name = "txt_dts"
        Me.txt_dts.OriginalText = ""
        Me.txt_dts.Size = New System.Drawing.Size(88, 23)
        Me.txt_dts.TabIndex = 0
        Me.txt_dts.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Frm_taiou_search
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(977, 445)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.KeyPreview = True
        Me.Name = "Frm_taiou_search"
        Me.Text = "受付対応検索"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cb_calendar_e As System.Windows.Forms.Button
    Friend WithEvents txt_dte As ExTextBoxs.ExTextBox
    Friend WithEvents cb_calendar_s As System.Windows.Forms.Button
    Friend WithEvents lbl_dt_kara As System.Windows.Forms.Label
    Friend WithEvents txt_dts As ExTextBoxs.ExTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_taiou_naiyo As ExTextBoxs.ExTextBox
    Friend WithEvents cb_search As System.Windows.Forms.Button
    Friend WithEvents cbo_status_syagai As System.Windows.Forms.ComboBox
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt_no As ExTextBoxs.ExTextBox
End Class
