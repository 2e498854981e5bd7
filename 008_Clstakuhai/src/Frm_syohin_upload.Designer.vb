<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_syohin_upload
    Inherits System.Windows.Forms.Form

    'Form は dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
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
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim CheckBoxCellType2 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim SpreadResizePolicy_Portal1 As ElleLix.SpreadResizePolicy_Portal = New ElleLix.SpreadResizePolicy_Portal()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.fp_list = New FarPoint.Win.Spread.FpSpread()
        Me.fps_list = New FarPoint.Win.Spread.SheetView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cb_on = New System.Windows.Forms.Button()
        Me.cb_off = New System.Windows.Forms.Button()
        Me.cb_search = New System.Windows.Forms.Button()
        Me.cbo_con = New System.Windows.Forms.ComboBox()
        Me.txt_con = New ExTextBoxs.ExTextBox()
        Me.rb_bunrui = New System.Windows.Forms.RadioButton()
        Me.rb_kana = New System.Windows.Forms.RadioButton()
        Me.rb_name = New System.Windows.Forms.RadioButton()
        Me.rb_all = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_delete = New System.Windows.Forms.Button()
        Me.cb_update = New System.Windows.Forms.Button()
        Me.GcResize1 = New GrapeCity.Win.Components.GcResize(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.fp_list, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 59.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 73.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1008, 729)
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
        Me.fp_list.Location = New System.Drawing.Point(0, 132)
        Me.fp_list.Margin = New System.Windows.Forms.Padding(0)
        Me.fp_list.Name = "fp_list"
        Me.fp_list.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(1008, 597)
        Me.fp_list.TabIndex = 7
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
        Me.fps_list.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Lavender
        Me.fps_list.AlternatingRows.Get(1).BackColor = System.Drawing.Color.WhiteSmoke
        Me.fps_list.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnFooter.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnFooterSheetCornerStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Value = "公開"
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Value = "コード"
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).Value = "商品名"
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).Value = "商品分類"
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).Value = "単価"
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).Value = "POST_ID"
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).Value = "更新FLG"
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).Value = "抜粋"
        Me.fps_list.ColumnHeader.Cells.Get(0, 8).Value = "本文"
        Me.fps_list.ColumnHeader.Cells.Get(0, 9).Value = "送料"
        Me.fps_list.ColumnHeader.Cells.Get(0, 10).Value = "販売状況"
        Me.fps_list.ColumnHeader.Cells.Get(0, 11).Value = "一押し商品"
        Me.fps_list.ColumnHeader.Cells.Get(0, 12).Value = "商品説明"
        Me.fps_list.ColumnHeader.Cells.Get(0, 13).Value = "画像FLG"
        Me.fps_list.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Get(0).Height = 38.0!
        Me.fps_list.Columns.Get(0).AllowAutoSort = True
        Me.fps_list.Columns.Get(0).CellType = CheckBoxCellType1
        Me.fps_list.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(0).Label = "公開"
        Me.fps_list.Columns.Get(1).AllowAutoSort = True
        TextCellType1.AllowEditorVerticalAlign = True
        TextCellType1.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType1.MaxLength = 10
        Me.fps_list.Columns.Get(1).CellType = TextCellType1
        Me.fps_list.Columns.Get(1).Label = "コード"
        Me.fps_list.Columns.Get(1).Locked = True
        Me.fps_list.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(1).Width = 77.0!
        Me.fps_list.Columns.Get(2).AllowAutoSort = True
        TextCellType2.AllowEditorVerticalAlign = True
        TextCellType2.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType2.MaxLength = 50
        Me.fps_list.Columns.Get(2).CellType = TextCellType2
        Me.fps_list.Columns.Get(2).Label = "商品名"
        Me.fps_list.Columns.Get(2).Locked = True
        Me.fps_list.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(2).Width = 233.0!
        Me.fps_list.Columns.Get(3).AllowAutoSort = True
        TextCellType3.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(3).CellType = TextCellType3
        Me.fps_list.Columns.Get(3).Label = "商品分類"
        Me.fps_list.Columns.Get(3).Locked = True
        Me.fps_list.Columns.Get(3).Width = 169.0!
        Me.fps_list.Columns.Get(4).AllowAutoSort = True
        NumberCellType1.AllowEditorVerticalAlign = True
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 999999.0R
        NumberCellType1.MinimumValue = -999999.0R
        NumberCellType1.ShowSeparator = True
        Me.fps_list.Columns.Get(4).CellType = NumberCellType1
        Me.fps_list.Columns.Get(4).Label = "単価"
        Me.fps_list.Columns.Get(4).Locked = True
        Me.fps_list.Columns.Get(4).Width = 66.0!
        Me.fps_list.Columns.Get(5).Label = "POST_ID"
        Me.fps_list.Columns.Get(5).Visible = False
        Me.fps_list.Columns.Get(5).Width = 82.0!
        Me.fps_list.Columns.Get(6).Label = "更新FLG"
        Me.fps_list.Columns.Get(6).Visible = False
        Me.fps_list.Columns.Get(6).Width = 72.0!
        TextCellType4.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(7).CellType = TextCellType4
        Me.fps_list.Columns.Get(7).Label = "抜粋"
        Me.fps_list.Columns.Get(7).Visible = False
        Me.fps_list.Columns.Get(7).Width = 62.0!
        TextCellType5.AllowEditorVerticalAlign = True
        TextCellType5.MaxLength = 36656
        TextCellType5.Multiline = True
        Me.fps_list.Columns.Get(8).CellType = TextCellType5
        Me.fps_list.Columns.Get(8).Label = "本文"
        Me.fps_list.Columns.Get(8).Visible = False
        Me.fps_list.Columns.Get(9).AllowAutoSort = True
        TextCellType6.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(9).CellType = TextCellType6
        Me.fps_list.Columns.Get(9).Label = "送料"
        Me.fps_list.Columns.Get(9).Locked = False
        Me.fps_list.Columns.Get(9).Width = 153.0!
        Me.fps_list.Columns.Get(10).AllowAutoSort = True
        ComboBoxCellType1.AllowEditorVerticalAlign = True
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType1.ItemData = New String() {"0", "1"}
        ComboBoxCellType1.Items = New String() {"", "販売中"}
        Me.fps_list.Columns.Get(10).CellType = ComboBoxCellType1
        Me.fps_list.Columns.Get(10).Label = "販売状況"
        Me.fps_list.Columns.Get(10).Width = 72.0!
        Me.fps_list.Columns.Get(11).AllowAutoSort = True
        Me.fps_list.Columns.Get(11).CellType = CheckBoxCellType2
        Me.fps_list.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(11).Label = "一押し商品"
        Me.fps_list.Columns.Get(11).Width = 77.0!
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.ShadowSize = 3
        ButtonCellType1.Text = "修正"
        Me.fps_list.Columns.Get(12).CellType = ButtonCellType1
        Me.fps_list.Columns.Get(12).Label = "商品説明"
        Me.fps_list.Columns.Get(12).Width = 55.0!
        Me.fps_list.Columns.Get(13).Label = "画像FLG"
        Me.fps_list.Columns.Get(13).Visible = False
        TextCellType7.AllowEditorVerticalAlign = True
        TextCellType7.MaxLength = 2147483647
        TextCellType7.Multiline = True
        Me.fps_list.Columns.Get(14).CellType = TextCellType7
        Me.fps_list.Columns.Get(14).Visible = False
        Me.fps_list.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.fps_list.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.fps_list.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_list.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.FilterBar.DefaultStyle.Parent = "FilterBarDefault"
        Me.fps_list.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.fps_list.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.LockForeColor = System.Drawing.Color.Black
        Me.fps_list.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.fps_list.RowHeader.Columns.Default.Resizable = False
        Me.fps_list.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.MidnightBlue
        Me.fps_list.RowHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fps_list.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.Rows.Default.Height = 26.0!
        Me.fps_list.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.SheetCornerStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.SheetCornerStyle.Parent = "CornerDefault"
        Me.fps_list.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cb_on)
        Me.Panel1.Controls.Add(Me.cb_off)
        Me.Panel1.Controls.Add(Me.cb_search)
        Me.Panel1.Controls.Add(Me.cbo_con)
        Me.Panel1.Controls.Add(Me.txt_con)
        Me.Panel1.Controls.Add(Me.rb_bunrui)
        Me.Panel1.Controls.Add(Me.rb_kana)
        Me.Panel1.Controls.Add(Me.rb_name)
        Me.Panel1.Controls.Add(Me.rb_all)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel1.Location = New System.Drawing.Point(0, 59)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1008, 73)
        Me.Panel1.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(771, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(210, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "「一押し商品」は最大3つまで"
        '
        'cb_on
        '
        Me.cb_on.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_on.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_on.Location = New System.Drawing.Point(-1, 40)
        Me.cb_on.Name = "cb_on"
        Me.cb_on.Size = New System.Drawing.Size(65, 28)
        Me.cb_on.TabIndex = 13
        Me.cb_on.TabStop = False
        Me.cb_on.Text = "全てON"
        Me.cb_on.UseVisualStyleBackColor = True
        '
        'cb_off
        '
        Me.cb_off.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_off.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_off.Location = New System.Drawing.Point(63, 40)
        Me.cb_off.Name = "cb_off"
        Me.cb_off.Size = New System.Drawing.Size(65, 28)
        Me.cb_off.TabIndex = 14
        Me.cb_off.TabStop = False
        Me.cb_off.Text = "全てOFF"
        Me.cb_off.UseVisualStyleBackColor = True
        '
        'cb_search
        '
        Me.cb_search.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_search.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_search.Location = New System.Drawing.Point(668, 4)
        Me.cb_search.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_search.Name = "cb_search"
        Me.cb_search.Size = New System.Drawing.Size(143, 37)
        Me.cb_search.TabIndex = 5
        Me.cb_search.Text = "検索"
        Me.cb_search.UseVisualStyleBackColor = True
        '
        'cbo_con
        '
        Me.cbo_con.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_con.FormattingEnabled = True
        Me.cbo_con.Location = New System.Drawing.Point(383, 11)
        Me.cbo_con.Name = "cbo_con"
        Me.cbo_con.Size = New System.Drawing.Size(266, 24)
        Me.cbo_con.TabIndex = 4
        '
        'txt_con
        '
        Me.txt_con.GetNonFormatText = ""
        Me.txt_con.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_con.Location = New System.Drawing.Point(383, 11)
        Me.txt_con.MaxLength = 50
        Me.txt_con.Name = "txt_con"
        Me.txt_con.OriginalBackColor = System.Drawing.Color.White
        Me.txt_con.OriginalText = ""
        Me.txt_con.Size = New System.Drawing.Size(248, 23)
        Me.txt_con.TabIndex = 4
        '
        'rb_bunrui
        '
        Me.rb_bunrui.AutoSize = True
        Me.rb_bunrui.Location = New System.Drawing.Point(252, 12)
        Me.rb_bunrui.Name = "rb_bunrui"
        Me.rb_bunrui.Size = New System.Drawing.Size(90, 20)
        Me.rb_bunrui.TabIndex = 3
        Me.rb_bunrui.Text = "商品分類"
        Me.rb_bunrui.UseVisualStyleBackColor = True
        '
        'rb_kana
        '
        Me.rb_kana.AutoSize = True
        Me.rb_kana.Location = New System.Drawing.Point(187, 12)
        Me.rb_kana.Name = "rb_kana"
        Me.rb_kana.Size = New System.Drawing.Size(42, 20)
        Me.rb_kana.TabIndex = 2
        Me.rb_kana.Text = "ｶﾅ"
        Me.rb_kana.UseVisualStyleBackColor = True
        '
        'rb_name
        '
        Me.rb_name.AutoSize = True
        Me.rb_name.Location = New System.Drawing.Point(90, 12)
        Me.rb_name.Name = "rb_name"
        Me.rb_name.Size = New System.Drawing.Size(74, 20)
        Me.rb_name.TabIndex = 1
        Me.rb_name.Text = "商品名"
        Me.rb_name.UseVisualStyleBackColor = True
        '
        'rb_all
        '
        Me.rb_all.AutoSize = True
        Me.rb_all.Checked = True
        Me.rb_all.Location = New System.Drawing.Point(9, 12)
        Me.rb_all.Name = "rb_all"
        Me.rb_all.Size = New System.Drawing.Size(58, 20)
        Me.rb_all.TabIndex = 0
        Me.rb_all.TabStop = True
        Me.rb_all.Text = "全部"
        Me.rb_all.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb_close)
        Me.Panel2.Controls.Add(Me.cb_delete)
        Me.Panel2.Controls.Add(Me.cb_update)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1008, 59)
        Me.Panel2.TabIndex = 5
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(276, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 59)
        Me.cb_close.TabIndex = 6
        Me.cb_close.TabStop = False
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_delete
        '
        Me.cb_delete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_delete.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_delete.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_delete.Location = New System.Drawing.Point(125, 0)
        Me.cb_delete.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_delete.Name = "cb_delete"
        Me.cb_delete.Size = New System.Drawing.Size(151, 59)
        Me.cb_delete.TabIndex = 5
        Me.cb_delete.TabStop = False
        Me.cb_delete.Text = "Webデータ削除"
        Me.cb_delete.UseVisualStyleBackColor = True
        '
        'cb_update
        '
        Me.cb_update.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_update.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_update.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_update.Location = New System.Drawing.Point(0, 0)
        Me.cb_update.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_update.Name = "cb_update"
        Me.cb_update.Size = New System.Drawing.Size(125, 59)
        Me.cb_update.TabIndex = 4
        Me.cb_update.TabStop = False
        Me.cb_update.Text = "保存"
        Me.cb_update.UseVisualStyleBackColor = True
        '
        'GcResize1
        '
        Me.GcResize1.ResizePolicies.Add(SpreadResizePolicy_Portal1)
        Me.GcResize1.Target = Me
        '
        'Frm_syohin_upload
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm_syohin_upload"
        Me.Text = "商品公開"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents cb_delete As System.Windows.Forms.Button
    Friend WithEvents cb_update As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cb_search As System.Windows.Forms.Button
    Friend WithEvents cbo_con As System.Windows.Forms.ComboBox
    Friend WithEvents txt_con As ExTextBoxs.ExTextBox
    Friend WithEvents rb_bunrui As System.Windows.Forms.RadioButton
    Friend WithEvents rb_kana As System.Windows.Forms.RadioButton
    Friend WithEvents rb_name As System.Windows.Forms.RadioButton
    Friend WithEvents rb_all As System.Windows.Forms.RadioButton
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents cb_on As System.Windows.Forms.Button
    Friend WithEvents cb_off As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GcResize1 As GrapeCity.Win.Components.GcResize
End Class
