Partial Class Frm_import_mail
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComplexBorder1 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 2), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), False, False)
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType1 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComplexBorder2 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 2), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), False, False)
        Dim ComplexBorder3 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 2), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), False, False)
        Dim ComplexBorder4 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 2), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), False, False)
        Dim ComplexBorder5 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 2), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), False, False)
        Dim ComplexBorder6 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 2), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), False, False)
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComplexBorder7 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), False, False)
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComplexBorder8 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), False, False)
        Dim ComplexBorder9 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), False, False)
        Dim ComplexBorder10 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), False, False)
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComplexBorder11 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), False, False)
        Dim ComplexBorder12 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), False, False)
        Dim ComplexBorder13 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), False, False)
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComplexBorder14 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 2), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), False, False)
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim MaskCellType2 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComplexBorder15 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 2), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), False, False)
        Dim ComplexBorder16 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 2), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), False, False)
        Dim ComplexBorder17 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 2), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), False, False)
        Dim ComplexBorder18 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 2), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), False, False)
        Dim ComplexBorder19 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 0), New FarPoint.Win.ComplexBorderSide(System.Drawing.SystemColors.WindowFrame, 2), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), False, False)
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComplexBorder20 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), False, False)
        Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType6 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ComplexBorder21 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), False, False)
        Dim ComboBoxCellType7 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComplexBorder22 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), False, False)
        Dim ComplexBorder23 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), False, False)
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ComplexBorder24 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), False, False)
        Dim ComplexBorder25 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), False, False)
        Dim ComplexBorder26 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), False, False)
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_import_mail))
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType8 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim MultiOptionCellType1 As FarPoint.Win.Spread.CellType.MultiOptionCellType = New FarPoint.Win.Spread.CellType.MultiOptionCellType()
        Dim ComboBoxCellType9 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType10 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType11 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType12 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim DateTimeCellType2 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim ComboBoxCellType13 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NoPrinterPrintInfo1 As FarPoint.Win.Spread.NoPrinterPrintInfo = New FarPoint.Win.Spread.NoPrinterPrintInfo()
        Dim SpreadResizePolicy1 As cmn.SpreadResizePolicy = New cmn.SpreadResizePolicy()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_secretAccessKey = New ExTextBoxs.ExTextBox()
        Me.txt_sellerId = New ExTextBoxs.ExTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_marketplaceId = New ExTextBoxs.ExTextBox()
        Me.txt_accessKeyId = New ExTextBoxs.ExTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.fps_import = New FarPoint.Win.Spread.FpSpread()
        Me.fps_import_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cbx_auto = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmb_filter = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_save = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_filepath = New ExTextBoxs.ExTextBox()
        Me.cb_file = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_ec_footer = New ExTextBoxs.ExTextBox()
        Me.GcResize1 = New GrapeCity.Win.Components.GcResize(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.fps_import, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_import_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel4, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.fps_import, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel5, 0, 3)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 6
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 59.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 53.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1008, 729)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.txt_secretAccessKey)
        Me.Panel4.Controls.Add(Me.txt_sellerId)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.txt_marketplaceId)
        Me.Panel4.Controls.Add(Me.txt_accessKeyId)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 62)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1002, 1)
        Me.Panel4.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(21, 73)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(118, 30)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "秘密キー:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(57, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 30)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "出品者ID:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_secretAccessKey
        '
        Me.txt_secretAccessKey.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_secretAccessKey.GetNonFormatText = ""
        Me.txt_secretAccessKey.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_secretAccessKey.Location = New System.Drawing.Point(146, 73)
        Me.txt_secretAccessKey.MaxLength = 100
        Me.txt_secretAccessKey.Name = "txt_secretAccessKey"
        Me.txt_secretAccessKey.OriginalBackColor = System.Drawing.Color.White
        Me.txt_secretAccessKey.OriginalText = ""
        Me.txt_secretAccessKey.Size = New System.Drawing.Size(524, 30)
        Me.txt_secretAccessKey.TabIndex = 15
        '
        'txt_sellerId
        '
        Me.txt_sellerId.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_sellerId.GetNonFormatText = ""
        Me.txt_sellerId.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_sellerId.Location = New System.Drawing.Point(146, 5)
        Me.txt_sellerId.MaxLength = 50
        Me.txt_sellerId.Name = "txt_sellerId"
        Me.txt_sellerId.OriginalBackColor = System.Drawing.Color.White
        Me.txt_sellerId.OriginalText = ""
        Me.txt_sellerId.Size = New System.Drawing.Size(189, 30)
        Me.txt_sellerId.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(21, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(118, 30)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "AWSｱｸｾｽｷｰID:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_marketplaceId
        '
        Me.txt_marketplaceId.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_marketplaceId.GetNonFormatText = ""
        Me.txt_marketplaceId.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_marketplaceId.Location = New System.Drawing.Point(481, 5)
        Me.txt_marketplaceId.MaxLength = 50
        Me.txt_marketplaceId.Name = "txt_marketplaceId"
        Me.txt_marketplaceId.OriginalBackColor = System.Drawing.Color.White
        Me.txt_marketplaceId.OriginalText = ""
        Me.txt_marketplaceId.Size = New System.Drawing.Size(189, 30)
        Me.txt_marketplaceId.TabIndex = 11
        '
        'txt_accessKeyId
        '
        Me.txt_accessKeyId.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_accessKeyId.GetNonFormatText = ""
        Me.txt_accessKeyId.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_accessKeyId.Location = New System.Drawing.Point(146, 39)
        Me.txt_accessKeyId.MaxLength = 50
        Me.txt_accessKeyId.Name = "txt_accessKeyId"
        Me.txt_accessKeyId.OriginalBackColor = System.Drawing.Color.White
        Me.txt_accessKeyId.OriginalText = ""
        Me.txt_accessKeyId.Size = New System.Drawing.Size(524, 30)
        Me.txt_accessKeyId.TabIndex = 13
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(356, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(118, 30)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "ﾏｰｹｯﾄﾌﾟﾚｲｽID:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'fps_import
        '
        Me.fps_import.AccessibleDescription = "fps_import, irai, Row 0, Column 0, "
        Me.fps_import.BackColor = System.Drawing.SystemColors.Control
        Me.fps_import.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fps_import.EditModePermanent = True
        Me.fps_import.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fps_import.Location = New System.Drawing.Point(0, 59)
        Me.fps_import.Margin = New System.Windows.Forms.Padding(0)
        Me.fps_import.Name = "fps_import"
        Me.fps_import.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fps_import.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_import_Sheet1})
        Me.fps_import.Size = New System.Drawing.Size(1008, 617)
        Me.fps_import.TabIndex = 0
        Me.fps_import.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
        Me.fps_import.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fps_import_Sheet1
        '
        Me.fps_import_Sheet1.Reset()
        Me.fps_import_Sheet1.SheetName = "irai"
        Me.fps_import_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_import_Sheet1.ColumnCount = 7
        Me.fps_import_Sheet1.RowCount = 38
        Me.fps_import_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Colorful2
        ComboBoxCellType1.AllowEditorVerticalAlign = True
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
        ComboBoxCellType1.ItemData = New String() {"0", "1", "2"}
        ComboBoxCellType1.Items = New String() {"メールより", "固定値を利用", "自動取得と自動採番"}
        Me.fps_import_Sheet1.Cells.Get(0, 0).CellType = ComboBoxCellType1
        Me.fps_import_Sheet1.Cells.Get(0, 0).Value = "2"
        Me.fps_import_Sheet1.Cells.Get(0, 1).Locked = True
        Me.fps_import_Sheet1.Cells.Get(0, 1).Value = -1
        TextCellType1.AllowEditorVerticalAlign = True
        TextCellType1.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType1.MaxLength = 7
        Me.fps_import_Sheet1.Cells.Get(0, 2).CellType = TextCellType1
        Me.fps_import_Sheet1.Cells.Get(0, 2).Locked = True
        Me.fps_import_Sheet1.Cells.Get(0, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(0, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(0, 4).Border = ComplexBorder1
        TextCellType2.AllowEditorVerticalAlign = True
        TextCellType2.TextOrientation = FarPoint.Win.TextOrientation.TextTopDown
        Me.fps_import_Sheet1.Cells.Get(0, 4).CellType = TextCellType2
        Me.fps_import_Sheet1.Cells.Get(0, 4).Locked = True
        Me.fps_import_Sheet1.Cells.Get(0, 4).RowSpan = 11
        Me.fps_import_Sheet1.Cells.Get(0, 4).Value = "依頼主"
        Me.fps_import_Sheet1.Cells.Get(0, 5).Locked = True
        Me.fps_import_Sheet1.Cells.Get(0, 5).Value = "依頼主コード"
        Me.fps_import_Sheet1.Cells.Get(0, 6).Value = "irai_id"
        Me.fps_import_Sheet1.Cells.Get(1, 0).Locked = False
        Me.fps_import_Sheet1.Cells.Get(1, 0).Value = False
        Me.fps_import_Sheet1.Cells.Get(1, 1).Locked = False
        TextCellType3.AllowEditorVerticalAlign = True
        TextCellType3.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.KanaIME
        TextCellType3.MaxLength = 50
        TextCellType3.WordWrap = True
        Me.fps_import_Sheet1.Cells.Get(1, 2).CellType = TextCellType3
        Me.fps_import_Sheet1.Cells.Get(1, 2).Locked = True
        Me.fps_import_Sheet1.Cells.Get(1, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(1, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(1, 4).Locked = True
        Me.fps_import_Sheet1.Cells.Get(1, 5).Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_import_Sheet1.Cells.Get(1, 5).Locked = True
        Me.fps_import_Sheet1.Cells.Get(1, 5).Value = "氏名"
        Me.fps_import_Sheet1.Cells.Get(1, 6).Value = "irai_name"
        Me.fps_import_Sheet1.Cells.Get(2, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(2, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(2, 5).Locked = True
        Me.fps_import_Sheet1.Cells.Get(2, 5).Value = "ｶﾅ"
        Me.fps_import_Sheet1.Cells.Get(2, 6).Value = "irai_kana"
        Me.fps_import_Sheet1.Cells.Get(3, 0).Locked = False
        Me.fps_import_Sheet1.Cells.Get(3, 1).Locked = False
        MaskCellType1.AllowEditorVerticalAlign = True
        MaskCellType1.Mask = "###-####"
        Me.fps_import_Sheet1.Cells.Get(3, 2).CellType = MaskCellType1
        Me.fps_import_Sheet1.Cells.Get(3, 2).Locked = True
        Me.fps_import_Sheet1.Cells.Get(3, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(3, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(3, 4).Locked = True
        Me.fps_import_Sheet1.Cells.Get(3, 5).Locked = True
        Me.fps_import_Sheet1.Cells.Get(3, 5).Value = "郵便番号"
        Me.fps_import_Sheet1.Cells.Get(3, 6).Value = "irai_zip"
        Me.fps_import_Sheet1.Cells.Get(4, 0).Locked = False
        Me.fps_import_Sheet1.Cells.Get(4, 1).Locked = False
        TextCellType4.AllowEditorVerticalAlign = True
        TextCellType4.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.KanaIME
        TextCellType4.MaxLength = 50
        TextCellType4.WordWrap = True
        Me.fps_import_Sheet1.Cells.Get(4, 2).CellType = TextCellType4
        Me.fps_import_Sheet1.Cells.Get(4, 2).Locked = True
        Me.fps_import_Sheet1.Cells.Get(4, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(4, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(4, 4).Locked = True
        Me.fps_import_Sheet1.Cells.Get(4, 5).Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_import_Sheet1.Cells.Get(4, 5).Locked = True
        Me.fps_import_Sheet1.Cells.Get(4, 5).Value = "住所１"
        Me.fps_import_Sheet1.Cells.Get(4, 6).Value = "irai_add1"
        Me.fps_import_Sheet1.Cells.Get(5, 0).Locked = False
        Me.fps_import_Sheet1.Cells.Get(5, 1).Locked = False
        TextCellType5.AllowEditorVerticalAlign = True
        TextCellType5.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.KanaIME
        TextCellType5.MaxLength = 50
        TextCellType5.WordWrap = True
        Me.fps_import_Sheet1.Cells.Get(5, 2).CellType = TextCellType5
        Me.fps_import_Sheet1.Cells.Get(5, 2).Locked = True
        Me.fps_import_Sheet1.Cells.Get(5, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(5, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(5, 4).Locked = True
        Me.fps_import_Sheet1.Cells.Get(5, 5).Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.fps_import_Sheet1.Cells.Get(5, 5).Locked = True
        Me.fps_import_Sheet1.Cells.Get(5, 5).Value = "住所２"
        Me.fps_import_Sheet1.Cells.Get(5, 6).Value = "irai_add2"
        Me.fps_import_Sheet1.Cells.Get(6, 0).Locked = False
        Me.fps_import_Sheet1.Cells.Get(6, 1).Locked = False
        TextCellType6.AllowEditorVerticalAlign = True
        TextCellType6.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.KanaIME
        TextCellType6.MaxLength = 50
        TextCellType6.WordWrap = True
        Me.fps_import_Sheet1.Cells.Get(6, 2).CellType = TextCellType6
        Me.fps_import_Sheet1.Cells.Get(6, 2).Locked = True
        Me.fps_import_Sheet1.Cells.Get(6, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(6, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(6, 4).Locked = True
        Me.fps_import_Sheet1.Cells.Get(6, 5).Locked = True
        Me.fps_import_Sheet1.Cells.Get(6, 5).Value = "会社/様方"
        Me.fps_import_Sheet1.Cells.Get(6, 6).Value = "irai_name2"
        Me.fps_import_Sheet1.Cells.Get(7, 0).Locked = False
        Me.fps_import_Sheet1.Cells.Get(7, 1).Locked = False
        TextCellType7.AllowEditorVerticalAlign = True
        TextCellType7.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Numeric
        TextCellType7.MaxLength = 15
        Me.fps_import_Sheet1.Cells.Get(7, 2).CellType = TextCellType7
        Me.fps_import_Sheet1.Cells.Get(7, 2).Locked = True
        Me.fps_import_Sheet1.Cells.Get(7, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(7, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(7, 4).Locked = True
        Me.fps_import_Sheet1.Cells.Get(7, 5).Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_import_Sheet1.Cells.Get(7, 5).Locked = True
        Me.fps_import_Sheet1.Cells.Get(7, 5).Value = "電話番号"
        Me.fps_import_Sheet1.Cells.Get(7, 6).Value = "irai_tel"
        Me.fps_import_Sheet1.Cells.Get(8, 0).Locked = False
        Me.fps_import_Sheet1.Cells.Get(8, 1).Locked = False
        TextCellType8.AllowEditorVerticalAlign = True
        TextCellType8.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Numeric
        TextCellType8.MaxLength = 15
        Me.fps_import_Sheet1.Cells.Get(8, 2).CellType = TextCellType8
        Me.fps_import_Sheet1.Cells.Get(8, 2).Locked = True
        Me.fps_import_Sheet1.Cells.Get(8, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(8, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(8, 4).Locked = True
        Me.fps_import_Sheet1.Cells.Get(8, 5).Locked = True
        Me.fps_import_Sheet1.Cells.Get(8, 5).Value = "FAX番号"
        Me.fps_import_Sheet1.Cells.Get(8, 6).Value = "irai_fax"
        Me.fps_import_Sheet1.Cells.Get(9, 0).Locked = False
        Me.fps_import_Sheet1.Cells.Get(9, 1).Locked = False
        TextCellType9.AllowEditorVerticalAlign = True
        TextCellType9.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Numeric
        TextCellType9.MaxLength = 15
        Me.fps_import_Sheet1.Cells.Get(9, 2).CellType = TextCellType9
        Me.fps_import_Sheet1.Cells.Get(9, 2).Locked = True
        Me.fps_import_Sheet1.Cells.Get(9, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(9, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(9, 4).Locked = True
        Me.fps_import_Sheet1.Cells.Get(9, 5).Locked = True
        Me.fps_import_Sheet1.Cells.Get(9, 5).Value = "携帯番号"
        Me.fps_import_Sheet1.Cells.Get(9, 6).Value = "irai_keitai"
        Me.fps_import_Sheet1.Cells.Get(10, 0).Border = ComplexBorder2
        Me.fps_import_Sheet1.Cells.Get(10, 1).Border = ComplexBorder3
        Me.fps_import_Sheet1.Cells.Get(10, 2).Border = ComplexBorder4
        Me.fps_import_Sheet1.Cells.Get(10, 3).Border = ComplexBorder5
        Me.fps_import_Sheet1.Cells.Get(10, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(10, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(10, 5).Border = ComplexBorder6
        Me.fps_import_Sheet1.Cells.Get(10, 5).Locked = True
        Me.fps_import_Sheet1.Cells.Get(10, 5).Value = "メールアドレス"
        Me.fps_import_Sheet1.Cells.Get(10, 6).Value = "irai_mail"
        ComboBoxCellType2.AllowEditorVerticalAlign = True
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
        ComboBoxCellType2.ItemData = New String() {"0", "1", "2", "3"}
        ComboBoxCellType2.Items = New String() {"メールより", "依頼主と同一", "固定値を利用", "自動取得と自動採番"}
        Me.fps_import_Sheet1.Cells.Get(11, 0).CellType = ComboBoxCellType2
        Me.fps_import_Sheet1.Cells.Get(11, 0).Value = "1"
        Me.fps_import_Sheet1.Cells.Get(11, 1).Locked = True
        TextCellType10.AllowEditorVerticalAlign = True
        TextCellType10.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType10.MaxLength = 7
        Me.fps_import_Sheet1.Cells.Get(11, 2).CellType = TextCellType10
        Me.fps_import_Sheet1.Cells.Get(11, 2).Locked = True
        Me.fps_import_Sheet1.Cells.Get(11, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(11, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(11, 4).Border = ComplexBorder7
        Me.fps_import_Sheet1.Cells.Get(11, 4).Locked = True
        Me.fps_import_Sheet1.Cells.Get(11, 4).RowSpan = 3
        Me.fps_import_Sheet1.Cells.Get(11, 4).Value = "請求先"
        Me.fps_import_Sheet1.Cells.Get(11, 5).Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.fps_import_Sheet1.Cells.Get(11, 5).Locked = True
        Me.fps_import_Sheet1.Cells.Get(11, 5).Value = "請求先コード"
        Me.fps_import_Sheet1.Cells.Get(11, 6).Value = "seikyu_cd"
        Me.fps_import_Sheet1.Cells.Get(12, 0).Locked = True
        Me.fps_import_Sheet1.Cells.Get(12, 1).Locked = True
        TextCellType11.AllowEditorVerticalAlign = True
        TextCellType11.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.KanaIME
        TextCellType11.MaxLength = 50
        Me.fps_import_Sheet1.Cells.Get(12, 2).CellType = TextCellType11
        Me.fps_import_Sheet1.Cells.Get(12, 2).Locked = True
        Me.fps_import_Sheet1.Cells.Get(12, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(12, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(12, 4).Locked = True
        Me.fps_import_Sheet1.Cells.Get(12, 5).Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.fps_import_Sheet1.Cells.Get(12, 5).Locked = True
        Me.fps_import_Sheet1.Cells.Get(12, 5).Value = "請求先名"
        Me.fps_import_Sheet1.Cells.Get(12, 6).Value = "seikyu_name"
        Me.fps_import_Sheet1.Cells.Get(13, 0).Border = ComplexBorder8
        Me.fps_import_Sheet1.Cells.Get(13, 0).Locked = True
        Me.fps_import_Sheet1.Cells.Get(13, 1).Border = ComplexBorder9
        Me.fps_import_Sheet1.Cells.Get(13, 1).Locked = True
        Me.fps_import_Sheet1.Cells.Get(13, 2).Border = ComplexBorder10
        TextCellType12.AllowEditorVerticalAlign = True
        TextCellType12.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Numeric
        TextCellType12.MaxLength = 15
        Me.fps_import_Sheet1.Cells.Get(13, 2).CellType = TextCellType12
        Me.fps_import_Sheet1.Cells.Get(13, 2).Locked = True
        Me.fps_import_Sheet1.Cells.Get(13, 3).Border = ComplexBorder11
        Me.fps_import_Sheet1.Cells.Get(13, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(13, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(13, 4).Border = ComplexBorder12
        Me.fps_import_Sheet1.Cells.Get(13, 4).Locked = True
        Me.fps_import_Sheet1.Cells.Get(13, 5).Border = ComplexBorder13
        Me.fps_import_Sheet1.Cells.Get(13, 5).Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.fps_import_Sheet1.Cells.Get(13, 5).Locked = True
        Me.fps_import_Sheet1.Cells.Get(13, 5).Value = "電話番号"
        Me.fps_import_Sheet1.Cells.Get(13, 6).Value = "seikyu_tel"
        ComboBoxCellType3.AllowEditorVerticalAlign = True
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
        ComboBoxCellType3.ItemData = New String() {"0", "1", "2", "3"}
        ComboBoxCellType3.Items = New String() {"メールより", "固定値を利用", "自動取得と自動採番", "依頼主と同一"}
        Me.fps_import_Sheet1.Cells.Get(14, 0).CellType = ComboBoxCellType3
        Me.fps_import_Sheet1.Cells.Get(14, 0).Value = "2"
        Me.fps_import_Sheet1.Cells.Get(14, 1).Locked = True
        TextCellType13.AllowEditorVerticalAlign = True
        TextCellType13.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType13.MaxLength = 7
        Me.fps_import_Sheet1.Cells.Get(14, 2).CellType = TextCellType13
        Me.fps_import_Sheet1.Cells.Get(14, 2).Locked = True
        Me.fps_import_Sheet1.Cells.Get(14, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(14, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(14, 4).Border = ComplexBorder14
        Me.fps_import_Sheet1.Cells.Get(14, 4).Locked = True
        Me.fps_import_Sheet1.Cells.Get(14, 4).RowSpan = 11
        Me.fps_import_Sheet1.Cells.Get(14, 4).Value = "届け先"
        Me.fps_import_Sheet1.Cells.Get(14, 5).Locked = True
        Me.fps_import_Sheet1.Cells.Get(14, 5).Value = "届け先コード"
        Me.fps_import_Sheet1.Cells.Get(14, 6).Value = "todoke_id"
        Me.fps_import_Sheet1.Cells.Get(15, 0).Locked = False
        TextCellType14.AllowEditorVerticalAlign = True
        TextCellType14.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.KanaIME
        TextCellType14.MaxLength = 50
        TextCellType14.WordWrap = True
        Me.fps_import_Sheet1.Cells.Get(15, 2).CellType = TextCellType14
        Me.fps_import_Sheet1.Cells.Get(15, 2).Locked = True
        Me.fps_import_Sheet1.Cells.Get(15, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(15, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(15, 4).Locked = False
        Me.fps_import_Sheet1.Cells.Get(15, 5).Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_import_Sheet1.Cells.Get(15, 5).Locked = True
        Me.fps_import_Sheet1.Cells.Get(15, 5).Value = "氏名"
        Me.fps_import_Sheet1.Cells.Get(15, 6).Value = "todoke_name"
        Me.fps_import_Sheet1.Cells.Get(16, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(16, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(16, 4).Locked = False
        Me.fps_import_Sheet1.Cells.Get(16, 5).Value = "ｶﾅ"
        Me.fps_import_Sheet1.Cells.Get(16, 6).Value = "todoke_kana"
        Me.fps_import_Sheet1.Cells.Get(17, 0).Locked = False
        MaskCellType2.AllowEditorVerticalAlign = True
        MaskCellType2.Mask = "###-####"
        Me.fps_import_Sheet1.Cells.Get(17, 2).CellType = MaskCellType2
        Me.fps_import_Sheet1.Cells.Get(17, 2).Locked = True
        Me.fps_import_Sheet1.Cells.Get(17, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(17, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(17, 4).Locked = False
        Me.fps_import_Sheet1.Cells.Get(17, 5).Locked = False
        Me.fps_import_Sheet1.Cells.Get(17, 5).Value = "郵便番号"
        Me.fps_import_Sheet1.Cells.Get(17, 6).Value = "todoke_zip"
        Me.fps_import_Sheet1.Cells.Get(18, 0).Locked = False
        TextCellType15.AllowEditorVerticalAlign = True
        TextCellType15.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.KanaIME
        TextCellType15.MaxLength = 50
        TextCellType15.WordWrap = True
        Me.fps_import_Sheet1.Cells.Get(18, 2).CellType = TextCellType15
        Me.fps_import_Sheet1.Cells.Get(18, 2).Locked = True
        Me.fps_import_Sheet1.Cells.Get(18, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(18, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(18, 4).Locked = False
        Me.fps_import_Sheet1.Cells.Get(18, 5).Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_import_Sheet1.Cells.Get(18, 5).Locked = True
        Me.fps_import_Sheet1.Cells.Get(18, 5).Value = "住所１"
        Me.fps_import_Sheet1.Cells.Get(18, 6).Value = "todoke_add1"
        Me.fps_import_Sheet1.Cells.Get(19, 0).Locked = False
        TextCellType16.AllowEditorVerticalAlign = True
        TextCellType16.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.KanaIME
        TextCellType16.MaxLength = 50
        TextCellType16.WordWrap = True
        Me.fps_import_Sheet1.Cells.Get(19, 2).CellType = TextCellType16
        Me.fps_import_Sheet1.Cells.Get(19, 2).Locked = True
        Me.fps_import_Sheet1.Cells.Get(19, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(19, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(19, 4).Locked = False
        Me.fps_import_Sheet1.Cells.Get(19, 5).Font = New System.Drawing.Font("メイリオ", 12.0!)
        Me.fps_import_Sheet1.Cells.Get(19, 5).Locked = True
        Me.fps_import_Sheet1.Cells.Get(19, 5).Value = "住所２"
        Me.fps_import_Sheet1.Cells.Get(19, 6).Value = "todoke_add2"
        Me.fps_import_Sheet1.Cells.Get(20, 0).Locked = False
        TextCellType17.AllowEditorVerticalAlign = True
        TextCellType17.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.KanaIME
        TextCellType17.MaxLength = 50
        TextCellType17.WordWrap = True
        Me.fps_import_Sheet1.Cells.Get(20, 2).CellType = TextCellType17
        Me.fps_import_Sheet1.Cells.Get(20, 2).Locked = True
        Me.fps_import_Sheet1.Cells.Get(20, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(20, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(20, 4).Locked = False
        Me.fps_import_Sheet1.Cells.Get(20, 5).Locked = True
        Me.fps_import_Sheet1.Cells.Get(20, 5).Value = "会社/様方"
        Me.fps_import_Sheet1.Cells.Get(20, 6).Value = "todoke_name2"
        Me.fps_import_Sheet1.Cells.Get(21, 0).Locked = False
        TextCellType18.AllowEditorVerticalAlign = True
        TextCellType18.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Numeric
        TextCellType18.MaxLength = 15
        Me.fps_import_Sheet1.Cells.Get(21, 2).CellType = TextCellType18
        Me.fps_import_Sheet1.Cells.Get(21, 2).Locked = True
        Me.fps_import_Sheet1.Cells.Get(21, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(21, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(21, 4).Locked = False
        Me.fps_import_Sheet1.Cells.Get(21, 5).Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_import_Sheet1.Cells.Get(21, 5).Locked = True
        Me.fps_import_Sheet1.Cells.Get(21, 5).Value = "電話番号"
        Me.fps_import_Sheet1.Cells.Get(21, 6).Value = "todoke_tel"
        Me.fps_import_Sheet1.Cells.Get(22, 0).Locked = False
        TextCellType19.AllowEditorVerticalAlign = True
        TextCellType19.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Numeric
        TextCellType19.MaxLength = 15
        Me.fps_import_Sheet1.Cells.Get(22, 2).CellType = TextCellType19
        Me.fps_import_Sheet1.Cells.Get(22, 2).Locked = True
        Me.fps_import_Sheet1.Cells.Get(22, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(22, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(22, 4).Locked = False
        Me.fps_import_Sheet1.Cells.Get(22, 5).Locked = True
        Me.fps_import_Sheet1.Cells.Get(22, 5).Value = "FAX番号"
        Me.fps_import_Sheet1.Cells.Get(22, 6).Value = "todoke_fax"
        Me.fps_import_Sheet1.Cells.Get(23, 0).Locked = False
        TextCellType20.AllowEditorVerticalAlign = True
        TextCellType20.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Numeric
        TextCellType20.MaxLength = 15
        Me.fps_import_Sheet1.Cells.Get(23, 2).CellType = TextCellType20
        Me.fps_import_Sheet1.Cells.Get(23, 2).Locked = True
        Me.fps_import_Sheet1.Cells.Get(23, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(23, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(23, 4).Locked = False
        Me.fps_import_Sheet1.Cells.Get(23, 5).Locked = True
        Me.fps_import_Sheet1.Cells.Get(23, 5).Value = "携帯番号"
        Me.fps_import_Sheet1.Cells.Get(23, 6).Value = "todoke_keitai"
        Me.fps_import_Sheet1.Cells.Get(24, 0).Border = ComplexBorder15
        Me.fps_import_Sheet1.Cells.Get(24, 1).Border = ComplexBorder16
        Me.fps_import_Sheet1.Cells.Get(24, 2).Border = ComplexBorder17
        Me.fps_import_Sheet1.Cells.Get(24, 3).Border = ComplexBorder18
        Me.fps_import_Sheet1.Cells.Get(24, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(24, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(24, 4).Locked = False
        Me.fps_import_Sheet1.Cells.Get(24, 5).Border = ComplexBorder19
        Me.fps_import_Sheet1.Cells.Get(24, 5).Locked = True
        Me.fps_import_Sheet1.Cells.Get(24, 5).Value = "メールアドレス"
        Me.fps_import_Sheet1.Cells.Get(24, 6).Value = "todoke_mail"
        Me.fps_import_Sheet1.Cells.Get(25, 0).Value = False
        ComboBoxCellType4.AllowEditorVerticalAlign = True
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType4.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
        Me.fps_import_Sheet1.Cells.Get(25, 2).CellType = ComboBoxCellType4
        Me.fps_import_Sheet1.Cells.Get(25, 2).Locked = True
        Me.fps_import_Sheet1.Cells.Get(25, 2).Value = -1
        Me.fps_import_Sheet1.Cells.Get(25, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(25, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(25, 4).Border = ComplexBorder20
        Me.fps_import_Sheet1.Cells.Get(25, 4).Locked = True
        Me.fps_import_Sheet1.Cells.Get(25, 4).RowSpan = 5
        Me.fps_import_Sheet1.Cells.Get(25, 4).Value = "商品"
        Me.fps_import_Sheet1.Cells.Get(25, 5).Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_import_Sheet1.Cells.Get(25, 5).Locked = True
        Me.fps_import_Sheet1.Cells.Get(25, 5).Value = "商品コード"
        Me.fps_import_Sheet1.Cells.Get(25, 6).Value = "syohin_cd"
        ComboBoxCellType5.AllowEditorVerticalAlign = True
        ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType5.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
        ComboBoxCellType5.ItemData = New String() {"0", "1", "2"}
        ComboBoxCellType5.Items = New String() {"メールより", "マスター値を使用", "固定値を利用"}
        Me.fps_import_Sheet1.Cells.Get(26, 0).CellType = ComboBoxCellType5
        Me.fps_import_Sheet1.Cells.Get(26, 0).Value = "1"
        Me.fps_import_Sheet1.Cells.Get(26, 1).Locked = True
        TextCellType21.AllowEditorVerticalAlign = True
        TextCellType21.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.KanaIME
        TextCellType21.MaxLength = 50
        Me.fps_import_Sheet1.Cells.Get(26, 2).CellType = TextCellType21
        Me.fps_import_Sheet1.Cells.Get(26, 2).Locked = True
        Me.fps_import_Sheet1.Cells.Get(26, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(26, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(26, 4).Locked = True
        Me.fps_import_Sheet1.Cells.Get(26, 5).Locked = True
        Me.fps_import_Sheet1.Cells.Get(26, 5).Value = "商品名"
        Me.fps_import_Sheet1.Cells.Get(26, 6).Value = "syohin_name"
        ComboBoxCellType6.AllowEditorVerticalAlign = True
        ComboBoxCellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType6.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
        ComboBoxCellType6.ItemData = New String() {"0", "1", "2"}
        ComboBoxCellType6.Items = New String() {"メールより", "マスター値を使用", "固定値を利用"}
        Me.fps_import_Sheet1.Cells.Get(27, 0).CellType = ComboBoxCellType6
        Me.fps_import_Sheet1.Cells.Get(27, 0).Value = "1"
        Me.fps_import_Sheet1.Cells.Get(27, 1).Locked = True
        NumberCellType1.AllowEditorVerticalAlign = True
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.FixedPoint = False
        NumberCellType1.MaximumValue = 999999.0R
        NumberCellType1.MinimumValue = -999999.0R
        NumberCellType1.NegativeRed = True
        NumberCellType1.Separator = ","
        NumberCellType1.ShowSeparator = True
        Me.fps_import_Sheet1.Cells.Get(27, 2).CellType = NumberCellType1
        Me.fps_import_Sheet1.Cells.Get(27, 2).Locked = True
        Me.fps_import_Sheet1.Cells.Get(27, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(27, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(27, 4).Locked = True
        Me.fps_import_Sheet1.Cells.Get(27, 5).Locked = True
        Me.fps_import_Sheet1.Cells.Get(27, 5).Value = "商品単価"
        Me.fps_import_Sheet1.Cells.Get(27, 6).Value = "syohin_tanka"
        Me.fps_import_Sheet1.Cells.Get(28, 0).Value = False
        NumberCellType2.AllowEditorVerticalAlign = True
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.FixedPoint = False
        NumberCellType2.MaximumValue = 99999.0R
        NumberCellType2.MinimumValue = -99999.0R
        NumberCellType2.NegativeRed = True
        NumberCellType2.Separator = ","
        NumberCellType2.ShowSeparator = True
        Me.fps_import_Sheet1.Cells.Get(28, 2).CellType = NumberCellType2
        Me.fps_import_Sheet1.Cells.Get(28, 2).Locked = True
        Me.fps_import_Sheet1.Cells.Get(28, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(28, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(28, 4).Locked = True
        Me.fps_import_Sheet1.Cells.Get(28, 5).Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_import_Sheet1.Cells.Get(28, 5).Locked = True
        Me.fps_import_Sheet1.Cells.Get(28, 5).Value = "商品数量"
        Me.fps_import_Sheet1.Cells.Get(28, 6).Value = "syohin_su"
        Me.fps_import_Sheet1.Cells.Get(29, 0).Border = ComplexBorder21
        ComboBoxCellType7.AllowEditorVerticalAlign = True
        ComboBoxCellType7.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType7.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
        ComboBoxCellType7.ItemData = New String() {"0", "1", "2"}
        ComboBoxCellType7.Items = New String() {"メールより", "自動計算", "固定値を利用"}
        Me.fps_import_Sheet1.Cells.Get(29, 0).CellType = ComboBoxCellType7
        Me.fps_import_Sheet1.Cells.Get(29, 0).Value = "1"
        Me.fps_import_Sheet1.Cells.Get(29, 1).Border = ComplexBorder22
        Me.fps_import_Sheet1.Cells.Get(29, 1).Locked = True
        Me.fps_import_Sheet1.Cells.Get(29, 2).Border = ComplexBorder23
        NumberCellType3.AllowEditorVerticalAlign = True
        NumberCellType3.DecimalPlaces = 0
        NumberCellType3.FixedPoint = False
        NumberCellType3.MaximumValue = 9999999999.0R
        NumberCellType3.MinimumValue = -9999999999.0R
        NumberCellType3.NegativeRed = True
        NumberCellType3.Separator = ","
        NumberCellType3.ShowSeparator = True
        Me.fps_import_Sheet1.Cells.Get(29, 2).CellType = NumberCellType3
        Me.fps_import_Sheet1.Cells.Get(29, 2).Locked = True
        Me.fps_import_Sheet1.Cells.Get(29, 3).Border = ComplexBorder24
        Me.fps_import_Sheet1.Cells.Get(29, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(29, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(29, 4).Border = ComplexBorder25
        Me.fps_import_Sheet1.Cells.Get(29, 4).Locked = True
        Me.fps_import_Sheet1.Cells.Get(29, 5).Border = ComplexBorder26
        Me.fps_import_Sheet1.Cells.Get(29, 5).Locked = True
        Me.fps_import_Sheet1.Cells.Get(29, 5).Value = "商品金額"
        Me.fps_import_Sheet1.Cells.Get(29, 6).Value = "syohin_amount"
        DateTimeCellType1.AllowEditorVerticalAlign = True
        DateTimeCellType1.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType1.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType1.DateDefault = New Date(2011, 10, 18, 11, 38, 28, 0)
        DateTimeCellType1.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType1.TimeDefault = New Date(2011, 10, 18, 11, 38, 28, 0)
        Me.fps_import_Sheet1.Cells.Get(30, 2).CellType = DateTimeCellType1
        Me.fps_import_Sheet1.Cells.Get(30, 2).Locked = True
        Me.fps_import_Sheet1.Cells.Get(30, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(30, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(30, 4).Locked = True
        Me.fps_import_Sheet1.Cells.Get(30, 4).RowSpan = 7
        Me.fps_import_Sheet1.Cells.Get(30, 4).Value = "送り状"
        Me.fps_import_Sheet1.Cells.Get(30, 5).Locked = True
        Me.fps_import_Sheet1.Cells.Get(30, 5).Value = "配達希望日"
        Me.fps_import_Sheet1.Cells.Get(30, 6).Value = "kibo_dt"
        TextCellType22.AllowEditorVerticalAlign = True
        TextCellType22.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllIME
        TextCellType22.MaxLength = 2
        Me.fps_import_Sheet1.Cells.Get(31, 2).CellType = TextCellType22
        Me.fps_import_Sheet1.Cells.Get(31, 2).Locked = True
        Me.fps_import_Sheet1.Cells.Get(31, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(31, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(31, 4).Locked = True
        Me.fps_import_Sheet1.Cells.Get(31, 5).Locked = True
        Me.fps_import_Sheet1.Cells.Get(31, 5).Value = "配達希望時間"
        Me.fps_import_Sheet1.Cells.Get(31, 6).Value = "kibo_jikan"
        Me.fps_import_Sheet1.Cells.Get(32, 0).Value = True
        Me.fps_import_Sheet1.Cells.Get(32, 1).Locked = True
        Me.fps_import_Sheet1.Cells.Get(32, 1).Value = -1
        ComboBoxCellType8.AllowEditorVerticalAlign = True
        ComboBoxCellType8.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType8.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
        Me.fps_import_Sheet1.Cells.Get(32, 2).CellType = ComboBoxCellType8
        Me.fps_import_Sheet1.Cells.Get(32, 2).Locked = False
        Me.fps_import_Sheet1.Cells.Get(32, 2).Value = -1
        Me.fps_import_Sheet1.Cells.Get(32, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(32, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(32, 4).Locked = True
        Me.fps_import_Sheet1.Cells.Get(32, 5).Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold)
        Me.fps_import_Sheet1.Cells.Get(32, 5).Locked = True
        Me.fps_import_Sheet1.Cells.Get(32, 5).Value = "送り状種類"
        Me.fps_import_Sheet1.Cells.Get(32, 6).Value = "dentype"
        Me.fps_import_Sheet1.Cells.Get(33, 0).Value = True
        Me.fps_import_Sheet1.Cells.Get(33, 1).Locked = True
        MultiOptionCellType1.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
        MultiOptionCellType1.ItemData = New String() {"0", "1", "2"}
        MultiOptionCellType1.Items = New String() {"通常　", "冷蔵　", "冷凍　"}
        MultiOptionCellType1.Orientation = FarPoint.Win.RadioOrientation.Horizontal
        Me.fps_import_Sheet1.Cells.Get(33, 2).CellType = MultiOptionCellType1
        Me.fps_import_Sheet1.Cells.Get(33, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_import_Sheet1.Cells.Get(33, 2).Locked = False
        Me.fps_import_Sheet1.Cells.Get(33, 2).Value = "0"
        Me.fps_import_Sheet1.Cells.Get(33, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(33, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(33, 4).Locked = True
        Me.fps_import_Sheet1.Cells.Get(33, 5).Locked = True
        Me.fps_import_Sheet1.Cells.Get(33, 5).Value = "クール利用"
        Me.fps_import_Sheet1.Cells.Get(33, 6).Value = "cool_kbn"
        ComboBoxCellType9.AllowEditorVerticalAlign = True
        ComboBoxCellType9.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType9.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
        ComboBoxCellType9.ItemData = New String() {"0", "1", "2"}
        ComboBoxCellType9.Items = New String() {"メールより", "固定値を利用", "自動計算"}
        Me.fps_import_Sheet1.Cells.Get(34, 0).CellType = ComboBoxCellType9
        Me.fps_import_Sheet1.Cells.Get(34, 0).Value = "2"
        Me.fps_import_Sheet1.Cells.Get(34, 1).Locked = True
        ComboBoxCellType10.AllowEditorVerticalAlign = True
        ComboBoxCellType10.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType10.CharacterSet = FarPoint.Win.ComboCharacterSet.AllIME
        ComboBoxCellType10.Editable = True
        ComboBoxCellType10.MaxLength = 18
        Me.fps_import_Sheet1.Cells.Get(34, 2).CellType = ComboBoxCellType10
        Me.fps_import_Sheet1.Cells.Get(34, 2).Locked = True
        Me.fps_import_Sheet1.Cells.Get(34, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(34, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(34, 4).Locked = True
        Me.fps_import_Sheet1.Cells.Get(34, 5).Locked = True
        Me.fps_import_Sheet1.Cells.Get(34, 5).Value = "送料"
        Me.fps_import_Sheet1.Cells.Get(34, 6).Value = "soryo"
        ComboBoxCellType11.AllowEditorVerticalAlign = True
        ComboBoxCellType11.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType11.CharacterSet = FarPoint.Win.ComboCharacterSet.KanaIME
        ComboBoxCellType11.Editable = True
        ComboBoxCellType11.MaxLength = 30
        Me.fps_import_Sheet1.Cells.Get(35, 2).CellType = ComboBoxCellType11
        Me.fps_import_Sheet1.Cells.Get(35, 2).Locked = True
        Me.fps_import_Sheet1.Cells.Get(35, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(35, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(35, 4).Locked = True
        Me.fps_import_Sheet1.Cells.Get(35, 5).Locked = True
        Me.fps_import_Sheet1.Cells.Get(35, 5).Value = "摘要"
        Me.fps_import_Sheet1.Cells.Get(35, 6).Value = "tekiyo"
        ComboBoxCellType12.AllowEditorVerticalAlign = True
        ComboBoxCellType12.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType12.CharacterSet = FarPoint.Win.ComboCharacterSet.KanaIME
        ComboBoxCellType12.Editable = True
        ComboBoxCellType12.MaxLength = 30
        Me.fps_import_Sheet1.Cells.Get(36, 2).CellType = ComboBoxCellType12
        Me.fps_import_Sheet1.Cells.Get(36, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(36, 5).Value = "のし"
        Me.fps_import_Sheet1.Cells.Get(36, 6).Value = "noshi"
        DateTimeCellType2.AllowEditorVerticalAlign = True
        DateTimeCellType2.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType2.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType2.DateDefault = New Date(2011, 10, 18, 11, 38, 28, 0)
        DateTimeCellType2.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType2.TimeDefault = New Date(2011, 10, 18, 11, 38, 28, 0)
        Me.fps_import_Sheet1.Cells.Get(37, 2).CellType = DateTimeCellType2
        Me.fps_import_Sheet1.Cells.Get(37, 2).Locked = True
        Me.fps_import_Sheet1.Cells.Get(37, 3).Locked = True
        Me.fps_import_Sheet1.Cells.Get(37, 3).Value = "⇒"
        Me.fps_import_Sheet1.Cells.Get(37, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_import_Sheet1.Cells.Get(37, 4).Value = "他"
        Me.fps_import_Sheet1.Cells.Get(37, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_import_Sheet1.Cells.Get(37, 5).Value = "受付日"
        Me.fps_import_Sheet1.Cells.Get(37, 6).Value = "uketuke_dt"
        Me.fps_import_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_import_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fps_import_Sheet1.ColumnFooter.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_import_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.fps_import_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_import_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_import_Sheet1.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_import_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_import_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_import_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_import_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fps_import_Sheet1.ColumnFooterSheetCornerStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_import_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.fps_import_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_import_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_import_Sheet1.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.fps_import_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_import_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_import_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "固定値利用"
        Me.fps_import_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "取込元"
        Me.fps_import_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "固定値"
        Me.fps_import_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "　"
        Me.fps_import_Sheet1.ColumnHeader.Cells.Get(0, 4).ColumnSpan = 2
        Me.fps_import_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "宅配管理プレミアム"
        Me.fps_import_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Key"
        Me.fps_import_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_import_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fps_import_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_import_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.fps_import_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_import_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_import_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_import_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_import_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_import_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_import_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        Me.fps_import_Sheet1.Columns.Get(0).CellType = CheckBoxCellType1
        Me.fps_import_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_import_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_import_Sheet1.Columns.Get(0).Label = "固定値利用"
        Me.fps_import_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_import_Sheet1.Columns.Get(0).Width = 161.0!
        ComboBoxCellType13.AllowEditorVerticalAlign = True
        ComboBoxCellType13.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType13.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        ComboBoxCellType13.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index
        ComboBoxCellType13.ItemData = New String() {"-1"}
        ComboBoxCellType13.Items = New String() {""}
        Me.fps_import_Sheet1.Columns.Get(1).CellType = ComboBoxCellType13
        Me.fps_import_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_import_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_import_Sheet1.Columns.Get(1).Label = "取込元"
        Me.fps_import_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_import_Sheet1.Columns.Get(1).Width = 270.0!
        TextCellType23.AllowEditorVerticalAlign = True
        Me.fps_import_Sheet1.Columns.Get(2).CellType = TextCellType23
        Me.fps_import_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_import_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_import_Sheet1.Columns.Get(2).Label = "固定値"
        Me.fps_import_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_import_Sheet1.Columns.Get(2).Width = 270.0!
        Me.fps_import_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_import_Sheet1.Columns.Get(3).ForeColor = System.Drawing.SystemColors.WindowText
        Me.fps_import_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_import_Sheet1.Columns.Get(3).Label = "　"
        Me.fps_import_Sheet1.Columns.Get(3).Locked = True
        Me.fps_import_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_import_Sheet1.Columns.Get(3).Width = 36.0!
        TextCellType24.AllowEditorVerticalAlign = True
        TextCellType24.TextOrientation = FarPoint.Win.TextOrientation.TextTopDown
        Me.fps_import_Sheet1.Columns.Get(4).CellType = TextCellType24
        Me.fps_import_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_import_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_import_Sheet1.Columns.Get(4).Label = "宅配管理プレミアム"
        Me.fps_import_Sheet1.Columns.Get(4).Locked = True
        Me.fps_import_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_import_Sheet1.Columns.Get(4).Width = 40.0!
        Me.fps_import_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_import_Sheet1.Columns.Get(5).Locked = True
        Me.fps_import_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_import_Sheet1.Columns.Get(5).Width = 161.0!
        TextCellType25.AllowEditorVerticalAlign = True
        Me.fps_import_Sheet1.Columns.Get(6).CellType = TextCellType25
        Me.fps_import_Sheet1.Columns.Get(6).Label = "Key"
        Me.fps_import_Sheet1.Columns.Get(6).Width = 132.0!
        Me.fps_import_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.fps_import_Sheet1.DefaultStyle.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_import_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.fps_import_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_import_Sheet1.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_import_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_import_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_import_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fps_import_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.fps_import_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_import_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_import_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarDefault"
        Me.fps_import_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_import_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_import_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fps_import_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_import_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_import_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.fps_import_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_import_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        NoPrinterPrintInfo1.Bounds = New System.Drawing.Rectangle(0, 0, 816, 11)
        NoPrinterPrintInfo1.HardMarginX = 0.0!
        NoPrinterPrintInfo1.HardMarginY = 0.0!
        NoPrinterPrintInfo1.SupportColor = True
        Me.fps_import_Sheet1.PrintInfo.NoPrinterSetting = NoPrinterPrintInfo1
        Me.fps_import_Sheet1.PrintInfo.ZoomFactor = 1.0!
        Me.fps_import_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.fps_import_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_import_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fps_import_Sheet1.RowHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_import_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.fps_import_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_import_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_import_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fps_import_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_import_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_import_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_import_Sheet1.Rows.Default.Height = 37.0!
        Me.fps_import_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.fps_import_Sheet1.SheetCornerStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_import_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.fps_import_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_import_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_import_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.fps_import_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.fps_import_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_import_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cbx_auto)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cmb_filter)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1008, 59)
        Me.Panel1.TabIndex = 1
        '
        'cbx_auto
        '
        Me.cbx_auto.AutoSize = True
        Me.cbx_auto.Location = New System.Drawing.Point(19, 61)
        Me.cbx_auto.Name = "cbx_auto"
        Me.cbx_auto.Size = New System.Drawing.Size(237, 28)
        Me.cbx_auto.TabIndex = 5
        Me.cbx_auto.Text = "注文レポートを自動取得する"
        Me.cbx_auto.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 32)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "メールフィルタ:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmb_filter
        '
        Me.cmb_filter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_filter.FormattingEnabled = True
        Me.cmb_filter.Location = New System.Drawing.Point(149, 13)
        Me.cmb_filter.Name = "cmb_filter"
        Me.cmb_filter.Size = New System.Drawing.Size(507, 32)
        Me.cmb_filter.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb_close)
        Me.Panel2.Controls.Add(Me.cb_save)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel2.Location = New System.Drawing.Point(0, 676)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1008, 53)
        Me.Panel2.TabIndex = 4
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_close.Location = New System.Drawing.Point(820, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(188, 53)
        Me.cb_close.TabIndex = 1
        Me.cb_close.Text = "閉じる"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_save
        '
        Me.cb_save.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_save.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_save.Location = New System.Drawing.Point(0, 0)
        Me.cb_save.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_save.Name = "cb_save"
        Me.cb_save.Size = New System.Drawing.Size(189, 53)
        Me.cb_save.TabIndex = 0
        Me.cb_save.Text = "保存"
        Me.cb_save.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.txt_filepath)
        Me.Panel3.Controls.Add(Me.cb_file)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 62)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1002, 1)
        Me.Panel3.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(9, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 32)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "取込ファイル:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_filepath
        '
        Me.txt_filepath.GetNonFormatText = ""
        Me.txt_filepath.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt_filepath.Location = New System.Drawing.Point(146, 5)
        Me.txt_filepath.Name = "txt_filepath"
        Me.txt_filepath.OriginalBackColor = System.Drawing.Color.White
        Me.txt_filepath.OriginalText = ""
        Me.txt_filepath.Size = New System.Drawing.Size(507, 31)
        Me.txt_filepath.TabIndex = 3
        '
        'cb_file
        '
        Me.cb_file.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_file.Location = New System.Drawing.Point(659, 4)
        Me.cb_file.Name = "cb_file"
        Me.cb_file.Size = New System.Drawing.Size(72, 32)
        Me.cb_file.TabIndex = 4
        Me.cb_file.Text = "参照..."
        Me.cb_file.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label8)
        Me.Panel5.Controls.Add(Me.txt_ec_footer)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(3, 62)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1002, 1)
        Me.Panel5.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(9, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(411, 30)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "フッターに設定した1行目の文字列を入力して下さい:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_ec_footer
        '
        Me.txt_ec_footer.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_ec_footer.GetNonFormatText = ""
        Me.txt_ec_footer.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_ec_footer.Location = New System.Drawing.Point(9, 39)
        Me.txt_ec_footer.MaxLength = 900
        Me.txt_ec_footer.Name = "txt_ec_footer"
        Me.txt_ec_footer.OriginalBackColor = System.Drawing.Color.White
        Me.txt_ec_footer.OriginalText = ""
        Me.txt_ec_footer.Size = New System.Drawing.Size(984, 30)
        Me.txt_ec_footer.TabIndex = 11
        '
        'GcResize1
        '
        Me.GcResize1.ResizePolicies.Add(SpreadResizePolicy1)
        Me.GcResize1.Target = Me
        '
        'Frm_import_mail
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.Name = "Frm_import_mail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "メール取込設定"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.fps_import, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_import_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
