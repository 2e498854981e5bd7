<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_nayose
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
        Me.components = New System.ComponentModel.Container()
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim GcMultiRowResizePolicy1 As cmn.GcMultiRowResizePolicy = New cmn.GcMultiRowResizePolicy()
        Dim SpreadResizePolicy1 As cmn.SpreadResizePolicy = New cmn.SpreadResizePolicy()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chk_fax = New System.Windows.Forms.CheckBox()
        Me.chk_zip = New System.Windows.Forms.CheckBox()
        Me.chk_addjoin = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chb_add2 = New System.Windows.Forms.CheckBox()
        Me.chb_add1 = New System.Windows.Forms.CheckBox()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.chb_company = New System.Windows.Forms.CheckBox()
        Me.chb_keitai = New System.Windows.Forms.CheckBox()
        Me.chb_tel = New System.Windows.Forms.CheckBox()
        Me.chb_ken = New System.Windows.Forms.CheckBox()
        Me.chb_kana = New System.Windows.Forms.CheckBox()
        Me.chb_simei = New System.Windows.Forms.CheckBox()
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread()
        Me.gvUnify = New FarPoint.Win.Spread.SheetView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.GcResize1 = New GrapeCity.Win.Components.GcResize(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvUnify, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.FpSpread1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 58.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 164.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1008, 729)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chk_fax)
        Me.Panel1.Controls.Add(Me.chk_zip)
        Me.Panel1.Controls.Add(Me.chk_addjoin)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.chb_add2)
        Me.Panel1.Controls.Add(Me.chb_add1)
        Me.Panel1.Controls.Add(Me.btnSearch)
        Me.Panel1.Controls.Add(Me.chb_company)
        Me.Panel1.Controls.Add(Me.chb_keitai)
        Me.Panel1.Controls.Add(Me.chb_tel)
        Me.Panel1.Controls.Add(Me.chb_ken)
        Me.Panel1.Controls.Add(Me.chb_kana)
        Me.Panel1.Controls.Add(Me.chb_simei)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 58)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1008, 164)
        Me.Panel1.TabIndex = 1
        '
        'chk_fax
        '
        Me.chk_fax.AutoSize = True
        Me.chk_fax.Location = New System.Drawing.Point(338, 19)
        Me.chk_fax.Margin = New System.Windows.Forms.Padding(7, 8, 7, 8)
        Me.chk_fax.Name = "chk_fax"
        Me.chk_fax.Size = New System.Drawing.Size(83, 20)
        Me.chk_fax.TabIndex = 15
        Me.chk_fax.Text = "FAX番号"
        Me.chk_fax.UseVisualStyleBackColor = True
        '
        'chk_zip
        '
        Me.chk_zip.AutoSize = True
        Me.chk_zip.Location = New System.Drawing.Point(48, 55)
        Me.chk_zip.Margin = New System.Windows.Forms.Padding(7, 8, 7, 8)
        Me.chk_zip.Name = "chk_zip"
        Me.chk_zip.Size = New System.Drawing.Size(91, 20)
        Me.chk_zip.TabIndex = 14
        Me.chk_zip.Text = "郵便番号"
        Me.chk_zip.UseVisualStyleBackColor = True
        '
        'chk_addjoin
        '
        Me.chk_addjoin.AutoSize = True
        Me.chk_addjoin.Location = New System.Drawing.Point(48, 91)
        Me.chk_addjoin.Margin = New System.Windows.Forms.Padding(7, 8, 7, 8)
        Me.chk_addjoin.Name = "chk_addjoin"
        Me.chk_addjoin.Size = New System.Drawing.Size(187, 20)
        Me.chk_addjoin.TabIndex = 13
        Me.chk_addjoin.Text = "住所１と２を合わせる"
        Me.chk_addjoin.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 125)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(469, 37)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "何件見つかりました。"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chb_add2
        '
        Me.chb_add2.AutoSize = True
        Me.chb_add2.Location = New System.Drawing.Point(338, 55)
        Me.chb_add2.Margin = New System.Windows.Forms.Padding(7, 8, 7, 8)
        Me.chb_add2.Name = "chb_add2"
        Me.chb_add2.Size = New System.Drawing.Size(75, 20)
        Me.chb_add2.TabIndex = 8
        Me.chb_add2.Text = "住所２"
        Me.chb_add2.UseVisualStyleBackColor = True
        '
        'chb_add1
        '
        Me.chb_add1.AutoSize = True
        Me.chb_add1.Location = New System.Drawing.Point(236, 55)
        Me.chb_add1.Margin = New System.Windows.Forms.Padding(7, 8, 7, 8)
        Me.chb_add1.Name = "chb_add1"
        Me.chb_add1.Size = New System.Drawing.Size(75, 20)
        Me.chb_add1.TabIndex = 7
        Me.chb_add1.Text = "住所１"
        Me.chb_add1.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSearch.Location = New System.Drawing.Point(686, 78)
        Me.btnSearch.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(188, 45)
        Me.btnSearch.TabIndex = 6
        Me.btnSearch.Text = "検索"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'chb_company
        '
        Me.chb_company.AutoSize = True
        Me.chb_company.Location = New System.Drawing.Point(440, 55)
        Me.chb_company.Margin = New System.Windows.Forms.Padding(7, 8, 7, 8)
        Me.chb_company.Name = "chb_company"
        Me.chb_company.Size = New System.Drawing.Size(75, 20)
        Me.chb_company.TabIndex = 5
        Me.chb_company.Text = "会社名"
        Me.chb_company.UseVisualStyleBackColor = True
        '
        'chb_keitai
        '
        Me.chb_keitai.AutoSize = True
        Me.chb_keitai.Location = New System.Drawing.Point(440, 19)
        Me.chb_keitai.Margin = New System.Windows.Forms.Padding(7, 8, 7, 8)
        Me.chb_keitai.Name = "chb_keitai"
        Me.chb_keitai.Size = New System.Drawing.Size(91, 20)
        Me.chb_keitai.TabIndex = 4
        Me.chb_keitai.Text = "携帯番号"
        Me.chb_keitai.UseVisualStyleBackColor = True
        '
        'chb_tel
        '
        Me.chb_tel.AutoSize = True
        Me.chb_tel.Location = New System.Drawing.Point(236, 19)
        Me.chb_tel.Margin = New System.Windows.Forms.Padding(7, 8, 7, 8)
        Me.chb_tel.Name = "chb_tel"
        Me.chb_tel.Size = New System.Drawing.Size(91, 20)
        Me.chb_tel.TabIndex = 3
        Me.chb_tel.Text = "電話番号"
        Me.chb_tel.UseVisualStyleBackColor = True
        '
        'chb_ken
        '
        Me.chb_ken.AutoSize = True
        Me.chb_ken.Location = New System.Drawing.Point(166, 55)
        Me.chb_ken.Margin = New System.Windows.Forms.Padding(7, 8, 7, 8)
        Me.chb_ken.Name = "chb_ken"
        Me.chb_ken.Size = New System.Drawing.Size(43, 20)
        Me.chb_ken.TabIndex = 2
        Me.chb_ken.Text = "県"
        Me.chb_ken.UseVisualStyleBackColor = True
        '
        'chb_kana
        '
        Me.chb_kana.AutoSize = True
        Me.chb_kana.Location = New System.Drawing.Point(166, 19)
        Me.chb_kana.Margin = New System.Windows.Forms.Padding(7, 8, 7, 8)
        Me.chb_kana.Name = "chb_kana"
        Me.chb_kana.Size = New System.Drawing.Size(43, 20)
        Me.chb_kana.TabIndex = 1
        Me.chb_kana.Text = "ｶﾅ"
        Me.chb_kana.UseVisualStyleBackColor = True
        '
        'chb_simei
        '
        Me.chb_simei.AutoSize = True
        Me.chb_simei.Location = New System.Drawing.Point(48, 19)
        Me.chb_simei.Margin = New System.Windows.Forms.Padding(7, 8, 7, 8)
        Me.chb_simei.Name = "chb_simei"
        Me.chb_simei.Size = New System.Drawing.Size(59, 20)
        Me.chb_simei.TabIndex = 0
        Me.chb_simei.Text = "氏名"
        Me.chb_simei.UseVisualStyleBackColor = True
        '
        'FpSpread1
        '
        Me.FpSpread1.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0, "
        Me.FpSpread1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FpSpread1.EditModePermanent = True
        Me.FpSpread1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.FpSpread1.Location = New System.Drawing.Point(4, 226)
        Me.FpSpread1.Margin = New System.Windows.Forms.Padding(4)
        Me.FpSpread1.Name = "FpSpread1"
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.gvUnify})
        Me.FpSpread1.Size = New System.Drawing.Size(1000, 499)
        Me.FpSpread1.TabIndex = 0
        Me.FpSpread1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'gvUnify
        '
        Me.gvUnify.Reset()
        Me.gvUnify.SheetName = "Sheet1"
        '名前を付ける列、行はまだ追加されていません。
        Me.gvUnify.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.gvUnify.ColumnCount = 14
        Me.gvUnify.RowCount = 1
        Me.gvUnify.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1
        Me.gvUnify.Cells.Get(0, 3).Value = "000-0000"
        Me.gvUnify.Cells.Get(0, 4).Value = "鹿児島県"
        Me.gvUnify.Cells.Get(0, 8).Value = "000-0000-0000"
        Me.gvUnify.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.gvUnify.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.gvUnify.ColumnFooter.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.gvUnify.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.gvUnify.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.gvUnify.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.gvUnify.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.gvUnify.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.gvUnify.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.gvUnify.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.gvUnify.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.gvUnify.ColumnFooterSheetCornerStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.gvUnify.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.gvUnify.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.gvUnify.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.gvUnify.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.gvUnify.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.gvUnify.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.gvUnify.ColumnHeader.Cells.Get(0, 0).Value = "　"
        Me.gvUnify.ColumnHeader.Cells.Get(0, 1).Value = "お客様名"
        Me.gvUnify.ColumnHeader.Cells.Get(0, 2).Value = "お客様ｶﾅ"
        Me.gvUnify.ColumnHeader.Cells.Get(0, 3).Value = "郵便番号"
        Me.gvUnify.ColumnHeader.Cells.Get(0, 4).Value = "県"
        Me.gvUnify.ColumnHeader.Cells.Get(0, 5).Value = "住所1"
        Me.gvUnify.ColumnHeader.Cells.Get(0, 6).Value = "住所2"
        Me.gvUnify.ColumnHeader.Cells.Get(0, 7).Value = "会社・様方"
        Me.gvUnify.ColumnHeader.Cells.Get(0, 8).Value = "電話番号"
        Me.gvUnify.ColumnHeader.Cells.Get(0, 9).Value = "FAX番号"
        Me.gvUnify.ColumnHeader.Cells.Get(0, 10).Value = "携帯番号"
        Me.gvUnify.ColumnHeader.Cells.Get(0, 12).Value = "代表お客様番号"
        Me.gvUnify.ColumnHeader.Cells.Get(0, 13).Value = "会社CD"
        Me.gvUnify.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.gvUnify.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.gvUnify.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.gvUnify.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.gvUnify.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.gvUnify.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.gvUnify.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.gvUnify.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.gvUnify.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.gvUnify.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.gvUnify.ColumnHeader.Rows.Get(0).Height = 43.0!
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.ShadowSize = 3
        ButtonCellType1.Text = "選択"
        Me.gvUnify.Columns.Get(0).CellType = ButtonCellType1
        Me.gvUnify.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.gvUnify.Columns.Get(0).Label = "　"
        Me.gvUnify.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.gvUnify.Columns.Get(0).Width = 72.0!
        Me.gvUnify.Columns.Get(1).AllowAutoFilter = True
        Me.gvUnify.Columns.Get(1).AllowAutoSort = True
        TextCellType1.AllowEditorVerticalAlign = True
        Me.gvUnify.Columns.Get(1).CellType = TextCellType1
        Me.gvUnify.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.gvUnify.Columns.Get(1).Label = "お客様名"
        Me.gvUnify.Columns.Get(1).Locked = True
        Me.gvUnify.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.gvUnify.Columns.Get(1).Width = 233.0!
        Me.gvUnify.Columns.Get(2).AllowAutoFilter = True
        Me.gvUnify.Columns.Get(2).AllowAutoSort = True
        TextCellType2.AllowEditorVerticalAlign = True
        Me.gvUnify.Columns.Get(2).CellType = TextCellType2
        Me.gvUnify.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.gvUnify.Columns.Get(2).Label = "お客様ｶﾅ"
        Me.gvUnify.Columns.Get(2).Locked = True
        Me.gvUnify.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.gvUnify.Columns.Get(2).Width = 209.0!
        Me.gvUnify.Columns.Get(3).AllowAutoFilter = True
        Me.gvUnify.Columns.Get(3).AllowAutoSort = True
        TextCellType3.AllowEditorVerticalAlign = True
        Me.gvUnify.Columns.Get(3).CellType = TextCellType3
        Me.gvUnify.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.gvUnify.Columns.Get(3).Label = "郵便番号"
        Me.gvUnify.Columns.Get(3).Locked = True
        Me.gvUnify.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.gvUnify.Columns.Get(3).Width = 81.0!
        Me.gvUnify.Columns.Get(4).AllowAutoFilter = True
        Me.gvUnify.Columns.Get(4).AllowAutoSort = True
        TextCellType4.AllowEditorVerticalAlign = True
        Me.gvUnify.Columns.Get(4).CellType = TextCellType4
        Me.gvUnify.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.gvUnify.Columns.Get(4).Label = "県"
        Me.gvUnify.Columns.Get(4).Locked = True
        Me.gvUnify.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.gvUnify.Columns.Get(4).Width = 82.0!
        Me.gvUnify.Columns.Get(5).AllowAutoFilter = True
        Me.gvUnify.Columns.Get(5).AllowAutoSort = True
        TextCellType5.AllowEditorVerticalAlign = True
        Me.gvUnify.Columns.Get(5).CellType = TextCellType5
        Me.gvUnify.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.gvUnify.Columns.Get(5).Label = "住所1"
        Me.gvUnify.Columns.Get(5).Locked = True
        Me.gvUnify.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.gvUnify.Columns.Get(5).Width = 256.0!
        Me.gvUnify.Columns.Get(6).AllowAutoFilter = True
        Me.gvUnify.Columns.Get(6).AllowAutoSort = True
        TextCellType6.AllowEditorVerticalAlign = True
        Me.gvUnify.Columns.Get(6).CellType = TextCellType6
        Me.gvUnify.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.gvUnify.Columns.Get(6).Label = "住所2"
        Me.gvUnify.Columns.Get(6).Locked = True
        Me.gvUnify.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.gvUnify.Columns.Get(6).Width = 256.0!
        Me.gvUnify.Columns.Get(7).AllowAutoFilter = True
        Me.gvUnify.Columns.Get(7).AllowAutoSort = True
        TextCellType7.AllowEditorVerticalAlign = True
        Me.gvUnify.Columns.Get(7).CellType = TextCellType7
        Me.gvUnify.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.gvUnify.Columns.Get(7).Label = "会社・様方"
        Me.gvUnify.Columns.Get(7).Locked = True
        Me.gvUnify.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.gvUnify.Columns.Get(7).Width = 256.0!
        Me.gvUnify.Columns.Get(8).AllowAutoFilter = True
        Me.gvUnify.Columns.Get(8).AllowAutoSort = True
        TextCellType8.AllowEditorVerticalAlign = True
        Me.gvUnify.Columns.Get(8).CellType = TextCellType8
        Me.gvUnify.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.gvUnify.Columns.Get(8).Label = "電話番号"
        Me.gvUnify.Columns.Get(8).Locked = True
        Me.gvUnify.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.gvUnify.Columns.Get(8).Width = 127.0!
        Me.gvUnify.Columns.Get(9).AllowAutoFilter = True
        Me.gvUnify.Columns.Get(9).AllowAutoSort = True
        TextCellType9.AllowEditorVerticalAlign = True
        Me.gvUnify.Columns.Get(9).CellType = TextCellType9
        Me.gvUnify.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.gvUnify.Columns.Get(9).Label = "FAX番号"
        Me.gvUnify.Columns.Get(9).Locked = True
        Me.gvUnify.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.gvUnify.Columns.Get(9).Width = 127.0!
        Me.gvUnify.Columns.Get(10).AllowAutoFilter = True
        Me.gvUnify.Columns.Get(10).AllowAutoSort = True
        TextCellType10.AllowEditorVerticalAlign = True
        Me.gvUnify.Columns.Get(10).CellType = TextCellType10
        Me.gvUnify.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.gvUnify.Columns.Get(10).Label = "携帯番号"
        Me.gvUnify.Columns.Get(10).Locked = True
        Me.gvUnify.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.gvUnify.Columns.Get(10).Width = 127.0!
        TextCellType11.AllowEditorVerticalAlign = True
        Me.gvUnify.Columns.Get(11).CellType = TextCellType11
        Me.gvUnify.Columns.Get(11).Locked = True
        Me.gvUnify.Columns.Get(11).Visible = False
        Me.gvUnify.Columns.Get(12).AllowAutoFilter = True
        Me.gvUnify.Columns.Get(12).AllowAutoSort = True
        TextCellType12.AllowEditorVerticalAlign = True
        Me.gvUnify.Columns.Get(12).CellType = TextCellType12
        Me.gvUnify.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.gvUnify.Columns.Get(12).Label = "代表お客様番号"
        Me.gvUnify.Columns.Get(12).Locked = True
        Me.gvUnify.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.gvUnify.Columns.Get(12).Width = 115.0!
        TextCellType13.AllowEditorVerticalAlign = True
        Me.gvUnify.Columns.Get(13).CellType = TextCellType13
        Me.gvUnify.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.gvUnify.Columns.Get(13).Label = "会社CD"
        Me.gvUnify.Columns.Get(13).Locked = True
        Me.gvUnify.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.gvUnify.Columns.Get(13).Width = 89.0!
        Me.gvUnify.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.gvUnify.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.gvUnify.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.gvUnify.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.gvUnify.DefaultStyle.Parent = "DataAreaDefault"
        Me.gvUnify.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.gvUnify.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.gvUnify.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.gvUnify.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.gvUnify.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.gvUnify.FilterBar.DefaultStyle.Parent = "FilterBarDefault"
        Me.gvUnify.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.gvUnify.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.gvUnify.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.gvUnify.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.gvUnify.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.gvUnify.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.gvUnify.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.gvUnify.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.gvUnify.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.gvUnify.RowHeader.Columns.Default.Resizable = False
        Me.gvUnify.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.gvUnify.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.gvUnify.RowHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.gvUnify.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.gvUnify.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.gvUnify.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.gvUnify.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.gvUnify.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.gvUnify.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.gvUnify.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.gvUnify.Rows.Default.Height = 25.0!
        Me.gvUnify.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.gvUnify.SheetCornerStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.gvUnify.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.gvUnify.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.gvUnify.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.gvUnify.SheetCornerStyle.Parent = "HeaderDefault"
        Me.gvUnify.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.gvUnify.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.gvUnify.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb_close)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1002, 52)
        Me.Panel2.TabIndex = 2
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Location = New System.Drawing.Point(0, 0)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(104, 52)
        Me.cb_close.TabIndex = 0
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'GcResize1
        '
        Me.GcResize1.ResizePolicies.Add(GcMultiRowResizePolicy1)
        Me.GcResize1.ResizePolicies.Add(SpreadResizePolicy1)
        Me.GcResize1.Target = Me
        '
        'Frm_nayose
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm_nayose"
        Me.Text = "名寄せツール"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvUnify, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents gvUnify As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel1 As Panel
    Friend WithEvents chk_addjoin As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents chb_add2 As CheckBox
    Friend WithEvents chb_add1 As CheckBox
    Friend WithEvents btnSearch As Button
    Friend WithEvents chb_company As CheckBox
    Friend WithEvents chb_keitai As CheckBox
    Friend WithEvents chb_tel As CheckBox
    Friend WithEvents chb_ken As CheckBox
    Friend WithEvents chb_kana As CheckBox
    Friend WithEvents chb_simei As CheckBox
    Friend WithEvents GcResize1 As GrapeCity.Win.Components.GcResize
    Friend WithEvents Panel2 As Panel
    Friend WithEvents cb_close As Button
    Friend WithEvents chk_fax As CheckBox
    Friend WithEvents chk_zip As CheckBox
End Class
