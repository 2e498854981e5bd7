<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<Global.System.ComponentModel.ToolboxItem(True)> _
Partial Public Class buy
    Inherits GrapeCity.Win.MultiRow.Template

    'Template は、コンポーネント コンストラクターをオーバーライドし、コンポーネント一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)

            If disposing AndAlso Not components Is Nothing Then
                components.Dispose()
            End If
            MyBase.Dispose(disposing)
    End Sub

    'デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    '注意: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim CellStyle1 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border1 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle2 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border2 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle3 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border3 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle4 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border4 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle5 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border5 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle6 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border6 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle7 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border7 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle8 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border8 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle9 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border9 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle10 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border10 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle11 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border11 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle12 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border12 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle13 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border13 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle14 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border14 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle15 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border15 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle16 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border16 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle17 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border17 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle18 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border18 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle19 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border19 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle20 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border20 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle21 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border21 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle22 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border22 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle23 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border23 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim DateYearDisplayField1 As GrapeCity.Win.MultiRow.InputMan.DateYearDisplayField = New GrapeCity.Win.MultiRow.InputMan.DateYearDisplayField()
        Dim DateLiteralDisplayField1 As GrapeCity.Win.MultiRow.InputMan.DateLiteralDisplayField = New GrapeCity.Win.MultiRow.InputMan.DateLiteralDisplayField()
        Dim DateMonthDisplayField1 As GrapeCity.Win.MultiRow.InputMan.DateMonthDisplayField = New GrapeCity.Win.MultiRow.InputMan.DateMonthDisplayField()
        Dim DateLiteralDisplayField2 As GrapeCity.Win.MultiRow.InputMan.DateLiteralDisplayField = New GrapeCity.Win.MultiRow.InputMan.DateLiteralDisplayField()
        Dim DateDayDisplayField1 As GrapeCity.Win.MultiRow.InputMan.DateDayDisplayField = New GrapeCity.Win.MultiRow.InputMan.DateDayDisplayField()
        Dim DateYearField1 As GrapeCity.Win.MultiRow.InputMan.DateYearField = New GrapeCity.Win.MultiRow.InputMan.DateYearField()
        Dim DateLiteralField1 As GrapeCity.Win.MultiRow.InputMan.DateLiteralField = New GrapeCity.Win.MultiRow.InputMan.DateLiteralField()
        Dim DateMonthField1 As GrapeCity.Win.MultiRow.InputMan.DateMonthField = New GrapeCity.Win.MultiRow.InputMan.DateMonthField()
        Dim DateLiteralField2 As GrapeCity.Win.MultiRow.InputMan.DateLiteralField = New GrapeCity.Win.MultiRow.InputMan.DateLiteralField()
        Dim DateDayField1 As GrapeCity.Win.MultiRow.InputMan.DateDayField = New GrapeCity.Win.MultiRow.InputMan.DateDayField()
        Dim DropDownButton1 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle24 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border24 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle25 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border25 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle26 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border26 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle27 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border27 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle28 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border28 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle29 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border29 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle30 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border30 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle31 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border31 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle32 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border32 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle33 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border33 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim MaskPatternField1 As GrapeCity.Win.MultiRow.InputMan.MaskPatternField = New GrapeCity.Win.MultiRow.InputMan.MaskPatternField()
        Dim MaskLiteralField1 As GrapeCity.Win.MultiRow.InputMan.MaskLiteralField = New GrapeCity.Win.MultiRow.InputMan.MaskLiteralField()
        Dim MaskPatternField2 As GrapeCity.Win.MultiRow.InputMan.MaskPatternField = New GrapeCity.Win.MultiRow.InputMan.MaskPatternField()
        Dim CellStyle34 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border34 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle35 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border35 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle36 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border36 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle37 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border37 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim DropDownButton2 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle38 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border38 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim DropDownButton3 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle39 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border39 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim DropDownButton4 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle40 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border40 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim DropDownButton5 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle41 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border41 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle42 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border42 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim DropDownButton6 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle43 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border43 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle44 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border44 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim DropDownButton7 As GrapeCity.Win.MultiRow.InputMan.DropDownButton = New GrapeCity.Win.MultiRow.InputMan.DropDownButton()
        Dim CellStyle45 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border45 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle46 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border46 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle47 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border47 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle48 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Me.cb_cust = New GrapeCity.Win.MultiRow.ButtonCell()
        Me.cb_new = New GrapeCity.Win.MultiRow.ButtonCell()
        Me.cb_tel = New GrapeCity.Win.MultiRow.ButtonCell()
        Me.cb_search = New GrapeCity.Win.MultiRow.ButtonCell()
        Me.LabelCell1 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell2 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.cb_name = New GrapeCity.Win.MultiRow.ButtonCell()
        Me.LabelCell3 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell4 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell5 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell6 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell7 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.cb_zip = New GrapeCity.Win.MultiRow.ButtonCell()
        Me.LabelCell8 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.tyui_flg = New GrapeCity.Win.MultiRow.CheckBoxCell()
        Me.LabelCell9 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.cb_seikyu = New GrapeCity.Win.MultiRow.ButtonCell()
        Me.LabelCell10 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell11 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell12 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.nyukin_title = New GrapeCity.Win.MultiRow.LabelCell()
        Me.seikyu_name = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.LabelCell14 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.snyukindt = New GrapeCity.Win.MultiRow.InputMan.GcDateTimeCell(False)
        Me.customer_tel = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.tel4 = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.customer_add3 = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.customer_add2 = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.customer_add1 = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.customer_keitai = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.customer_fax = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.customer_name2 = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.biko = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.customer_zip = New GrapeCity.Win.MultiRow.InputMan.GcMaskCell(False)
        Me.seikyu_no = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.seikyu_print_flg = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.siharai_cd = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.nyukin_cd = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.seikyu_taisyo_flg = New GrapeCity.Win.MultiRow.ComboBoxCell()
        Me.ib_Newcust_mode = New GrapeCity.Win.MultiRow.CheckBoxCell()
        Me.nyukin_kakutei_flg = New GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell(False)
        Me.nyukin_name = New GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell(False)
        Me.seikyu_cd = New GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell(False)
        Me.keisyo = New GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell(False)
        Me.cb_row = New GrapeCity.Win.MultiRow.ButtonCell()
        Me.customer_name = New GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell(False)
        Me.customer_id = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        Me.tipcaption = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.tiptext = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.tipcolor = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.Cpriority = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.siharai_name = New GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell(False)
        Me.hukusuText = New GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell(False)
        CType(Me.nyukin_kakutei_flg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nyukin_name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seikyu_cd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.keisyo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.customer_name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.siharai_name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Row, GrapeCity.Win.MultiRow.Section).Cells.AddRange(New GrapeCity.Win.MultiRow.Cell() {Me.LabelCell4, Me.customer_add2, Me.LabelCell7, Me.customer_zip, Me.customer_add1, Me.customer_keitai, Me.customer_name2, Me.biko, Me.tyui_flg, Me.seikyu_taisyo_flg, Me.LabelCell11, Me.LabelCell12, Me.nyukin_title, Me.seikyu_no, Me.seikyu_print_flg, Me.nyukin_kakutei_flg, Me.LabelCell14, Me.snyukindt, Me.nyukin_name, Me.siharai_cd, Me.nyukin_cd, Me.ib_Newcust_mode, Me.cb_zip, Me.cb_seikyu, Me.cb_new, Me.tel4, Me.LabelCell10, Me.seikyu_cd, Me.seikyu_name, Me.tipcaption, Me.tiptext, Me.tipcolor, Me.Cpriority, Me.siharai_name, Me.hukusuText, Me.LabelCell9, Me.cb_row, Me.customer_fax, Me.customer_add3, Me.cb_tel, Me.customer_tel, Me.cb_search, Me.LabelCell6, Me.keisyo, Me.LabelCell1, Me.LabelCell3, Me.LabelCell5, Me.LabelCell8, Me.cb_cust, Me.cb_name, Me.LabelCell2, Me.customer_name, Me.customer_id})
        Me.Row.Height = 164
        Me.Row.Width = 866
        '
        'cb_cust
        '
        Me.cb_cust.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cb_cust.Location = New System.Drawing.Point(25, 3)
        Me.cb_cust.Name = "cb_cust"
        Me.cb_cust.Size = New System.Drawing.Size(65, 22)
        CellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Border1.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border1.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle1.Border = Border1
        CellStyle1.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle1.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.Center
        CellStyle1.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle1.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.cb_cust.Style = CellStyle1
        Me.cb_cust.TabIndex = 1
        Me.cb_cust.TabStop = False
        Me.cb_cust.UseVisualStyleBackColor = False
        Me.cb_cust.Value = "顧客番号"
        '
        'cb_new
        '
        Me.cb_new.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cb_new.Location = New System.Drawing.Point(141, 3)
        Me.cb_new.Name = "cb_new"
        Me.cb_new.Size = New System.Drawing.Size(44, 22)
        CellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Border2.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border2.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle2.Border = Border2
        CellStyle2.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        CellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle2.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.Center
        CellStyle2.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle2.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.cb_new.Style = CellStyle2
        Me.cb_new.TabIndex = 3
        Me.cb_new.TabStop = False
        Me.cb_new.UseVisualStyleBackColor = False
        Me.cb_new.Value = "新規"
        '
        'cb_tel
        '
        Me.cb_tel.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cb_tel.Location = New System.Drawing.Point(186, 3)
        Me.cb_tel.Name = "cb_tel"
        Me.cb_tel.Size = New System.Drawing.Size(44, 22)
        CellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Border3.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border3.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle3.Border = Border3
        CellStyle3.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        CellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle3.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.Center
        CellStyle3.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle3.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.cb_tel.Style = CellStyle3
        Me.cb_tel.TabIndex = 4
        Me.cb_tel.TabStop = False
        Me.cb_tel.UseVisualStyleBackColor = False
        Me.cb_tel.Value = "電話"
        '
        'cb_search
        '
        Me.cb_search.FlatAppearance.BorderSize = 0
        Me.cb_search.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cb_search.Location = New System.Drawing.Point(373, 3)
        Me.cb_search.Name = "cb_search"
        Me.cb_search.Size = New System.Drawing.Size(79, 22)
        CellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Border4.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border4.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border4.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle4.Border = Border4
        CellStyle4.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        CellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle4.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.Center
        CellStyle4.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle4.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.cb_search.Style = CellStyle4
        Me.cb_search.TabIndex = 7
        Me.cb_search.TabStop = False
        Me.cb_search.UseVisualStyleBackColor = False
        Me.cb_search.Value = "お客様検索"
        '
        'LabelCell1
        '
        Me.LabelCell1.Location = New System.Drawing.Point(25, 72)
        Me.LabelCell1.Name = "LabelCell1"
        Me.LabelCell1.Selectable = False
        Me.LabelCell1.Size = New System.Drawing.Size(66, 23)
        CellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border5.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border5.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border5.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border5.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle5.Border = Border5
        CellStyle5.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle5.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.Center
        CellStyle5.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle5.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell1.Style = CellStyle5
        Me.LabelCell1.TabIndex = 9
        Me.LabelCell1.Value = "郵便番号"
        '
        'LabelCell2
        '
        Me.LabelCell2.Location = New System.Drawing.Point(25, 49)
        Me.LabelCell2.Name = "LabelCell2"
        Me.LabelCell2.Selectable = False
        Me.LabelCell2.Size = New System.Drawing.Size(66, 23)
        CellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border6.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border6.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border6.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border6.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle6.Border = Border6
        CellStyle6.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle6.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.Center
        CellStyle6.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle6.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell2.Style = CellStyle6
        Me.LabelCell2.TabIndex = 10
        Me.LabelCell2.Value = "会社"
        '
        'cb_name
        '
        Me.cb_name.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cb_name.Location = New System.Drawing.Point(25, 26)
        Me.cb_name.Name = "cb_name"
        Me.cb_name.Size = New System.Drawing.Size(65, 22)
        CellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Border7.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border7.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle7.Border = Border7
        CellStyle7.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        CellStyle7.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle7.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.Center
        CellStyle7.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle7.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.cb_name.Style = CellStyle7
        Me.cb_name.TabIndex = 11
        Me.cb_name.TabStop = False
        Me.cb_name.UseVisualStyleBackColor = False
        Me.cb_name.Value = "氏名"
        '
        'LabelCell3
        '
        Me.LabelCell3.Location = New System.Drawing.Point(25, 95)
        Me.LabelCell3.Name = "LabelCell3"
        Me.LabelCell3.Selectable = False
        Me.LabelCell3.Size = New System.Drawing.Size(66, 23)
        CellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border8.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border8.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border8.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border8.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle8.Border = Border8
        CellStyle8.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle8.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.Center
        CellStyle8.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle8.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell3.Style = CellStyle8
        Me.LabelCell3.TabIndex = 12
        Me.LabelCell3.Value = "都道府県"
        '
        'LabelCell4
        '
        Me.LabelCell4.Location = New System.Drawing.Point(161, 72)
        Me.LabelCell4.Name = "LabelCell4"
        Me.LabelCell4.Selectable = False
        Me.LabelCell4.Size = New System.Drawing.Size(66, 23)
        CellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border9.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle9.Border = Border9
        CellStyle9.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle9.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.Center
        CellStyle9.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle9.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell4.Style = CellStyle9
        Me.LabelCell4.TabIndex = 13
        Me.LabelCell4.Value = "住所"
        '
        'LabelCell5
        '
        Me.LabelCell5.Location = New System.Drawing.Point(25, 118)
        Me.LabelCell5.Name = "LabelCell5"
        Me.LabelCell5.Selectable = False
        Me.LabelCell5.Size = New System.Drawing.Size(66, 23)
        CellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border10.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border10.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border10.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border10.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle10.Border = Border10
        CellStyle10.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle10.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.Center
        CellStyle10.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle10.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell5.Style = CellStyle10
        Me.LabelCell5.TabIndex = 16
        Me.LabelCell5.Value = "ＦＡＸ"
        '
        'LabelCell6
        '
        Me.LabelCell6.Location = New System.Drawing.Point(354, 26)
        Me.LabelCell6.Name = "LabelCell6"
        Me.LabelCell6.Selectable = False
        Me.LabelCell6.Size = New System.Drawing.Size(36, 23)
        CellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border11.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle11.Border = Border11
        CellStyle11.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle11.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.Center
        CellStyle11.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle11.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell6.Style = CellStyle11
        Me.LabelCell6.TabIndex = 17
        Me.LabelCell6.Value = "敬称"
        '
        'LabelCell7
        '
        Me.LabelCell7.Location = New System.Drawing.Point(242, 118)
        Me.LabelCell7.Name = "LabelCell7"
        Me.LabelCell7.Selectable = False
        Me.LabelCell7.Size = New System.Drawing.Size(65, 23)
        CellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border12.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle12.Border = Border12
        CellStyle12.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle12.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.Center
        CellStyle12.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle12.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell7.Style = CellStyle12
        Me.LabelCell7.TabIndex = 18
        Me.LabelCell7.Value = "携帯"
        '
        'cb_zip
        '
        Me.cb_zip.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cb_zip.Location = New System.Drawing.Point(161, 95)
        Me.cb_zip.Name = "cb_zip"
        Me.cb_zip.Size = New System.Drawing.Size(65, 22)
        CellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Border13.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border13.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle13.Border = Border13
        CellStyle13.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle13.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        CellStyle13.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle13.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.Center
        CellStyle13.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle13.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.cb_zip.Style = CellStyle13
        Me.cb_zip.TabIndex = 27
        Me.cb_zip.TabStop = False
        Me.cb_zip.UseVisualStyleBackColor = False
        Me.cb_zip.Value = "逆引き検索"
        '
        'LabelCell8
        '
        Me.LabelCell8.Location = New System.Drawing.Point(25, 141)
        Me.LabelCell8.Name = "LabelCell8"
        Me.LabelCell8.Selectable = False
        Me.LabelCell8.Size = New System.Drawing.Size(66, 23)
        CellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border14.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border14.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border14.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border14.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle14.Border = Border14
        CellStyle14.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle14.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.Center
        CellStyle14.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle14.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell8.Style = CellStyle14
        Me.LabelCell8.TabIndex = 28
        Me.LabelCell8.Value = "注文メモ"
        '
        'tyui_flg
        '
        Me.tyui_flg.Location = New System.Drawing.Point(372, 141)
        Me.tyui_flg.Name = "tyui_flg"
        Me.tyui_flg.Size = New System.Drawing.Size(80, 23)
        Border15.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle15.Border = Border15
        CellStyle15.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.tyui_flg.Style = CellStyle15
        Me.tyui_flg.TabIndex = 13
        Me.tyui_flg.Text = "発送注意"
        Me.tyui_flg.Value = False
        '
        'LabelCell9
        '
        Me.LabelCell9.Location = New System.Drawing.Point(457, 3)
        Me.LabelCell9.Name = "LabelCell9"
        Me.LabelCell9.Selectable = False
        Me.LabelCell9.Size = New System.Drawing.Size(89, 23)
        CellStyle16.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border16.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle16.Border = Border16
        CellStyle16.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle16.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.Center
        CellStyle16.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle16.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell9.Style = CellStyle16
        Me.LabelCell9.TabIndex = 31
        Me.LabelCell9.Value = "請求書印刷"
        '
        'cb_seikyu
        '
        Me.cb_seikyu.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cb_seikyu.Location = New System.Drawing.Point(457, 26)
        Me.cb_seikyu.Name = "cb_seikyu"
        Me.cb_seikyu.Size = New System.Drawing.Size(88, 22)
        CellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Border17.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle17.Border = Border17
        CellStyle17.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle17.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle17.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle17.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.Center
        CellStyle17.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle17.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.cb_seikyu.Style = CellStyle17
        Me.cb_seikyu.TabIndex = 33
        Me.cb_seikyu.TabStop = False
        Me.cb_seikyu.UseVisualStyleBackColor = False
        Me.cb_seikyu.Value = "請求先"
        '
        'LabelCell10
        '
        Me.LabelCell10.Location = New System.Drawing.Point(457, 49)
        Me.LabelCell10.Name = "LabelCell10"
        Me.LabelCell10.Selectable = False
        Me.LabelCell10.Size = New System.Drawing.Size(89, 23)
        CellStyle18.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border18.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle18.Border = Border18
        CellStyle18.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle18.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.Center
        CellStyle18.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle18.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell10.Style = CellStyle18
        Me.LabelCell10.TabIndex = 34
        Me.LabelCell10.Value = "請求№"
        '
        'LabelCell11
        '
        Me.LabelCell11.Location = New System.Drawing.Point(457, 72)
        Me.LabelCell11.Name = "LabelCell11"
        Me.LabelCell11.Selectable = False
        Me.LabelCell11.Size = New System.Drawing.Size(89, 23)
        CellStyle19.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border19.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle19.Border = Border19
        CellStyle19.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle19.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.Center
        CellStyle19.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle19.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell11.Style = CellStyle19
        Me.LabelCell11.TabIndex = 35
        Me.LabelCell11.Value = "請求印刷方法"
        '
        'LabelCell12
        '
        Me.LabelCell12.Location = New System.Drawing.Point(457, 95)
        Me.LabelCell12.Name = "LabelCell12"
        Me.LabelCell12.Selectable = False
        Me.LabelCell12.Size = New System.Drawing.Size(89, 23)
        CellStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border20.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle20.Border = Border20
        CellStyle20.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle20.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.Center
        CellStyle20.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle20.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell12.Style = CellStyle20
        Me.LabelCell12.TabIndex = 36
        Me.LabelCell12.Value = "入金状況"
        '
        'nyukin_title
        '
        Me.nyukin_title.Location = New System.Drawing.Point(457, 118)
        Me.nyukin_title.Name = "nyukin_title"
        Me.nyukin_title.Selectable = False
        Me.nyukin_title.Size = New System.Drawing.Size(89, 23)
        CellStyle21.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border21.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle21.Border = Border21
        CellStyle21.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle21.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.Center
        CellStyle21.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle21.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.nyukin_title.Style = CellStyle21
        Me.nyukin_title.TabIndex = 37
        Me.nyukin_title.Value = "入金方法"
        '
        'seikyu_name
        '
        Me.seikyu_name.HighlightText = True
        Me.seikyu_name.Location = New System.Drawing.Point(621, 26)
        Me.seikyu_name.Name = "seikyu_name"
        Me.seikyu_name.ReadOnly = True
        Me.seikyu_name.Selectable = False
        Me.seikyu_name.Size = New System.Drawing.Size(245, 23)
        CellStyle22.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border22.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle22.Border = Border22
        CellStyle22.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        CellStyle22.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        CellStyle22.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Hiragana
        CellStyle22.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle22.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        Me.seikyu_name.Style = CellStyle22
        Me.seikyu_name.TabIndex = 16
        Me.seikyu_name.TabStop = False
        '
        'LabelCell14
        '
        Me.LabelCell14.Location = New System.Drawing.Point(695, 95)
        Me.LabelCell14.Name = "LabelCell14"
        Me.LabelCell14.Selectable = False
        Me.LabelCell14.Size = New System.Drawing.Size(70, 23)
        CellStyle23.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border23.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle23.Border = Border23
        CellStyle23.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle23.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.Center
        CellStyle23.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle23.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.LabelCell14.Style = CellStyle23
        Me.LabelCell14.TabIndex = 43
        Me.LabelCell14.Value = "入金日"
        '
        'snyukindt
        '
        DateYearDisplayField1.ShowLeadingZero = True
        DateLiteralDisplayField1.Text = "/"
        DateMonthDisplayField1.ShowLeadingZero = True
        DateLiteralDisplayField2.Text = "/"
        DateDayDisplayField1.ShowLeadingZero = True
        Me.snyukindt.DisplayFields.Add(DateYearDisplayField1)
        Me.snyukindt.DisplayFields.Add(DateLiteralDisplayField1)
        Me.snyukindt.DisplayFields.Add(DateMonthDisplayField1)
        Me.snyukindt.DisplayFields.Add(DateLiteralDisplayField2)
        Me.snyukindt.DisplayFields.Add(DateDayDisplayField1)
        Me.snyukindt.DropDownPicker.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DateLiteralField1.Text = "/"
        DateLiteralField2.Text = "/"
        Me.snyukindt.Fields.Add(DateYearField1)
        Me.snyukindt.Fields.Add(DateLiteralField1)
        Me.snyukindt.Fields.Add(DateMonthField1)
        Me.snyukindt.Fields.Add(DateLiteralField2)
        Me.snyukindt.Fields.Add(DateDayField1)
        Me.snyukindt.HighlightText = GrapeCity.Win.Editors.HighlightText.All
        Me.snyukindt.Location = New System.Drawing.Point(765, 95)
        Me.snyukindt.Name = "snyukindt"
        Me.snyukindt.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F5, "SetNow"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry((((System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton) _
                    Or System.Windows.Forms.Keys.Back) _
                    Or System.Windows.Forms.Keys.Control), "ApplyRecommendedValue")})
        Me.snyukindt.SideButtons.Add(DropDownButton1)
        Me.snyukindt.Size = New System.Drawing.Size(101, 23)
        Border24.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle24.Border = Border24
        CellStyle24.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle24.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle24.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Number
        CellStyle24.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle24.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.snyukindt.Style = CellStyle24
        Me.snyukindt.TabIndex = 21
        '
        'customer_tel
        '
        Me.customer_tel.DropDown.AllowDrop = False
        Me.customer_tel.HighlightText = True
        Me.customer_tel.Location = New System.Drawing.Point(231, 3)
        Me.customer_tel.Name = "customer_tel"
        Me.customer_tel.Selectable = False
        Me.customer_tel.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.customer_tel.Size = New System.Drawing.Size(98, 23)
        CellStyle25.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border25.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle25.Border = Border25
        CellStyle25.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle25.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle25.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.TelephoneNumber
        CellStyle25.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle25.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.customer_tel.Style = CellStyle25
        Me.customer_tel.TabIndex = 1
        '
        'tel4
        '
        Me.tel4.DropDown.AllowDrop = False
        Me.tel4.HighlightText = True
        Me.tel4.Location = New System.Drawing.Point(329, 3)
        Me.tel4.Name = "tel4"
        Me.tel4.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.tel4.Size = New System.Drawing.Size(45, 23)
        CellStyle26.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Border26.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle26.Border = Border26
        CellStyle26.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle26.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle26.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Number
        CellStyle26.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle26.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.tel4.Style = CellStyle26
        Me.tel4.TabIndex = 2
        '
        'customer_add3
        '
        Me.customer_add3.AutoComplete.HighlightMatchedText = True
        Me.customer_add3.DropDown.AllowDrop = False
        Me.customer_add3.HighlightText = True
        Me.customer_add3.Location = New System.Drawing.Point(227, 95)
        Me.customer_add3.MaxLength = 50
        Me.customer_add3.Name = "customer_add3"
        Me.customer_add3.Selectable = False
        Me.customer_add3.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.customer_add3.Size = New System.Drawing.Size(225, 23)
        CellStyle27.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border27.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle27.Border = Border27
        CellStyle27.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle27.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        CellStyle27.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle27.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        Me.customer_add3.Style = CellStyle27
        Me.customer_add3.TabIndex = 9
        '
        'customer_add2
        '
        Me.customer_add2.AutoComplete.HighlightMatchedText = True
        Me.customer_add2.DropDown.AllowDrop = False
        Me.customer_add2.HighlightText = True
        Me.customer_add2.Location = New System.Drawing.Point(227, 72)
        Me.customer_add2.MaxLength = 50
        Me.customer_add2.Name = "customer_add2"
        Me.customer_add2.Selectable = False
        Me.customer_add2.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.customer_add2.Size = New System.Drawing.Size(225, 23)
        CellStyle28.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border28.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle28.Border = Border28
        CellStyle28.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle28.EditingForeColor = System.Drawing.Color.Black
        CellStyle28.ForeColor = System.Drawing.Color.Black
        CellStyle28.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        CellStyle28.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle28.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        Me.customer_add2.Style = CellStyle28
        Me.customer_add2.TabIndex = 8
        '
        'customer_add1
        '
        Me.customer_add1.AutoComplete.HighlightMatchedText = True
        Me.customer_add1.DropDown.AllowDrop = False
        Me.customer_add1.HighlightText = True
        Me.customer_add1.Location = New System.Drawing.Point(91, 95)
        Me.customer_add1.MaxLength = 4
        Me.customer_add1.Name = "customer_add1"
        Me.customer_add1.Selectable = False
        Me.customer_add1.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.customer_add1.Size = New System.Drawing.Size(70, 23)
        CellStyle29.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border29.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle29.Border = Border29
        CellStyle29.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle29.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        CellStyle29.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle29.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        Me.customer_add1.Style = CellStyle29
        Me.customer_add1.TabIndex = 7
        '
        'customer_keitai
        '
        Me.customer_keitai.DropDown.AllowDrop = False
        Me.customer_keitai.HighlightText = True
        Me.customer_keitai.Location = New System.Drawing.Point(307, 118)
        Me.customer_keitai.MaxLength = 15
        Me.customer_keitai.Name = "customer_keitai"
        Me.customer_keitai.Selectable = False
        Me.customer_keitai.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.customer_keitai.Size = New System.Drawing.Size(145, 23)
        CellStyle30.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border30.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle30.Border = Border30
        CellStyle30.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle30.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle30.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.TelephoneNumber
        CellStyle30.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle30.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        Me.customer_keitai.Style = CellStyle30
        Me.customer_keitai.TabIndex = 11
        '
        'customer_fax
        '
        Me.customer_fax.DropDown.AllowDrop = False
        Me.customer_fax.HighlightText = True
        Me.customer_fax.Location = New System.Drawing.Point(91, 118)
        Me.customer_fax.MaxLength = 15
        Me.customer_fax.Name = "customer_fax"
        Me.customer_fax.Selectable = False
        Me.customer_fax.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.customer_fax.Size = New System.Drawing.Size(151, 23)
        CellStyle31.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border31.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle31.Border = Border31
        CellStyle31.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle31.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle31.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.TelephoneNumber
        CellStyle31.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle31.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        Me.customer_fax.Style = CellStyle31
        Me.customer_fax.TabIndex = 10
        '
        'customer_name2
        '
        Me.customer_name2.DropDown.AllowDrop = False
        Me.customer_name2.HighlightText = True
        Me.customer_name2.Location = New System.Drawing.Point(91, 49)
        Me.customer_name2.MaxLength = 50
        Me.customer_name2.Name = "customer_name2"
        Me.customer_name2.Selectable = False
        Me.customer_name2.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.customer_name2.Size = New System.Drawing.Size(361, 23)
        CellStyle32.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border32.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle32.Border = Border32
        CellStyle32.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle32.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        CellStyle32.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle32.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        Me.customer_name2.Style = CellStyle32
        Me.customer_name2.TabIndex = 5
        '
        'biko
        '
        Me.biko.HighlightText = True
        Me.biko.Location = New System.Drawing.Point(91, 141)
        Me.biko.MaxLength = 50
        Me.biko.Name = "biko"
        Me.biko.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.biko.Size = New System.Drawing.Size(281, 23)
        Border33.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle33.Border = Border33
        CellStyle33.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle33.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        CellStyle33.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle33.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        Me.biko.Style = CellStyle33
        Me.biko.TabIndex = 12
        '
        'customer_zip
        '
        MaskPatternField1.MaxLength = 3
        MaskPatternField1.MinLength = 3
        MaskPatternField1.Pattern = "\D"
        MaskLiteralField1.Text = "-"
        MaskPatternField2.MaxLength = 4
        MaskPatternField2.MinLength = 4
        MaskPatternField2.Pattern = "\D"
        Me.customer_zip.Fields.Add(MaskPatternField1)
        Me.customer_zip.Fields.Add(MaskLiteralField1)
        Me.customer_zip.Fields.Add(MaskPatternField2)
        Me.customer_zip.HighlightText = GrapeCity.Win.Editors.HighlightText.All
        Me.customer_zip.Location = New System.Drawing.Point(91, 72)
        Me.customer_zip.Name = "customer_zip"
        Me.customer_zip.Selectable = False
        Me.customer_zip.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry((((System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton) _
                    Or System.Windows.Forms.Keys.Back) _
                    Or System.Windows.Forms.Keys.Control), "ApplyRecommendedValue")})
        Me.customer_zip.Size = New System.Drawing.Size(70, 23)
        CellStyle34.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border34.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle34.Border = Border34
        CellStyle34.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle34.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle34.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Number
        CellStyle34.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle34.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.customer_zip.Style = CellStyle34
        Me.customer_zip.TabIndex = 6
        '
        'seikyu_no
        '
        Me.seikyu_no.Location = New System.Drawing.Point(546, 49)
        Me.seikyu_no.Name = "seikyu_no"
        Me.seikyu_no.ReadOnly = True
        Me.seikyu_no.Selectable = False
        Me.seikyu_no.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.seikyu_no.Size = New System.Drawing.Size(320, 23)
        CellStyle35.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border35.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle35.Border = Border35
        CellStyle35.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        CellStyle35.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        CellStyle35.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Hiragana
        CellStyle35.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle35.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        Me.seikyu_no.Style = CellStyle35
        Me.seikyu_no.TabIndex = 17
        Me.seikyu_no.TabStop = False
        '
        'seikyu_print_flg
        '
        Me.seikyu_print_flg.DataField = "pagenum"
        Me.seikyu_print_flg.Location = New System.Drawing.Point(546, 72)
        Me.seikyu_print_flg.Name = "seikyu_print_flg"
        Me.seikyu_print_flg.ReadOnly = True
        Me.seikyu_print_flg.Selectable = False
        Me.seikyu_print_flg.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.seikyu_print_flg.Size = New System.Drawing.Size(320, 23)
        CellStyle36.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border36.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle36.Border = Border36
        CellStyle36.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        CellStyle36.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        CellStyle36.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Hiragana
        CellStyle36.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle36.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        Me.seikyu_print_flg.Style = CellStyle36
        Me.seikyu_print_flg.TabIndex = 18
        Me.seikyu_print_flg.TabStop = False
        '
        'siharai_cd
        '
        Me.siharai_cd.Location = New System.Drawing.Point(929, 52)
        Me.siharai_cd.Name = "siharai_cd"
        Me.siharai_cd.TabIndex = 48
        Me.siharai_cd.Visible = False
        '
        'nyukin_cd
        '
        Me.nyukin_cd.Location = New System.Drawing.Point(929, 81)
        Me.nyukin_cd.Name = "nyukin_cd"
        Me.nyukin_cd.TabIndex = 49
        Me.nyukin_cd.Visible = False
        '
        'seikyu_taisyo_flg
        '
        Me.seikyu_taisyo_flg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.seikyu_taisyo_flg.Items.AddRange(New Object() {"印刷しない", "印刷する"})
        Me.seikyu_taisyo_flg.Location = New System.Drawing.Point(546, 3)
        Me.seikyu_taisyo_flg.Name = "seikyu_taisyo_flg"
        Me.seikyu_taisyo_flg.Size = New System.Drawing.Size(320, 23)
        Border37.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle37.Border = Border37
        CellStyle37.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle37.Margin = New System.Windows.Forms.Padding(3)
        Me.seikyu_taisyo_flg.Style = CellStyle37
        Me.seikyu_taisyo_flg.TabIndex = 14
        Me.seikyu_taisyo_flg.Value = 0
        Me.seikyu_taisyo_flg.ValueAsIndex = True
        '
        'ib_Newcust_mode
        '
        Me.ib_Newcust_mode.Location = New System.Drawing.Point(1044, 53)
        Me.ib_Newcust_mode.Name = "ib_Newcust_mode"
        Me.ib_Newcust_mode.TabIndex = 50
        Me.ib_Newcust_mode.Value = False
        Me.ib_Newcust_mode.Visible = False
        '
        'nyukin_kakutei_flg
        '
        Me.nyukin_kakutei_flg.DropDown.Width = 149
        Me.nyukin_kakutei_flg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.nyukin_kakutei_flg.ListHeaderPane.Visible = False
        Me.nyukin_kakutei_flg.Location = New System.Drawing.Point(546, 95)
        Me.nyukin_kakutei_flg.Name = "nyukin_kakutei_flg"
        Me.nyukin_kakutei_flg.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry((((System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton) _
                    Or System.Windows.Forms.Keys.Back) _
                    Or System.Windows.Forms.Keys.Control), "ApplyRecommendedValue")})
        DropDownButton2.FlatAppearance.BorderSize = 0
        Me.nyukin_kakutei_flg.SideButtons.Add(DropDownButton2)
        Me.nyukin_kakutei_flg.Size = New System.Drawing.Size(149, 23)
        Border38.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle38.Border = Border38
        CellStyle38.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle38.SelectionForeColor = System.Drawing.Color.Black
        Me.nyukin_kakutei_flg.Style = CellStyle38
        Me.nyukin_kakutei_flg.TabIndex = 19
        '
        'nyukin_name
        '
        Me.nyukin_name.DropDown.AutoWidth = True
        Me.nyukin_name.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.nyukin_name.ListHeaderPane.Visible = False
        Me.nyukin_name.Location = New System.Drawing.Point(546, 118)
        Me.nyukin_name.Name = "nyukin_name"
        Me.nyukin_name.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry((((System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton) _
                    Or System.Windows.Forms.Keys.Back) _
                    Or System.Windows.Forms.Keys.Control), "ApplyRecommendedValue")})
        DropDownButton3.FlatAppearance.BorderSize = 0
        Me.nyukin_name.SideButtons.Add(DropDownButton3)
        Me.nyukin_name.Size = New System.Drawing.Size(149, 23)
        Border39.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle39.Border = Border39
        CellStyle39.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle39.SelectionForeColor = System.Drawing.Color.Black
        Me.nyukin_name.Style = CellStyle39
        Me.nyukin_name.TabIndex = 22
        '
        'seikyu_cd
        '
        Me.seikyu_cd.DropDown.AutoWidth = True
        Me.seikyu_cd.DropDownMaxHeight = 500
        Me.seikyu_cd.DropDownStyle = GrapeCity.Win.MultiRow.MultiRowComboBoxStyle.DropDownList
        Me.seikyu_cd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.seikyu_cd.HighlightText = True
        Me.seikyu_cd.ListHeaderPane.Visible = False
        Me.seikyu_cd.Location = New System.Drawing.Point(546, 26)
        Me.seikyu_cd.Name = "seikyu_cd"
        Me.seikyu_cd.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry((((System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton) _
                    Or System.Windows.Forms.Keys.Back) _
                    Or System.Windows.Forms.Keys.Control), "ApplyRecommendedValue")})
        DropDownButton4.FlatAppearance.BorderSize = 0
        Me.seikyu_cd.SideButtons.Add(DropDownButton4)
        Me.seikyu_cd.Size = New System.Drawing.Size(75, 23)
        Border40.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle40.Border = Border40
        CellStyle40.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle40.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle40.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Number
        CellStyle40.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle40.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.seikyu_cd.Style = CellStyle40
        Me.seikyu_cd.TabIndex = 15
        '
        'keisyo
        '
        Me.keisyo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.keisyo.ListHeaderPane.Visible = False
        Me.keisyo.Location = New System.Drawing.Point(390, 26)
        Me.keisyo.Name = "keisyo"
        Me.keisyo.Selectable = False
        Me.keisyo.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry((((System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton) _
                    Or System.Windows.Forms.Keys.Back) _
                    Or System.Windows.Forms.Keys.Control), "ApplyRecommendedValue")})
        DropDownButton5.FlatAppearance.BorderSize = 0
        Me.keisyo.SideButtons.Add(DropDownButton5)
        Me.keisyo.Size = New System.Drawing.Size(62, 23)
        CellStyle41.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border41.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle41.Border = Border41
        CellStyle41.SelectionForeColor = System.Drawing.Color.Black
        Me.keisyo.Style = CellStyle41
        Me.keisyo.TabIndex = 4
        Me.keisyo.Value = "001"
        '
        'cb_row
        '
        Me.cb_row.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cb_row.Location = New System.Drawing.Point(1, 3)
        Me.cb_row.Name = "cb_row"
        Me.cb_row.Selectable = False
        Me.cb_row.Size = New System.Drawing.Size(23, 161)
        CellStyle42.BackColor = System.Drawing.Color.White
        Border42.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border42.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border42.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle42.Border = Border42
        CellStyle42.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle42.SelectionForeColor = System.Drawing.SystemColors.ControlText
        CellStyle42.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.Center
        CellStyle42.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle42.TextAngle = 0.0!
        CellStyle42.TextVertical = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        CellStyle42.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.cb_row.Style = CellStyle42
        Me.cb_row.TabIndex = 51
        Me.cb_row.UseVisualStyleBackColor = False
        Me.cb_row.Value = "依頼主"
        '
        'customer_name
        '
        Me.customer_name.DropDownStyle = GrapeCity.Win.MultiRow.MultiRowComboBoxStyle.DropDownList
        Me.customer_name.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.customer_name.HighlightText = True
        Me.customer_name.ListHeaderPane.Visible = False
        Me.customer_name.Location = New System.Drawing.Point(91, 26)
        Me.customer_name.MaxLength = 50
        Me.customer_name.Name = "customer_name"
        Me.customer_name.Selectable = False
        Me.customer_name.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry((((System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton) _
                    Or System.Windows.Forms.Keys.Back) _
                    Or System.Windows.Forms.Keys.Control), "ApplyRecommendedValue")})
        DropDownButton6.FlatAppearance.BorderSize = 0
        Me.customer_name.SideButtons.Add(DropDownButton6)
        Me.customer_name.Size = New System.Drawing.Size(263, 23)
        CellStyle43.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border43.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border43.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border43.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border43.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle43.Border = Border43
        CellStyle43.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle43.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        CellStyle43.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle43.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        Me.customer_name.Style = CellStyle43
        Me.customer_name.TabIndex = 3
        '
        'customer_id
        '
        Me.customer_id.HighlightText = True
        Me.customer_id.Location = New System.Drawing.Point(91, 3)
        Me.customer_id.Name = "customer_id"
        Me.customer_id.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.customer_id.Size = New System.Drawing.Size(50, 23)
        Border44.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border44.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border44.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Border44.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle44.Border = Border44
        CellStyle44.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle44.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle44.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Number
        CellStyle44.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle44.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        Me.customer_id.Style = CellStyle44
        Me.customer_id.TabIndex = 0
        '
        'tipcaption
        '
        Me.tipcaption.Location = New System.Drawing.Point(1035, 93)
        Me.tipcaption.Name = "tipcaption"
        Me.tipcaption.Size = New System.Drawing.Size(48, 25)
        Me.tipcaption.TabIndex = 52
        Me.tipcaption.Visible = False
        '
        'tiptext
        '
        Me.tiptext.Location = New System.Drawing.Point(1035, 118)
        Me.tiptext.Name = "tiptext"
        Me.tiptext.Size = New System.Drawing.Size(48, 25)
        Me.tiptext.TabIndex = 53
        Me.tiptext.Visible = False
        '
        'tipcolor
        '
        Me.tipcolor.Location = New System.Drawing.Point(1092, 118)
        Me.tipcolor.Name = "tipcolor"
        Me.tipcolor.Size = New System.Drawing.Size(48, 25)
        Me.tipcolor.TabIndex = 54
        Me.tipcolor.Visible = False
        '
        'Cpriority
        '
        Me.Cpriority.Location = New System.Drawing.Point(987, 118)
        Me.Cpriority.Name = "Cpriority"
        Me.Cpriority.Size = New System.Drawing.Size(48, 25)
        Me.Cpriority.TabIndex = 55
        Me.Cpriority.Visible = False
        '
        'siharai_name
        '
        Me.siharai_name.DropDown.AutoWidth = True
        Me.siharai_name.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.siharai_name.ListHeaderPane.Visible = False
        Me.siharai_name.Location = New System.Drawing.Point(695, 118)
        Me.siharai_name.Name = "siharai_name"
        Me.siharai_name.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry((((System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton) _
                    Or System.Windows.Forms.Keys.Back) _
                    Or System.Windows.Forms.Keys.Control), "ApplyRecommendedValue")})
        DropDownButton7.FlatAppearance.BorderSize = 0
        Me.siharai_name.SideButtons.Add(DropDownButton7)
        Me.siharai_name.Size = New System.Drawing.Size(171, 23)
        Border45.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle45.Border = Border45
        CellStyle45.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle45.SelectionForeColor = System.Drawing.Color.Black
        Me.siharai_name.Style = CellStyle45
        Me.siharai_name.TabIndex = 56
        Me.siharai_name.Visible = False
        '
        'hukusuText
        '
        Me.hukusuText.DataField = "pagenum"
        Me.hukusuText.Location = New System.Drawing.Point(546, 118)
        Me.hukusuText.Name = "hukusuText"
        Me.hukusuText.ReadOnly = True
        Me.hukusuText.Selectable = False
        Me.hukusuText.ShortcutKeys.AddRange(New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry() {New GrapeCity.Win.MultiRow.InputMan.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.hukusuText.Size = New System.Drawing.Size(149, 23)
        CellStyle46.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Border46.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        CellStyle46.Border = Border46
        CellStyle46.EditingBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        CellStyle46.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        CellStyle46.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Hiragana
        CellStyle46.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CellStyle46.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        Me.hukusuText.Style = CellStyle46
        Me.hukusuText.TabIndex = 57
        Me.hukusuText.TabStop = False
        Me.hukusuText.Value = "複数回入金"
        Me.hukusuText.Visible = False
        '
        'DefaultCellStyle
        '
        CellStyle47.BackColor = System.Drawing.Color.Transparent
        CellStyle47.BackgroundGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(CType(Nothing, System.Drawing.Color()), GrapeCity.Win.MultiRow.GradientStyle.Default, GrapeCity.Win.MultiRow.GradientDirection.Default)
        Border47.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Silver)
        CellStyle47.Border = Border47
        CellStyle47.DisabledBackColor = System.Drawing.SystemColors.Control
        CellStyle47.DisabledForeColor = System.Drawing.SystemColors.GrayText
        CellStyle47.DisabledGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(CType(Nothing, System.Drawing.Color()), GrapeCity.Win.MultiRow.GradientStyle.Default, GrapeCity.Win.MultiRow.GradientDirection.Default)
        CellStyle47.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle47.ForeColor = System.Drawing.SystemColors.WindowText
        CellStyle47.Format = ""
        CellStyle47.GradientDirection = GrapeCity.Win.MultiRow.GradientDirection.Default
        CellStyle47.GradientStyle = GrapeCity.Win.MultiRow.GradientStyle.Default
        CellStyle47.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CellStyle47.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.AllowInheritParent
        CellStyle47.InputScope = GrapeCity.Win.MultiRow.InputScopeNameValue.Default
        CellStyle47.LineAdjustment = GrapeCity.Win.MultiRow.LineAdjustment.AllowOverlap
        CellStyle47.Margin = New System.Windows.Forms.Padding(0)
        CellStyle47.MouseOverGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(CType(Nothing, System.Drawing.Color()), GrapeCity.Win.MultiRow.GradientStyle.Default, GrapeCity.Win.MultiRow.GradientDirection.Default)
        CellStyle47.Multiline = GrapeCity.Win.MultiRow.MultiRowTriState.Inherit
        CellStyle47.Padding = New System.Windows.Forms.Padding(0)
        CellStyle47.PatternColor = System.Drawing.SystemColors.WindowText
        CellStyle47.PatternStyle = GrapeCity.Win.MultiRow.MultiRowHatchStyle.Default
        CellStyle47.SelectionBackColor = System.Drawing.SystemColors.Highlight
        CellStyle47.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        CellStyle47.SelectionGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(CType(Nothing, System.Drawing.Color()), GrapeCity.Win.MultiRow.GradientStyle.Default, GrapeCity.Win.MultiRow.GradientDirection.Default)
        CellStyle47.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.NoAdjust
        CellStyle47.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        CellStyle47.TextAngle = 0.0!
        CellStyle47.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Default
        CellStyle47.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.Default
        CellStyle47.TextIndent = 0
        CellStyle47.TextVertical = GrapeCity.Win.MultiRow.MultiRowTriState.Inherit
        CellStyle47.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.Inherit
        CellStyle47.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.DefaultCellStyle = CellStyle47
        Me.Height = 164
        '
        'RowsDefaultCellStyle
        '
        CellStyle48.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RowsDefaultCellStyle = CellStyle48
        Me.Width = 866
        CType(Me.nyukin_kakutei_flg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nyukin_name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seikyu_cd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.keisyo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.customer_name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.siharai_name, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Friend WithEvents cb_cust As GrapeCity.Win.MultiRow.ButtonCell
    Friend WithEvents cb_new As GrapeCity.Win.MultiRow.ButtonCell
    Friend WithEvents cb_tel As GrapeCity.Win.MultiRow.ButtonCell
    Friend WithEvents cb_search As GrapeCity.Win.MultiRow.ButtonCell
    Friend WithEvents LabelCell1 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell2 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents cb_name As GrapeCity.Win.MultiRow.ButtonCell
    Friend WithEvents LabelCell3 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell4 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell5 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell6 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell7 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents cb_zip As GrapeCity.Win.MultiRow.ButtonCell
    Friend WithEvents LabelCell8 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents tyui_flg As GrapeCity.Win.MultiRow.CheckBoxCell
    Friend WithEvents LabelCell9 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents cb_seikyu As GrapeCity.Win.MultiRow.ButtonCell
    Friend WithEvents LabelCell10 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell11 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell12 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents nyukin_title As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents seikyu_name As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents LabelCell14 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents snyukindt As GrapeCity.Win.MultiRow.InputMan.GcDateTimeCell
    Friend WithEvents customer_tel As GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell
    Friend WithEvents tel4 As GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell
    Friend WithEvents customer_add3 As GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell
    Friend WithEvents customer_add2 As GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell
    Friend WithEvents customer_zip As GrapeCity.Win.MultiRow.InputMan.GcMaskCell
    Friend WithEvents customer_add1 As GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell
    Friend WithEvents customer_keitai As GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell
    Friend WithEvents customer_fax As GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell
    Friend WithEvents customer_name2 As GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell
    Friend WithEvents biko As GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell
    Friend WithEvents seikyu_no As GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell
    Friend WithEvents seikyu_print_flg As GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell
    Friend WithEvents siharai_cd As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents nyukin_cd As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents seikyu_taisyo_flg As GrapeCity.Win.MultiRow.ComboBoxCell
    Friend WithEvents ib_Newcust_mode As GrapeCity.Win.MultiRow.CheckBoxCell
    Friend WithEvents nyukin_kakutei_flg As GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell
    Friend WithEvents nyukin_name As GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell
    Friend WithEvents seikyu_cd As GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell
    Friend WithEvents keisyo As GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell
    Friend WithEvents cb_row As GrapeCity.Win.MultiRow.ButtonCell
    Friend WithEvents customer_name As GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell
    Friend WithEvents customer_id As GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell
    Friend WithEvents tipcaption As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents tiptext As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents tipcolor As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents Cpriority As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents siharai_name As GrapeCity.Win.MultiRow.InputMan.GcComboBoxCell
    Friend WithEvents hukusuText As GrapeCity.Win.MultiRow.InputMan.GcTextBoxCell
End Class
