<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Uct_lookup_cust
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために disposeをオーバーライドします。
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
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType2 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType3 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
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
        Me.fp_list.Size = New System.Drawing.Size(443, 445)
        Me.fp_list.TabIndex = 2
        Me.fp_list.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_list.ColumnCount = 15
        Me.fps_list.RowCount = 1
        Me.fps_list.RowHeader.ColumnCount = 0
        Me.fps_list.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1
        Me.fps_list.AllowNoteEdit = True
        Me.fps_list.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Lavender
        Me.fps_list.AlternatingRows.Get(1).BackColor = System.Drawing.Color.WhiteSmoke
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Value = "お客様名"
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Value = "郵便番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).Value = "住所1"
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).Value = "電話番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).Value = "様方/会社名"
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).Value = "ｶﾅ"
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).Value = "県"
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).Value = "住所2"
        Me.fps_list.ColumnHeader.Cells.Get(0, 8).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 8).Value = "FAX番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 9).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 9).Value = "お客様番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 10).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 10).Value = "依頼主"
        Me.fps_list.ColumnHeader.Cells.Get(0, 11).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 11).Value = "届け先"
        Me.fps_list.ColumnHeader.Cells.Get(0, 12).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 12).Value = "請求先"
        Me.fps_list.ColumnHeader.Cells.Get(0, 13).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 13).Value = "id"
        Me.fps_list.ColumnHeader.Cells.Get(0, 14).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 14).Value = "name"
        Me.fps_list.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Get(0).Height = 26.0!
        Me.fps_list.Columns.Get(0).AllowAutoSort = True
        Me.fps_list.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(0).Label = "お客様名"
        Me.fps_list.Columns.Get(0).Width = 177.0!
        Me.fps_list.Columns.Get(1).AllowAutoSort = True
        MaskCellType1.Mask = "###-####"
        MaskCellType1.StringTrim = System.Drawing.StringTrimming.Word
        Me.fps_list.Columns.Get(1).CellType = MaskCellType1
        Me.fps_list.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(1).Label = "郵便番号"
        Me.fps_list.Columns.Get(1).Width = 96.0!
        Me.fps_list.Columns.Get(2).AllowAutoSort = True
        Me.fps_list.Columns.Get(2).CellType = TextCellType1
        Me.fps_list.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(2).Label = "住所1"
        Me.fps_list.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(2).Width = 177.0!
        Me.fps_list.Columns.Get(3).AllowAutoSort = True
        Me.fps_list.Columns.Get(3).CellType = TextCellType2
        Me.fps_list.Columns.Get(3).Label = "電話番号"
        Me.fps_list.Columns.Get(3).Width = 120.0!
        Me.fps_list.Columns.Get(4).AllowAutoSort = True
        Me.fps_list.Columns.Get(4).CellType = TextCellType3
        Me.fps_list.Columns.Get(4).Label = "様方/会社名"
        Me.fps_list.Columns.Get(4).Width = 147.0!
        Me.fps_list.Columns.Get(5).AllowAutoSort = True
        Me.fps_list.Columns.Get(5).CellType = TextCellType4
        Me.fps_list.Columns.Get(5).Label = "ｶﾅ"
        Me.fps_list.Columns.Get(5).Width = 147.0!
        Me.fps_list.Columns.Get(6).AllowAutoSort = True
        Me.fps_list.Columns.Get(6).CellType = TextCellType5
        Me.fps_list.Columns.Get(6).Label = "県"
        Me.fps_list.Columns.Get(6).Width = 73.0!
        Me.fps_list.Columns.Get(7).AllowAutoSort = True
        Me.fps_list.Columns.Get(7).CellType = TextCellType6
        Me.fps_list.Columns.Get(7).Label = "住所2"
        Me.fps_list.Columns.Get(7).Width = 147.0!
        Me.fps_list.Columns.Get(8).AllowAutoSort = True
        Me.fps_list.Columns.Get(8).CellType = TextCellType7
        Me.fps_list.Columns.Get(8).Label = "FAX番号"
        Me.fps_list.Columns.Get(8).Width = 120.0!
        Me.fps_list.Columns.Get(9).AllowAutoSort = True
        Me.fps_list.Columns.Get(9).CellType = TextCellType8
        Me.fps_list.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(9).Label = "お客様番号"
        Me.fps_list.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(9).Width = 112.0!
        Me.fps_list.Columns.Get(10).AllowAutoSort = True
        Me.fps_list.Columns.Get(10).CellType = CheckBoxCellType1
        Me.fps_list.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(10).Label = "依頼主"
        Me.fps_list.Columns.Get(10).Width = 77.0!
        Me.fps_list.Columns.Get(11).AllowAutoSort = True
        Me.fps_list.Columns.Get(11).CellType = CheckBoxCellType2
        Me.fps_list.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(11).Label = "届け先"
        Me.fps_list.Columns.Get(11).Width = 77.0!
        Me.fps_list.Columns.Get(12).AllowAutoSort = True
        Me.fps_list.Columns.Get(12).CellType = CheckBoxCellType3
        Me.fps_list.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(12).Label = "請求先"
        Me.fps_list.Columns.Get(12).Width = 77.0!
        Me.fps_list.Columns.Get(14).CellType = TextCellType9
        Me.fps_list.Columns.Get(14).Label = "name"
        Me.fps_list.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.fps_list.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.fps_list.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_list.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.LockForeColor = System.Drawing.Color.Black
        Me.fps_list.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.fps_list.PrintInfo.ZoomFactor = 1.0!
        Me.fps_list.RowHeader.Columns.Default.Resizable = False
        Me.fps_list.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.RowHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fps_list.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.Rows.Default.Height = 26.0!
        Me.fps_list.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.SheetCornerStyle.Parent = "CornerDefault"
        Me.fps_list.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Uct_lookup_cust
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.fp_list)
        Me.Name = "Uct_lookup_cust"
        Me.Size = New System.Drawing.Size(443, 445)
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Public WithEvents fps_list As FarPoint.Win.Spread.SheetView
End Class
