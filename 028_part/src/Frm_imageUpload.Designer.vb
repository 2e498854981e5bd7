<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_imageUpload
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
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_imageUpload))
        Dim DateTimeCellType2 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.pbRetrieve = New System.Windows.Forms.Button()
        Me.pbInsert = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.txtStatus = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.fp_list = New FarPoint.Win.Spread.FpSpread()
        Me.fps_list = New FarPoint.Win.Spread.SheetView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_rowdel = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pbRetrieve
        '
        Me.pbRetrieve.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbRetrieve.Dock = System.Windows.Forms.DockStyle.Left
        Me.pbRetrieve.Location = New System.Drawing.Point(284, 0)
        Me.pbRetrieve.Margin = New System.Windows.Forms.Padding(4)
        Me.pbRetrieve.Name = "pbRetrieve"
        Me.pbRetrieve.Size = New System.Drawing.Size(128, 60)
        Me.pbRetrieve.TabIndex = 24
        Me.pbRetrieve.Text = "ファイル表示"
        '
        'pbInsert
        '
        Me.pbInsert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbInsert.Dock = System.Windows.Forms.DockStyle.Left
        Me.pbInsert.Location = New System.Drawing.Point(0, 0)
        Me.pbInsert.Margin = New System.Windows.Forms.Padding(4)
        Me.pbInsert.Name = "pbInsert"
        Me.pbInsert.Size = New System.Drawing.Size(156, 60)
        Me.pbInsert.TabIndex = 22
        Me.pbInsert.Text = "添付ファイル追加"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Multiselect = True
        '
        'txtStatus
        '
        Me.txtStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtStatus.Location = New System.Drawing.Point(4, 358)
        Me.txtStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.ReadOnly = True
        Me.txtStatus.Size = New System.Drawing.Size(986, 23)
        Me.txtStatus.TabIndex = 31
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtStatus, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 66.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(994, 382)
        Me.TableLayoutPanel1.TabIndex = 32
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.fp_list)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 69)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(988, 282)
        Me.Panel2.TabIndex = 0
        '
        'fp_list
        '
        Me.fp_list.AccessibleDescription = "fp_list, Sheet1, Row 0, Column 0, "
        Me.fp_list.BackColor = System.Drawing.SystemColors.Control
        Me.fp_list.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fp_list.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.Location = New System.Drawing.Point(0, 0)
        Me.fp_list.Name = "fp_list"
        Me.fp_list.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(988, 282)
        Me.fp_list.TabIndex = 0
        Me.fp_list.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_list.ColumnCount = 5
        Me.fps_list.RowCount = 1
        Me.fps_list.RowHeader.ColumnCount = 0
        Me.fps_list.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1
        Me.fps_list.AllowNoteEdit = True
        Me.fps_list.Cells.Get(0, 2).Value = New Date(2010, 2, 24, 23, 1, 54, 0)
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Value = "ID"
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Value = "ファイル名"
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).Value = "登録日"
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).Value = "更新日"
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).Value = "サイズ"
        Me.fps_list.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.Columns.Get(0).CellType = TextCellType1
        Me.fps_list.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(0).Label = "ID"
        Me.fps_list.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(0).Width = 68.0!
        Me.fps_list.Columns.Get(1).CellType = TextCellType2
        Me.fps_list.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(1).Label = "ファイル名"
        Me.fps_list.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(1).Width = 336.0!
        DateTimeCellType1.Calendar = CType(resources.GetObject("DateTimeCellType1.Calendar"), System.Globalization.Calendar)
        DateTimeCellType1.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType1.DateDefault = New Date(2010, 2, 24, 23, 2, 15, 0)
        DateTimeCellType1.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.ShortDateWithTime
        DateTimeCellType1.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType1.TimeDefault = New Date(2010, 2, 24, 23, 2, 15, 0)
        Me.fps_list.Columns.Get(2).CellType = DateTimeCellType1
        Me.fps_list.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(2).Label = "登録日"
        Me.fps_list.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(2).Width = 165.0!
        DateTimeCellType2.Calendar = CType(resources.GetObject("DateTimeCellType2.Calendar"), System.Globalization.Calendar)
        DateTimeCellType2.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType2.DateDefault = New Date(2010, 2, 24, 23, 2, 15, 0)
        DateTimeCellType2.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.ShortDateWithTime
        DateTimeCellType2.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType2.TimeDefault = New Date(2010, 2, 24, 23, 2, 15, 0)
        Me.fps_list.Columns.Get(3).CellType = DateTimeCellType2
        Me.fps_list.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(3).Label = "更新日"
        Me.fps_list.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(3).Visible = False
        Me.fps_list.Columns.Get(3).Width = 165.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 9999999999.0R
        NumberCellType1.MinimumValue = -999999999.0R
        NumberCellType1.Separator = ","
        NumberCellType1.ShowSeparator = True
        Me.fps_list.Columns.Get(4).CellType = NumberCellType1
        Me.fps_list.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(4).Label = "サイズ"
        Me.fps_list.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(4).Visible = False
        Me.fps_list.Columns.Get(4).Width = 119.0!
        Me.fps_list.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.fps_list.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.fps_list.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_list.OperationMode = FarPoint.Win.Spread.OperationMode.MultiSelect
        Me.fps_list.RowHeader.Columns.Default.Resizable = False
        Me.fps_list.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.RowHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fps_list.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.Rows.Default.Height = 25.0!
        Me.fps_list.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
        Me.fps_list.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fps_list.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.SheetCornerStyle.Parent = "CornerDefault"
        Me.fps_list.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_close)
        Me.Panel1.Controls.Add(Me.pbRetrieve)
        Me.Panel1.Controls.Add(Me.cb_rowdel)
        Me.Panel1.Controls.Add(Me.pbInsert)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(988, 60)
        Me.Panel1.TabIndex = 32
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Location = New System.Drawing.Point(412, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(128, 60)
        Me.cb_close.TabIndex = 26
        Me.cb_close.Text = "戻る"
        '
        'cb_rowdel
        '
        Me.cb_rowdel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_rowdel.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_rowdel.Location = New System.Drawing.Point(156, 0)
        Me.cb_rowdel.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_rowdel.Name = "cb_rowdel"
        Me.cb_rowdel.Size = New System.Drawing.Size(128, 60)
        Me.cb_rowdel.TabIndex = 25
        Me.cb_rowdel.Text = "行削除"
        '
        'Frm_imageUpload
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(994, 382)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm_imageUpload"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "添付ファイル"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pbRetrieve As System.Windows.Forms.Button
    Friend WithEvents pbInsert As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtStatus As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents cb_rowdel As System.Windows.Forms.Button

End Class
