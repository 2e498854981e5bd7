<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Uct_cust_irai
	Inherits System.Windows.Forms.UserControl

	'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()>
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
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
		Dim ButtonCellType18 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
		Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim MaskCellType11 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
		Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
		Me.fp_list = New FarPoint.Win.Spread.FpSpread()
		Me.fps_list = New FarPoint.Win.Spread.SheetView()
		CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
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
		Me.fp_list.Location = New System.Drawing.Point(0, 0)
		Me.fp_list.Name = "fp_list"
		Me.fp_list.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
		Me.fp_list.Size = New System.Drawing.Size(734, 478)
		Me.fp_list.TabIndex = 2
		Me.fp_list.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
		Me.fp_list.VisualStyles = FarPoint.Win.VisualStyles.[On]
		'
		'fps_list
		'
		Me.fps_list.Reset()
		Me.fps_list.SheetName = "Sheet1"
		Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
		Me.fps_list.ColumnCount = 9
		Me.fps_list.RowCount = 1
		Me.fps_list.RowHeader.ColumnCount = 0
		Me.fps_list.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1
		Me.fps_list.AllowNoteEdit = True
		Me.fps_list.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Lavender
		Me.fps_list.AlternatingRows.Get(1).BackColor = System.Drawing.Color.WhiteSmoke
		Me.fps_list.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.fps_list.ColumnHeader.Cells.Get(0, 0).ForeColor = System.Drawing.Color.White
		Me.fps_list.ColumnHeader.Cells.Get(0, 0).Value = " "
		Me.fps_list.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.fps_list.ColumnHeader.Cells.Get(0, 1).ForeColor = System.Drawing.Color.White
		Me.fps_list.ColumnHeader.Cells.Get(0, 1).Value = "お客様名"
		Me.fps_list.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.fps_list.ColumnHeader.Cells.Get(0, 2).ForeColor = System.Drawing.Color.White
		Me.fps_list.ColumnHeader.Cells.Get(0, 2).Value = "郵便番号"
		Me.fps_list.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.fps_list.ColumnHeader.Cells.Get(0, 3).ForeColor = System.Drawing.Color.White
		Me.fps_list.ColumnHeader.Cells.Get(0, 3).Value = "県"
		Me.fps_list.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
		Me.fps_list.ColumnHeader.Cells.Get(0, 4).ForeColor = System.Drawing.Color.White
		Me.fps_list.ColumnHeader.Cells.Get(0, 4).Value = "住所1"
		Me.fps_list.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
		Me.fps_list.ColumnHeader.Cells.Get(0, 5).ForeColor = System.Drawing.Color.White
		Me.fps_list.ColumnHeader.Cells.Get(0, 5).Value = "住所2"
		Me.fps_list.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
		Me.fps_list.ColumnHeader.Cells.Get(0, 6).ForeColor = System.Drawing.Color.White
		Me.fps_list.ColumnHeader.Cells.Get(0, 6).Value = "電話番号"
		Me.fps_list.ColumnHeader.Cells.Get(0, 7).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.fps_list.ColumnHeader.Cells.Get(0, 7).ForeColor = System.Drawing.Color.White
		Me.fps_list.ColumnHeader.Cells.Get(0, 7).Value = "お客様番号"
		Me.fps_list.ColumnHeader.Cells.Get(0, 8).Value = "DBコード"
		Me.fps_list.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
		Me.fps_list.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
		Me.fps_list.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.fps_list.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
		Me.fps_list.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
		Me.fps_list.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
		Me.fps_list.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
		Me.fps_list.ColumnHeader.Rows.Get(0).Height = 26.0!
		ButtonCellType18.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
		ButtonCellType18.ShadowSize = 3
		ButtonCellType18.Text = "組み合せ解除"
		Me.fps_list.Columns.Get(0).CellType = ButtonCellType18
		Me.fps_list.Columns.Get(0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.fps_list.Columns.Get(0).Label = " "
		Me.fps_list.Columns.Get(0).Locked = False
		Me.fps_list.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
		Me.fps_list.Columns.Get(0).Width = 110.0!
		Me.fps_list.Columns.Get(1).AllowAutoSort = True
		TextCellType11.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
		TextCellType11.MaxLength = 50
		Me.fps_list.Columns.Get(1).CellType = TextCellType11
		Me.fps_list.Columns.Get(1).Label = "お客様名"
		Me.fps_list.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
		Me.fps_list.Columns.Get(1).Width = 170.0!
		Me.fps_list.Columns.Get(2).AllowAutoSort = True
		MaskCellType11.Mask = "###-####"
		MaskCellType11.StringTrim = System.Drawing.StringTrimming.Word
		Me.fps_list.Columns.Get(2).CellType = MaskCellType11
		Me.fps_list.Columns.Get(2).Label = "郵便番号"
		Me.fps_list.Columns.Get(2).Width = 95.0!
		Me.fps_list.Columns.Get(3).AllowAutoSort = True
		TextCellType12.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
		TextCellType12.MaxLength = 50
		Me.fps_list.Columns.Get(3).CellType = TextCellType12
		Me.fps_list.Columns.Get(3).Label = "県"
		Me.fps_list.Columns.Get(3).Width = 73.0!
		Me.fps_list.Columns.Get(4).AllowAutoSort = True
		TextCellType13.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
		TextCellType13.MaxLength = 50
		Me.fps_list.Columns.Get(4).CellType = TextCellType13
		Me.fps_list.Columns.Get(4).Label = "住所1"
		Me.fps_list.Columns.Get(4).Width = 180.0!
		Me.fps_list.Columns.Get(5).AllowAutoSort = True
		TextCellType14.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
		TextCellType14.MaxLength = 50
		Me.fps_list.Columns.Get(5).CellType = TextCellType14
		Me.fps_list.Columns.Get(5).Label = "住所2"
		Me.fps_list.Columns.Get(5).Width = 180.0!
		Me.fps_list.Columns.Get(6).AllowAutoSort = True
		TextCellType15.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
		TextCellType15.MaxLength = 15
		Me.fps_list.Columns.Get(6).CellType = TextCellType15
		Me.fps_list.Columns.Get(6).Label = "電話番号"
		Me.fps_list.Columns.Get(6).Width = 113.0!
		Me.fps_list.Columns.Get(7).AllowAutoSort = True
		Me.fps_list.Columns.Get(7).CellType = TextCellType16
		Me.fps_list.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
		Me.fps_list.Columns.Get(7).Label = "お客様番号"
		Me.fps_list.Columns.Get(7).Locked = True
		Me.fps_list.Columns.Get(7).Width = 111.0!
		NumberCellType9.DecimalPlaces = 0
		NumberCellType9.MaximumValue = 9999999.0R
		NumberCellType9.MinimumValue = 0R
		Me.fps_list.Columns.Get(8).CellType = NumberCellType9
		Me.fps_list.Columns.Get(8).Label = "DBコード"
		Me.fps_list.Columns.Get(8).Width = 82.0!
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
		'Uct_cust_irai
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.Controls.Add(Me.fp_list)
		Me.Name = "Uct_cust_irai"
		Me.Size = New System.Drawing.Size(734, 478)
		CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
	Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
End Class
