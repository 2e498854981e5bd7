<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Uct_cust_todoke
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Dim ButtonCellType2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.fp_list = New FarPoint.Win.Spread.FpSpread()
        Me.fps_list = New FarPoint.Win.Spread.SheetView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cb_print = New System.Windows.Forms.Button()
        Me.cb_new = New System.Windows.Forms.Button()
        Me.cb_combi = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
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
        Me.TableLayoutPanel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(557, 421)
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
        Me.fp_list.Location = New System.Drawing.Point(3, 38)
        Me.fp_list.Name = "fp_list"
        Me.fp_list.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(551, 380)
        Me.fp_list.TabIndex = 3
        Me.fp_list.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_list.ColumnCount = 10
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
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Value = " "
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).Value = "お客様名"
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).Value = "郵便番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).Value = "県"
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).Value = "住所1"
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).Value = "住所2"
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).Value = "電話番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 8).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 8).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 8).Value = "お客様番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 9).Value = "DBコード"
        Me.fps_list.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Get(0).Height = 26.0!
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.ShadowSize = 3
        ButtonCellType1.Text = "組み合せ解除"
        Me.fps_list.Columns.Get(0).CellType = ButtonCellType1
        Me.fps_list.Columns.Get(0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Columns.Get(0).Label = " "
        Me.fps_list.Columns.Get(0).Locked = False
        Me.fps_list.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(0).Width = 110.0!
        ButtonCellType2.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType2.ShadowSize = 3
        ButtonCellType2.Text = "お客様参照"
        Me.fps_list.Columns.Get(1).CellType = ButtonCellType2
        Me.fps_list.Columns.Get(1).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.fps_list.Columns.Get(1).Label = " "
        Me.fps_list.Columns.Get(1).Locked = False
        Me.fps_list.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(1).Width = 98.0!
        Me.fps_list.Columns.Get(2).AllowAutoSort = True
        TextCellType1.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType1.MaxLength = 50
        Me.fps_list.Columns.Get(2).CellType = TextCellType1
        Me.fps_list.Columns.Get(2).Label = "お客様名"
        Me.fps_list.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(2).Width = 170.0!
        Me.fps_list.Columns.Get(3).AllowAutoSort = True
        MaskCellType1.Mask = "###-####"
        MaskCellType1.StringTrim = System.Drawing.StringTrimming.Word
        Me.fps_list.Columns.Get(3).CellType = MaskCellType1
        Me.fps_list.Columns.Get(3).Label = "郵便番号"
        Me.fps_list.Columns.Get(3).Width = 95.0!
        Me.fps_list.Columns.Get(4).AllowAutoSort = True
        TextCellType2.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType2.MaxLength = 50
        Me.fps_list.Columns.Get(4).CellType = TextCellType2
        Me.fps_list.Columns.Get(4).Label = "県"
        Me.fps_list.Columns.Get(4).Width = 73.0!
        Me.fps_list.Columns.Get(5).AllowAutoSort = True
        TextCellType3.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType3.MaxLength = 50
        Me.fps_list.Columns.Get(5).CellType = TextCellType3
        Me.fps_list.Columns.Get(5).Label = "住所1"
        Me.fps_list.Columns.Get(5).Width = 180.0!
        Me.fps_list.Columns.Get(6).AllowAutoSort = True
        TextCellType4.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType4.MaxLength = 50
        Me.fps_list.Columns.Get(6).CellType = TextCellType4
        Me.fps_list.Columns.Get(6).Label = "住所2"
        Me.fps_list.Columns.Get(6).Width = 180.0!
        Me.fps_list.Columns.Get(7).AllowAutoSort = True
        TextCellType5.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType5.MaxLength = 15
        Me.fps_list.Columns.Get(7).CellType = TextCellType5
        Me.fps_list.Columns.Get(7).Label = "電話番号"
        Me.fps_list.Columns.Get(7).Width = 113.0!
        Me.fps_list.Columns.Get(8).AllowAutoSort = True
        Me.fps_list.Columns.Get(8).CellType = TextCellType6
        Me.fps_list.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(8).Label = "お客様番号"
        Me.fps_list.Columns.Get(8).Locked = True
        Me.fps_list.Columns.Get(8).Width = 111.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 9999999.0R
        NumberCellType1.MinimumValue = 0.0R
        Me.fps_list.Columns.Get(9).CellType = NumberCellType1
        Me.fps_list.Columns.Get(9).Label = "DBコード"
        Me.fps_list.Columns.Get(9).Width = 82.0!
        Me.fps_list.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.fps_list.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.fps_list.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_list.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.LockForeColor = System.Drawing.Color.Black
        Me.fps_list.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.fps_list.RowHeader.Columns.Default.Resizable = False
        Me.fps_list.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.MidnightBlue
        Me.fps_list.RowHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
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
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.cb_print)
        Me.Panel1.Controls.Add(Me.cb_new)
        Me.Panel1.Controls.Add(Me.cb_combi)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(551, 29)
        Me.Panel1.TabIndex = 0
        '
        'cb_print
        '
        Me.cb_print.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_print.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_print.Location = New System.Drawing.Point(270, 0)
        Me.cb_print.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_print.Name = "cb_print"
        Me.cb_print.Size = New System.Drawing.Size(135, 29)
        Me.cb_print.TabIndex = 20
        Me.cb_print.Text = "届け先名簿印刷"
        Me.cb_print.UseVisualStyleBackColor = True
        '
        'cb_new
        '
        Me.cb_new.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_new.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_new.Location = New System.Drawing.Point(135, 0)
        Me.cb_new.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_new.Name = "cb_new"
        Me.cb_new.Size = New System.Drawing.Size(135, 29)
        Me.cb_new.TabIndex = 19
        Me.cb_new.Text = "届け先新規登録"
        Me.cb_new.UseVisualStyleBackColor = True
        '
        'cb_combi
        '
        Me.cb_combi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_combi.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_combi.Location = New System.Drawing.Point(0, 0)
        Me.cb_combi.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_combi.Name = "cb_combi"
        Me.cb_combi.Size = New System.Drawing.Size(135, 29)
        Me.cb_combi.TabIndex = 18
        Me.cb_combi.Text = "組み合せ登録"
        Me.cb_combi.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Yellow
        Me.Label6.Location = New System.Drawing.Point(569, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 16)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "　　"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(615, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(232, 16)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "DM不要になっているお客様です"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(426, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 16)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "　　"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(472, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 16)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "検索対象外、"
        '
        'Uct_cust_todoke
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "Uct_cust_todoke"
        Me.Size = New System.Drawing.Size(557, 421)
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents cb_print As Button
    Friend WithEvents cb_new As Button
    Friend WithEvents cb_combi As Button
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label6 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
End Class
