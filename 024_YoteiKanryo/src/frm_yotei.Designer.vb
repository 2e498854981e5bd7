<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_yotei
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
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.cb_barcode_calendar = New System.Windows.Forms.Button
        Me.dtp_hassou = New ExTextBoxs.ExTextBox
        Me.fp_list2 = New FarPoint.Win.Spread.FpSpread
        Me.fps_list2 = New FarPoint.Win.Spread.SheetView
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cb_close = New System.Windows.Forms.Button
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.fp_list2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(3, 62)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1010, 360)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TableLayoutPanel3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 34)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1002, 322)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "バーコードリーダー使用　"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Panel3, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.fp_list2, 0, 1)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 44.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(996, 316)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.cb_barcode_calendar)
        Me.Panel3.Controls.Add(Me.dtp_hassou)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(990, 38)
        Me.Panel3.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(94, 24)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "予定日:"
        '
        'cb_barcode_calendar
        '
        Me.cb_barcode_calendar.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_barcode_calendar.Location = New System.Drawing.Point(239, 2)
        Me.cb_barcode_calendar.Name = "cb_barcode_calendar"
        Me.cb_barcode_calendar.Size = New System.Drawing.Size(30, 33)
        Me.cb_barcode_calendar.TabIndex = 19
        Me.cb_barcode_calendar.Text = "▼"
        Me.cb_barcode_calendar.UseVisualStyleBackColor = True
        '
        'dtp_hassou
        '
        Me.dtp_hassou.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Date
        Me.dtp_hassou.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dtp_hassou.Format = "yyyy/MM/dd"
        Me.dtp_hassou.GetNonFormatText = "20091231"
        Me.dtp_hassou.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.dtp_hassou.Location = New System.Drawing.Point(103, 3)
        Me.dtp_hassou.MaxLength = 10
        Me.dtp_hassou.Name = "dtp_hassou"
        Me.dtp_hassou.OriginalBackColor = System.Drawing.Color.White
        Me.dtp_hassou.OriginalText = "2009/12/31"
        Me.dtp_hassou.Size = New System.Drawing.Size(135, 31)
        Me.dtp_hassou.TabIndex = 18
        Me.dtp_hassou.Text = "2009/12/31"
        Me.dtp_hassou.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'fp_list2
        '
        Me.fp_list2.AccessibleDescription = "fp_list2, Sheet1, Row 0, Column 0, "
        Me.fp_list2.BackColor = System.Drawing.SystemColors.Control
        Me.fp_list2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.fp_list2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fp_list2.EditModePermanent = True
        Me.fp_list2.EditModeReplace = True
        Me.fp_list2.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list2.Location = New System.Drawing.Point(3, 47)
        Me.fp_list2.Name = "fp_list2"
        Me.fp_list2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list2})
        Me.fp_list2.Size = New System.Drawing.Size(990, 266)
        Me.fp_list2.TabIndex = 3
        Me.fp_list2.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fps_list2
        '
        Me.fps_list2.Reset()
        Me.fps_list2.SheetName = "Sheet1"
        Me.fps_list2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_list2.ColumnCount = 5
        Me.fps_list2.RowCount = 1
        Me.fps_list2.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1
        Me.fps_list2.AllowNoteEdit = True
        Me.fps_list2.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Lavender
        Me.fps_list2.AlternatingRows.Get(1).BackColor = System.Drawing.Color.WhiteSmoke
        Me.fps_list2.ColumnHeader.Cells.Get(0, 0).Value = "問い合わせ番号"
        Me.fps_list2.ColumnHeader.Cells.Get(0, 1).Value = "登録状況"
        Me.fps_list2.ColumnHeader.Cells.Get(0, 2).Value = "受付番号"
        Me.fps_list2.ColumnHeader.Cells.Get(0, 3).Value = "行番号"
        Me.fps_list2.ColumnHeader.Cells.Get(0, 4).Value = "受付日"
        Me.fps_list2.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fps_list2.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list2.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list2.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list2.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list2.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fps_list2.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fps_list2.ColumnHeader.Rows.Get(0).Height = 26.0!
        Me.fps_list2.Columns.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fps_list2.Columns.Get(0).CellType = TextCellType1
        Me.fps_list2.Columns.Get(0).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list2.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list2.Columns.Get(0).Label = "問い合わせ番号"
        Me.fps_list2.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list2.Columns.Get(0).Width = 156.0!
        Me.fps_list2.Columns.Get(1).CellType = TextCellType2
        Me.fps_list2.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list2.Columns.Get(1).Label = "登録状況"
        Me.fps_list2.Columns.Get(1).Locked = True
        Me.fps_list2.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list2.Columns.Get(1).Width = 487.0!
        Me.fps_list2.Columns.Get(2).CellType = TextCellType3
        Me.fps_list2.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list2.Columns.Get(2).Label = "受付番号"
        Me.fps_list2.Columns.Get(2).Locked = True
        Me.fps_list2.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list2.Columns.Get(2).Width = 85.0!
        Me.fps_list2.Columns.Get(3).CellType = TextCellType4
        Me.fps_list2.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list2.Columns.Get(3).Label = "行番号"
        Me.fps_list2.Columns.Get(3).Locked = True
        Me.fps_list2.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list2.Columns.Get(3).Width = 68.0!
        Me.fps_list2.Columns.Get(4).CellType = TextCellType5
        Me.fps_list2.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list2.Columns.Get(4).Label = "受付日"
        Me.fps_list2.Columns.Get(4).Locked = True
        Me.fps_list2.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list2.Columns.Get(4).Width = 99.0!
        Me.fps_list2.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.fps_list2.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list2.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.fps_list2.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_list2.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.fps_list2.RowHeader.Columns.Default.Resizable = False
        Me.fps_list2.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fps_list2.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list2.RowHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list2.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list2.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fps_list2.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fps_list2.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fps_list2.Rows.Default.Height = 26.0!
        Me.fps_list2.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list2.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list2.SheetCornerStyle.Parent = "CornerDefault"
        Me.fps_list2.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.fps_list2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb_close)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1010, 53)
        Me.Panel2.TabIndex = 2
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(0, 0)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 53)
        Me.cb_close.TabIndex = 1
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.TabControl1, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 59.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1016, 425)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'frm_yotei
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 425)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frm_yotei"
        Me.Text = "発送完了登録"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.fp_list2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents cb_barcode_calendar As System.Windows.Forms.Button
    Friend WithEvents dtp_hassou As ExTextBoxs.ExTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents fp_list2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list2 As FarPoint.Win.Spread.SheetView
End Class
