Partial Class Frm_orenraku
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim comboboxcell1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim buttoncell1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim buttoncell2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim textcellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim numbercellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim textcellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim textcellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim textcellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim textcellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim maskcellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType
        Dim textcellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim textcellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim textcellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim textcellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim textcellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim checkboxcelltype3 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim checkboxcelltype4 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim checkboxcelltype5 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim checkboxcelltype6 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim checkboxcelltype7 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim checkboxcelltype8 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim checkboxcelltype9 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim textcellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim textcellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim textcellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim textcellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim textcellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim textcellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim textcellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim datetimecelltype2 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_orenraku))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lbl_kensu = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.fp_list = New FarPoint.Win.Spread.FpSpread
        Me.fps_list = New FarPoint.Win.Spread.SheetView
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chk_timer = New GrapeCity.Win.Buttons.GcCheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txt_time = New ExTextBoxs.ExTextBox
        Me.dm_eject = New System.Windows.Forms.CheckBox
        Me.cb_print = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cb_update = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rb_tag3 = New System.Windows.Forms.RadioButton
        Me.rb_tag2 = New System.Windows.Forms.RadioButton
        Me.rb_tag1 = New System.Windows.Forms.RadioButton
        Me.rb_print = New System.Windows.Forms.RadioButton
        Me.cb_on = New System.Windows.Forms.Button
        Me.cb_off = New System.Windows.Forms.Button
        Me.cb_search = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cb_print_taisyo = New System.Windows.Forms.Button
        Me.cb_close = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.chk_noncc = New GrapeCity.Win.Buttons.GcCheckBox
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.fp_list, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 61.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 124.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1016, 355)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lbl_kensu)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 328)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1010, 24)
        Me.Panel3.TabIndex = 4
        '
        'lbl_kensu
        '
        Me.lbl_kensu.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_kensu.Location = New System.Drawing.Point(119, 1)
        Me.lbl_kensu.Name = "lbl_kensu"
        Me.lbl_kensu.Size = New System.Drawing.Size(176, 24)
        Me.lbl_kensu.TabIndex = 3
        Me.lbl_kensu.Text = "0/0"
        Me.lbl_kensu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(1, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 24)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "対象選択件数:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.fp_list.Location = New System.Drawing.Point(3, 188)
        Me.fp_list.Name = "fp_list"
        Me.fp_list.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(1010, 134)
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
        Me.fps_list.ColumnCount = 33
        Me.fps_list.RowCount = 1
        Me.fps_list.RowHeader.ColumnCount = 0
        Me.fps_list.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1
        Me.fps_list.AllowNoteEdit = True
        Me.fps_list.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Lavender
        Me.fps_list.AlternatingRows.Get(1).BackColor = System.Drawing.Color.WhiteSmoke
        Me.fps_list.Cells.Get(0, 32).Value = New Date(2014, 7, 31, 0, 0, 0, 0)
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Value = "付箋1"
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Value = "付箋2"
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).Value = "付箋3"
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).Value = "対象"
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).Value = "連絡方法"
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).Value = "メール雛形"
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).Value = "コメント設定"
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).Value = "送信内容確認"
        Me.fps_list.ColumnHeader.Cells.Get(0, 8).Value = "連絡先"
        Me.fps_list.ColumnHeader.Cells.Get(0, 9).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 9).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 9).Value = "お客様名"
        Me.fps_list.ColumnHeader.Cells.Get(0, 10).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 10).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 10).Value = "様方/会社名"
        Me.fps_list.ColumnHeader.Cells.Get(0, 11).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 11).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 11).Value = "ｶﾅ"
        Me.fps_list.ColumnHeader.Cells.Get(0, 12).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 12).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 12).Value = "郵便番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 13).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 13).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 13).Value = "県"
        Me.fps_list.ColumnHeader.Cells.Get(0, 14).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 14).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 14).Value = "住所1"
        Me.fps_list.ColumnHeader.Cells.Get(0, 15).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 15).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 15).Value = "住所2"
        Me.fps_list.ColumnHeader.Cells.Get(0, 16).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 16).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 16).Value = "電話番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 17).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 17).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 17).Value = "FAX番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 18).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 18).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 18).Value = "依頼主"
        Me.fps_list.ColumnHeader.Cells.Get(0, 19).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 19).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 19).Value = "届け先"
        Me.fps_list.ColumnHeader.Cells.Get(0, 20).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 20).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 20).Value = "請求先"
        Me.fps_list.ColumnHeader.Cells.Get(0, 21).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 21).Value = "お客様分類"
        Me.fps_list.ColumnHeader.Cells.Get(0, 22).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 22).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 22).Value = "メモ"
        Me.fps_list.ColumnHeader.Cells.Get(0, 23).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 23).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 23).Value = "お客様番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 24).Value = "DBコード"
        Me.fps_list.ColumnHeader.Cells.Get(0, 25).Value = "更新FLG"
        Me.fps_list.ColumnHeader.Cells.Get(0, 26).Value = "敬称"
        Me.fps_list.ColumnHeader.Cells.Get(0, 32).Value = "最終送信日"
        Me.fps_list.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.MidnightBlue
        Me.fps_list.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.fps_list.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Get(0).Height = 40.0!
        '  Column 0 definition
        Me.fps_list.Columns.Get(0).AllowAutoSort = True
        Me.fps_list.Columns.Get(0).CellType = checkboxcelltype3
        Me.fps_list.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(0).Label = "付箋1"
        Me.fps_list.Columns.Get(0).Locked = False
        Me.fps_list.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(0).Width = 71.0!
        '  Column 1 definition
        Me.fps_list.Columns.Get(1).AllowAutoSort = True
        Me.fps_list.Columns.Get(1).CellType = checkboxcelltype4
        Me.fps_list.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(1).Label = "付箋2"
        Me.fps_list.Columns.Get(1).Locked = False
        Me.fps_list.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(1).Width = 71.0!
        '  Column 2 definition
        Me.fps_list.Columns.Get(2).AllowAutoSort = True
        Me.fps_list.Columns.Get(2).CellType = checkboxcelltype5
        Me.fps_list.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(2).Label = "付箋3"
        Me.fps_list.Columns.Get(2).Locked = False
        Me.fps_list.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(2).Width = 71.0!
        '  Column 3 definition
        Me.fps_list.Columns.Get(3).AllowAutoSort = True
        Me.fps_list.Columns.Get(3).CellType = checkboxcelltype6
        Me.fps_list.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(3).Label = "対象"
        Me.fps_list.Columns.Get(3).Locked = False
        Me.fps_list.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        '  Column 4 definition
        Me.fps_list.Columns.Get(4).AllowAutoSort = True
        comboboxcell1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        comboboxcell1.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        comboboxcell1.ItemData = New String() {"0", "1", "2"}
        comboboxcell1.Items = New String() {"FAX", "メール", "TEL"}
        Me.fps_list.Columns.Get(4).CellType = comboboxcell1
        Me.fps_list.Columns.Get(4).Label = "連絡方法"
        Me.fps_list.Columns.Get(4).Width = 104.0!
        '  Column 5 definition
        Me.fps_list.Columns.Get(5).AllowAutoSort = True
        Me.fps_list.Columns.Get(5).Label = "メール雛形"
        Me.fps_list.Columns.Get(5).Width = 198.0!
        buttoncell1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        buttoncell1.ShadowSize = 3
        Me.fps_list.Columns.Get(6).CellType = buttoncell1
        Me.fps_list.Columns.Get(6).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Columns.Get(6).Label = "コメント設定"
        Me.fps_list.Columns.Get(6).Width = 86.0!
        buttoncell2.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        buttoncell2.ShadowSize = 3
        Me.fps_list.Columns.Get(7).CellType = buttoncell2
        Me.fps_list.Columns.Get(7).Label = "送信内容確認"
        Me.fps_list.Columns.Get(7).Width = 86.0!
        '  Column 8 definition
        Me.fps_list.Columns.Get(8).AllowAutoSort = True
        Me.fps_list.Columns.Get(8).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Columns.Get(8).CellType = textcellType9
        Me.fps_list.Columns.Get(8).Label = "連絡先"
        Me.fps_list.Columns.Get(8).Width = 173.0!
        '  Column 9 definition
        Me.fps_list.Columns.Get(9).AllowAutoSort = True
        Me.fps_list.Columns.Get(9).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        textcellType17.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.DBCSFull
        textcellType17.MaxLength = 50
        Me.fps_list.Columns.Get(9).CellType = textcellType17
        Me.fps_list.Columns.Get(9).Label = "お客様名"
        Me.fps_list.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(9).Width = 173.0!
        '  Column 10 definition
        Me.fps_list.Columns.Get(10).AllowAutoSort = True
        Me.fps_list.Columns.Get(10).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        textcellType18.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.DBCSFull
        textcellType18.MaxLength = 50
        Me.fps_list.Columns.Get(10).CellType = textcellType18
        Me.fps_list.Columns.Get(10).Label = "様方/会社名"
        Me.fps_list.Columns.Get(10).Width = 170.0!
        '  Column 11 definition
        Me.fps_list.Columns.Get(11).AllowAutoSort = True
        Me.fps_list.Columns.Get(11).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        textcellType19.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.DBCSFull
        textcellType19.MaxLength = 30
        Me.fps_list.Columns.Get(11).CellType = textcellType19
        Me.fps_list.Columns.Get(11).Label = "ｶﾅ"
        Me.fps_list.Columns.Get(11).Width = 130.0!
        '  Column 12 definition
        Me.fps_list.Columns.Get(12).AllowAutoSort = True
        Me.fps_list.Columns.Get(12).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        maskcellType1.Mask = "###-####"
        maskcellType1.StringTrim = System.Drawing.StringTrimming.Word
        Me.fps_list.Columns.Get(12).CellType = maskcellType1
        Me.fps_list.Columns.Get(12).Label = "郵便番号"
        Me.fps_list.Columns.Get(12).Width = 95.0!
        '  Column 13 definition
        Me.fps_list.Columns.Get(13).AllowAutoSort = True
        Me.fps_list.Columns.Get(13).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        textcellType20.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.DBCSFull
        textcellType20.MaxLength = 50
        Me.fps_list.Columns.Get(13).CellType = textcellType20
        Me.fps_list.Columns.Get(13).Label = "県"
        Me.fps_list.Columns.Get(13).Width = 73.0!
        '  Column 14 definition
        Me.fps_list.Columns.Get(14).AllowAutoSort = True
        Me.fps_list.Columns.Get(14).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        textcellType7.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.DBCSFull
        textcellType7.MaxLength = 50
        Me.fps_list.Columns.Get(14).CellType = textcellType7
        Me.fps_list.Columns.Get(14).Label = "住所1"
        Me.fps_list.Columns.Get(14).Width = 180.0!
        '  Column 15 definition
        Me.fps_list.Columns.Get(15).AllowAutoSort = True
        Me.fps_list.Columns.Get(15).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        textcellType8.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.DBCSFull
        textcellType8.MaxLength = 50
        Me.fps_list.Columns.Get(15).CellType = textcellType8
        Me.fps_list.Columns.Get(15).Label = "住所2"
        Me.fps_list.Columns.Get(15).Width = 180.0!
        '  Column 16 definition
        Me.fps_list.Columns.Get(16).AllowAutoSort = True
        Me.fps_list.Columns.Get(16).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        textcellType10.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.DBCSFull
        textcellType10.MaxLength = 15
        Me.fps_list.Columns.Get(16).CellType = textcellType10
        Me.fps_list.Columns.Get(16).Label = "電話番号"
        Me.fps_list.Columns.Get(16).Width = 113.0!
        '  Column 17 definition
        Me.fps_list.Columns.Get(17).AllowAutoSort = True
        Me.fps_list.Columns.Get(17).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        textcellType11.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.DBCSFull
        textcellType11.MaxLength = 15
        Me.fps_list.Columns.Get(17).CellType = textcellType11
        Me.fps_list.Columns.Get(17).Label = "FAX番号"
        Me.fps_list.Columns.Get(17).Width = 113.0!
        '  Column 18 definition
        Me.fps_list.Columns.Get(18).AllowAutoSort = True
        Me.fps_list.Columns.Get(18).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Columns.Get(18).CellType = checkboxcelltype7
        Me.fps_list.Columns.Get(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(18).Label = "依頼主"
        Me.fps_list.Columns.Get(18).Width = 77.0!
        '  Column 19 definition
        Me.fps_list.Columns.Get(19).AllowAutoSort = True
        Me.fps_list.Columns.Get(19).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Columns.Get(19).CellType = checkboxcelltype8
        Me.fps_list.Columns.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(19).Label = "届け先"
        Me.fps_list.Columns.Get(19).Width = 77.0!
        '  Column 20 definition
        Me.fps_list.Columns.Get(20).AllowAutoSort = True
        Me.fps_list.Columns.Get(20).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Columns.Get(20).CellType = checkboxcelltype9
        Me.fps_list.Columns.Get(20).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(20).Label = "請求先"
        Me.fps_list.Columns.Get(20).Width = 77.0!
        '  Column 21 definition
        Me.fps_list.Columns.Get(21).AllowAutoSort = True
        Me.fps_list.Columns.Get(21).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Columns.Get(21).Label = "お客様分類"
        Me.fps_list.Columns.Get(21).Width = 201.0!
        '  Column 22 definition
        Me.fps_list.Columns.Get(22).AllowAutoSort = True
        Me.fps_list.Columns.Get(22).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        textcellType3.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.DBCSFull
        textcellType3.MaxLength = 200
        Me.fps_list.Columns.Get(22).CellType = textcellType3
        Me.fps_list.Columns.Get(22).Label = "メモ"
        Me.fps_list.Columns.Get(22).Width = 409.0!
        '  Column 23 definition
        Me.fps_list.Columns.Get(23).AllowAutoSort = True
        Me.fps_list.Columns.Get(23).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Columns.Get(23).CellType = textcellType4
        Me.fps_list.Columns.Get(23).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(23).Label = "お客様番号"
        Me.fps_list.Columns.Get(23).Locked = False
        Me.fps_list.Columns.Get(23).Width = 111.0!
        '  Column 24 definition
        Me.fps_list.Columns.Get(24).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        numbercellType2.DecimalPlaces = 0
        numbercellType2.MaximumValue = 9999999.0R
        numbercellType2.MinimumValue = 0.0R
        Me.fps_list.Columns.Get(24).CellType = numbercellType2
        Me.fps_list.Columns.Get(24).Label = "DBコード"
        Me.fps_list.Columns.Get(24).Width = 82.0!
        '  Column 25 definition
        Me.fps_list.Columns.Get(25).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Columns.Get(25).Label = "更新FLG"
        Me.fps_list.Columns.Get(25).Width = 74.0!
        '  Column 26 definition
        Me.fps_list.Columns.Get(26).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.fps_list.Columns.Get(26).CellType = textcellType14
        Me.fps_list.Columns.Get(26).Label = "敬称"
        Me.fps_list.Columns.Get(26).Width = 58.0!
        '  Column 27 definition
        textcellType15.MaxLength = 5000
        textcellType15.Multiline = True
        Me.fps_list.Columns.Get(27).CellType = textcellType15
        Me.fps_list.Columns.Get(27).Visible = False
        '  Column 28 definition
        textcellType12.MaxLength = 5000
        textcellType12.Multiline = True
        Me.fps_list.Columns.Get(28).CellType = textcellType12
        Me.fps_list.Columns.Get(28).Visible = False
        '  Column 29 definition
        textcellType16.MaxLength = 5000
        textcellType16.Multiline = True
        Me.fps_list.Columns.Get(29).CellType = textcellType16
        Me.fps_list.Columns.Get(29).Visible = False
        '  Column 30 definition
        Me.fps_list.Columns.Get(30).CellType = textcellType13
        Me.fps_list.Columns.Get(30).Visible = False
        '  Column 31 definition
        textcellType6.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.DBCSFull
        textcellType6.MaxLength = 5000
        textcellType6.Multiline = True
        textcellType6.WordWrap = True
        Me.fps_list.Columns.Get(31).CellType = textcellType6
        Me.fps_list.Columns.Get(31).Visible = False
        '  Column 32 definition
        Me.fps_list.Columns.Get(32).AllowAutoSort = True
        Me.fps_list.Columns.Get(32).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        datetimecelltype2.Calendar = CType(resources.GetObject("DateTimeCellType1.Calendar"), System.Globalization.Calendar)
        datetimecelltype2.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        datetimecelltype2.DateDefault = New Date(2014, 7, 2, 13, 22, 57, 0)
        datetimecelltype2.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.ShortDateWithTime
        datetimecelltype2.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        datetimecelltype2.TimeDefault = New Date(2014, 7, 2, 13, 22, 57, 0)
        Me.fps_list.Columns.Get(32).CellType = datetimecelltype2
        Me.fps_list.Columns.Get(32).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(32).Label = "最終送信日"
        Me.fps_list.Columns.Get(32).Locked = True
        Me.fps_list.Columns.Get(32).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(32).Width = 164.0!
        Me.fps_list.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.fps_list.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.fps_list.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_list.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.FrozenColumnCount = 8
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
        'Run time formula setting
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '  Set the viewport for spread
        Me.fp_list.SetViewportLeftColumn(0, 0, 8)
        Me.fp_list.SetActiveViewport(0, 0, -1)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chk_noncc)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.dm_eject)
        Me.Panel1.Controls.Add(Me.cb_print)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.cb_search)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 61)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1016, 124)
        Me.Panel1.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chk_timer)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.txt_time)
        Me.GroupBox3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(337, 9)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(509, 49)
        Me.GroupBox3.TabIndex = 25
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "メール送信間隔設定"
        '
        'chk_timer
        '
        Me.chk_timer.CheckMark.CheckedHoverImage = CType(resources.GetObject("chk_timer.CheckMark.CheckedHoverImage"), System.Drawing.Image)
        Me.chk_timer.CheckMark.CheckedNormalImage = CType(resources.GetObject("chk_timer.CheckMark.CheckedNormalImage"), System.Drawing.Image)
        Me.chk_timer.CheckMark.CheckedPressedImage = CType(resources.GetObject("chk_timer.CheckMark.CheckedPressedImage"), System.Drawing.Image)
        Me.chk_timer.CheckMark.UncheckedHoverImage = CType(resources.GetObject("chk_timer.CheckMark.UncheckedHoverImage"), System.Drawing.Image)
        Me.chk_timer.CheckMark.UncheckedNormalImage = CType(resources.GetObject("chk_timer.CheckMark.UncheckedNormalImage"), System.Drawing.Image)
        Me.chk_timer.CheckMark.UncheckedPressedImage = CType(resources.GetObject("chk_timer.CheckMark.UncheckedPressedImage"), System.Drawing.Image)
        Me.chk_timer.CheckMarkSize = New System.Drawing.Size(30, 30)
        Me.chk_timer.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chk_timer.Location = New System.Drawing.Point(6, 15)
        Me.chk_timer.Name = "chk_timer"
        Me.chk_timer.Size = New System.Drawing.Size(251, 32)
        Me.chk_timer.TabIndex = 23
        Me.chk_timer.Text = "一定間隔でのメール送信を行う"
        Me.chk_timer.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(312, 23)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(183, 15)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "秒間隔でメール送信する"
        '
        'txt_time
        '
        Me.txt_time.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txt_time.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_time.Format = "###0"
        Me.txt_time.GetNonFormatText = "10"
        Me.txt_time.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_time.Location = New System.Drawing.Point(263, 19)
        Me.txt_time.MaxLength = 4
        Me.txt_time.Name = "txt_time"
        Me.txt_time.OriginalBackColor = System.Drawing.Color.White
        Me.txt_time.OriginalText = "10"
        Me.txt_time.Size = New System.Drawing.Size(43, 23)
        Me.txt_time.TabIndex = 6
        Me.txt_time.Text = "10"
        Me.txt_time.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dm_eject
        '
        Me.dm_eject.AutoSize = True
        Me.dm_eject.Location = New System.Drawing.Point(171, 23)
        Me.dm_eject.Name = "dm_eject"
        Me.dm_eject.Size = New System.Drawing.Size(139, 20)
        Me.dm_eject.TabIndex = 13
        Me.dm_eject.Text = "DM不要を含める"
        Me.dm_eject.UseVisualStyleBackColor = True
        '
        'cb_print
        '
        Me.cb_print.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_print.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_print.Location = New System.Drawing.Point(588, 75)
        Me.cb_print.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_print.Name = "cb_print"
        Me.cb_print.Size = New System.Drawing.Size(138, 37)
        Me.cb_print.TabIndex = 8
        Me.cb_print.TabStop = False
        Me.cb_print.Text = "連絡送信"
        Me.cb_print.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cb_update)
        Me.GroupBox2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(432, 69)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(137, 50)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "付箋チェック保存"
        '
        'cb_update
        '
        Me.cb_update.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_update.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_update.Location = New System.Drawing.Point(13, 16)
        Me.cb_update.Name = "cb_update"
        Me.cb_update.Size = New System.Drawing.Size(86, 28)
        Me.cb_update.TabIndex = 8
        Me.cb_update.TabStop = False
        Me.cb_update.Text = "ON/OFF保存"
        Me.cb_update.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rb_tag3)
        Me.GroupBox1.Controls.Add(Me.rb_tag2)
        Me.GroupBox1.Controls.Add(Me.rb_tag1)
        Me.GroupBox1.Controls.Add(Me.rb_print)
        Me.GroupBox1.Controls.Add(Me.cb_on)
        Me.GroupBox1.Controls.Add(Me.cb_off)
        Me.GroupBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(10, 69)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(416, 50)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "チェックON/OFF"
        '
        'rb_tag3
        '
        Me.rb_tag3.AutoSize = True
        Me.rb_tag3.Location = New System.Drawing.Point(143, 21)
        Me.rb_tag3.Name = "rb_tag3"
        Me.rb_tag3.Size = New System.Drawing.Size(60, 17)
        Me.rb_tag3.TabIndex = 7
        Me.rb_tag3.Text = "付箋3"
        Me.rb_tag3.UseVisualStyleBackColor = True
        '
        'rb_tag2
        '
        Me.rb_tag2.AutoSize = True
        Me.rb_tag2.Location = New System.Drawing.Point(78, 21)
        Me.rb_tag2.Name = "rb_tag2"
        Me.rb_tag2.Size = New System.Drawing.Size(60, 17)
        Me.rb_tag2.TabIndex = 6
        Me.rb_tag2.Text = "付箋2"
        Me.rb_tag2.UseVisualStyleBackColor = True
        '
        'rb_tag1
        '
        Me.rb_tag1.AutoSize = True
        Me.rb_tag1.Location = New System.Drawing.Point(13, 21)
        Me.rb_tag1.Name = "rb_tag1"
        Me.rb_tag1.Size = New System.Drawing.Size(60, 17)
        Me.rb_tag1.TabIndex = 5
        Me.rb_tag1.Text = "付箋1"
        Me.rb_tag1.UseVisualStyleBackColor = True
        '
        'rb_print
        '
        Me.rb_print.AutoSize = True
        Me.rb_print.Checked = True
        Me.rb_print.Location = New System.Drawing.Point(208, 21)
        Me.rb_print.Name = "rb_print"
        Me.rb_print.Size = New System.Drawing.Size(53, 17)
        Me.rb_print.TabIndex = 4
        Me.rb_print.TabStop = True
        Me.rb_print.Text = "対象"
        Me.rb_print.UseVisualStyleBackColor = True
        '
        'cb_on
        '
        Me.cb_on.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_on.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_on.Location = New System.Drawing.Point(274, 16)
        Me.cb_on.Name = "cb_on"
        Me.cb_on.Size = New System.Drawing.Size(65, 28)
        Me.cb_on.TabIndex = 2
        Me.cb_on.TabStop = False
        Me.cb_on.Text = "全てON"
        Me.cb_on.UseVisualStyleBackColor = True
        '
        'cb_off
        '
        Me.cb_off.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_off.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_off.Location = New System.Drawing.Point(338, 16)
        Me.cb_off.Name = "cb_off"
        Me.cb_off.Size = New System.Drawing.Size(65, 28)
        Me.cb_off.TabIndex = 3
        Me.cb_off.TabStop = False
        Me.cb_off.Text = "全てOFF"
        Me.cb_off.UseVisualStyleBackColor = True
        '
        'cb_search
        '
        Me.cb_search.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_search.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_search.Location = New System.Drawing.Point(9, 13)
        Me.cb_search.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_search.Name = "cb_search"
        Me.cb_search.Size = New System.Drawing.Size(138, 37)
        Me.cb_search.TabIndex = 1
        Me.cb_search.TabStop = False
        Me.cb_search.Text = "条件絞込み"
        Me.cb_search.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb_print_taisyo)
        Me.Panel2.Controls.Add(Me.cb_close)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1016, 61)
        Me.Panel2.TabIndex = 1
        '
        'cb_print_taisyo
        '
        Me.cb_print_taisyo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_print_taisyo.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_print_taisyo.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_print_taisyo.Location = New System.Drawing.Point(272, 0)
        Me.cb_print_taisyo.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_print_taisyo.Name = "cb_print_taisyo"
        Me.cb_print_taisyo.Size = New System.Drawing.Size(202, 61)
        Me.cb_print_taisyo.TabIndex = 12
        Me.cb_print_taisyo.TabStop = False
        Me.cb_print_taisyo.Text = "印刷事前作成データ呼び出し"
        Me.cb_print_taisyo.UseVisualStyleBackColor = True
        Me.cb_print_taisyo.Visible = False
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(147, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 61)
        Me.cb_close.TabIndex = 2
        Me.cb_close.TabStop = False
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button1.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.Location = New System.Drawing.Point(0, 0)
        Me.Button1.Margin = New System.Windows.Forms.Padding(5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(147, 61)
        Me.Button1.TabIndex = 13
        Me.Button1.TabStop = False
        Me.Button1.Text = "対象者リスト印刷"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'chk_noncc
        '
        Me.chk_noncc.Checked = True
        Me.chk_noncc.CheckMark.CheckedHoverImage = CType(resources.GetObject("GcCheckBox1.CheckMark.CheckedHoverImage"), System.Drawing.Image)
        Me.chk_noncc.CheckMark.CheckedNormalImage = CType(resources.GetObject("GcCheckBox1.CheckMark.CheckedNormalImage"), System.Drawing.Image)
        Me.chk_noncc.CheckMark.CheckedPressedImage = CType(resources.GetObject("GcCheckBox1.CheckMark.CheckedPressedImage"), System.Drawing.Image)
        Me.chk_noncc.CheckMark.UncheckedHoverImage = CType(resources.GetObject("GcCheckBox1.CheckMark.UncheckedHoverImage"), System.Drawing.Image)
        Me.chk_noncc.CheckMark.UncheckedNormalImage = CType(resources.GetObject("GcCheckBox1.CheckMark.UncheckedNormalImage"), System.Drawing.Image)
        Me.chk_noncc.CheckMark.UncheckedPressedImage = CType(resources.GetObject("GcCheckBox1.CheckMark.UncheckedPressedImage"), System.Drawing.Image)
        Me.chk_noncc.CheckMarkSize = New System.Drawing.Size(30, 30)
        Me.chk_noncc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_noncc.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chk_noncc.Location = New System.Drawing.Point(753, 79)
        Me.chk_noncc.Name = "chk_noncc"
        Me.chk_noncc.Size = New System.Drawing.Size(251, 32)
        Me.chk_noncc.TabIndex = 26
        Me.chk_noncc.Text = "CCに送信用アドレスを追加する"
        Me.chk_noncc.UseVisualStyleBackColor = True
        '
        'Frm_orenraku
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 355)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm_orenraku"
        Me.Text = " お知らせメール"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
