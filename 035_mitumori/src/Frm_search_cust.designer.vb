<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_search_cust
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

    'メモ: 以下のプロシージャは、Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType2 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType3 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim GcMultiRowResizePolicy1 As cmn.GcMultiRowResizePolicy = New cmn.GcMultiRowResizePolicy()
        Dim SpreadResizePolicy1 As cmn.SpreadResizePolicy = New cmn.SpreadResizePolicy()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.fp_list = New FarPoint.Win.Spread.FpSpread()
        Me.fps_list = New FarPoint.Win.Spread.SheetView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cb_search2 = New GrapeCity.Win.Buttons.GcButton()
        Me.cb_search = New GrapeCity.Win.Buttons.GcSplitButton()
        Me.cms_menu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.toolmenu_detail = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbl_to = New System.Windows.Forms.Label()
        Me.txt_noe = New ExTextBoxs.ExTextBox()
        Me.txt_nos = New ExTextBoxs.ExTextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.rb_no = New System.Windows.Forms.RadioButton()
        Me.rb_tel = New System.Windows.Forms.RadioButton()
        Me.rb_memo = New System.Windows.Forms.RadioButton()
        Me.rb_name = New System.Windows.Forms.RadioButton()
        Me.rb_all = New System.Windows.Forms.RadioButton()
        Me.rb_add = New System.Windows.Forms.RadioButton()
        Me.rb_bunrui = New System.Windows.Forms.RadioButton()
        Me.rb_kana = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rb_nasi = New System.Windows.Forms.RadioButton()
        Me.rb_irai = New System.Windows.Forms.RadioButton()
        Me.rb_todoke = New System.Windows.Forms.RadioButton()
        Me.rb_seikyu = New System.Windows.Forms.RadioButton()
        Me.cbo_con = New System.Windows.Forms.ComboBox()
        Me.txt_con = New ExTextBoxs.ExTextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lbl_kensu = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_meibo = New System.Windows.Forms.Button()
        Me.cb_print = New System.Windows.Forms.Button()
        Me.cb_export = New System.Windows.Forms.Button()
        Me.cb_detail_delete = New System.Windows.Forms.Button()
        Me.cb_update = New System.Windows.Forms.Button()
        Me.cb_cust_add = New System.Windows.Forms.Button()
        Me.cms_header = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GcResize1 = New GrapeCity.Win.Components.GcResize(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.cms_menu.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.fp_list, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel4, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(5)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 61.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 74.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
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
        Me.fp_list.Location = New System.Drawing.Point(3, 138)
        Me.fp_list.Name = "fp_list"
        Me.fp_list.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(1002, 558)
        Me.fp_list.TabIndex = 1
        Me.fp_list.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_list.ColumnCount = 21
        Me.fps_list.RowCount = 1
        Me.fps_list.RowHeader.ColumnCount = 0
        Me.fps_list.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1
        Me.fps_list.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Lavender
        Me.fps_list.AlternatingRows.Get(1).BackColor = System.Drawing.Color.WhiteSmoke
        CType(Me.fps_list.ColumnFooter.Columns.Default, FarPoint.Win.Spread.Column).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnFooter.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        CType(Me.fps_list.ColumnFooter.Rows.Default, FarPoint.Win.Spread.Row).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnFooterSheetCornerStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Value = "お客様名"
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).Value = "様方/会社名"
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).Value = "ｶﾅ"
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).Value = "郵便番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).Value = "県"
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).Value = "住所1"
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).Value = "住所2"
        Me.fps_list.ColumnHeader.Cells.Get(0, 8).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 8).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 8).Value = "電話番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 9).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 9).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 9).Value = "FAX番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 10).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 10).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 10).Value = "依頼主"
        Me.fps_list.ColumnHeader.Cells.Get(0, 11).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 11).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 11).Value = "届け先"
        Me.fps_list.ColumnHeader.Cells.Get(0, 12).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 12).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 12).Value = "請求先"
        Me.fps_list.ColumnHeader.Cells.Get(0, 13).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 13).Value = "お客様分類"
        Me.fps_list.ColumnHeader.Cells.Get(0, 14).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 14).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 14).Value = "メモ"
        Me.fps_list.ColumnHeader.Cells.Get(0, 15).Value = "重要度"
        Me.fps_list.ColumnHeader.Cells.Get(0, 16).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.ColumnHeader.Cells.Get(0, 16).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 16).Value = "重要度メモ"
        Me.fps_list.ColumnHeader.Cells.Get(0, 17).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 17).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 17).Value = "お客様番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 18).Value = "DBコード"
        Me.fps_list.ColumnHeader.Cells.Get(0, 19).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.Cells.Get(0, 19).ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.Cells.Get(0, 19).Value = "更新FLG"
        CType(Me.fps_list.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.fps_list.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.fps_list.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        CType(Me.fps_list.ColumnHeader.Rows.Default, FarPoint.Win.Spread.Row).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Get(0).Height = 26.0!
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.ShadowSize = 3
        ButtonCellType1.Text = "修正"
        Me.fps_list.Columns.Get(0).CellType = ButtonCellType1
        Me.fps_list.Columns.Get(0).Label = " "
        Me.fps_list.Columns.Get(0).Locked = False
        Me.fps_list.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(0).Width = 70.0!
        Me.fps_list.Columns.Get(1).AllowAutoSort = True
        TextCellType1.AllowEditorVerticalAlign = True
        TextCellType1.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType1.MaxLength = 50
        Me.fps_list.Columns.Get(1).CellType = TextCellType1
        Me.fps_list.Columns.Get(1).Label = "お客様名"
        Me.fps_list.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(1).Width = 170.0!
        Me.fps_list.Columns.Get(2).AllowAutoSort = True
        TextCellType2.AllowEditorVerticalAlign = True
        TextCellType2.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType2.MaxLength = 50
        Me.fps_list.Columns.Get(2).CellType = TextCellType2
        Me.fps_list.Columns.Get(2).Label = "様方/会社名"
        Me.fps_list.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(2).Width = 170.0!
        Me.fps_list.Columns.Get(3).AllowAutoSort = True
        TextCellType3.AllowEditorVerticalAlign = True
        TextCellType3.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType3.MaxLength = 30
        Me.fps_list.Columns.Get(3).CellType = TextCellType3
        Me.fps_list.Columns.Get(3).Label = "ｶﾅ"
        Me.fps_list.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(3).Width = 130.0!
        Me.fps_list.Columns.Get(4).AllowAutoSort = True
        MaskCellType1.AllowEditorVerticalAlign = True
        MaskCellType1.Mask = "###-####"
        MaskCellType1.StringTrim = System.Drawing.StringTrimming.Word
        Me.fps_list.Columns.Get(4).CellType = MaskCellType1
        Me.fps_list.Columns.Get(4).Label = "郵便番号"
        Me.fps_list.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(4).Width = 95.0!
        Me.fps_list.Columns.Get(5).AllowAutoSort = True
        TextCellType4.AllowEditorVerticalAlign = True
        TextCellType4.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType4.MaxLength = 50
        Me.fps_list.Columns.Get(5).CellType = TextCellType4
        Me.fps_list.Columns.Get(5).Label = "県"
        Me.fps_list.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(5).Width = 73.0!
        Me.fps_list.Columns.Get(6).AllowAutoSort = True
        TextCellType5.AllowEditorVerticalAlign = True
        TextCellType5.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType5.MaxLength = 50
        Me.fps_list.Columns.Get(6).CellType = TextCellType5
        Me.fps_list.Columns.Get(6).Label = "住所1"
        Me.fps_list.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(6).Width = 180.0!
        Me.fps_list.Columns.Get(7).AllowAutoSort = True
        TextCellType6.AllowEditorVerticalAlign = True
        TextCellType6.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType6.MaxLength = 50
        Me.fps_list.Columns.Get(7).CellType = TextCellType6
        Me.fps_list.Columns.Get(7).Label = "住所2"
        Me.fps_list.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(7).Width = 180.0!
        Me.fps_list.Columns.Get(8).AllowAutoSort = True
        TextCellType7.AllowEditorVerticalAlign = True
        TextCellType7.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType7.MaxLength = 15
        Me.fps_list.Columns.Get(8).CellType = TextCellType7
        Me.fps_list.Columns.Get(8).Label = "電話番号"
        Me.fps_list.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(8).Width = 113.0!
        Me.fps_list.Columns.Get(9).AllowAutoSort = True
        TextCellType8.AllowEditorVerticalAlign = True
        TextCellType8.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType8.MaxLength = 15
        Me.fps_list.Columns.Get(9).CellType = TextCellType8
        Me.fps_list.Columns.Get(9).Label = "FAX番号"
        Me.fps_list.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(9).Width = 113.0!
        Me.fps_list.Columns.Get(10).AllowAutoSort = True
        Me.fps_list.Columns.Get(10).CellType = CheckBoxCellType1
        Me.fps_list.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(10).Label = "依頼主"
        Me.fps_list.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(10).Width = 77.0!
        Me.fps_list.Columns.Get(11).AllowAutoSort = True
        Me.fps_list.Columns.Get(11).CellType = CheckBoxCellType2
        Me.fps_list.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(11).Label = "届け先"
        Me.fps_list.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(11).Width = 77.0!
        Me.fps_list.Columns.Get(12).AllowAutoSort = True
        Me.fps_list.Columns.Get(12).CellType = CheckBoxCellType3
        Me.fps_list.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(12).Label = "請求先"
        Me.fps_list.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(12).Width = 77.0!
        Me.fps_list.Columns.Get(13).AllowAutoSort = True
        Me.fps_list.Columns.Get(13).Label = "お客様分類"
        Me.fps_list.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(13).Width = 201.0!
        Me.fps_list.Columns.Get(14).AllowAutoSort = True
        TextCellType9.AllowEditorVerticalAlign = True
        TextCellType9.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType9.MaxLength = 200
        Me.fps_list.Columns.Get(14).CellType = TextCellType9
        Me.fps_list.Columns.Get(14).Label = "メモ"
        Me.fps_list.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(14).Width = 409.0!
        Me.fps_list.Columns.Get(15).AllowAutoSort = True
        Me.fps_list.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(15).Label = "重要度"
        Me.fps_list.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(15).Width = 176.0!
        Me.fps_list.Columns.Get(16).AllowAutoSort = True
        TextCellType10.AllowEditorVerticalAlign = True
        TextCellType10.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType10.MaxLength = 200
        Me.fps_list.Columns.Get(16).CellType = TextCellType10
        Me.fps_list.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(16).Label = "重要度メモ"
        Me.fps_list.Columns.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(16).Width = 409.0!
        Me.fps_list.Columns.Get(17).AllowAutoSort = True
        TextCellType11.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(17).CellType = TextCellType11
        Me.fps_list.Columns.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(17).Label = "お客様番号"
        Me.fps_list.Columns.Get(17).Locked = True
        Me.fps_list.Columns.Get(17).Width = 111.0!
        NumberCellType1.AllowEditorVerticalAlign = True
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 9999999.0R
        NumberCellType1.MinimumValue = 0.0R
        Me.fps_list.Columns.Get(18).CellType = NumberCellType1
        Me.fps_list.Columns.Get(18).Label = "DBコード"
        Me.fps_list.Columns.Get(18).Width = 82.0!
        Me.fps_list.Columns.Get(19).Label = "更新FLG"
        Me.fps_list.Columns.Get(19).Width = 72.0!
        TextCellType12.AllowEditorVerticalAlign = True
        Me.fps_list.Columns.Get(20).CellType = TextCellType12
        Me.fps_list.Columns.Get(20).Visible = False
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
        Me.fps_list.LockForeColor = System.Drawing.Color.DimGray
        Me.fps_list.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        CType(Me.fps_list.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        CType(Me.fps_list.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.MidnightBlue
        Me.fps_list.RowHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fps_list.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_list.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        CType(Me.fps_list.RowHeader.Rows.Default, FarPoint.Win.Spread.Row).VisualStyles = FarPoint.Win.VisualStyles.Off
        CType(Me.fps_list.Rows.Default, FarPoint.Win.Spread.Row).Height = 26.0!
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
        Me.Panel2.Controls.Add(Me.cb_search2)
        Me.Panel2.Controls.Add(Me.cb_search)
        Me.Panel2.Controls.Add(Me.lbl_to)
        Me.Panel2.Controls.Add(Me.txt_noe)
        Me.Panel2.Controls.Add(Me.txt_nos)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Controls.Add(Me.cbo_con)
        Me.Panel2.Controls.Add(Me.txt_con)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel2.Location = New System.Drawing.Point(3, 64)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1002, 68)
        Me.Panel2.TabIndex = 0
        '
        'cb_search2
        '
        Me.cb_search2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_search2.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_search2.Location = New System.Drawing.Point(754, 10)
        Me.cb_search2.Name = "cb_search2"
        Me.cb_search2.Size = New System.Drawing.Size(138, 37)
        Me.cb_search2.TabIndex = 17
        Me.cb_search2.Text = "検索"
        Me.cb_search2.UseVisualStyleBackColor = True
        '
        'cb_search
        '
        Me.cb_search.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_search.DropDown = Me.cms_menu
        Me.cb_search.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_search.Location = New System.Drawing.Point(898, 10)
        Me.cb_search.Name = "cb_search"
        Me.cb_search.Size = New System.Drawing.Size(138, 37)
        Me.cb_search.TabIndex = 16
        Me.cb_search.Text = "検索"
        Me.cb_search.UseVisualStyleBackColor = True
        Me.cb_search.Visible = False
        '
        'cms_menu
        '
        Me.cms_menu.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cms_menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolmenu_detail})
        Me.cms_menu.Name = "ContextMenuStrip1"
        Me.cms_menu.Size = New System.Drawing.Size(159, 28)
        '
        'toolmenu_detail
        '
        Me.toolmenu_detail.Name = "toolmenu_detail"
        Me.toolmenu_detail.Size = New System.Drawing.Size(158, 24)
        Me.toolmenu_detail.Text = "詳細検索"
        '
        'lbl_to
        '
        Me.lbl_to.AutoSize = True
        Me.lbl_to.Location = New System.Drawing.Point(455, 43)
        Me.lbl_to.Name = "lbl_to"
        Me.lbl_to.Size = New System.Drawing.Size(24, 16)
        Me.lbl_to.TabIndex = 13
        Me.lbl_to.Text = "～"
        Me.lbl_to.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_noe
        '
        Me.txt_noe.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txt_noe.Format = "000000"
        Me.txt_noe.GetNonFormatText = ""
        Me.txt_noe.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_noe.Location = New System.Drawing.Point(482, 39)
        Me.txt_noe.MaxLength = 6
        Me.txt_noe.Name = "txt_noe"
        Me.txt_noe.OriginalBackColor = System.Drawing.Color.White
        Me.txt_noe.OriginalText = ""
        Me.txt_noe.Size = New System.Drawing.Size(57, 23)
        Me.txt_noe.TabIndex = 12
        Me.txt_noe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_nos
        '
        Me.txt_nos.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txt_nos.Format = "000000"
        Me.txt_nos.GetNonFormatText = ""
        Me.txt_nos.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_nos.Location = New System.Drawing.Point(482, 11)
        Me.txt_nos.MaxLength = 6
        Me.txt_nos.Name = "txt_nos"
        Me.txt_nos.OriginalBackColor = System.Drawing.Color.White
        Me.txt_nos.OriginalText = ""
        Me.txt_nos.Size = New System.Drawing.Size(57, 23)
        Me.txt_nos.TabIndex = 11
        Me.txt_nos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.rb_no)
        Me.Panel3.Controls.Add(Me.rb_tel)
        Me.Panel3.Controls.Add(Me.rb_memo)
        Me.Panel3.Controls.Add(Me.rb_name)
        Me.Panel3.Controls.Add(Me.rb_all)
        Me.Panel3.Controls.Add(Me.rb_add)
        Me.Panel3.Controls.Add(Me.rb_bunrui)
        Me.Panel3.Controls.Add(Me.rb_kana)
        Me.Panel3.Location = New System.Drawing.Point(9, 12)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(444, 51)
        Me.Panel3.TabIndex = 1
        '
        'rb_no
        '
        Me.rb_no.AutoSize = True
        Me.rb_no.Location = New System.Drawing.Point(237, 28)
        Me.rb_no.Name = "rb_no"
        Me.rb_no.Size = New System.Drawing.Size(106, 20)
        Me.rb_no.TabIndex = 6
        Me.rb_no.Text = "お客様番号"
        Me.rb_no.UseVisualStyleBackColor = True
        '
        'rb_tel
        '
        Me.rb_tel.AutoSize = True
        Me.rb_tel.Location = New System.Drawing.Point(348, 3)
        Me.rb_tel.Name = "rb_tel"
        Me.rb_tel.Size = New System.Drawing.Size(90, 20)
        Me.rb_tel.TabIndex = 3
        Me.rb_tel.Text = "電話番号"
        Me.rb_tel.UseVisualStyleBackColor = True
        '
        'rb_memo
        '
        Me.rb_memo.AutoSize = True
        Me.rb_memo.Location = New System.Drawing.Point(348, 28)
        Me.rb_memo.Name = "rb_memo"
        Me.rb_memo.Size = New System.Drawing.Size(58, 20)
        Me.rb_memo.TabIndex = 7
        Me.rb_memo.Text = "メモ"
        Me.rb_memo.UseVisualStyleBackColor = True
        '
        'rb_name
        '
        Me.rb_name.AutoSize = True
        Me.rb_name.Location = New System.Drawing.Point(237, 3)
        Me.rb_name.Name = "rb_name"
        Me.rb_name.Size = New System.Drawing.Size(58, 20)
        Me.rb_name.TabIndex = 2
        Me.rb_name.Text = "氏名"
        Me.rb_name.UseVisualStyleBackColor = True
        '
        'rb_all
        '
        Me.rb_all.AutoSize = True
        Me.rb_all.Checked = True
        Me.rb_all.Location = New System.Drawing.Point(16, 3)
        Me.rb_all.Name = "rb_all"
        Me.rb_all.Size = New System.Drawing.Size(58, 20)
        Me.rb_all.TabIndex = 0
        Me.rb_all.TabStop = True
        Me.rb_all.Text = "全部"
        Me.rb_all.UseVisualStyleBackColor = True
        '
        'rb_add
        '
        Me.rb_add.AutoSize = True
        Me.rb_add.Location = New System.Drawing.Point(16, 28)
        Me.rb_add.Name = "rb_add"
        Me.rb_add.Size = New System.Drawing.Size(58, 20)
        Me.rb_add.TabIndex = 4
        Me.rb_add.Text = "住所"
        Me.rb_add.UseVisualStyleBackColor = True
        '
        'rb_bunrui
        '
        Me.rb_bunrui.AutoSize = True
        Me.rb_bunrui.Location = New System.Drawing.Point(126, 28)
        Me.rb_bunrui.Name = "rb_bunrui"
        Me.rb_bunrui.Size = New System.Drawing.Size(106, 20)
        Me.rb_bunrui.TabIndex = 5
        Me.rb_bunrui.Text = "お客様分類"
        Me.rb_bunrui.UseVisualStyleBackColor = True
        '
        'rb_kana
        '
        Me.rb_kana.AutoSize = True
        Me.rb_kana.Location = New System.Drawing.Point(126, 3)
        Me.rb_kana.Name = "rb_kana"
        Me.rb_kana.Size = New System.Drawing.Size(42, 20)
        Me.rb_kana.TabIndex = 1
        Me.rb_kana.Text = "ｶﾅ"
        Me.rb_kana.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rb_nasi)
        Me.GroupBox1.Controls.Add(Me.rb_irai)
        Me.GroupBox1.Controls.Add(Me.rb_todoke)
        Me.GroupBox1.Controls.Add(Me.rb_seikyu)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 69)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(438, 41)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'rb_nasi
        '
        Me.rb_nasi.AutoSize = True
        Me.rb_nasi.Location = New System.Drawing.Point(16, 15)
        Me.rb_nasi.Name = "rb_nasi"
        Me.rb_nasi.Size = New System.Drawing.Size(90, 20)
        Me.rb_nasi.TabIndex = 0
        Me.rb_nasi.Text = "指定なし"
        Me.rb_nasi.UseVisualStyleBackColor = True
        '
        'rb_irai
        '
        Me.rb_irai.AutoSize = True
        Me.rb_irai.Location = New System.Drawing.Point(126, 15)
        Me.rb_irai.Name = "rb_irai"
        Me.rb_irai.Size = New System.Drawing.Size(74, 20)
        Me.rb_irai.TabIndex = 1
        Me.rb_irai.Text = "依頼主"
        Me.rb_irai.UseVisualStyleBackColor = True
        '
        'rb_todoke
        '
        Me.rb_todoke.AutoSize = True
        Me.rb_todoke.Location = New System.Drawing.Point(237, 15)
        Me.rb_todoke.Name = "rb_todoke"
        Me.rb_todoke.Size = New System.Drawing.Size(74, 20)
        Me.rb_todoke.TabIndex = 2
        Me.rb_todoke.Text = "届け先"
        Me.rb_todoke.UseVisualStyleBackColor = True
        '
        'rb_seikyu
        '
        Me.rb_seikyu.AutoSize = True
        Me.rb_seikyu.Checked = True
        Me.rb_seikyu.Location = New System.Drawing.Point(348, 15)
        Me.rb_seikyu.Name = "rb_seikyu"
        Me.rb_seikyu.Size = New System.Drawing.Size(74, 20)
        Me.rb_seikyu.TabIndex = 3
        Me.rb_seikyu.TabStop = True
        Me.rb_seikyu.Text = "請求先"
        Me.rb_seikyu.UseVisualStyleBackColor = True
        '
        'cbo_con
        '
        Me.cbo_con.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_con.FormattingEnabled = True
        Me.cbo_con.Location = New System.Drawing.Point(482, 11)
        Me.cbo_con.Name = "cbo_con"
        Me.cbo_con.Size = New System.Drawing.Size(266, 24)
        Me.cbo_con.TabIndex = 5
        '
        'txt_con
        '
        Me.txt_con.GetNonFormatText = ""
        Me.txt_con.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_con.Location = New System.Drawing.Point(482, 12)
        Me.txt_con.MaxLength = 50
        Me.txt_con.Name = "txt_con"
        Me.txt_con.OriginalBackColor = System.Drawing.Color.White
        Me.txt_con.OriginalText = ""
        Me.txt_con.Size = New System.Drawing.Size(248, 23)
        Me.txt_con.TabIndex = 4
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.lbl_kensu)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel4.Location = New System.Drawing.Point(3, 702)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1002, 24)
        Me.Panel4.TabIndex = 3
        '
        'lbl_kensu
        '
        Me.lbl_kensu.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_kensu.Location = New System.Drawing.Point(84, 0)
        Me.lbl_kensu.Name = "lbl_kensu"
        Me.lbl_kensu.Size = New System.Drawing.Size(140, 24)
        Me.lbl_kensu.TabIndex = 1
        Me.lbl_kensu.Text = "0"
        Me.lbl_kensu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(1, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "表示件数:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_close)
        Me.Panel1.Controls.Add(Me.cb_meibo)
        Me.Panel1.Controls.Add(Me.cb_print)
        Me.Panel1.Controls.Add(Me.cb_export)
        Me.Panel1.Controls.Add(Me.cb_detail_delete)
        Me.Panel1.Controls.Add(Me.cb_update)
        Me.Panel1.Controls.Add(Me.cb_cust_add)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(998, 51)
        Me.Panel1.TabIndex = 2
        '
        'cb_close
        '
        Me.cb_close.BackColor = System.Drawing.SystemColors.Control
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(750, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 51)
        Me.cb_close.TabIndex = 0
        Me.cb_close.TabStop = False
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_meibo
        '
        Me.cb_meibo.BackColor = System.Drawing.SystemColors.Control
        Me.cb_meibo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_meibo.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_meibo.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_meibo.Location = New System.Drawing.Point(625, 0)
        Me.cb_meibo.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_meibo.Name = "cb_meibo"
        Me.cb_meibo.Size = New System.Drawing.Size(125, 51)
        Me.cb_meibo.TabIndex = 4
        Me.cb_meibo.TabStop = False
        Me.cb_meibo.Text = "お客様名簿印刷"
        Me.cb_meibo.UseVisualStyleBackColor = True
        Me.cb_meibo.Visible = False
        '
        'cb_print
        '
        Me.cb_print.BackColor = System.Drawing.SystemColors.Control
        Me.cb_print.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_print.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_print.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_print.Location = New System.Drawing.Point(500, 0)
        Me.cb_print.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_print.Name = "cb_print"
        Me.cb_print.Size = New System.Drawing.Size(125, 51)
        Me.cb_print.TabIndex = 2
        Me.cb_print.TabStop = False
        Me.cb_print.Text = "バーコードラベル印刷"
        Me.cb_print.UseVisualStyleBackColor = True
        Me.cb_print.Visible = False
        '
        'cb_export
        '
        Me.cb_export.BackColor = System.Drawing.SystemColors.Control
        Me.cb_export.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_export.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_export.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_export.Location = New System.Drawing.Point(375, 0)
        Me.cb_export.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_export.Name = "cb_export"
        Me.cb_export.Size = New System.Drawing.Size(125, 51)
        Me.cb_export.TabIndex = 3
        Me.cb_export.TabStop = False
        Me.cb_export.Text = "データ出力"
        Me.cb_export.UseVisualStyleBackColor = True
        Me.cb_export.Visible = False
        '
        'cb_detail_delete
        '
        Me.cb_detail_delete.BackColor = System.Drawing.SystemColors.Control
        Me.cb_detail_delete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_detail_delete.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_detail_delete.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_detail_delete.Location = New System.Drawing.Point(250, 0)
        Me.cb_detail_delete.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_detail_delete.Name = "cb_detail_delete"
        Me.cb_detail_delete.Size = New System.Drawing.Size(125, 51)
        Me.cb_detail_delete.TabIndex = 0
        Me.cb_detail_delete.TabStop = False
        Me.cb_detail_delete.Text = "行削除"
        Me.cb_detail_delete.UseVisualStyleBackColor = True
        '
        'cb_update
        '
        Me.cb_update.BackColor = System.Drawing.SystemColors.Control
        Me.cb_update.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_update.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_update.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_update.Location = New System.Drawing.Point(125, 0)
        Me.cb_update.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_update.Name = "cb_update"
        Me.cb_update.Size = New System.Drawing.Size(125, 51)
        Me.cb_update.TabIndex = 0
        Me.cb_update.TabStop = False
        Me.cb_update.Text = "保存(&S)"
        Me.cb_update.UseVisualStyleBackColor = True
        '
        'cb_cust_add
        '
        Me.cb_cust_add.BackColor = System.Drawing.SystemColors.Control
        Me.cb_cust_add.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_cust_add.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_cust_add.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_cust_add.Location = New System.Drawing.Point(0, 0)
        Me.cb_cust_add.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_cust_add.Name = "cb_cust_add"
        Me.cb_cust_add.Size = New System.Drawing.Size(125, 51)
        Me.cb_cust_add.TabIndex = 1
        Me.cb_cust_add.TabStop = False
        Me.cb_cust_add.Text = "新規"
        Me.cb_cust_add.UseVisualStyleBackColor = True
        '
        'cms_header
        '
        Me.cms_header.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cms_header.Name = "cms_header"
        Me.cms_header.Size = New System.Drawing.Size(61, 4)
        '
        'GcResize1
        '
        Me.GcResize1.ResizePolicies.Add(GcMultiRowResizePolicy1)
        Me.GcResize1.ResizePolicies.Add(SpreadResizePolicy1)
        Me.GcResize1.Target = Me
        '
        'Frm_search_cust
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "Frm_search_cust"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "お客様検索"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.cms_menu.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel1 As Panel
    Friend WithEvents cb_detail_delete As Button
    Friend WithEvents cb_close As Button
    Friend WithEvents cb_update As Button
    Friend WithEvents cb_print As Button
    Friend WithEvents cb_cust_add As Button
    Friend WithEvents cb_export As Button
    Friend WithEvents Panel2 As Panel
    Friend WithEvents rb_todoke As RadioButton
    Friend WithEvents rb_irai As RadioButton
    Friend WithEvents rb_nasi As RadioButton
    Friend WithEvents rb_seikyu As RadioButton
    Friend WithEvents txt_con As ExTextBoxs.ExTextBox
    Friend WithEvents cbo_con As ComboBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents rb_add As RadioButton
    Friend WithEvents rb_tel As RadioButton
    Friend WithEvents rb_name As RadioButton
    Friend WithEvents rb_kana As RadioButton
    Friend WithEvents rb_all As RadioButton
    Friend WithEvents rb_memo As RadioButton
    Friend WithEvents rb_no As RadioButton
    Friend WithEvents rb_bunrui As RadioButton
    Friend WithEvents Panel3 As Panel
    Friend WithEvents txt_nos As ExTextBoxs.ExTextBox
    Friend WithEvents lbl_to As Label
    Friend WithEvents txt_noe As ExTextBoxs.ExTextBox
    Friend WithEvents Panel4 As Panel
    Friend WithEvents lbl_kensu As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents cb_meibo As Button
    Friend WithEvents cms_header As ContextMenuStrip
    Friend WithEvents cb_search As GrapeCity.Win.Buttons.GcSplitButton
    Friend WithEvents cms_menu As ContextMenuStrip
    Friend WithEvents toolmenu_detail As ToolStripMenuItem
    Friend WithEvents cb_search2 As GrapeCity.Win.Buttons.GcButton
    Friend WithEvents GcResize1 As GrapeCity.Win.Components.GcResize
End Class
