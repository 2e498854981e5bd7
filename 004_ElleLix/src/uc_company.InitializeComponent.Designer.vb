Partial Class uc_company
    Inherits System.Windows.Forms.UserControl

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windowsフォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim RadioButtonItem1 As GrapeCity.Win.Containers.RadioButtonItem = New GrapeCity.Win.Containers.RadioButtonItem()
        Dim RadioButtonItem2 As GrapeCity.Win.Containers.RadioButtonItem = New GrapeCity.Win.Containers.RadioButtonItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uc_company))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cb_update = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.GcTabControl1 = New GrapeCity.Win.Containers.GcTabControl()
        Me.tp_noen = New GrapeCity.Win.Containers.GcTabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.gb_cart = New GrapeCity.Win.Containers.GcRadioGroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txt_compurl = New ExTextBoxs.ExTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_zip_code = New System.Windows.Forms.MaskedTextBox()
        Me.txt_fax_number = New ExTextBoxs.ExTextBox()
        Me.txt_tel_number = New ExTextBoxs.ExTextBox()
        Me.txt_address2 = New ExTextBoxs.ExTextBox()
        Me.txt_address1 = New ExTextBoxs.ExTextBox()
        Me.txt_company_name = New ExTextBoxs.ExTextBox()
        Me.txt_company_daihyo = New ExTextBoxs.ExTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_maplink = New ExTextBoxs.ExTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_compsyokai = New ExTextBoxs.ExTextBox()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.pbx_noenfile = New System.Windows.Forms.PictureBox()
        Me.cms_noen = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cms_noen_90 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cms_noen_180 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cms_noen_270 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.cb_del = New System.Windows.Forms.Button()
        Me.cb_ref = New System.Windows.Forms.Button()
        Me.tp_top = New GrapeCity.Win.Containers.GcTabPage()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txt_compprofile = New ExTextBoxs.ExTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txt_compcatchcopy = New ExTextBoxs.ExTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txt_blogname = New ExTextBoxs.ExTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel15 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel16 = New System.Windows.Forms.TableLayoutPanel()
        Me.cb_del4 = New System.Windows.Forms.Button()
        Me.cb_ref4 = New System.Windows.Forms.Button()
        Me.pbx_compfile4 = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel13 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel14 = New System.Windows.Forms.TableLayoutPanel()
        Me.cb_del3 = New System.Windows.Forms.Button()
        Me.cb_ref3 = New System.Windows.Forms.Button()
        Me.pbx_compfile3 = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel11 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel12 = New System.Windows.Forms.TableLayoutPanel()
        Me.cb_del2 = New System.Windows.Forms.Button()
        Me.cb_ref2 = New System.Windows.Forms.Button()
        Me.pbx_compfile2 = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel()
        Me.cb_del1 = New System.Windows.Forms.Button()
        Me.cb_ref1 = New System.Windows.Forms.Button()
        Me.pbx_compfile1 = New System.Windows.Forms.PictureBox()
        Me.cms_comp1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cms_comp1_90 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cms_comp1_180 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cms_comp1_270 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cms_comp2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cms_comp2_90 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cms_comp2_180 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cms_comp2_270 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cms_comp3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cms_comp3_90 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cms_comp3_180 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cms_comp3_270 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cms_comp4 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cms_comp4_90 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cms_comp4_180 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cms_comp4_270 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GcTabControl1.SuspendLayout()
        Me.tp_noen.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.gb_cart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        CType(Me.pbx_noenfile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cms_noen.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.tp_top.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.TableLayoutPanel15.SuspendLayout()
        Me.TableLayoutPanel16.SuspendLayout()
        CType(Me.pbx_compfile4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel13.SuspendLayout()
        Me.TableLayoutPanel14.SuspendLayout()
        CType(Me.pbx_compfile3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel11.SuspendLayout()
        Me.TableLayoutPanel12.SuspendLayout()
        CType(Me.pbx_compfile2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        CType(Me.pbx_compfile1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cms_comp1.SuspendLayout()
        Me.cms_comp2.SuspendLayout()
        Me.cms_comp3.SuspendLayout()
        Me.cms_comp4.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel5, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 56.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(850, 700)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_update)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(850, 56)
        Me.Panel1.TabIndex = 0
        '
        'cb_update
        '
        Me.cb_update.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cb_update.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_update.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_update.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_update.Location = New System.Drawing.Point(0, 0)
        Me.cb_update.Margin = New System.Windows.Forms.Padding(0)
        Me.cb_update.Name = "cb_update"
        Me.cb_update.Size = New System.Drawing.Size(125, 56)
        Me.cb_update.TabIndex = 5
        Me.cb_update.TabStop = False
        Me.cb_update.Text = "保存"
        Me.cb_update.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.GcTabControl1)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(3, 59)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(844, 638)
        Me.Panel5.TabIndex = 1
        '
        'GcTabControl1
        '
        Me.GcTabControl1.Appearance = CType(0, GrapeCity.Win.Containers.TabAppearance)
        Me.GcTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GcTabControl1.Flat = True
        Me.GcTabControl1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GcTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.GcTabControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.GcTabControl1.Name = "GcTabControl1"
        Me.GcTabControl1.SelectedStyle = New GrapeCity.Win.Containers.TabStyle(System.Drawing.Color.LightSkyBlue, System.Drawing.Color.Empty, Nothing, CType(0, GrapeCity.Win.Common.TextEffect), CType(0, GrapeCity.Win.Common.TextHAlign), CType(0, GrapeCity.Win.Common.TextVAlign), CType(0, GrapeCity.Win.Common.ImageAlign), CType(0, GrapeCity.Win.Common.TextWrapMode), CType(0, GrapeCity.Win.Common.EllipsisMode), Nothing, Nothing, New GrapeCity.Win.Common.Margins(0, 0, 0, 0), New System.Drawing.Size(0, 0))
        Me.GcTabControl1.Size = New System.Drawing.Size(844, 638)
        Me.GcTabControl1.TabIndex = 1
        Me.GcTabControl1.TabPages.Add(Me.tp_noen)
        Me.GcTabControl1.TabPages.Add(Me.tp_top)
        Me.GcTabControl1.TabStyle = New GrapeCity.Win.Containers.TabStyle(System.Drawing.Color.Empty, System.Drawing.Color.Empty, Nothing, CType(0, GrapeCity.Win.Common.TextEffect), CType(0, GrapeCity.Win.Common.TextHAlign), CType(0, GrapeCity.Win.Common.TextVAlign), CType(0, GrapeCity.Win.Common.ImageAlign), CType(0, GrapeCity.Win.Common.TextWrapMode), CType(0, GrapeCity.Win.Common.EllipsisMode), Nothing, Nothing, New GrapeCity.Win.Common.Margins(0, 0, 0, 0), New System.Drawing.Size(120, 26))
        Me.GcTabControl1.TransparentBackground = True
        '
        'tp_noen
        '
        Me.tp_noen.Controls.Add(Me.TableLayoutPanel2)
        Me.tp_noen.Location = New System.Drawing.Point(4, 29)
        Me.tp_noen.Margin = New System.Windows.Forms.Padding(0)
        Me.tp_noen.Name = "tp_noen"
        Me.tp_noen.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_noen.Size = New System.Drawing.Size(836, 605)
        Me.tp_noen.TabIndex = 0
        Me.tp_noen.Text = "農園紹介"
        Me.tp_noen.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 836.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel3, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 224.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(830, 599)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.gb_cart)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.txt_compurl)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.txt_zip_code)
        Me.Panel2.Controls.Add(Me.txt_fax_number)
        Me.Panel2.Controls.Add(Me.txt_tel_number)
        Me.Panel2.Controls.Add(Me.txt_address2)
        Me.Panel2.Controls.Add(Me.txt_address1)
        Me.Panel2.Controls.Add(Me.txt_company_name)
        Me.Panel2.Controls.Add(Me.txt_company_daihyo)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(836, 224)
        Me.Panel2.TabIndex = 0
        '
        'gb_cart
        '
        RadioButtonItem1.Checked = True
        RadioButtonItem1.Location = New System.Drawing.Point(0, 0)
        RadioButtonItem1.Text = "利用しない"
        Me.gb_cart.CheckedItem = RadioButtonItem1
        RadioButtonItem2.Location = New System.Drawing.Point(110, 0)
        RadioButtonItem2.Text = "利用する"
        Me.gb_cart.Items.AddRange(New GrapeCity.Win.Containers.RadioButtonItem() {RadioButtonItem1, RadioButtonItem2})
        Me.gb_cart.ItemSettings.UseVisualStyleBackColor = True
        Me.gb_cart.LayoutSettings.LayoutMode = CType(1, GrapeCity.Win.Containers.LayoutMode)
        Me.gb_cart.LayoutSettings.VerticalAdjustment = CType(2, GrapeCity.Win.Containers.LineAdjustment)
        Me.gb_cart.Location = New System.Drawing.Point(521, 7)
        Me.gb_cart.Name = "gb_cart"
        Me.gb_cart.Padding = New System.Windows.Forms.Padding(15, 3, 3, 3)
        Me.gb_cart.Size = New System.Drawing.Size(243, 53)
        Me.gb_cart.TabIndex = 8
        Me.gb_cart.Text = "カート"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(1, 192)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(97, 21)
        Me.Label21.TabIndex = 65
        Me.Label21.Text = "自社サイト:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_compurl
        '
        Me.txt_compurl.GetNonFormatText = ""
        Me.txt_compurl.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_compurl.Location = New System.Drawing.Point(101, 192)
        Me.txt_compurl.MaxLength = 50
        Me.txt_compurl.Name = "txt_compurl"
        Me.txt_compurl.OriginalText = ""
        Me.txt_compurl.Size = New System.Drawing.Size(408, 23)
        Me.txt_compurl.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(1, 103)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 21)
        Me.Label1.TabIndex = 64
        Me.Label1.Text = "住所:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_zip_code
        '
        Me.txt_zip_code.Location = New System.Drawing.Point(101, 71)
        Me.txt_zip_code.Mask = "000-0000"
        Me.txt_zip_code.Name = "txt_zip_code"
        Me.txt_zip_code.Size = New System.Drawing.Size(72, 23)
        Me.txt_zip_code.TabIndex = 2
        '
        'txt_fax_number
        '
        Me.txt_fax_number.GetNonFormatText = ""
        Me.txt_fax_number.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_fax_number.Location = New System.Drawing.Point(305, 160)
        Me.txt_fax_number.MaxLength = 13
        Me.txt_fax_number.Name = "txt_fax_number"
        Me.txt_fax_number.OriginalText = ""
        Me.txt_fax_number.Size = New System.Drawing.Size(112, 23)
        Me.txt_fax_number.TabIndex = 6
        '
        'txt_tel_number
        '
        Me.txt_tel_number.GetNonFormatText = ""
        Me.txt_tel_number.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_tel_number.Location = New System.Drawing.Point(101, 160)
        Me.txt_tel_number.MaxLength = 13
        Me.txt_tel_number.Name = "txt_tel_number"
        Me.txt_tel_number.OriginalText = ""
        Me.txt_tel_number.Size = New System.Drawing.Size(112, 23)
        Me.txt_tel_number.TabIndex = 5
        '
        'txt_address2
        '
        Me.txt_address2.GetNonFormatText = ""
        Me.txt_address2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_address2.Location = New System.Drawing.Point(101, 128)
        Me.txt_address2.MaxLength = 50
        Me.txt_address2.Name = "txt_address2"
        Me.txt_address2.OriginalText = ""
        Me.txt_address2.Size = New System.Drawing.Size(408, 23)
        Me.txt_address2.TabIndex = 4
        '
        'txt_address1
        '
        Me.txt_address1.GetNonFormatText = ""
        Me.txt_address1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_address1.Location = New System.Drawing.Point(101, 103)
        Me.txt_address1.MaxLength = 50
        Me.txt_address1.Name = "txt_address1"
        Me.txt_address1.OriginalText = ""
        Me.txt_address1.Size = New System.Drawing.Size(408, 23)
        Me.txt_address1.TabIndex = 3
        '
        'txt_company_name
        '
        Me.txt_company_name.GetNonFormatText = ""
        Me.txt_company_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_company_name.Location = New System.Drawing.Point(101, 7)
        Me.txt_company_name.MaxLength = 50
        Me.txt_company_name.Name = "txt_company_name"
        Me.txt_company_name.OriginalText = ""
        Me.txt_company_name.Size = New System.Drawing.Size(408, 23)
        Me.txt_company_name.TabIndex = 0
        '
        'txt_company_daihyo
        '
        Me.txt_company_daihyo.GetNonFormatText = ""
        Me.txt_company_daihyo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_company_daihyo.Location = New System.Drawing.Point(101, 39)
        Me.txt_company_daihyo.MaxLength = 50
        Me.txt_company_daihyo.Name = "txt_company_daihyo"
        Me.txt_company_daihyo.OriginalText = ""
        Me.txt_company_daihyo.Size = New System.Drawing.Size(408, 23)
        Me.txt_company_daihyo.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(228, 160)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(73, 21)
        Me.Label11.TabIndex = 63
        Me.Label11.Text = "FAX番号:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(1, 160)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(97, 21)
        Me.Label6.TabIndex = 62
        Me.Label6.Text = "電話番号:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(1, 71)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(97, 21)
        Me.Label5.TabIndex = 61
        Me.Label5.Text = "郵便番号:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(1, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 21)
        Me.Label3.TabIndex = 60
        Me.Label3.Text = "農園主:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(1, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 21)
        Me.Label2.TabIndex = 59
        Me.Label2.Text = "農園名:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 3
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 435.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 340.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Panel3, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel4, 1, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 224)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(836, 375)
        Me.TableLayoutPanel3.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.txt_maplink)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.txt_compsyokai)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(435, 375)
        Me.Panel3.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(1, 1)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(94, 21)
        Me.Label7.TabIndex = 74
        Me.Label7.Text = "農園紹介:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_maplink
        '
        Me.txt_maplink.GetNonFormatText = ""
        Me.txt_maplink.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt_maplink.Location = New System.Drawing.Point(99, 193)
        Me.txt_maplink.Multiline = True
        Me.txt_maplink.Name = "txt_maplink"
        Me.txt_maplink.OriginalText = ""
        Me.txt_maplink.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txt_maplink.Size = New System.Drawing.Size(325, 151)
        Me.txt_maplink.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(101, 154)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(323, 35)
        Me.Label9.TabIndex = 73
        Me.Label9.Text = "※農園紹介のページに掲載されます。農園の特徴やこだわりなど、アピールしたい部分を入力して下さい。"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(-1, 193)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 21)
        Me.Label4.TabIndex = 66
        Me.Label4.Text = "地図リンク:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_compsyokai
        '
        Me.txt_compsyokai.GetNonFormatText = ""
        Me.txt_compsyokai.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_compsyokai.Location = New System.Drawing.Point(99, 1)
        Me.txt_compsyokai.Multiline = True
        Me.txt_compsyokai.Name = "txt_compsyokai"
        Me.txt_compsyokai.OriginalText = ""
        Me.txt_compsyokai.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txt_compsyokai.Size = New System.Drawing.Size(325, 151)
        Me.txt_compsyokai.TabIndex = 0
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Label8, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.pbx_noenfile, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.TableLayoutPanel5, 0, 2)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(435, 0)
        Me.TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 3
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 19.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(340, 375)
        Me.TableLayoutPanel4.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(334, 19)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "農園紹介に掲載する画像を選択して下さい。"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbx_noenfile
        '
        Me.pbx_noenfile.ContextMenuStrip = Me.cms_noen
        Me.pbx_noenfile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbx_noenfile.Image = CType(resources.GetObject("pbx_noenfile.Image"), System.Drawing.Image)
        Me.pbx_noenfile.InitialImage = CType(resources.GetObject("pbx_noenfile.InitialImage"), System.Drawing.Image)
        Me.pbx_noenfile.Location = New System.Drawing.Point(0, 19)
        Me.pbx_noenfile.Margin = New System.Windows.Forms.Padding(0)
        Me.pbx_noenfile.Name = "pbx_noenfile"
        Me.pbx_noenfile.Size = New System.Drawing.Size(340, 316)
        Me.pbx_noenfile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbx_noenfile.TabIndex = 1
        Me.pbx_noenfile.TabStop = False
        '
        'cms_noen
        '
        Me.cms_noen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cms_noen_90, Me.cms_noen_180, Me.cms_noen_270})
        Me.cms_noen.Name = "ContextMenuStrip1"
        Me.cms_noen.Size = New System.Drawing.Size(134, 70)
        '
        'cms_noen_90
        '
        Me.cms_noen_90.Name = "cms_noen_90"
        Me.cms_noen_90.Size = New System.Drawing.Size(133, 22)
        Me.cms_noen_90.Text = "90度回転"
        '
        'cms_noen_180
        '
        Me.cms_noen_180.Name = "cms_noen_180"
        Me.cms_noen_180.Size = New System.Drawing.Size(133, 22)
        Me.cms_noen_180.Text = "180度回転"
        '
        'cms_noen_270
        '
        Me.cms_noen_270.Name = "cms_noen_270"
        Me.cms_noen_270.Size = New System.Drawing.Size(133, 22)
        Me.cms_noen_270.Text = "270度回転"
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.cb_del, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.cb_ref, 0, 0)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(0, 335)
        Me.TableLayoutPanel5.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(340, 40)
        Me.TableLayoutPanel5.TabIndex = 2
        '
        'cb_del
        '
        Me.cb_del.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cb_del.Location = New System.Drawing.Point(173, 3)
        Me.cb_del.Name = "cb_del"
        Me.cb_del.Size = New System.Drawing.Size(164, 34)
        Me.cb_del.TabIndex = 1
        Me.cb_del.TabStop = False
        Me.cb_del.Text = "削除"
        Me.cb_del.UseVisualStyleBackColor = True
        '
        'cb_ref
        '
        Me.cb_ref.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cb_ref.Location = New System.Drawing.Point(3, 3)
        Me.cb_ref.Name = "cb_ref"
        Me.cb_ref.Size = New System.Drawing.Size(164, 34)
        Me.cb_ref.TabIndex = 0
        Me.cb_ref.TabStop = False
        Me.cb_ref.Text = "参照..."
        Me.cb_ref.UseVisualStyleBackColor = True
        '
        'tp_top
        '
        Me.tp_top.Controls.Add(Me.TableLayoutPanel6)
        Me.tp_top.Location = New System.Drawing.Point(4, 29)
        Me.tp_top.Margin = New System.Windows.Forms.Padding(0)
        Me.tp_top.Name = "tp_top"
        Me.tp_top.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_top.Size = New System.Drawing.Size(836, 605)
        Me.tp_top.TabIndex = 1
        Me.tp_top.Text = "トップページ"
        Me.tp_top.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 1
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.Panel4, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel7, 0, 1)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel6.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 2
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 265.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(830, 599)
        Me.TableLayoutPanel6.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.txt_compprofile)
        Me.Panel4.Controls.Add(Me.Label13)
        Me.Panel4.Controls.Add(Me.txt_compcatchcopy)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.txt_blogname)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(830, 265)
        Me.Panel4.TabIndex = 0
        '
        'txt_compprofile
        '
        Me.txt_compprofile.GetNonFormatText = ""
        Me.txt_compprofile.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_compprofile.Location = New System.Drawing.Point(5, 147)
        Me.txt_compprofile.Multiline = True
        Me.txt_compprofile.Name = "txt_compprofile"
        Me.txt_compprofile.OriginalText = ""
        Me.txt_compprofile.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txt_compprofile.Size = New System.Drawing.Size(663, 88)
        Me.txt_compprofile.TabIndex = 2
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(5, 123)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(640, 21)
        Me.Label13.TabIndex = 79
        Me.Label13.Text = "トップページに記載する紹介文を入力して下さい。(一部のデザインのみ使用)"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_compcatchcopy
        '
        Me.txt_compcatchcopy.GetNonFormatText = ""
        Me.txt_compcatchcopy.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_compcatchcopy.Location = New System.Drawing.Point(5, 89)
        Me.txt_compcatchcopy.MaxLength = 50
        Me.txt_compcatchcopy.Name = "txt_compcatchcopy"
        Me.txt_compcatchcopy.OriginalText = ""
        Me.txt_compcatchcopy.Size = New System.Drawing.Size(408, 23)
        Me.txt_compcatchcopy.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(5, 65)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(584, 21)
        Me.Label12.TabIndex = 77
        Me.Label12.Text = "ヘッダのイメージ部分に記載するキャッチフレーズを入力して下さい。"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_blogname
        '
        Me.txt_blogname.GetNonFormatText = ""
        Me.txt_blogname.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_blogname.Location = New System.Drawing.Point(5, 31)
        Me.txt_blogname.MaxLength = 50
        Me.txt_blogname.Name = "txt_blogname"
        Me.txt_blogname.OriginalText = ""
        Me.txt_blogname.Size = New System.Drawing.Size(408, 23)
        Me.txt_blogname.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(5, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(319, 21)
        Me.Label10.TabIndex = 75
        Me.Label10.Text = "サイトタイトルを入力して下さい。"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.ColumnCount = 1
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.Label14, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.TableLayoutPanel8, 0, 1)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(0, 265)
        Me.TableLayoutPanel7.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 2
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.492795!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 92.5072!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(830, 334)
        Me.TableLayoutPanel7.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label14.Location = New System.Drawing.Point(0, 0)
        Me.Label14.Margin = New System.Windows.Forms.Padding(0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(830, 25)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "トップページに掲載する画像を選択して下さい。(デザインにより掲載枚数が異なります)"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.ColumnCount = 4
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.TableLayoutPanel15, 3, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.TableLayoutPanel13, 2, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.TableLayoutPanel11, 1, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.TableLayoutPanel9, 0, 0)
        Me.TableLayoutPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(0, 25)
        Me.TableLayoutPanel8.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 1
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(830, 309)
        Me.TableLayoutPanel8.TabIndex = 2
        '
        'TableLayoutPanel15
        '
        Me.TableLayoutPanel15.ColumnCount = 1
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel15.Controls.Add(Me.TableLayoutPanel16, 0, 1)
        Me.TableLayoutPanel15.Controls.Add(Me.pbx_compfile4, 0, 0)
        Me.TableLayoutPanel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel15.Location = New System.Drawing.Point(621, 0)
        Me.TableLayoutPanel15.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel15.Name = "TableLayoutPanel15"
        Me.TableLayoutPanel15.RowCount = 2
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel15.Size = New System.Drawing.Size(209, 309)
        Me.TableLayoutPanel15.TabIndex = 3
        '
        'TableLayoutPanel16
        '
        Me.TableLayoutPanel16.ColumnCount = 2
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel16.Controls.Add(Me.cb_del4, 1, 0)
        Me.TableLayoutPanel16.Controls.Add(Me.cb_ref4, 0, 0)
        Me.TableLayoutPanel16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel16.Location = New System.Drawing.Point(0, 269)
        Me.TableLayoutPanel16.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel16.Name = "TableLayoutPanel16"
        Me.TableLayoutPanel16.RowCount = 1
        Me.TableLayoutPanel16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel16.Size = New System.Drawing.Size(209, 40)
        Me.TableLayoutPanel16.TabIndex = 3
        '
        'cb_del4
        '
        Me.cb_del4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cb_del4.Location = New System.Drawing.Point(107, 3)
        Me.cb_del4.Name = "cb_del4"
        Me.cb_del4.Size = New System.Drawing.Size(99, 34)
        Me.cb_del4.TabIndex = 1
        Me.cb_del4.TabStop = False
        Me.cb_del4.Text = "削除"
        Me.cb_del4.UseVisualStyleBackColor = True
        '
        'cb_ref4
        '
        Me.cb_ref4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cb_ref4.Location = New System.Drawing.Point(3, 3)
        Me.cb_ref4.Name = "cb_ref4"
        Me.cb_ref4.Size = New System.Drawing.Size(98, 34)
        Me.cb_ref4.TabIndex = 0
        Me.cb_ref4.TabStop = False
        Me.cb_ref4.Text = "参照..."
        Me.cb_ref4.UseVisualStyleBackColor = True
        '
        'pbx_compfile4
        '
        Me.pbx_compfile4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbx_compfile4.Image = CType(resources.GetObject("pbx_compfile4.Image"), System.Drawing.Image)
        Me.pbx_compfile4.InitialImage = CType(resources.GetObject("pbx_compfile4.InitialImage"), System.Drawing.Image)
        Me.pbx_compfile4.Location = New System.Drawing.Point(0, 0)
        Me.pbx_compfile4.Margin = New System.Windows.Forms.Padding(0)
        Me.pbx_compfile4.Name = "pbx_compfile4"
        Me.pbx_compfile4.Size = New System.Drawing.Size(209, 269)
        Me.pbx_compfile4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbx_compfile4.TabIndex = 2
        Me.pbx_compfile4.TabStop = False
        '
        'TableLayoutPanel13
        '
        Me.TableLayoutPanel13.ColumnCount = 1
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel13.Controls.Add(Me.TableLayoutPanel14, 0, 1)
        Me.TableLayoutPanel13.Controls.Add(Me.pbx_compfile3, 0, 0)
        Me.TableLayoutPanel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel13.Location = New System.Drawing.Point(414, 0)
        Me.TableLayoutPanel13.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel13.Name = "TableLayoutPanel13"
        Me.TableLayoutPanel13.RowCount = 2
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel13.Size = New System.Drawing.Size(207, 309)
        Me.TableLayoutPanel13.TabIndex = 2
        '
        'TableLayoutPanel14
        '
        Me.TableLayoutPanel14.ColumnCount = 2
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel14.Controls.Add(Me.cb_del3, 1, 0)
        Me.TableLayoutPanel14.Controls.Add(Me.cb_ref3, 0, 0)
        Me.TableLayoutPanel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel14.Location = New System.Drawing.Point(0, 269)
        Me.TableLayoutPanel14.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel14.Name = "TableLayoutPanel14"
        Me.TableLayoutPanel14.RowCount = 1
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel14.Size = New System.Drawing.Size(207, 40)
        Me.TableLayoutPanel14.TabIndex = 3
        '
        'cb_del3
        '
        Me.cb_del3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cb_del3.Location = New System.Drawing.Point(106, 3)
        Me.cb_del3.Name = "cb_del3"
        Me.cb_del3.Size = New System.Drawing.Size(98, 34)
        Me.cb_del3.TabIndex = 1
        Me.cb_del3.TabStop = False
        Me.cb_del3.Text = "削除"
        Me.cb_del3.UseVisualStyleBackColor = True
        '
        'cb_ref3
        '
        Me.cb_ref3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cb_ref3.Location = New System.Drawing.Point(3, 3)
        Me.cb_ref3.Name = "cb_ref3"
        Me.cb_ref3.Size = New System.Drawing.Size(97, 34)
        Me.cb_ref3.TabIndex = 0
        Me.cb_ref3.TabStop = False
        Me.cb_ref3.Text = "参照..."
        Me.cb_ref3.UseVisualStyleBackColor = True
        '
        'pbx_compfile3
        '
        Me.pbx_compfile3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbx_compfile3.Image = CType(resources.GetObject("pbx_compfile3.Image"), System.Drawing.Image)
        Me.pbx_compfile3.InitialImage = CType(resources.GetObject("pbx_compfile3.InitialImage"), System.Drawing.Image)
        Me.pbx_compfile3.Location = New System.Drawing.Point(0, 0)
        Me.pbx_compfile3.Margin = New System.Windows.Forms.Padding(0)
        Me.pbx_compfile3.Name = "pbx_compfile3"
        Me.pbx_compfile3.Size = New System.Drawing.Size(207, 269)
        Me.pbx_compfile3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbx_compfile3.TabIndex = 2
        Me.pbx_compfile3.TabStop = False
        '
        'TableLayoutPanel11
        '
        Me.TableLayoutPanel11.ColumnCount = 1
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel11.Controls.Add(Me.TableLayoutPanel12, 0, 1)
        Me.TableLayoutPanel11.Controls.Add(Me.pbx_compfile2, 0, 0)
        Me.TableLayoutPanel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel11.Location = New System.Drawing.Point(207, 0)
        Me.TableLayoutPanel11.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel11.Name = "TableLayoutPanel11"
        Me.TableLayoutPanel11.RowCount = 2
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel11.Size = New System.Drawing.Size(207, 309)
        Me.TableLayoutPanel11.TabIndex = 1
        '
        'TableLayoutPanel12
        '
        Me.TableLayoutPanel12.ColumnCount = 2
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel12.Controls.Add(Me.cb_del2, 1, 0)
        Me.TableLayoutPanel12.Controls.Add(Me.cb_ref2, 0, 0)
        Me.TableLayoutPanel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel12.Location = New System.Drawing.Point(0, 269)
        Me.TableLayoutPanel12.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel12.Name = "TableLayoutPanel12"
        Me.TableLayoutPanel12.RowCount = 1
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel12.Size = New System.Drawing.Size(207, 40)
        Me.TableLayoutPanel12.TabIndex = 3
        '
        'cb_del2
        '
        Me.cb_del2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cb_del2.Location = New System.Drawing.Point(106, 3)
        Me.cb_del2.Name = "cb_del2"
        Me.cb_del2.Size = New System.Drawing.Size(98, 34)
        Me.cb_del2.TabIndex = 1
        Me.cb_del2.TabStop = False
        Me.cb_del2.Text = "削除"
        Me.cb_del2.UseVisualStyleBackColor = True
        '
        'cb_ref2
        '
        Me.cb_ref2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cb_ref2.Location = New System.Drawing.Point(3, 3)
        Me.cb_ref2.Name = "cb_ref2"
        Me.cb_ref2.Size = New System.Drawing.Size(97, 34)
        Me.cb_ref2.TabIndex = 0
        Me.cb_ref2.TabStop = False
        Me.cb_ref2.Text = "参照..."
        Me.cb_ref2.UseVisualStyleBackColor = True
        '
        'pbx_compfile2
        '
        Me.pbx_compfile2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbx_compfile2.Image = CType(resources.GetObject("pbx_compfile2.Image"), System.Drawing.Image)
        Me.pbx_compfile2.InitialImage = CType(resources.GetObject("pbx_compfile2.InitialImage"), System.Drawing.Image)
        Me.pbx_compfile2.Location = New System.Drawing.Point(0, 0)
        Me.pbx_compfile2.Margin = New System.Windows.Forms.Padding(0)
        Me.pbx_compfile2.Name = "pbx_compfile2"
        Me.pbx_compfile2.Size = New System.Drawing.Size(207, 269)
        Me.pbx_compfile2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbx_compfile2.TabIndex = 2
        Me.pbx_compfile2.TabStop = False
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.ColumnCount = 1
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel9.Controls.Add(Me.TableLayoutPanel10, 0, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.pbx_compfile1, 0, 0)
        Me.TableLayoutPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel9.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 2
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(207, 309)
        Me.TableLayoutPanel9.TabIndex = 0
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.ColumnCount = 2
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel10.Controls.Add(Me.cb_del1, 1, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.cb_ref1, 0, 0)
        Me.TableLayoutPanel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(0, 269)
        Me.TableLayoutPanel10.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 1
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(207, 40)
        Me.TableLayoutPanel10.TabIndex = 3
        '
        'cb_del1
        '
        Me.cb_del1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cb_del1.Location = New System.Drawing.Point(106, 3)
        Me.cb_del1.Name = "cb_del1"
        Me.cb_del1.Size = New System.Drawing.Size(98, 34)
        Me.cb_del1.TabIndex = 1
        Me.cb_del1.TabStop = False
        Me.cb_del1.Text = "削除"
        Me.cb_del1.UseVisualStyleBackColor = True
        '
        'cb_ref1
        '
        Me.cb_ref1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cb_ref1.Location = New System.Drawing.Point(3, 3)
        Me.cb_ref1.Name = "cb_ref1"
        Me.cb_ref1.Size = New System.Drawing.Size(97, 34)
        Me.cb_ref1.TabIndex = 0
        Me.cb_ref1.TabStop = False
        Me.cb_ref1.Text = "参照..."
        Me.cb_ref1.UseVisualStyleBackColor = True
        '
        'pbx_compfile1
        '
        Me.pbx_compfile1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbx_compfile1.Image = CType(resources.GetObject("pbx_compfile1.Image"), System.Drawing.Image)
        Me.pbx_compfile1.InitialImage = CType(resources.GetObject("pbx_compfile1.InitialImage"), System.Drawing.Image)
        Me.pbx_compfile1.Location = New System.Drawing.Point(0, 0)
        Me.pbx_compfile1.Margin = New System.Windows.Forms.Padding(0)
        Me.pbx_compfile1.Name = "pbx_compfile1"
        Me.pbx_compfile1.Size = New System.Drawing.Size(207, 269)
        Me.pbx_compfile1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbx_compfile1.TabIndex = 2
        Me.pbx_compfile1.TabStop = False
        '
        'cms_comp1
        '
        Me.cms_comp1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cms_comp1_90, Me.cms_comp1_180, Me.cms_comp1_270})
        Me.cms_comp1.Name = "ContextMenuStrip1"
        Me.cms_comp1.Size = New System.Drawing.Size(134, 70)
        '
        'cms_comp1_90
        '
        Me.cms_comp1_90.Name = "cms_comp1_90"
        Me.cms_comp1_90.Size = New System.Drawing.Size(133, 22)
        Me.cms_comp1_90.Text = "90度回転"
        '
        'cms_comp1_180
        '
        Me.cms_comp1_180.Name = "cms_comp1_180"
        Me.cms_comp1_180.Size = New System.Drawing.Size(133, 22)
        Me.cms_comp1_180.Text = "180度回転"
        '
        'cms_comp1_270
        '
        Me.cms_comp1_270.Name = "cms_comp1_270"
        Me.cms_comp1_270.Size = New System.Drawing.Size(133, 22)
        Me.cms_comp1_270.Text = "270度回転"
        '
        'cms_comp2
        '
        Me.cms_comp2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cms_comp2_90, Me.cms_comp2_180, Me.cms_comp2_270})
        Me.cms_comp2.Name = "ContextMenuStrip1"
        Me.cms_comp2.Size = New System.Drawing.Size(134, 70)
        '
        'cms_comp2_90
        '
        Me.cms_comp2_90.Name = "cms_comp2_90"
        Me.cms_comp2_90.Size = New System.Drawing.Size(133, 22)
        Me.cms_comp2_90.Text = "90度回転"
        '
        'cms_comp2_180
        '
        Me.cms_comp2_180.Name = "cms_comp2_180"
        Me.cms_comp2_180.Size = New System.Drawing.Size(133, 22)
        Me.cms_comp2_180.Text = "180度回転"
        '
        'cms_comp2_270
        '
        Me.cms_comp2_270.Name = "cms_comp2_270"
        Me.cms_comp2_270.Size = New System.Drawing.Size(133, 22)
        Me.cms_comp2_270.Text = "270度回転"
        '
        'cms_comp3
        '
        Me.cms_comp3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cms_comp3_90, Me.cms_comp3_180, Me.cms_comp3_270})
        Me.cms_comp3.Name = "ContextMenuStrip1"
        Me.cms_comp3.Size = New System.Drawing.Size(134, 70)
        '
        'cms_comp3_90
        '
        Me.cms_comp3_90.Name = "cms_comp3_90"
        Me.cms_comp3_90.Size = New System.Drawing.Size(133, 22)
        Me.cms_comp3_90.Text = "90度回転"
        '
        'cms_comp3_180
        '
        Me.cms_comp3_180.Name = "cms_comp3_180"
        Me.cms_comp3_180.Size = New System.Drawing.Size(133, 22)
        Me.cms_comp3_180.Text = "180度回転"
        '
        'cms_comp3_270
        '
        Me.cms_comp3_270.Name = "cms_comp3_270"
        Me.cms_comp3_270.Size = New System.Drawing.Size(133, 22)
        Me.cms_comp3_270.Text = "270度回転"
        '
        'cms_comp4
        '
        Me.cms_comp4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cms_comp4_90, Me.cms_comp4_180, Me.cms_comp4_270})
        Me.cms_comp4.Name = "ContextMenuStrip1"
        Me.cms_comp4.Size = New System.Drawing.Size(134, 70)
        '
        'cms_comp4_90
        '
        Me.cms_comp4_90.Name = "cms_comp4_90"
        Me.cms_comp4_90.Size = New System.Drawing.Size(133, 22)
        Me.cms_comp4_90.Text = "90度回転"
        '
        'cms_comp4_180
        '
        Me.cms_comp4_180.Name = "cms_comp4_180"
        Me.cms_comp4_180.Size = New System.Drawing.Size(133, 22)
        Me.cms_comp4_180.Text = "180度回転"
        '
        'cms_comp4_270
        '
        Me.cms_comp4_270.Name = "cms_comp4_270"
        Me.cms_comp4_270.Size = New System.Drawing.Size(133, 22)
        Me.cms_comp4_270.Text = "270度回転"
        '
        'uc_company
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "uc_company"
        Me.Size = New System.Drawing.Size(850, 700)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.GcTabControl1.ResumeLayout(False)
        Me.tp_noen.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.gb_cart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        CType(Me.pbx_noenfile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cms_noen.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.tp_top.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel15.ResumeLayout(False)
        Me.TableLayoutPanel16.ResumeLayout(False)
        CType(Me.pbx_compfile4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel13.ResumeLayout(False)
        Me.TableLayoutPanel14.ResumeLayout(False)
        CType(Me.pbx_compfile3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel11.ResumeLayout(False)
        Me.TableLayoutPanel12.ResumeLayout(False)
        CType(Me.pbx_compfile2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel10.ResumeLayout(False)
        CType(Me.pbx_compfile1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cms_comp1.ResumeLayout(False)
        Me.cms_comp2.ResumeLayout(False)
        Me.cms_comp3.ResumeLayout(False)
        Me.cms_comp4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
