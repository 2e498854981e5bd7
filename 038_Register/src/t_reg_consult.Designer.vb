<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class t_reg_consult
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(t_reg_consult))
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cb_close = New System.Windows.Forms.Button
        Me.cb_save = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.b_search = New System.Windows.Forms.Button
        Me.cbx_reg = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.mtb_dt = New System.Windows.Forms.MaskedTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.fp_list = New FarPoint.Win.Spread.FpSpread
        Me.fps_list = New FarPoint.Win.Spread.SheetView
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.fp_list, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(5)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 61.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 59.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1016, 514)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_close)
        Me.Panel1.Controls.Add(Me.cb_save)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel1.Location = New System.Drawing.Point(5, 460)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1006, 49)
        Me.Panel1.TabIndex = 3
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Location = New System.Drawing.Point(125, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(8)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 49)
        Me.cb_close.TabIndex = 1
        Me.cb_close.Text = "閉じる"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_save
        '
        Me.cb_save.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_save.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_save.Location = New System.Drawing.Point(0, 0)
        Me.cb_save.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_save.Name = "cb_save"
        Me.cb_save.Size = New System.Drawing.Size(125, 49)
        Me.cb_save.TabIndex = 2
        Me.cb_save.Text = "データ出力"
        Me.cb_save.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.b_search)
        Me.Panel2.Controls.Add(Me.cbx_reg)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.mtb_dt)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1010, 55)
        Me.Panel2.TabIndex = 1
        '
        'b_search
        '
        Me.b_search.Cursor = System.Windows.Forms.Cursors.Hand
        Me.b_search.Location = New System.Drawing.Point(384, 8)
        Me.b_search.Name = "b_search"
        Me.b_search.Size = New System.Drawing.Size(112, 38)
        Me.b_search.TabIndex = 26
        Me.b_search.Text = "表示"
        Me.b_search.UseVisualStyleBackColor = True
        '
        'cbx_reg
        '
        Me.cbx_reg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbx_reg.FormattingEnabled = True
        Me.cbx_reg.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.cbx_reg.Location = New System.Drawing.Point(290, 15)
        Me.cbx_reg.Name = "cbx_reg"
        Me.cbx_reg.Size = New System.Drawing.Size(60, 24)
        Me.cbx_reg.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(204, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 22)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "レジ番号:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mtb_dt
        '
        Me.mtb_dt.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.mtb_dt.Location = New System.Drawing.Point(73, 16)
        Me.mtb_dt.Mask = "0000/00/00"
        Me.mtb_dt.Name = "mtb_dt"
        Me.mtb_dt.Size = New System.Drawing.Size(89, 23)
        Me.mtb_dt.TabIndex = 4
        Me.mtb_dt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.mtb_dt.ValidatingType = GetType(Date)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(19, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 22)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "日付:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fp_list
        '
        Me.fp_list.AccessibleDescription = "fp_list, Sheet1, Row 0, Column 0, "
        Me.fp_list.BackColor = System.Drawing.SystemColors.Control
        Me.fp_list.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fp_list.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fp_list.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.Location = New System.Drawing.Point(3, 64)
        Me.fp_list.Name = "fp_list"
        Me.fp_list.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list.SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.None
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(1010, 388)
        Me.fp_list.TabIndex = 2
        Me.fp_list.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_list.ColumnCount = 12
        Me.fps_list.RowCount = 1
        Me.fps_list.RowHeader.ColumnCount = 0
        Me.fps_list.AllowNoteEdit = True
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Value = "伝票番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Value = "発行時刻"
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).Value = "発送"
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).Value = "問い合わせ番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).Value = "商品"
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).Value = "単価"
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).Value = "数量"
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).Value = "金額"
        Me.fps_list.ColumnHeader.Cells.Get(0, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.ColumnHeader.Cells.Get(0, 8).Value = "合計"
        Me.fps_list.ColumnHeader.Cells.Get(0, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.ColumnHeader.Cells.Get(0, 9).Value = "お預かり"
        Me.fps_list.ColumnHeader.Cells.Get(0, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.ColumnHeader.Cells.Get(0, 10).Value = "おつり"
        Me.fps_list.ColumnHeader.Cells.Get(0, 11).Value = "宅配№"
        Me.fps_list.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.ColumnHeader.Rows.Get(0).Height = 25.0!
        Me.fps_list.Columns.Get(0).CellType = TextCellType1
        Me.fps_list.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(0).Label = "伝票番号"
        Me.fps_list.Columns.Get(0).Width = 73.0!
        DateTimeCellType1.Calendar = CType(resources.GetObject("DateTimeCellType1.Calendar"), System.Globalization.Calendar)
        DateTimeCellType1.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType1.DateDefault = New Date(2008, 7, 23, 15, 12, 27, 0)
        DateTimeCellType1.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.UserDefined
        DateTimeCellType1.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType1.TimeDefault = New Date(2008, 7, 23, 15, 12, 27, 0)
        DateTimeCellType1.UserDefinedFormat = "HH:mm:ss"
        Me.fps_list.Columns.Get(1).CellType = DateTimeCellType1
        Me.fps_list.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(1).Label = "発行時刻"
        Me.fps_list.Columns.Get(1).Width = 73.0!
        Me.fps_list.Columns.Get(2).CellType = TextCellType2
        Me.fps_list.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(2).Label = "発送"
        Me.fps_list.Columns.Get(2).Visible = False
        Me.fps_list.Columns.Get(2).Width = 72.0!
        Me.fps_list.Columns.Get(3).CellType = TextCellType3
        Me.fps_list.Columns.Get(3).Label = "問い合わせ番号"
        Me.fps_list.Columns.Get(3).Visible = False
        Me.fps_list.Columns.Get(3).Width = 128.0!
        Me.fps_list.Columns.Get(4).CellType = TextCellType4
        Me.fps_list.Columns.Get(4).Label = "商品"
        Me.fps_list.Columns.Get(4).Width = 168.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 999999.0R
        NumberCellType1.MinimumValue = -999999.0R
        NumberCellType1.ShowSeparator = True
        Me.fps_list.Columns.Get(5).CellType = NumberCellType1
        Me.fps_list.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(5).Label = "単価"
        Me.fps_list.Columns.Get(5).Width = 64.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 99999.0R
        NumberCellType2.MinimumValue = -99999.0R
        NumberCellType2.ShowSeparator = True
        Me.fps_list.Columns.Get(6).CellType = NumberCellType2
        Me.fps_list.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(6).Label = "数量"
        Me.fps_list.Columns.Get(6).Width = 56.0!
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.MaximumValue = 9999999.0R
        NumberCellType3.MinimumValue = -9999999.0R
        NumberCellType3.ShowSeparator = True
        Me.fps_list.Columns.Get(7).CellType = NumberCellType3
        Me.fps_list.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(7).Label = "金額"
        Me.fps_list.Columns.Get(7).Width = 80.0!
        NumberCellType4.DecimalPlaces = 0
        NumberCellType4.MaximumValue = 9999999.0R
        NumberCellType4.MinimumValue = -9999999.0R
        NumberCellType4.ShowSeparator = True
        Me.fps_list.Columns.Get(8).CellType = NumberCellType4
        Me.fps_list.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(8).Label = "合計"
        Me.fps_list.Columns.Get(8).Width = 80.0!
        NumberCellType5.DecimalPlaces = 0
        NumberCellType5.MaximumValue = 9999999.0R
        NumberCellType5.MinimumValue = -9999999.0R
        NumberCellType5.ShowSeparator = True
        Me.fps_list.Columns.Get(9).CellType = NumberCellType5
        Me.fps_list.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(9).Label = "お預かり"
        Me.fps_list.Columns.Get(9).Width = 80.0!
        NumberCellType6.DecimalPlaces = 0
        NumberCellType6.MaximumValue = 9999999.0R
        NumberCellType6.MinimumValue = -9999999.0R
        NumberCellType6.ShowSeparator = True
        Me.fps_list.Columns.Get(10).CellType = NumberCellType6
        Me.fps_list.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(10).Label = "おつり"
        Me.fps_list.Columns.Get(10).Width = 80.0!
        Me.fps_list.Columns.Get(11).CellType = TextCellType5
        Me.fps_list.Columns.Get(11).Label = "宅配№"
        Me.fps_list.Columns.Get(11).Visible = False
        Me.fps_list.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_list.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
        Me.fps_list.PrintInfo.Footer = ""
        Me.fps_list.PrintInfo.Header = "/fz""14""/fb1/lレジ記録参照/n/n"
        Me.fps_list.PrintInfo.Margin.Bottom = 50
        Me.fps_list.PrintInfo.Margin.Header = 50
        Me.fps_list.PrintInfo.Margin.Left = 50
        Me.fps_list.PrintInfo.Margin.Right = 50
        Me.fps_list.PrintInfo.Margin.Top = 100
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
        Me.fps_list.PrintInfo.SmartPrintRules.Add(New FarPoint.Win.Spread.BestFitColumnRule)
        Me.fps_list.Protect = False
        Me.fps_list.RowHeader.Columns.Default.Resizable = True
        Me.fps_list.Rows.Default.Height = 25.0!
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        't_reg_consult
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 514)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "t_reg_consult"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "レジ記録参照"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbx_reg As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents mtb_dt As System.Windows.Forms.MaskedTextBox
    Friend WithEvents b_search As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cb_save As System.Windows.Forms.Button
    Friend WithEvents cb_close As System.Windows.Forms.Button
End Class
