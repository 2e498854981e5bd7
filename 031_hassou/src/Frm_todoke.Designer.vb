<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_todoke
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
        Me.components = New System.ComponentModel.Container()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CheckBoxCellType2 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CurrencyCellType2 As FarPoint.Win.Spread.CellType.CurrencyCellType = New FarPoint.Win.Spread.CellType.CurrencyCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ButtonCellType2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim SpreadResizePolicy2 As cmn.SpreadResizePolicy = New cmn.SpreadResizePolicy()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cb_print = New System.Windows.Forms.Button()
        Me.cb_edit = New System.Windows.Forms.Button()
        Me.cb_delete = New System.Windows.Forms.Button()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_add = New System.Windows.Forms.Button()
        Me.fp_list = New FarPoint.Win.Spread.FpSpread()
        Me.fps_list = New FarPoint.Win.Spread.SheetView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmb_syohin = New GrapeCity.Win.Containers.GcComboFrame()
        Me.lbl_syohin = New GrapeCity.Win.Buttons.GcLabel()
        Me.pnl_syohin = New System.Windows.Forms.Panel()
        Me.lbx_syohin = New System.Windows.Forms.ListBox()
        Me.cb_syo_search = New System.Windows.Forms.Button()
        Me.DropDownButton1 = New GrapeCity.Win.Common.DropDownButton()
        Me.cb_ikkatu = New System.Windows.Forms.Button()
        Me.txt_suryo = New ExTextBoxs.ExTextBox()
        Me.GcLabel1 = New GrapeCity.Win.Buttons.GcLabel()
        Me.GcLabel2 = New GrapeCity.Win.Buttons.GcLabel()
        Me.lbl_irai_name = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cb_printflg = New System.Windows.Forms.Button()
        Me.txt_con = New ExTextBoxs.ExTextBox()
        Me.rb_memo = New System.Windows.Forms.RadioButton()
        Me.rb_add = New System.Windows.Forms.RadioButton()
        Me.rb_kana = New System.Windows.Forms.RadioButton()
        Me.rb_tel = New System.Windows.Forms.RadioButton()
        Me.rb_name = New System.Windows.Forms.RadioButton()
        Me.rb_all = New System.Windows.Forms.RadioButton()
        Me.cms_header = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GcResize1 = New GrapeCity.Win.Components.GcResize(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.cmb_syohin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmb_syohin.ContentPanel.SuspendLayout()
        Me.cmb_syohin.SuspendLayout()
        Me.pnl_syohin.SuspendLayout()
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.LightGreen
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.fp_list, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(5)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 111.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 98.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1008, 729)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGreen
        Me.Panel1.Controls.Add(Me.cb_print)
        Me.Panel1.Controls.Add(Me.cb_edit)
        Me.Panel1.Controls.Add(Me.cb_delete)
        Me.Panel1.Controls.Add(Me.cb_close)
        Me.Panel1.Controls.Add(Me.cb_add)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(5, 636)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(998, 88)
        Me.Panel1.TabIndex = 2
        '
        'cb_print
        '
        Me.cb_print.BackColor = System.Drawing.SystemColors.Control
        Me.cb_print.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_print.Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_print.Location = New System.Drawing.Point(544, 10)
        Me.cb_print.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_print.Name = "cb_print"
        Me.cb_print.Size = New System.Drawing.Size(215, 70)
        Me.cb_print.TabIndex = 4
        Me.cb_print.Text = "送り状印刷"
        Me.cb_print.UseVisualStyleBackColor = False
        '
        'cb_edit
        '
        Me.cb_edit.BackColor = System.Drawing.SystemColors.Control
        Me.cb_edit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_edit.Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_edit.Location = New System.Drawing.Point(126, 10)
        Me.cb_edit.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_edit.Name = "cb_edit"
        Me.cb_edit.Size = New System.Drawing.Size(105, 70)
        Me.cb_edit.TabIndex = 2
        Me.cb_edit.Text = "編集"
        Me.cb_edit.UseVisualStyleBackColor = False
        '
        'cb_delete
        '
        Me.cb_delete.BackColor = System.Drawing.SystemColors.Control
        Me.cb_delete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_delete.Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_delete.Location = New System.Drawing.Point(242, 10)
        Me.cb_delete.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_delete.Name = "cb_delete"
        Me.cb_delete.Size = New System.Drawing.Size(105, 70)
        Me.cb_delete.TabIndex = 3
        Me.cb_delete.Text = "削除"
        Me.cb_delete.UseVisualStyleBackColor = False
        '
        'cb_close
        '
        Me.cb_close.BackColor = System.Drawing.SystemColors.Control
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(769, 10)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(139, 70)
        Me.cb_close.TabIndex = 5
        Me.cb_close.Text = "閉じる"
        Me.cb_close.UseVisualStyleBackColor = False
        '
        'cb_add
        '
        Me.cb_add.BackColor = System.Drawing.SystemColors.Control
        Me.cb_add.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_add.Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_add.Location = New System.Drawing.Point(10, 10)
        Me.cb_add.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_add.Name = "cb_add"
        Me.cb_add.Size = New System.Drawing.Size(105, 70)
        Me.cb_add.TabIndex = 1
        Me.cb_add.Text = "追加"
        Me.cb_add.UseVisualStyleBackColor = False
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
        Me.fp_list.Location = New System.Drawing.Point(3, 114)
        Me.fp_list.Name = "fp_list"
        Me.fp_list.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(1002, 514)
        Me.fp_list.TabIndex = 1
        Me.fp_list.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_list.ColumnCount = 20
        Me.fps_list.RowCount = 1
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
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Value = "届け先名"
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Value = "電話番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).Value = "住所"
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).Value = "印刷"
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).Value = "枚数"
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).ColumnSpan = 2
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).Value = "商品"
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).Value = "数量"
        Me.fps_list.ColumnHeader.Cells.Get(0, 8).Value = "摘要"
        Me.fps_list.ColumnHeader.Cells.Get(0, 9).Value = "メモ1"
        Me.fps_list.ColumnHeader.Cells.Get(0, 10).Value = "メモ2"
        Me.fps_list.ColumnHeader.Cells.Get(0, 11).Value = "ID"
        Me.fps_list.ColumnHeader.Cells.Get(0, 12).Value = "商品CD"
        Me.fps_list.ColumnHeader.Cells.Get(0, 13).Value = "商品単価"
        Me.fps_list.ColumnHeader.Cells.Get(0, 14).Value = "手入力"
        Me.fps_list.ColumnHeader.Cells.Get(0, 15).Value = "ｾｯﾄ区分"
        Me.fps_list.ColumnHeader.Cells.Get(0, 16).Value = "priority_cd"
        Me.fps_list.ColumnHeader.Cells.Get(0, 17).Value = "priority_name"
        Me.fps_list.ColumnHeader.Cells.Get(0, 18).Value = "priority_comment"
        Me.fps_list.ColumnHeader.Cells.Get(0, 19).Value = "colorcd"
        Me.fps_list.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.MidnightBlue
        Me.fps_list.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Get(0).Height = 30.0!
        Me.fps_list.Columns.Get(0).AllowAutoSort = True
        TextCellType2.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(0).CellType = TextCellType2
        Me.fps_list.Columns.Get(0).Label = "届け先名"
        Me.fps_list.Columns.Get(0).Locked = True
        Me.fps_list.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(0).Width = 150.0!
        Me.fps_list.Columns.Get(1).AllowAutoSort = True
        TextCellType3.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(1).CellType = TextCellType3
        Me.fps_list.Columns.Get(1).Label = "電話番号"
        Me.fps_list.Columns.Get(1).Locked = True
        Me.fps_list.Columns.Get(1).Width = 113.0!
        Me.fps_list.Columns.Get(2).AllowAutoSort = True
        TextCellType4.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(2).CellType = TextCellType4
        Me.fps_list.Columns.Get(2).Label = "住所"
        Me.fps_list.Columns.Get(2).Locked = True
        Me.fps_list.Columns.Get(2).Width = 170.0!
        Me.fps_list.Columns.Get(3).CellType = CheckBoxCellType2
        Me.fps_list.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(3).Label = "印刷"
        Me.fps_list.Columns.Get(3).Width = 50.0!
        CurrencyCellType2.AllowEditorVerticalAlign = True
        CurrencyCellType2.DecimalPlaces = 0
        CurrencyCellType2.MaximumValue = New Decimal(New Integer() {999, 0, 0, 0})
        CurrencyCellType2.MinimumValue = New Decimal(New Integer() {0, 0, 0, 0})
        CurrencyCellType2.ShowCurrencySymbol = False
        Me.fps_list.Columns.Get(4).CellType = CurrencyCellType2
        Me.fps_list.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(4).Label = "枚数"
        Me.fps_list.Columns.Get(4).Width = 50.0!
        Me.fps_list.Columns.Get(5).AllowAutoSort = True
        TextCellType5.AllowEditorVerticalAlign = True
        TextCellType5.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Regular
        TextCellType5.MaxLength = 50
        Me.fps_list.Columns.Get(5).CellType = TextCellType5
        Me.fps_list.Columns.Get(5).Label = "商品"
        Me.fps_list.Columns.Get(5).Locked = True
        Me.fps_list.Columns.Get(5).Width = 201.0!
        ButtonCellType2.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType2.ShadowSize = 2
        ButtonCellType2.Text = "▼"
        Me.fps_list.Columns.Get(6).CellType = ButtonCellType2
        Me.fps_list.Columns.Get(6).Font = New System.Drawing.Font("ＭＳ ゴシック", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(6).Width = 20.0!
        Me.fps_list.Columns.Get(7).AllowAutoSort = True
        NumberCellType2.AllowEditorVerticalAlign = True
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.FixedPoint = False
        NumberCellType2.MaximumValue = 999999.0R
        NumberCellType2.MinimumValue = -999999.0R
        NumberCellType2.ShowSeparator = True
        Me.fps_list.Columns.Get(7).CellType = NumberCellType2
        Me.fps_list.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(7).Label = "数量"
        Me.fps_list.Columns.Get(7).Width = 65.0!
        Me.fps_list.Columns.Get(8).AllowAutoSort = True
        Me.fps_list.Columns.Get(8).Label = "摘要"
        Me.fps_list.Columns.Get(8).Width = 164.0!
        Me.fps_list.Columns.Get(9).AllowAutoSort = True
        TextCellType6.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(9).CellType = TextCellType6
        Me.fps_list.Columns.Get(9).Label = "メモ1"
        Me.fps_list.Columns.Get(9).Locked = True
        Me.fps_list.Columns.Get(9).Width = 164.0!
        Me.fps_list.Columns.Get(10).AllowAutoSort = True
        TextCellType7.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(10).CellType = TextCellType7
        Me.fps_list.Columns.Get(10).Label = "メモ2"
        Me.fps_list.Columns.Get(10).Locked = True
        Me.fps_list.Columns.Get(10).Width = 164.0!
        TextCellType8.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(11).CellType = TextCellType8
        Me.fps_list.Columns.Get(11).Label = "ID"
        Me.fps_list.Columns.Get(11).Width = 67.0!
        TextCellType9.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(12).CellType = TextCellType9
        Me.fps_list.Columns.Get(12).Label = "商品CD"
        Me.fps_list.Columns.Get(12).Width = 62.0!
        Me.fps_list.Columns.Get(13).Label = "商品単価"
        Me.fps_list.Columns.Get(13).Width = 79.0!
        Me.fps_list.Columns.Get(14).Label = "手入力"
        Me.fps_list.Columns.Get(14).Width = 62.0!
        Me.fps_list.Columns.Get(15).Label = "ｾｯﾄ区分"
        Me.fps_list.Columns.Get(15).Width = 75.0!
        TextCellType10.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(16).CellType = TextCellType10
        Me.fps_list.Columns.Get(16).Label = "priority_cd"
        Me.fps_list.Columns.Get(16).Width = 83.0!
        TextCellType11.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(17).CellType = TextCellType11
        Me.fps_list.Columns.Get(17).Label = "priority_name"
        Me.fps_list.Columns.Get(17).Width = 85.0!
        TextCellType12.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(18).CellType = TextCellType12
        Me.fps_list.Columns.Get(18).Label = "priority_comment"
        Me.fps_list.Columns.Get(18).Width = 84.0!
        TextCellType13.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(19).CellType = TextCellType13
        Me.fps_list.Columns.Get(19).Label = "colorcd"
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
        Me.fps_list.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.RowHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fps_list.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.Rows.Default.Height = 30.0!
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
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGreen
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Controls.Add(Me.lbl_irai_name)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.cb_printflg)
        Me.Panel2.Controls.Add(Me.txt_con)
        Me.Panel2.Controls.Add(Me.rb_memo)
        Me.Panel2.Controls.Add(Me.rb_add)
        Me.Panel2.Controls.Add(Me.rb_kana)
        Me.Panel2.Controls.Add(Me.rb_tel)
        Me.Panel2.Controls.Add(Me.rb_name)
        Me.Panel2.Controls.Add(Me.rb_all)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1002, 105)
        Me.Panel2.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmb_syohin)
        Me.GroupBox1.Controls.Add(Me.cb_ikkatu)
        Me.GroupBox1.Controls.Add(Me.txt_suryo)
        Me.GroupBox1.Controls.Add(Me.GcLabel1)
        Me.GroupBox1.Controls.Add(Me.GcLabel2)
        Me.GroupBox1.Location = New System.Drawing.Point(570, 18)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(351, 85)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        '
        'cmb_syohin
        '
        '
        'cmb_syohin.ContentPanel
        '
        Me.cmb_syohin.ContentPanel.Controls.Add(Me.lbl_syohin)
        Me.cmb_syohin.DropDownControl = Me.pnl_syohin
        Me.cmb_syohin.DropDownSettings.AllowResize = False
        Me.cmb_syohin.DropDownSettings.Size = New System.Drawing.Size(330, 200)
        Me.cmb_syohin.Location = New System.Drawing.Point(65, 20)
        Me.cmb_syohin.Name = "cmb_syohin"
        Me.cmb_syohin.SideButtons.AddRange(New GrapeCity.Win.Common.SideButtonBase() {Me.DropDownButton1})
        Me.cmb_syohin.Size = New System.Drawing.Size(270, 24)
        Me.cmb_syohin.TabIndex = 5
        '
        'lbl_syohin
        '
        Me.lbl_syohin.BackColor = System.Drawing.Color.White
        Me.lbl_syohin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_syohin.Location = New System.Drawing.Point(0, 0)
        Me.lbl_syohin.Name = "lbl_syohin"
        Me.lbl_syohin.Size = New System.Drawing.Size(250, 20)
        Me.lbl_syohin.TabIndex = 6
        Me.lbl_syohin.TextVAlign = GrapeCity.Win.Common.TextVAlign.Middle
        '
        'pnl_syohin
        '
        Me.pnl_syohin.Controls.Add(Me.lbx_syohin)
        Me.pnl_syohin.Controls.Add(Me.cb_syo_search)
        Me.pnl_syohin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_syohin.Location = New System.Drawing.Point(0, 0)
        Me.pnl_syohin.Name = "pnl_syohin"
        Me.pnl_syohin.Size = New System.Drawing.Size(270, 0)
        Me.pnl_syohin.TabIndex = 11
        '
        'lbx_syohin
        '
        Me.lbx_syohin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbx_syohin.FormattingEnabled = True
        Me.lbx_syohin.HorizontalScrollbar = True
        Me.lbx_syohin.ItemHeight = 16
        Me.lbx_syohin.Location = New System.Drawing.Point(0, 0)
        Me.lbx_syohin.Margin = New System.Windows.Forms.Padding(0)
        Me.lbx_syohin.Name = "lbx_syohin"
        Me.lbx_syohin.Size = New System.Drawing.Size(270, 0)
        Me.lbx_syohin.TabIndex = 11
        '
        'cb_syo_search
        '
        Me.cb_syo_search.BackColor = System.Drawing.SystemColors.Control
        Me.cb_syo_search.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cb_syo_search.Location = New System.Drawing.Point(0, -34)
        Me.cb_syo_search.Margin = New System.Windows.Forms.Padding(0)
        Me.cb_syo_search.Name = "cb_syo_search"
        Me.cb_syo_search.Size = New System.Drawing.Size(270, 34)
        Me.cb_syo_search.TabIndex = 12
        Me.cb_syo_search.Text = "すべて検索"
        Me.cb_syo_search.UseVisualStyleBackColor = False
        '
        'DropDownButton1
        '
        Me.DropDownButton1.Name = "DropDownButton1"
        '
        'cb_ikkatu
        '
        Me.cb_ikkatu.BackColor = System.Drawing.SystemColors.Control
        Me.cb_ikkatu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_ikkatu.Location = New System.Drawing.Point(234, 50)
        Me.cb_ikkatu.Name = "cb_ikkatu"
        Me.cb_ikkatu.Size = New System.Drawing.Size(101, 28)
        Me.cb_ikkatu.TabIndex = 4
        Me.cb_ikkatu.TabStop = False
        Me.cb_ikkatu.Text = "一括設定"
        Me.cb_ikkatu.UseVisualStyleBackColor = False
        '
        'txt_suryo
        '
        Me.txt_suryo.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.UInt
        Me.txt_suryo.Format = "#,##0"
        Me.txt_suryo.GetNonFormatText = "1"
        Me.txt_suryo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_suryo.Location = New System.Drawing.Point(65, 52)
        Me.txt_suryo.MaxLength = 6
        Me.txt_suryo.Name = "txt_suryo"
        Me.txt_suryo.OriginalBackColor = System.Drawing.Color.White
        Me.txt_suryo.OriginalText = "1"
        Me.txt_suryo.Size = New System.Drawing.Size(65, 23)
        Me.txt_suryo.TabIndex = 3
        Me.txt_suryo.Text = "1"
        Me.txt_suryo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GcLabel1
        '
        Me.GcLabel1.Location = New System.Drawing.Point(6, 20)
        Me.GcLabel1.Name = "GcLabel1"
        Me.GcLabel1.Size = New System.Drawing.Size(55, 24)
        Me.GcLabel1.TabIndex = 0
        Me.GcLabel1.Text = "商品:"
        Me.GcLabel1.TextHAlign = GrapeCity.Win.Common.TextHAlign.Right
        Me.GcLabel1.TextVAlign = GrapeCity.Win.Common.TextVAlign.Middle
        '
        'GcLabel2
        '
        Me.GcLabel2.Location = New System.Drawing.Point(6, 52)
        Me.GcLabel2.Name = "GcLabel2"
        Me.GcLabel2.Size = New System.Drawing.Size(55, 24)
        Me.GcLabel2.TabIndex = 2
        Me.GcLabel2.Text = "数量:"
        Me.GcLabel2.TextHAlign = GrapeCity.Win.Common.TextHAlign.Right
        Me.GcLabel2.TextVAlign = GrapeCity.Win.Common.TextVAlign.Middle
        '
        'lbl_irai_name
        '
        Me.lbl_irai_name.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_irai_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_irai_name.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_irai_name.Location = New System.Drawing.Point(103, 7)
        Me.lbl_irai_name.Name = "lbl_irai_name"
        Me.lbl_irai_name.Size = New System.Drawing.Size(343, 39)
        Me.lbl_irai_name.TabIndex = 10
        Me.lbl_irai_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 33)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "依頼主:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cb_printflg
        '
        Me.cb_printflg.BackColor = System.Drawing.SystemColors.Control
        Me.cb_printflg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_printflg.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_printflg.Location = New System.Drawing.Point(460, 77)
        Me.cb_printflg.Name = "cb_printflg"
        Me.cb_printflg.Size = New System.Drawing.Size(71, 28)
        Me.cb_printflg.TabIndex = 8
        Me.cb_printflg.TabStop = False
        Me.cb_printflg.Text = "全てオン"
        Me.cb_printflg.UseVisualStyleBackColor = False
        '
        'txt_con
        '
        Me.txt_con.GetNonFormatText = ""
        Me.txt_con.Location = New System.Drawing.Point(186, 81)
        Me.txt_con.Name = "txt_con"
        Me.txt_con.OriginalBackColor = System.Drawing.Color.White
        Me.txt_con.OriginalText = ""
        Me.txt_con.Size = New System.Drawing.Size(248, 23)
        Me.txt_con.TabIndex = 7
        '
        'rb_memo
        '
        Me.rb_memo.Location = New System.Drawing.Point(101, 81)
        Me.rb_memo.Name = "rb_memo"
        Me.rb_memo.Size = New System.Drawing.Size(82, 23)
        Me.rb_memo.TabIndex = 5
        Me.rb_memo.Text = "メモ"
        Me.rb_memo.UseVisualStyleBackColor = True
        '
        'rb_add
        '
        Me.rb_add.Location = New System.Drawing.Point(16, 81)
        Me.rb_add.Name = "rb_add"
        Me.rb_add.Size = New System.Drawing.Size(82, 23)
        Me.rb_add.TabIndex = 4
        Me.rb_add.Text = "住所"
        Me.rb_add.UseVisualStyleBackColor = True
        '
        'rb_kana
        '
        Me.rb_kana.Location = New System.Drawing.Point(271, 52)
        Me.rb_kana.Name = "rb_kana"
        Me.rb_kana.Size = New System.Drawing.Size(82, 23)
        Me.rb_kana.TabIndex = 3
        Me.rb_kana.Text = "ｶﾅ"
        Me.rb_kana.UseVisualStyleBackColor = True
        '
        'rb_tel
        '
        Me.rb_tel.Location = New System.Drawing.Point(186, 52)
        Me.rb_tel.Name = "rb_tel"
        Me.rb_tel.Size = New System.Drawing.Size(82, 23)
        Me.rb_tel.TabIndex = 2
        Me.rb_tel.Text = "電話"
        Me.rb_tel.UseVisualStyleBackColor = True
        '
        'rb_name
        '
        Me.rb_name.Location = New System.Drawing.Point(101, 52)
        Me.rb_name.Name = "rb_name"
        Me.rb_name.Size = New System.Drawing.Size(82, 23)
        Me.rb_name.TabIndex = 1
        Me.rb_name.Text = "氏名"
        Me.rb_name.UseVisualStyleBackColor = True
        '
        'rb_all
        '
        Me.rb_all.Checked = True
        Me.rb_all.Location = New System.Drawing.Point(16, 52)
        Me.rb_all.Name = "rb_all"
        Me.rb_all.Size = New System.Drawing.Size(82, 23)
        Me.rb_all.TabIndex = 0
        Me.rb_all.TabStop = True
        Me.rb_all.Text = "全部"
        Me.rb_all.UseVisualStyleBackColor = True
        '
        'cms_header
        '
        Me.cms_header.Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.cms_header.Name = "cms_header"
        Me.cms_header.Size = New System.Drawing.Size(61, 4)
        '
        'GcResize1
        '
        Me.GcResize1.ResizePolicies.Add(SpreadResizePolicy2)
        Me.GcResize1.Target = Me
        '
        'Frm_todoke
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "Frm_todoke"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "送り状印刷ー届け先一覧"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.cmb_syohin.ContentPanel.ResumeLayout(False)
        CType(Me.cmb_syohin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmb_syohin.ResumeLayout(False)
        Me.pnl_syohin.ResumeLayout(False)
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cb_delete As System.Windows.Forms.Button
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents cb_add As System.Windows.Forms.Button
    Friend WithEvents cb_print As System.Windows.Forms.Button
    Friend WithEvents cb_edit As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rb_all As System.Windows.Forms.RadioButton
    Friend WithEvents rb_kana As System.Windows.Forms.RadioButton
    Friend WithEvents rb_tel As System.Windows.Forms.RadioButton
    Friend WithEvents rb_name As System.Windows.Forms.RadioButton
    Friend WithEvents txt_con As ExTextBoxs.ExTextBox
    Friend WithEvents rb_memo As System.Windows.Forms.RadioButton
    Friend WithEvents rb_add As System.Windows.Forms.RadioButton
    Friend WithEvents cb_printflg As System.Windows.Forms.Button
    Friend WithEvents lbl_irai_name As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GcLabel1 As GrapeCity.Win.Buttons.GcLabel
    Friend WithEvents GcLabel2 As GrapeCity.Win.Buttons.GcLabel
    Friend WithEvents txt_suryo As ExTextBoxs.ExTextBox
    Friend WithEvents cb_ikkatu As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb_syohin As GrapeCity.Win.Containers.GcComboFrame
    Friend WithEvents lbl_syohin As GrapeCity.Win.Buttons.GcLabel
    Friend WithEvents DropDownButton1 As GrapeCity.Win.Common.DropDownButton
    Friend WithEvents pnl_syohin As System.Windows.Forms.Panel
    Friend WithEvents cb_syo_search As System.Windows.Forms.Button
    Friend WithEvents lbx_syohin As System.Windows.Forms.ListBox
    Friend WithEvents cms_header As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents GcResize1 As GrapeCity.Win.Components.GcResize
End Class
