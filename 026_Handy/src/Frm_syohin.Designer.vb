<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_syohin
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
        Dim CultureInfo4 As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("ja-JP", False)
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ButtonCellType3 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ButtonCellType4 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType24 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ButtonCellType5 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType31 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType32 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType33 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ButtonCellType6 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NumberCellType34 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ButtonCellType2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.fp_list = New FarPoint.Win.Spread.FpSpread()
        Me.fps_list = New FarPoint.Win.Spread.SheetView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.btn_next = New System.Windows.Forms.Button()
        Me.cm_soryo = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cm_tekiyo = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cm_noshi = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.fp_list, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1008, 712)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'fp_list
        '
        Me.fp_list.AccessibleDescription = "fp_list, Sheet1, Row 0, Column 0, 1"
        Me.fp_list.BackColor = System.Drawing.SystemColors.Control
        Me.fp_list.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fp_list.EditModePermanent = True
        Me.fp_list.EditModeReplace = True
        Me.fp_list.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fp_list.Location = New System.Drawing.Point(3, 68)
        Me.fp_list.Name = "fp_list"
        Me.fp_list.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(1002, 551)
        Me.fp_list.TabIndex = 17
        Me.fp_list.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fp_list.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_list.ColumnCount = 11
        Me.fps_list.ColumnHeader.RowCount = 0
        Me.fps_list.RowCount = 8
        Me.fps_list.RowHeader.ColumnCount = 0
        Me.fps_list.AllowNoteEdit = True
        Me.fps_list.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        TextCellType13.TextOrientation = FarPoint.Win.TextOrientation.VerticalFarEast
        Me.fps_list.Cells.Get(0, 0).CellType = TextCellType13
        Me.fps_list.Cells.Get(0, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Cells.Get(0, 0).Locked = True
        Me.fps_list.Cells.Get(0, 0).RowSpan = 2
        Me.fps_list.Cells.Get(0, 0).Value = "1"
        Me.fps_list.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Cells.Get(0, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(0, 1).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!)
        Me.fps_list.Cells.Get(0, 1).Locked = True
        Me.fps_list.Cells.Get(0, 1).Value = "商品"
        TextCellType14.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.SingleByte
        TextCellType14.MaxLength = 10
        Me.fps_list.Cells.Get(0, 2).CellType = TextCellType14
        Me.fps_list.Cells.Get(0, 2).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!)
        Me.fps_list.Cells.Get(0, 2).ParseFormatInfo = CultureInfo4.NumberFormat.Clone
        CType(Me.fps_list.Cells.Get(0, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        Me.fps_list.Cells.Get(0, 2).ParseFormatString = "n"
        ButtonCellType3.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType3.ShadowSize = 3
        ButtonCellType3.Text = "▼"
        Me.fps_list.Cells.Get(0, 3).CellType = ButtonCellType3
        Me.fps_list.Cells.Get(0, 3).Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!)
        Me.fps_list.Cells.Get(0, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        TextCellType16.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.SingleByte
        TextCellType16.MaxLength = 50
        Me.fps_list.Cells.Get(0, 4).CellType = TextCellType16
        Me.fps_list.Cells.Get(0, 4).ColumnSpan = 7
        Me.fps_list.Cells.Get(0, 4).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!)
        Me.fps_list.Cells.Get(0, 4).Locked = True
        Me.fps_list.Cells.Get(1, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(1, 1).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Cells.Get(1, 1).Locked = True
        Me.fps_list.Cells.Get(1, 1).Value = "数量"
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 99999.0R
        NumberCellType14.MinimumValue = -99999.0R
        NumberCellType14.ShowSeparator = True
        Me.fps_list.Cells.Get(1, 2).CellType = NumberCellType14
        Me.fps_list.Cells.Get(1, 2).ColumnSpan = 2
        Me.fps_list.Cells.Get(1, 2).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Cells.Get(1, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(1, 4).ColumnSpan = 2
        Me.fps_list.Cells.Get(1, 4).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!)
        Me.fps_list.Cells.Get(1, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Cells.Get(1, 4).Locked = True
        Me.fps_list.Cells.Get(1, 4).Value = "単価"
        NumberCellType15.DecimalPlaces = 0
        NumberCellType15.MaximumValue = 999999.0R
        NumberCellType15.MinimumValue = -999999.0R
        NumberCellType15.ShowSeparator = True
        Me.fps_list.Cells.Get(1, 6).CellType = NumberCellType15
        Me.fps_list.Cells.Get(1, 6).ColumnSpan = 2
        Me.fps_list.Cells.Get(1, 6).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!)
        Me.fps_list.Cells.Get(1, 6).ParseFormatInfo = CultureInfo4.NumberFormat.Clone
        CType(Me.fps_list.Cells.Get(1, 6).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        Me.fps_list.Cells.Get(1, 6).ParseFormatString = "n"
        Me.fps_list.Cells.Get(1, 8).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(1, 8).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!)
        Me.fps_list.Cells.Get(1, 8).Locked = True
        Me.fps_list.Cells.Get(1, 8).Value = "金額"
        NumberCellType16.DecimalPlaces = 0
        NumberCellType16.MaximumValue = 9999999999.0R
        NumberCellType16.MinimumValue = -9999999999.0R
        NumberCellType16.ShowSeparator = True
        Me.fps_list.Cells.Get(1, 9).CellType = NumberCellType16
        Me.fps_list.Cells.Get(1, 9).ColumnSpan = 2
        Me.fps_list.Cells.Get(1, 9).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!)
        Me.fps_list.Cells.Get(1, 9).ParseFormatInfo = CultureInfo4.NumberFormat.Clone
        CType(Me.fps_list.Cells.Get(1, 9).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        Me.fps_list.Cells.Get(1, 9).ParseFormatString = "n"
        Me.fps_list.Cells.Get(2, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        TextCellType15.TextOrientation = FarPoint.Win.TextOrientation.VerticalFarEast
        Me.fps_list.Cells.Get(2, 0).CellType = TextCellType15
        Me.fps_list.Cells.Get(2, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!)
        Me.fps_list.Cells.Get(2, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Cells.Get(2, 0).Locked = True
        Me.fps_list.Cells.Get(2, 0).RowSpan = 2
        Me.fps_list.Cells.Get(2, 0).Value = "2"
        Me.fps_list.Cells.Get(2, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Cells.Get(2, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(2, 1).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!)
        Me.fps_list.Cells.Get(2, 1).Locked = True
        Me.fps_list.Cells.Get(2, 1).Value = "商品"
        TextCellType17.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.SingleByte
        TextCellType17.MaxLength = 10
        Me.fps_list.Cells.Get(2, 2).CellType = TextCellType17
        Me.fps_list.Cells.Get(2, 2).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!)
        Me.fps_list.Cells.Get(2, 2).ParseFormatInfo = CultureInfo4.NumberFormat.Clone
        CType(Me.fps_list.Cells.Get(2, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        Me.fps_list.Cells.Get(2, 2).ParseFormatString = "n"
        ButtonCellType4.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType4.ShadowSize = 3
        ButtonCellType4.Text = "▼"
        Me.fps_list.Cells.Get(2, 3).CellType = ButtonCellType4
        Me.fps_list.Cells.Get(2, 3).Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!)
        Me.fps_list.Cells.Get(2, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        TextCellType18.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.SingleByte
        TextCellType18.MaxLength = 50
        Me.fps_list.Cells.Get(2, 4).CellType = TextCellType18
        Me.fps_list.Cells.Get(2, 4).ColumnSpan = 7
        Me.fps_list.Cells.Get(2, 4).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!)
        Me.fps_list.Cells.Get(2, 4).Locked = True
        Me.fps_list.Cells.Get(3, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(3, 1).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!)
        Me.fps_list.Cells.Get(3, 1).Locked = True
        Me.fps_list.Cells.Get(3, 1).Value = "数量"
        NumberCellType22.DecimalPlaces = 0
        NumberCellType22.MaximumValue = 99999.0R
        NumberCellType22.MinimumValue = -99999.0R
        NumberCellType22.ShowSeparator = True
        Me.fps_list.Cells.Get(3, 2).CellType = NumberCellType22
        Me.fps_list.Cells.Get(3, 2).ColumnSpan = 2
        Me.fps_list.Cells.Get(3, 2).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!)
        Me.fps_list.Cells.Get(3, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(3, 4).ColumnSpan = 2
        Me.fps_list.Cells.Get(3, 4).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!)
        Me.fps_list.Cells.Get(3, 4).Locked = True
        Me.fps_list.Cells.Get(3, 4).Value = "単価"
        NumberCellType23.DecimalPlaces = 0
        NumberCellType23.MaximumValue = 999999.0R
        NumberCellType23.MinimumValue = -999999.0R
        NumberCellType23.ShowSeparator = True
        Me.fps_list.Cells.Get(3, 6).CellType = NumberCellType23
        Me.fps_list.Cells.Get(3, 6).ColumnSpan = 2
        Me.fps_list.Cells.Get(3, 6).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!)
        Me.fps_list.Cells.Get(3, 6).ParseFormatInfo = CultureInfo4.NumberFormat.Clone
        CType(Me.fps_list.Cells.Get(3, 6).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        Me.fps_list.Cells.Get(3, 6).ParseFormatString = "n"
        Me.fps_list.Cells.Get(3, 8).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(3, 8).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!)
        Me.fps_list.Cells.Get(3, 8).Locked = True
        Me.fps_list.Cells.Get(3, 8).Value = "金額"
        NumberCellType24.DecimalPlaces = 0
        NumberCellType24.MaximumValue = 9999999999.0R
        NumberCellType24.MinimumValue = -9999999999.0R
        NumberCellType24.ShowSeparator = True
        Me.fps_list.Cells.Get(3, 9).CellType = NumberCellType24
        Me.fps_list.Cells.Get(3, 9).ColumnSpan = 2
        Me.fps_list.Cells.Get(3, 9).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!)
        Me.fps_list.Cells.Get(3, 9).ParseFormatInfo = CultureInfo4.NumberFormat.Clone
        CType(Me.fps_list.Cells.Get(3, 9).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        Me.fps_list.Cells.Get(3, 9).ParseFormatString = "n"
        Me.fps_list.Cells.Get(4, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        TextCellType19.TextOrientation = FarPoint.Win.TextOrientation.VerticalFarEast
        Me.fps_list.Cells.Get(4, 0).CellType = TextCellType19
        Me.fps_list.Cells.Get(4, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!)
        Me.fps_list.Cells.Get(4, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Cells.Get(4, 0).Locked = True
        Me.fps_list.Cells.Get(4, 0).RowSpan = 2
        Me.fps_list.Cells.Get(4, 0).Value = "3"
        Me.fps_list.Cells.Get(4, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Cells.Get(4, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(4, 1).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!)
        Me.fps_list.Cells.Get(4, 1).Locked = True
        Me.fps_list.Cells.Get(4, 1).Value = "商品"
        TextCellType20.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.SingleByte
        TextCellType20.MaxLength = 10
        Me.fps_list.Cells.Get(4, 2).CellType = TextCellType20
        Me.fps_list.Cells.Get(4, 2).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Cells.Get(4, 2).ParseFormatInfo = CultureInfo4.NumberFormat.Clone
        CType(Me.fps_list.Cells.Get(4, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        Me.fps_list.Cells.Get(4, 2).ParseFormatString = "n"
        ButtonCellType5.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType5.ShadowSize = 3
        ButtonCellType5.Text = "▼"
        Me.fps_list.Cells.Get(4, 3).CellType = ButtonCellType5
        Me.fps_list.Cells.Get(4, 3).Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!)
        Me.fps_list.Cells.Get(4, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        TextCellType24.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.SingleByte
        TextCellType24.MaxLength = 50
        Me.fps_list.Cells.Get(4, 4).CellType = TextCellType24
        Me.fps_list.Cells.Get(4, 4).ColumnSpan = 7
        Me.fps_list.Cells.Get(4, 4).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!)
        Me.fps_list.Cells.Get(4, 4).Locked = True
        Me.fps_list.Cells.Get(4, 6).Locked = False
        Me.fps_list.Cells.Get(4, 8).Locked = False
        Me.fps_list.Cells.Get(4, 9).Locked = False
        Me.fps_list.Cells.Get(5, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(5, 1).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!)
        Me.fps_list.Cells.Get(5, 1).Locked = True
        Me.fps_list.Cells.Get(5, 1).Value = "数量"
        NumberCellType31.DecimalPlaces = 0
        NumberCellType31.MaximumValue = 99999.0R
        NumberCellType31.MinimumValue = -99999.0R
        NumberCellType31.ShowSeparator = True
        Me.fps_list.Cells.Get(5, 2).CellType = NumberCellType31
        Me.fps_list.Cells.Get(5, 2).ColumnSpan = 2
        Me.fps_list.Cells.Get(5, 2).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!)
        Me.fps_list.Cells.Get(5, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(5, 4).ColumnSpan = 2
        Me.fps_list.Cells.Get(5, 4).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!)
        Me.fps_list.Cells.Get(5, 4).Locked = True
        Me.fps_list.Cells.Get(5, 4).Value = "単価"
        NumberCellType32.DecimalPlaces = 0
        NumberCellType32.MaximumValue = 999999.0R
        NumberCellType32.MinimumValue = -999999.0R
        NumberCellType32.ShowSeparator = True
        Me.fps_list.Cells.Get(5, 6).CellType = NumberCellType32
        Me.fps_list.Cells.Get(5, 6).ColumnSpan = 2
        Me.fps_list.Cells.Get(5, 6).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!)
        Me.fps_list.Cells.Get(5, 6).ParseFormatInfo = CultureInfo4.NumberFormat.Clone
        CType(Me.fps_list.Cells.Get(5, 6).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        Me.fps_list.Cells.Get(5, 6).ParseFormatString = "n"
        Me.fps_list.Cells.Get(5, 8).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(5, 8).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!)
        Me.fps_list.Cells.Get(5, 8).Locked = True
        Me.fps_list.Cells.Get(5, 8).Value = "金額"
        NumberCellType33.DecimalPlaces = 0
        NumberCellType33.MaximumValue = 9999999999.0R
        NumberCellType33.MinimumValue = -9999999999.0R
        NumberCellType33.ShowSeparator = True
        Me.fps_list.Cells.Get(5, 9).CellType = NumberCellType33
        Me.fps_list.Cells.Get(5, 9).ColumnSpan = 2
        Me.fps_list.Cells.Get(5, 9).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!)
        Me.fps_list.Cells.Get(5, 9).ParseFormatInfo = CultureInfo4.NumberFormat.Clone
        CType(Me.fps_list.Cells.Get(5, 9).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        Me.fps_list.Cells.Get(5, 9).ParseFormatString = "n"
        Me.fps_list.Cells.Get(6, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(6, 0).ColumnSpan = 2
        Me.fps_list.Cells.Get(6, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Cells.Get(6, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Cells.Get(6, 0).Locked = False
        Me.fps_list.Cells.Get(6, 0).Value = "のし"
        TextCellType22.ReadOnly = True
        Me.fps_list.Cells.Get(6, 2).CellType = TextCellType22
        Me.fps_list.Cells.Get(6, 2).ColumnSpan = 5
        Me.fps_list.Cells.Get(6, 2).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Cells.Get(6, 2).Locked = False
        ButtonCellType6.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType6.ShadowSize = 3
        ButtonCellType6.Text = "▼"
        Me.fps_list.Cells.Get(6, 7).CellType = ButtonCellType6
        Me.fps_list.Cells.Get(6, 7).Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!)
        Me.fps_list.Cells.Get(6, 8).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(6, 8).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!)
        Me.fps_list.Cells.Get(6, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Cells.Get(6, 8).Locked = False
        Me.fps_list.Cells.Get(6, 8).Value = "送料"
        NumberCellType34.DecimalPlaces = 0
        NumberCellType34.MaximumValue = 999999999.0R
        NumberCellType34.MinimumValue = -999999999.0R
        NumberCellType34.ShowSeparator = True
        Me.fps_list.Cells.Get(6, 9).CellType = NumberCellType34
        Me.fps_list.Cells.Get(6, 9).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!)
        Me.fps_list.Cells.Get(6, 9).ParseFormatInfo = CultureInfo4.NumberFormat.Clone
        CType(Me.fps_list.Cells.Get(6, 9).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        Me.fps_list.Cells.Get(6, 9).ParseFormatString = "n"
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.ShadowSize = 3
        ButtonCellType1.Text = "▼"
        Me.fps_list.Cells.Get(6, 10).CellType = ButtonCellType1
        Me.fps_list.Cells.Get(6, 10).Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!)
        Me.fps_list.Cells.Get(7, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(7, 0).ColumnSpan = 2
        Me.fps_list.Cells.Get(7, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!)
        Me.fps_list.Cells.Get(7, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Cells.Get(7, 0).Locked = False
        Me.fps_list.Cells.Get(7, 0).Value = "摘要"
        TextCellType21.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.SingleByte
        TextCellType21.MaxLength = 30
        Me.fps_list.Cells.Get(7, 2).CellType = TextCellType21
        Me.fps_list.Cells.Get(7, 2).ColumnSpan = 5
        Me.fps_list.Cells.Get(7, 2).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        ButtonCellType2.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType2.ShadowSize = 3
        ButtonCellType2.Text = "▼"
        Me.fps_list.Cells.Get(7, 7).CellType = ButtonCellType2
        Me.fps_list.Cells.Get(7, 7).Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!)
        Me.fps_list.Cells.Get(7, 8).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Cells.Get(7, 8).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!)
        Me.fps_list.Cells.Get(7, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Cells.Get(7, 8).Locked = False
        Me.fps_list.Cells.Get(7, 8).Value = "合計"
        Me.fps_list.Cells.Get(7, 9).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fps_list.Cells.Get(7, 9).ColumnSpan = 2
        Me.fps_list.Cells.Get(7, 9).Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!)
        Me.fps_list.Cells.Get(7, 9).Formula = "R[-6]C+R[-4]C+R[-2]C+R[-1]C"
        Me.fps_list.Cells.Get(7, 9).Locked = True
        Me.fps_list.Cells.Get(7, 9).ParseFormatInfo = CultureInfo4.NumberFormat.Clone
        CType(Me.fps_list.Cells.Get(7, 9).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        Me.fps_list.Cells.Get(7, 9).ParseFormatString = "n"
        Me.fps_list.Cells.Get(7, 9).Value = 0
        Me.fps_list.Columns.Get(1).Width = 94.0!
        Me.fps_list.Columns.Get(2).Width = 124.0!
        Me.fps_list.Columns.Get(3).Width = 45.0!
        Me.fps_list.Columns.Get(4).Width = 47.0!
        Me.fps_list.Columns.Get(5).Width = 47.0!
        Me.fps_list.Columns.Get(6).Width = 124.0!
        Me.fps_list.Columns.Get(7).Width = 45.0!
        Me.fps_list.Columns.Get(8).Width = 94.0!
        Me.fps_list.Columns.Get(9).Width = 200.0!
        Me.fps_list.Columns.Get(10).Width = 45.0!
        Me.fps_list.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_list.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
        CType(Me.fps_list.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.fps_list.Rows.Get(0).Height = 65.0!
        Me.fps_list.Rows.Get(1).Height = 65.0!
        Me.fps_list.Rows.Get(2).Height = 65.0!
        Me.fps_list.Rows.Get(3).Height = 65.0!
        Me.fps_list.Rows.Get(4).Height = 65.0!
        Me.fps_list.Rows.Get(5).Height = 65.0!
        Me.fps_list.Rows.Get(6).Height = 65.0!
        Me.fps_list.Rows.Get(7).Height = 65.0!
        Me.fps_list.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1002, 59)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1002, 59)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "商品を入力してください"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btn_close)
        Me.Panel3.Controls.Add(Me.btn_next)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 625)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1002, 84)
        Me.Panel3.TabIndex = 1
        '
        'btn_close
        '
        Me.btn_close.BackColor = System.Drawing.SystemColors.Control
        Me.btn_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_close.Dock = System.Windows.Forms.DockStyle.Right
        Me.btn_close.Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_close.Location = New System.Drawing.Point(782, 0)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(220, 84)
        Me.btn_close.TabIndex = 1
        Me.btn_close.Text = "戻る"
        Me.btn_close.UseVisualStyleBackColor = False
        '
        'btn_next
        '
        Me.btn_next.BackColor = System.Drawing.SystemColors.Control
        Me.btn_next.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_next.Dock = System.Windows.Forms.DockStyle.Left
        Me.btn_next.Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_next.Location = New System.Drawing.Point(0, 0)
        Me.btn_next.Name = "btn_next"
        Me.btn_next.Size = New System.Drawing.Size(220, 84)
        Me.btn_next.TabIndex = 0
        Me.btn_next.Text = "次へ"
        Me.btn_next.UseVisualStyleBackColor = False
        '
        'cm_soryo
        '
        Me.cm_soryo.Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cm_soryo.Name = "cm_okuri"
        Me.cm_soryo.Size = New System.Drawing.Size(61, 4)
        '
        'cm_tekiyo
        '
        Me.cm_tekiyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cm_tekiyo.Name = "cm_okuri"
        Me.cm_tekiyo.Size = New System.Drawing.Size(61, 4)
        '
        'cm_noshi
        '
        Me.cm_noshi.Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cm_noshi.Name = "cm_noshi"
        Me.cm_noshi.Size = New System.Drawing.Size(61, 4)
        '
        'Frm_syohin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 712)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "Frm_syohin"
        Me.Text = "　"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents btn_next As Button
    Friend WithEvents btn_close As Button
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents cm_soryo As ContextMenuStrip
    Friend WithEvents cm_tekiyo As ContextMenuStrip
    Friend WithEvents cm_noshi As ContextMenuStrip
End Class
