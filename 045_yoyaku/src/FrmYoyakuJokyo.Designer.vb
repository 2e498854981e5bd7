<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmYoyakuJokyo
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
        Dim CellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.fp_list = New FarPoint.Win.Spread.FpSpread
        Me.fps_list = New FarPoint.Win.Spread.SheetView
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cb_close = New System.Windows.Forms.Button
        Me.cb_query = New System.Windows.Forms.Button
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.fp_list, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 59.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(292, 266)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'fp_list
        '
        Me.fp_list.AccessibleDescription = "fp_list, Sheet1, Row 0, Column 0, "
        Me.fp_list.AllowColumnMove = True
        Me.fp_list.AllowRowMove = True
        Me.fp_list.BackColor = System.Drawing.Color.White
        Me.fp_list.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp_list.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fp_list.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fp_list.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.Location = New System.Drawing.Point(4, 63)
        Me.fp_list.Margin = New System.Windows.Forms.Padding(4)
        Me.fp_list.Name = "fp_list"
        Me.fp_list.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list.SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.Cells
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(284, 199)
        Me.fp_list.TabIndex = 1
        Me.fp_list.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_list.ColumnCount = 2
        Me.fps_list.ColumnHeader.RowCount = 2
        Me.fps_list.RowCount = 1
        Me.fps_list.RowHeader.ColumnCount = 0
        Me.fps_list.AllowNoteEdit = True
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Tag = ""
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Value = "商品"
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Value = "商品コード"
        Me.fps_list.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.Color.Black)
        Me.fps_list.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Get(0).Height = 27.0!
        Me.fps_list.ColumnHeader.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.Color.Black, System.Drawing.Color.Black)
        Me.fps_list.Columns.Get(0).CellType = CellType17
        Me.fps_list.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(0).Width = 166.0!
        Me.fps_list.Columns.Get(1).CellType = CellType18
        Me.fps_list.Columns.Get(1).Width = 89.0!
        Me.fps_list.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_list.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.DisplayZero = False
        Me.fps_list.FrozenColumnCount = 1
        Me.fps_list.GrayAreaBackColor = System.Drawing.Color.White
        Me.fps_list.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)), System.Drawing.Color.Black, System.Drawing.Color.Black)
        Me.fps_list.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
        Me.fps_list.PrintInfo.Footer = ""
        Me.fps_list.PrintInfo.Header = "/fz""14""/fb1/l分類別売上集計表"
        Me.fps_list.PrintInfo.Margin.Bottom = 50
        Me.fps_list.PrintInfo.Margin.Header = 40
        Me.fps_list.PrintInfo.Margin.Left = 50
        Me.fps_list.PrintInfo.Margin.Right = 50
        Me.fps_list.PrintInfo.Margin.Top = 70
        Me.fps_list.PrintInfo.Orientation = FarPoint.Win.Spread.PrintOrientation.Landscape
        Me.fps_list.PrintInfo.ShowBorder = False
        Me.fps_list.PrintInfo.ShowColumnHeaders = False
        Me.fps_list.PrintInfo.ShowGrid = False
        Me.fps_list.PrintInfo.ShowRowHeaders = False
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.LandscapeRule)
        Me.fps_list.PrintInfo.UseSmartPrint = True
        Me.fps_list.Protect = False
        Me.fps_list.RowHeader.Columns.Default.Resizable = True
        Me.fps_list.Rows.Default.Height = 25.0!
        Me.fps_list.SelectionBackColor = System.Drawing.SystemColors.Control
        Me.fps_list.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.Color.Black)
        Me.fp_list.SetViewportLeftColumn(0, 0, 1)
        Me.fp_list.SetActiveViewport(0, 0, -1)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_close)
        Me.Panel1.Controls.Add(Me.cb_query)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(286, 53)
        Me.Panel1.TabIndex = 0
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(125, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(7)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 53)
        Me.cb_close.TabIndex = 10
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_query
        '
        Me.cb_query.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_query.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_query.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_query.Location = New System.Drawing.Point(0, 0)
        Me.cb_query.Margin = New System.Windows.Forms.Padding(7)
        Me.cb_query.Name = "cb_query"
        Me.cb_query.Size = New System.Drawing.Size(125, 53)
        Me.cb_query.TabIndex = 7
        Me.cb_query.Text = "検索"
        Me.cb_query.UseVisualStyleBackColor = True
        '
        'FrmYoyakuJokyo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 266)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "FrmYoyakuJokyo"
        Me.Text = "予約状況照会"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cb_query As System.Windows.Forms.Button
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
End Class
