<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_nayose_detail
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
        Dim CheckBoxCellType2 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType3 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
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
        Dim CheckBoxCellType4 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType5 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType6 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim GcMultiRowResizePolicy1 As cmn.GcMultiRowResizePolicy = New cmn.GcMultiRowResizePolicy()
        Dim SpreadResizePolicy1 As cmn.SpreadResizePolicy = New cmn.SpreadResizePolicy()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Uct_cust_main1 = New kihon.Uct_cust_main()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_memo = New System.Windows.Forms.Button()
        Me.cb_exe = New System.Windows.Forms.Button()
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread()
        Me.gvUnify = New FarPoint.Win.Spread.SheetView()
        Me.GcResize1 = New GrapeCity.Win.Components.GcResize(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvUnify, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Uct_cust_main1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.FpSpread1, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 56.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 23.0312!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 76.9688!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1008, 729)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Uct_cust_main1
        '
        Me.Uct_cust_main1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Uct_cust_main1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Uct_cust_main1.Location = New System.Drawing.Point(4, 214)
        Me.Uct_cust_main1.Margin = New System.Windows.Forms.Padding(4)
        Me.Uct_cust_main1.Name = "Uct_cust_main1"
        Me.Uct_cust_main1.Size = New System.Drawing.Size(1000, 511)
        Me.Uct_cust_main1.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_close)
        Me.Panel1.Controls.Add(Me.cb_memo)
        Me.Panel1.Controls.Add(Me.cb_exe)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1008, 56)
        Me.Panel1.TabIndex = 1
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Location = New System.Drawing.Point(264, 0)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(132, 56)
        Me.cb_close.TabIndex = 2
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_memo
        '
        Me.cb_memo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_memo.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_memo.Location = New System.Drawing.Point(132, 0)
        Me.cb_memo.Name = "cb_memo"
        Me.cb_memo.Size = New System.Drawing.Size(132, 56)
        Me.cb_memo.TabIndex = 1
        Me.cb_memo.Text = "メモ結合処理"
        Me.cb_memo.UseVisualStyleBackColor = True
        '
        'cb_exe
        '
        Me.cb_exe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_exe.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_exe.Location = New System.Drawing.Point(0, 0)
        Me.cb_exe.Name = "cb_exe"
        Me.cb_exe.Size = New System.Drawing.Size(132, 56)
        Me.cb_exe.TabIndex = 0
        Me.cb_exe.Text = "名寄せ処理実行"
        Me.cb_exe.UseVisualStyleBackColor = True
        '
        'FpSpread1
        '
        Me.FpSpread1.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0, True"
        Me.FpSpread1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FpSpread1.EditModePermanent = True
        Me.FpSpread1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.FpSpread1.Location = New System.Drawing.Point(4, 60)
        Me.FpSpread1.Margin = New System.Windows.Forms.Padding(4)
        Me.FpSpread1.Name = "FpSpread1"
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.gvUnify})
        Me.FpSpread1.Size = New System.Drawing.Size(1000, 146)
        Me.FpSpread1.TabIndex = 0
        Me.FpSpread1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'gvUnify
        '
        Me.gvUnify.Reset()
        Me.gvUnify.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.gvUnify.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.gvUnify.ColumnCount = 20
        Me.gvUnify.RowCount = 1
        Me.gvUnify.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1
        Me.gvUnify.Cells.Get(0, 0).Value = "1"
        Me.gvUnify.Cells.Get(0, 4).Value = "969-1731"
        Me.gvUnify.Cells.Get(0, 5).Value = "鹿児島県"
        Me.gvUnify.Cells.Get(0, 9).Value = "0920-6685-0947+"
        Me.gvUnify.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.gvUnify.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.gvUnify.ColumnFooter.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.gvUnify.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.gvUnify.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.gvUnify.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.gvUnify.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.gvUnify.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.gvUnify.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.gvUnify.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.gvUnify.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.gvUnify.ColumnFooterSheetCornerStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.gvUnify.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.gvUnify.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.gvUnify.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.gvUnify.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.gvUnify.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.gvUnify.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.gvUnify.ColumnHeader.Cells.Get(0, 0).Value = "名寄せ先"
        Me.gvUnify.ColumnHeader.Cells.Get(0, 1).Value = "名寄せ対象"
        Me.gvUnify.ColumnHeader.Cells.Get(0, 2).Value = "お客様名"
        Me.gvUnify.ColumnHeader.Cells.Get(0, 3).Value = "お客様ｶﾅ"
        Me.gvUnify.ColumnHeader.Cells.Get(0, 4).Value = "郵便番号"
        Me.gvUnify.ColumnHeader.Cells.Get(0, 5).Value = "県"
        Me.gvUnify.ColumnHeader.Cells.Get(0, 6).Value = "住所1"
        Me.gvUnify.ColumnHeader.Cells.Get(0, 7).Value = "住所2"
        Me.gvUnify.ColumnHeader.Cells.Get(0, 8).Value = "会社・様方"
        Me.gvUnify.ColumnHeader.Cells.Get(0, 9).Value = "電話番号"
        Me.gvUnify.ColumnHeader.Cells.Get(0, 10).Value = "FAX番号"
        Me.gvUnify.ColumnHeader.Cells.Get(0, 11).Value = "携帯番号"
        Me.gvUnify.ColumnHeader.Cells.Get(0, 12).Value = "依頼主"
        Me.gvUnify.ColumnHeader.Cells.Get(0, 13).Value = "届け先"
        Me.gvUnify.ColumnHeader.Cells.Get(0, 14).Value = "請求先"
        Me.gvUnify.ColumnHeader.Cells.Get(0, 15).Value = "お客様番号"
        Me.gvUnify.ColumnHeader.Cells.Get(0, 16).Value = "会社CD"
        Me.gvUnify.ColumnHeader.Cells.Get(0, 17).Value = "メモ1"
        Me.gvUnify.ColumnHeader.Cells.Get(0, 18).Value = "メモ2"
        Me.gvUnify.ColumnHeader.Cells.Get(0, 19).Value = "重要度"
        Me.gvUnify.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.gvUnify.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.gvUnify.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gvUnify.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.gvUnify.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.gvUnify.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.gvUnify.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.gvUnify.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.gvUnify.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.gvUnify.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.gvUnify.ColumnHeader.Rows.Get(0).Height = 43.0!
        Me.gvUnify.Columns.Get(0).CellType = CheckBoxCellType2
        Me.gvUnify.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.gvUnify.Columns.Get(0).Label = "名寄せ先"
        Me.gvUnify.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.gvUnify.Columns.Get(0).Width = 64.0!
        Me.gvUnify.Columns.Get(1).CellType = CheckBoxCellType3
        Me.gvUnify.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.gvUnify.Columns.Get(1).Label = "名寄せ対象"
        Me.gvUnify.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType2.AllowEditorVerticalAlign = True
        Me.gvUnify.Columns.Get(2).CellType = TextCellType2
        Me.gvUnify.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.gvUnify.Columns.Get(2).Label = "お客様名"
        Me.gvUnify.Columns.Get(2).Locked = True
        Me.gvUnify.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.gvUnify.Columns.Get(2).Width = 233.0!
        TextCellType3.AllowEditorVerticalAlign = True
        Me.gvUnify.Columns.Get(3).CellType = TextCellType3
        Me.gvUnify.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.gvUnify.Columns.Get(3).Label = "お客様ｶﾅ"
        Me.gvUnify.Columns.Get(3).Locked = True
        Me.gvUnify.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.gvUnify.Columns.Get(3).Width = 209.0!
        TextCellType4.AllowEditorVerticalAlign = True
        Me.gvUnify.Columns.Get(4).CellType = TextCellType4
        Me.gvUnify.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.gvUnify.Columns.Get(4).Label = "郵便番号"
        Me.gvUnify.Columns.Get(4).Locked = True
        Me.gvUnify.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.gvUnify.Columns.Get(4).Width = 81.0!
        TextCellType5.AllowEditorVerticalAlign = True
        Me.gvUnify.Columns.Get(5).CellType = TextCellType5
        Me.gvUnify.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.gvUnify.Columns.Get(5).Label = "県"
        Me.gvUnify.Columns.Get(5).Locked = True
        Me.gvUnify.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.gvUnify.Columns.Get(5).Width = 82.0!
        TextCellType6.AllowEditorVerticalAlign = True
        Me.gvUnify.Columns.Get(6).CellType = TextCellType6
        Me.gvUnify.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.gvUnify.Columns.Get(6).Label = "住所1"
        Me.gvUnify.Columns.Get(6).Locked = True
        Me.gvUnify.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.gvUnify.Columns.Get(6).Width = 256.0!
        TextCellType7.AllowEditorVerticalAlign = True
        Me.gvUnify.Columns.Get(7).CellType = TextCellType7
        Me.gvUnify.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.gvUnify.Columns.Get(7).Label = "住所2"
        Me.gvUnify.Columns.Get(7).Locked = True
        Me.gvUnify.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.gvUnify.Columns.Get(7).Width = 256.0!
        TextCellType8.AllowEditorVerticalAlign = True
        Me.gvUnify.Columns.Get(8).CellType = TextCellType8
        Me.gvUnify.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.gvUnify.Columns.Get(8).Label = "会社・様方"
        Me.gvUnify.Columns.Get(8).Locked = True
        Me.gvUnify.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.gvUnify.Columns.Get(8).Width = 256.0!
        TextCellType9.AllowEditorVerticalAlign = True
        Me.gvUnify.Columns.Get(9).CellType = TextCellType9
        Me.gvUnify.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.gvUnify.Columns.Get(9).Label = "電話番号"
        Me.gvUnify.Columns.Get(9).Locked = True
        Me.gvUnify.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.gvUnify.Columns.Get(9).Width = 127.0!
        TextCellType10.AllowEditorVerticalAlign = True
        Me.gvUnify.Columns.Get(10).CellType = TextCellType10
        Me.gvUnify.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.gvUnify.Columns.Get(10).Label = "FAX番号"
        Me.gvUnify.Columns.Get(10).Locked = True
        Me.gvUnify.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.gvUnify.Columns.Get(10).Width = 127.0!
        TextCellType11.AllowEditorVerticalAlign = True
        Me.gvUnify.Columns.Get(11).CellType = TextCellType11
        Me.gvUnify.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.gvUnify.Columns.Get(11).Label = "携帯番号"
        Me.gvUnify.Columns.Get(11).Locked = True
        Me.gvUnify.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.gvUnify.Columns.Get(11).Width = 127.0!
        Me.gvUnify.Columns.Get(12).CellType = CheckBoxCellType4
        Me.gvUnify.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.gvUnify.Columns.Get(12).Label = "依頼主"
        Me.gvUnify.Columns.Get(12).Locked = True
        Me.gvUnify.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.gvUnify.Columns.Get(12).Width = 70.0!
        Me.gvUnify.Columns.Get(13).CellType = CheckBoxCellType5
        Me.gvUnify.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.gvUnify.Columns.Get(13).Label = "届け先"
        Me.gvUnify.Columns.Get(13).Locked = True
        Me.gvUnify.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.gvUnify.Columns.Get(13).Width = 70.0!
        Me.gvUnify.Columns.Get(14).CellType = CheckBoxCellType6
        Me.gvUnify.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.gvUnify.Columns.Get(14).Label = "請求先"
        Me.gvUnify.Columns.Get(14).Locked = True
        Me.gvUnify.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.gvUnify.Columns.Get(14).Width = 70.0!
        TextCellType12.AllowEditorVerticalAlign = True
        Me.gvUnify.Columns.Get(15).CellType = TextCellType12
        Me.gvUnify.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.gvUnify.Columns.Get(15).Label = "お客様番号"
        Me.gvUnify.Columns.Get(15).Locked = True
        Me.gvUnify.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.gvUnify.Columns.Get(15).Width = 104.0!
        TextCellType13.AllowEditorVerticalAlign = True
        Me.gvUnify.Columns.Get(16).CellType = TextCellType13
        Me.gvUnify.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.gvUnify.Columns.Get(16).Label = "会社CD"
        Me.gvUnify.Columns.Get(16).Locked = True
        Me.gvUnify.Columns.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.gvUnify.Columns.Get(16).Width = 89.0!
        Me.gvUnify.Columns.Get(17).Label = "メモ1"
        Me.gvUnify.Columns.Get(17).Visible = False
        Me.gvUnify.Columns.Get(18).Label = "メモ2"
        Me.gvUnify.Columns.Get(18).Visible = False
        Me.gvUnify.Columns.Get(19).Label = "重要度"
        Me.gvUnify.Columns.Get(19).Visible = False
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
        Me.gvUnify.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.gvUnify.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.gvUnify.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.gvUnify.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.gvUnify.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.gvUnify.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.gvUnify.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.gvUnify.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.gvUnify.RowHeader.Columns.Default.Resizable = False
        Me.gvUnify.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.gvUnify.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.gvUnify.RowHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.gvUnify.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.gvUnify.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.gvUnify.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.gvUnify.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.gvUnify.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.gvUnify.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.gvUnify.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.gvUnify.Rows.Default.Height = 30.0!
        Me.gvUnify.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.gvUnify.SheetCornerStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.gvUnify.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.gvUnify.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.gvUnify.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.gvUnify.SheetCornerStyle.Parent = "HeaderDefault"
        Me.gvUnify.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.gvUnify.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.On
        Me.gvUnify.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'GcResize1
        '
        Me.GcResize1.ResizePolicies.Add(GcMultiRowResizePolicy1)
        Me.GcResize1.ResizePolicies.Add(SpreadResizePolicy1)
        Me.GcResize1.Target = Me
        '
        'Frm_nayose_detail
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm_nayose_detail"
        Me.Text = "名寄せツール"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvUnify, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents gvUnify As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Uct_cust_main1 As kihon.Uct_cust_main
    Friend WithEvents GcResize1 As GrapeCity.Win.Components.GcResize
    Friend WithEvents cb_close As Button
    Friend WithEvents cb_memo As Button
    Friend WithEvents cb_exe As Button
End Class
