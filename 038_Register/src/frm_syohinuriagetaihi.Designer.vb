<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_syohinuriagetaihi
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
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread
        Me.FpSpread1_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cb_close = New System.Windows.Forms.Button
        Me.cb_query = New System.Windows.Forms.Button
        Me.cb_save = New System.Windows.Forms.Button
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FpSpread1
        '
        Me.FpSpread1.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0, "
        Me.FpSpread1.BackColor = System.Drawing.Color.White
        Me.FpSpread1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FpSpread1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FpSpread1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.FpSpread1.Location = New System.Drawing.Point(4, 63)
        Me.FpSpread1.Margin = New System.Windows.Forms.Padding(4)
        Me.FpSpread1.Name = "FpSpread1"
        Me.FpSpread1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpSpread1_Sheet1})
        Me.FpSpread1.Size = New System.Drawing.Size(708, 220)
        Me.FpSpread1.TabIndex = 0
        Me.FpSpread1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Reset()
        Me.FpSpread1_Sheet1.SheetName = "Sheet1"
        Me.FpSpread1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpSpread1_Sheet1.ColumnCount = 11
        Me.FpSpread1_Sheet1.ColumnHeader.RowCount = 3
        Me.FpSpread1_Sheet1.RowCount = 1
        Me.FpSpread1_Sheet1.RowHeader.ColumnCount = 0
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 1).RowSpan = 2
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 1).Tag = ""
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = " "
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "合計売上高"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "客数"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 4).Tag = ""
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "客単価"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "売点数"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 6).RowSpan = 2
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = " "
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "合計売上高"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "客数"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 9).Tag = ""
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "客単価"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "売点数"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 1).BackColor = System.Drawing.Color.White
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 999999999
        NumberCellType1.MinimumValue = -999999999
        NumberCellType1.Separator = ","
        NumberCellType1.ShowSeparator = True
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 1).CellType = NumberCellType1
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = 0
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 2).BackColor = System.Drawing.Color.White
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 9999999999
        NumberCellType2.MinimumValue = -9999999999
        NumberCellType2.Separator = ","
        NumberCellType2.ShowSeparator = True
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 2).CellType = NumberCellType2
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 3).BackColor = System.Drawing.Color.White
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 9999999999
        NumberCellType3.MinimumValue = -9999999999
        NumberCellType3.Separator = ","
        NumberCellType3.ShowSeparator = True
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 3).CellType = NumberCellType3
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "客数"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 4).BackColor = System.Drawing.Color.White
        NumberCellType4.DecimalPlaces = 1
        NumberCellType4.MaximumValue = 9999999999
        NumberCellType4.MinimumValue = -9999999999
        NumberCellType4.Separator = ","
        NumberCellType4.ShowSeparator = True
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 4).CellType = NumberCellType4
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 4).Tag = ""
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "売上合計"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 5).BackColor = System.Drawing.Color.White
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 9999999999
        NumberCellType5.MinimumValue = -9999999999
        NumberCellType5.Separator = ","
        NumberCellType5.ShowSeparator = True
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 5).CellType = NumberCellType5
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "仕入合計"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 7).BackColor = System.Drawing.Color.White
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 9999999999
        NumberCellType6.MinimumValue = -9999999999
        NumberCellType6.Separator = ","
        NumberCellType6.ShowSeparator = True
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 7).CellType = NumberCellType6
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 8).BackColor = System.Drawing.Color.White
        NumberCellType7.DecimalPlaces = 0
        NumberCellType7.MaximumValue = 9999999999
        NumberCellType7.MinimumValue = -9999999999
        NumberCellType7.Separator = ","
        NumberCellType7.ShowSeparator = True
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 8).CellType = NumberCellType7
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 8).Value = "客数"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 9).BackColor = System.Drawing.Color.White
        NumberCellType8.DecimalPlaces = 1
        NumberCellType8.MaximumValue = 9999999999
        NumberCellType8.MinimumValue = -9999999999
        NumberCellType8.Separator = ","
        NumberCellType8.ShowSeparator = True
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 9).CellType = NumberCellType8
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 9).Tag = ""
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 9).Value = "売上合計"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 10).BackColor = System.Drawing.Color.White
        NumberCellType9.DecimalPlaces = 0
        NumberCellType9.MaximumValue = 9999999999
        NumberCellType9.MinimumValue = -9999999999
        NumberCellType9.Separator = ","
        NumberCellType9.ShowSeparator = True
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 10).CellType = NumberCellType9
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 10).Value = "仕入合計"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(2, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(2, 0).Value = "順位"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(2, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(2, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(2, 1).Value = "商品名"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(2, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(2, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(2, 2).Value = "売上金額"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(2, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(2, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(2, 3).Value = "構成率"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(2, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(2, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(2, 4).Value = "売点数"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(2, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(2, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(2, 5).Value = "平均単価"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(2, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(2, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(2, 6).Value = "順位"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(2, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(2, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(2, 7).Value = "売上金額"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(2, 7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(2, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(2, 8).Value = "構成率"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(2, 8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(2, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(2, 9).Value = "売点数"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(2, 9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(2, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(2, 10).Value = "平均単価"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(2, 10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.FpSpread1_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FpSpread1_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.FpSpread1_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.FpSpread1_Sheet1.ColumnHeader.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.Color.Black)
        Me.FpSpread1_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.FpSpread1_Sheet1.ColumnHeader.Rows.Get(0).Height = 25.0!
        Me.FpSpread1_Sheet1.ColumnHeader.Rows.Get(1).Height = 25.0!
        Me.FpSpread1_Sheet1.ColumnHeader.Rows.Get(2).Height = 27.0!
        Me.FpSpread1_Sheet1.ColumnHeader.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.Color.Black, System.Drawing.Color.Black)
        Me.FpSpread1_Sheet1.Columns.Get(0).AllowAutoSort = True
        Me.FpSpread1_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.FpSpread1_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Columns.Get(0).Label = "順位"
        Me.FpSpread1_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.Columns.Get(0).Width = 61.0!
        Me.FpSpread1_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.FpSpread1_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FpSpread1_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.FpSpread1_Sheet1.Columns.Get(1).Label = "商品名"
        Me.FpSpread1_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.Columns.Get(1).Width = 182.0!
        NumberCellType10.DecimalPlaces = 0
        NumberCellType10.DecimalSeparator = "."
        NumberCellType10.FixedPoint = False
        NumberCellType10.MaximumValue = 9999999999
        NumberCellType10.MinimumValue = -9999999999
        NumberCellType10.Separator = ","
        NumberCellType10.ShowSeparator = True
        Me.FpSpread1_Sheet1.Columns.Get(2).CellType = NumberCellType10
        Me.FpSpread1_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.FpSpread1_Sheet1.Columns.Get(2).Label = "売上金額"
        Me.FpSpread1_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.Columns.Get(2).Width = 129.0!
        NumberCellType11.DecimalPlaces = 1
        NumberCellType11.DecimalSeparator = "."
        NumberCellType11.MaximumValue = 9999999999.9R
        NumberCellType11.MinimumValue = -9999999999.9R
        NumberCellType11.Separator = ","
        NumberCellType11.ShowSeparator = True
        Me.FpSpread1_Sheet1.Columns.Get(3).CellType = NumberCellType11
        Me.FpSpread1_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FpSpread1_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.FpSpread1_Sheet1.Columns.Get(3).Label = "構成率"
        Me.FpSpread1_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.Columns.Get(3).Width = 87.0!
        NumberCellType12.DecimalPlaces = 0
        NumberCellType12.DecimalSeparator = "."
        NumberCellType12.FixedPoint = False
        NumberCellType12.MaximumValue = 9999999999
        NumberCellType12.MinimumValue = -9999999999
        NumberCellType12.Separator = ","
        NumberCellType12.ShowSeparator = True
        Me.FpSpread1_Sheet1.Columns.Get(4).CellType = NumberCellType12
        Me.FpSpread1_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FpSpread1_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.FpSpread1_Sheet1.Columns.Get(4).Label = "売点数"
        Me.FpSpread1_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.Columns.Get(4).Width = 87.0!
        NumberCellType13.DecimalPlaces = 1
        NumberCellType13.DecimalSeparator = "."
        NumberCellType13.MaximumValue = 9999999999.9R
        NumberCellType13.MinimumValue = -9999999999.9R
        NumberCellType13.Separator = ","
        NumberCellType13.ShowSeparator = True
        Me.FpSpread1_Sheet1.Columns.Get(5).CellType = NumberCellType13
        Me.FpSpread1_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FpSpread1_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.FpSpread1_Sheet1.Columns.Get(5).Label = "平均単価"
        Me.FpSpread1_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.Columns.Get(5).Width = 87.0!
        Me.FpSpread1_Sheet1.Columns.Get(6).AllowAutoSort = True
        Me.FpSpread1_Sheet1.Columns.Get(6).CellType = TextCellType3
        Me.FpSpread1_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Columns.Get(6).Label = "順位"
        Me.FpSpread1_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.Columns.Get(6).Width = 61.0!
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.DecimalSeparator = "."
        NumberCellType14.FixedPoint = False
        NumberCellType14.MaximumValue = 9999999999
        NumberCellType14.MinimumValue = -9999999999
        NumberCellType14.Separator = ","
        NumberCellType14.ShowSeparator = True
        Me.FpSpread1_Sheet1.Columns.Get(7).CellType = NumberCellType14
        Me.FpSpread1_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.FpSpread1_Sheet1.Columns.Get(7).Label = "売上金額"
        Me.FpSpread1_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.Columns.Get(7).Width = 129.0!
        NumberCellType15.DecimalPlaces = 1
        NumberCellType15.DecimalSeparator = "."
        NumberCellType15.MaximumValue = 9999999999.9R
        NumberCellType15.MinimumValue = -9999999999.9R
        NumberCellType15.Separator = ","
        NumberCellType15.ShowSeparator = True
        Me.FpSpread1_Sheet1.Columns.Get(8).CellType = NumberCellType15
        Me.FpSpread1_Sheet1.Columns.Get(8).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.FpSpread1_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.FpSpread1_Sheet1.Columns.Get(8).Label = "構成率"
        Me.FpSpread1_Sheet1.Columns.Get(8).Locked = False
        Me.FpSpread1_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.Columns.Get(8).Width = 87.0!
        NumberCellType16.DecimalPlaces = 0
        NumberCellType16.DecimalSeparator = "."
        NumberCellType16.FixedPoint = False
        NumberCellType16.MaximumValue = 9999999999
        NumberCellType16.MinimumValue = -9999999999
        NumberCellType16.Separator = ","
        NumberCellType16.ShowSeparator = True
        Me.FpSpread1_Sheet1.Columns.Get(9).CellType = NumberCellType16
        Me.FpSpread1_Sheet1.Columns.Get(9).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.FpSpread1_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.FpSpread1_Sheet1.Columns.Get(9).Label = "売点数"
        Me.FpSpread1_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.Columns.Get(9).Width = 87.0!
        NumberCellType17.DecimalPlaces = 1
        NumberCellType17.DecimalSeparator = "."
        NumberCellType17.MaximumValue = 9999999999.9R
        NumberCellType17.MinimumValue = -9999999999.9R
        NumberCellType17.Separator = ","
        NumberCellType17.ShowSeparator = True
        Me.FpSpread1_Sheet1.Columns.Get(10).CellType = NumberCellType17
        Me.FpSpread1_Sheet1.Columns.Get(10).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.FpSpread1_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.FpSpread1_Sheet1.Columns.Get(10).Label = "平均単価"
        Me.FpSpread1_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.Columns.Get(10).Width = 87.0!
        Me.FpSpread1_Sheet1.DisplayZero = False
        Me.FpSpread1_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.FpSpread1_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.Black, System.Drawing.Color.Black)
        Me.FpSpread1_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
        Me.FpSpread1_Sheet1.PrintInfo.Footer = ""
        Me.FpSpread1_Sheet1.PrintInfo.Header = "/fz""14""/fb1/l商品別前年対比表/n/n"
        Me.FpSpread1_Sheet1.PrintInfo.Margin.Bottom = 50
        Me.FpSpread1_Sheet1.PrintInfo.Margin.Header = 50
        Me.FpSpread1_Sheet1.PrintInfo.Margin.Left = 50
        Me.FpSpread1_Sheet1.PrintInfo.Margin.Right = 50
        Me.FpSpread1_Sheet1.PrintInfo.Margin.Top = 70
        Me.FpSpread1_Sheet1.PrintInfo.ShowBorder = False
        Me.FpSpread1_Sheet1.PrintInfo.ShowColumnHeaders = False
        Me.FpSpread1_Sheet1.PrintInfo.ShowGrid = False
        Me.FpSpread1_Sheet1.PrintInfo.ShowRowHeaders = False
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.FpSpread1_Sheet1.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule(FarPoint.Win.Spread.ResetOption.All))
        Me.FpSpread1_Sheet1.PrintInfo.UseSmartPrint = True
        Me.FpSpread1_Sheet1.Protect = False
        Me.FpSpread1_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.FpSpread1_Sheet1.Rows.Default.Height = 25.0!
        Me.FpSpread1_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.Color.Black)
        Me.FpSpread1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.FpSpread1, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 59.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(716, 287)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_close)
        Me.Panel1.Controls.Add(Me.cb_query)
        Me.Panel1.Controls.Add(Me.cb_save)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(4, 4)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(708, 51)
        Me.Panel1.TabIndex = 1
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_close.Location = New System.Drawing.Point(583, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 51)
        Me.cb_close.TabIndex = 2
        Me.cb_close.Text = "閉じる"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_query
        '
        Me.cb_query.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_query.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_query.Location = New System.Drawing.Point(125, 0)
        Me.cb_query.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_query.Name = "cb_query"
        Me.cb_query.Size = New System.Drawing.Size(125, 51)
        Me.cb_query.TabIndex = 1
        Me.cb_query.Text = "検索"
        Me.cb_query.UseVisualStyleBackColor = True
        '
        'cb_save
        '
        Me.cb_save.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_save.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_save.Location = New System.Drawing.Point(0, 0)
        Me.cb_save.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_save.Name = "cb_save"
        Me.cb_save.Size = New System.Drawing.Size(125, 51)
        Me.cb_save.TabIndex = 0
        Me.cb_save.Text = "保存"
        Me.cb_save.UseVisualStyleBackColor = True
        '
        'frm_syohinuriagetaihi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(716, 287)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frm_syohinuriagetaihi"
        Me.Text = "商品別前年対比表"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpSpread1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents cb_query As System.Windows.Forms.Button
    Friend WithEvents cb_save As System.Windows.Forms.Button
End Class
