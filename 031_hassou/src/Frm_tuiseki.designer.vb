<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_tuiseki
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
        Dim SpreadResizePolicy1 As cmn.SpreadResizePolicy = New cmn.SpreadResizePolicy()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txt_den_toiawase = New ExTextBoxs.ExTextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txt_kibo_jikan = New ExTextBoxs.ExTextBox()
        Me.txt_kibo_dt = New ExTextBoxs.ExTextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txt_tekiyo = New ExTextBoxs.ExTextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txt_hasou_dt = New ExTextBoxs.ExTextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txt_okuri = New ExTextBoxs.ExTextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txt_soryo = New ExTextBoxs.ExTextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txt_noshi = New ExTextBoxs.ExTextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txt_syoamount3 = New ExTextBoxs.ExTextBox()
        Me.txt_syotanka3 = New ExTextBoxs.ExTextBox()
        Me.txt_syosu3 = New ExTextBoxs.ExTextBox()
        Me.txt_syoname3 = New ExTextBoxs.ExTextBox()
        Me.txt_syoamount2 = New ExTextBoxs.ExTextBox()
        Me.txt_syotanka2 = New ExTextBoxs.ExTextBox()
        Me.txt_syosu2 = New ExTextBoxs.ExTextBox()
        Me.txt_syoname2 = New ExTextBoxs.ExTextBox()
        Me.txt_syoamount1 = New ExTextBoxs.ExTextBox()
        Me.txt_syotanka1 = New ExTextBoxs.ExTextBox()
        Me.txt_syosu1 = New ExTextBoxs.ExTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txt_syoname1 = New ExTextBoxs.ExTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txt_nyukin_dt = New ExTextBoxs.ExTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_nyukin_jokyo = New ExTextBoxs.ExTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_nyukin_hoho = New ExTextBoxs.ExTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txt_todoke_add1 = New ExTextBoxs.ExTextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txt_todoke_add2 = New ExTextBoxs.ExTextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txt_irai_add2 = New ExTextBoxs.ExTextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txt_irai_add1 = New ExTextBoxs.ExTextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txt_todoke_tel = New ExTextBoxs.ExTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_todoke_name = New ExTextBoxs.ExTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_irai_tel = New ExTextBoxs.ExTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_irai_name = New ExTextBoxs.ExTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_print_dt = New ExTextBoxs.ExTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_den_toroku_dt = New ExTextBoxs.ExTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_denno = New ExTextBoxs.ExTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.fp_list = New FarPoint.Win.Spread.FpSpread()
        Me.fps_list = New FarPoint.Win.Spread.SheetView()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.GcResize1 = New GrapeCity.Win.Components.GcResize(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 971.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.SplitContainer1, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 57.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 337.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1008, 729)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.txt_print_dt)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txt_den_toroku_dt)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txt_denno)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 60)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1002, 331)
        Me.Panel1.TabIndex = 1
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.GroupBox4.Controls.Add(Me.txt_den_toiawase)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Controls.Add(Me.txt_kibo_jikan)
        Me.GroupBox4.Controls.Add(Me.txt_kibo_dt)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.txt_tekiyo)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.txt_hasou_dt)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.txt_okuri)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.RoyalBlue
        Me.GroupBox4.Location = New System.Drawing.Point(482, 186)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(511, 139)
        Me.GroupBox4.TabIndex = 8
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "送り状"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(341, 74)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(35, 22)
        Me.Label23.TabIndex = 29
        Me.Label23.Text = "時"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_den_toiawase
        '
        Me.txt_den_toiawase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_den_toiawase.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_den_toiawase.GetNonFormatText = "1234567890123"
        Me.txt_den_toiawase.Location = New System.Drawing.Point(145, 101)
        Me.txt_den_toiawase.Name = "txt_den_toiawase"
        Me.txt_den_toiawase.OriginalBackColor = System.Drawing.Color.White
        Me.txt_den_toiawase.OriginalText = "1234567890123"
        Me.txt_den_toiawase.ReadOnly = True
        Me.txt_den_toiawase.Size = New System.Drawing.Size(208, 31)
        Me.txt_den_toiawase.TabIndex = 28
        Me.txt_den_toiawase.Text = "1234567890123"
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(6, 107)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(135, 22)
        Me.Label22.TabIndex = 27
        Me.Label22.Text = "問い合わせ番号:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_kibo_jikan
        '
        Me.txt_kibo_jikan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_kibo_jikan.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_kibo_jikan.GetNonFormatText = ""
        Me.txt_kibo_jikan.Location = New System.Drawing.Point(302, 74)
        Me.txt_kibo_jikan.Name = "txt_kibo_jikan"
        Me.txt_kibo_jikan.OriginalBackColor = System.Drawing.Color.White
        Me.txt_kibo_jikan.OriginalText = ""
        Me.txt_kibo_jikan.ReadOnly = True
        Me.txt_kibo_jikan.Size = New System.Drawing.Size(33, 23)
        Me.txt_kibo_jikan.TabIndex = 26
        '
        'txt_kibo_dt
        '
        Me.txt_kibo_dt.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Date
        Me.txt_kibo_dt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_kibo_dt.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_kibo_dt.Format = "yyyy/MM/dd"
        Me.txt_kibo_dt.GetNonFormatText = ""
        Me.txt_kibo_dt.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_kibo_dt.Location = New System.Drawing.Point(115, 74)
        Me.txt_kibo_dt.Name = "txt_kibo_dt"
        Me.txt_kibo_dt.OriginalBackColor = System.Drawing.Color.White
        Me.txt_kibo_dt.OriginalText = ""
        Me.txt_kibo_dt.ReadOnly = True
        Me.txt_kibo_dt.Size = New System.Drawing.Size(91, 23)
        Me.txt_kibo_dt.TabIndex = 25
        Me.txt_kibo_dt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(211, 73)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(85, 22)
        Me.Label20.TabIndex = 24
        Me.Label20.Text = "希望時間:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(6, 73)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(103, 22)
        Me.Label19.TabIndex = 23
        Me.Label19.Text = "配達希望日:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_tekiyo
        '
        Me.txt_tekiyo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_tekiyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_tekiyo.GetNonFormatText = ""
        Me.txt_tekiyo.Location = New System.Drawing.Point(302, 47)
        Me.txt_tekiyo.Name = "txt_tekiyo"
        Me.txt_tekiyo.OriginalBackColor = System.Drawing.Color.White
        Me.txt_tekiyo.OriginalText = ""
        Me.txt_tekiyo.ReadOnly = True
        Me.txt_tekiyo.Size = New System.Drawing.Size(197, 23)
        Me.txt_tekiyo.TabIndex = 22
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(211, 47)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(85, 22)
        Me.Label18.TabIndex = 21
        Me.Label18.Text = "適用:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_hasou_dt
        '
        Me.txt_hasou_dt.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Date
        Me.txt_hasou_dt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_hasou_dt.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_hasou_dt.Format = "yyyy/MM/dd"
        Me.txt_hasou_dt.GetNonFormatText = ""
        Me.txt_hasou_dt.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_hasou_dt.Location = New System.Drawing.Point(115, 47)
        Me.txt_hasou_dt.Name = "txt_hasou_dt"
        Me.txt_hasou_dt.OriginalBackColor = System.Drawing.Color.White
        Me.txt_hasou_dt.OriginalText = ""
        Me.txt_hasou_dt.ReadOnly = True
        Me.txt_hasou_dt.Size = New System.Drawing.Size(91, 23)
        Me.txt_hasou_dt.TabIndex = 20
        Me.txt_hasou_dt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(6, 46)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(103, 22)
        Me.Label17.TabIndex = 19
        Me.Label17.Text = "発送日:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_okuri
        '
        Me.txt_okuri.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_okuri.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_okuri.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txt_okuri.GetNonFormatText = ""
        Me.txt_okuri.Location = New System.Drawing.Point(115, 20)
        Me.txt_okuri.Name = "txt_okuri"
        Me.txt_okuri.OriginalBackColor = System.Drawing.Color.White
        Me.txt_okuri.OriginalText = ""
        Me.txt_okuri.ReadOnly = True
        Me.txt_okuri.Size = New System.Drawing.Size(384, 23)
        Me.txt_okuri.TabIndex = 18
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(6, 19)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(103, 23)
        Me.Label16.TabIndex = 17
        Me.Label16.Text = "送り状:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txt_soryo)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.txt_noshi)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.txt_syoamount3)
        Me.GroupBox3.Controls.Add(Me.txt_syotanka3)
        Me.GroupBox3.Controls.Add(Me.txt_syosu3)
        Me.GroupBox3.Controls.Add(Me.txt_syoname3)
        Me.GroupBox3.Controls.Add(Me.txt_syoamount2)
        Me.GroupBox3.Controls.Add(Me.txt_syotanka2)
        Me.GroupBox3.Controls.Add(Me.txt_syosu2)
        Me.GroupBox3.Controls.Add(Me.txt_syoname2)
        Me.GroupBox3.Controls.Add(Me.txt_syoamount1)
        Me.GroupBox3.Controls.Add(Me.txt_syotanka1)
        Me.GroupBox3.Controls.Add(Me.txt_syosu1)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.txt_syoname1)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.RoyalBlue
        Me.GroupBox3.Location = New System.Drawing.Point(482, 34)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(511, 146)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "購入商品"
        '
        'txt_soryo
        '
        Me.txt_soryo.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.UInt
        Me.txt_soryo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_soryo.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_soryo.Format = "#,##0"
        Me.txt_soryo.GetNonFormatText = ""
        Me.txt_soryo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_soryo.Location = New System.Drawing.Point(398, 113)
        Me.txt_soryo.Name = "txt_soryo"
        Me.txt_soryo.OriginalBackColor = System.Drawing.Color.White
        Me.txt_soryo.OriginalText = ""
        Me.txt_soryo.ReadOnly = True
        Me.txt_soryo.Size = New System.Drawing.Size(101, 23)
        Me.txt_soryo.TabIndex = 28
        Me.txt_soryo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(309, 112)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(84, 22)
        Me.Label21.TabIndex = 27
        Me.Label21.Text = "送料:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_noshi
        '
        Me.txt_noshi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_noshi.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_noshi.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txt_noshi.GetNonFormatText = "1234567890123"
        Me.txt_noshi.Location = New System.Drawing.Point(95, 113)
        Me.txt_noshi.Name = "txt_noshi"
        Me.txt_noshi.OriginalBackColor = System.Drawing.Color.White
        Me.txt_noshi.OriginalText = "1234567890123"
        Me.txt_noshi.ReadOnly = True
        Me.txt_noshi.Size = New System.Drawing.Size(208, 23)
        Me.txt_noshi.TabIndex = 34
        Me.txt_noshi.Text = "1234567890123"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(6, 112)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(83, 23)
        Me.Label15.TabIndex = 33
        Me.Label15.Text = "のし名称:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_syoamount3
        '
        Me.txt_syoamount3.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.UInt
        Me.txt_syoamount3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_syoamount3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_syoamount3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txt_syoamount3.Format = "#,##0"
        Me.txt_syoamount3.GetNonFormatText = "123,456,789"
        Me.txt_syoamount3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_syoamount3.Location = New System.Drawing.Point(398, 86)
        Me.txt_syoamount3.Name = "txt_syoamount3"
        Me.txt_syoamount3.OriginalBackColor = System.Drawing.Color.White
        Me.txt_syoamount3.OriginalText = "123,456,789"
        Me.txt_syoamount3.ReadOnly = True
        Me.txt_syoamount3.Size = New System.Drawing.Size(101, 23)
        Me.txt_syoamount3.TabIndex = 32
        Me.txt_syoamount3.Text = "123,456,789"
        Me.txt_syoamount3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_syotanka3
        '
        Me.txt_syotanka3.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.UInt
        Me.txt_syotanka3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_syotanka3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_syotanka3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txt_syotanka3.Format = "#,##0"
        Me.txt_syotanka3.GetNonFormatText = "123,456,789"
        Me.txt_syotanka3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_syotanka3.Location = New System.Drawing.Point(322, 86)
        Me.txt_syotanka3.Name = "txt_syotanka3"
        Me.txt_syotanka3.OriginalBackColor = System.Drawing.Color.White
        Me.txt_syotanka3.OriginalText = "123,456,789"
        Me.txt_syotanka3.ReadOnly = True
        Me.txt_syotanka3.Size = New System.Drawing.Size(77, 23)
        Me.txt_syotanka3.TabIndex = 31
        Me.txt_syotanka3.Text = "123,456,789"
        Me.txt_syotanka3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_syosu3
        '
        Me.txt_syosu3.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.UInt
        Me.txt_syosu3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_syosu3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_syosu3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txt_syosu3.Format = "#,##0"
        Me.txt_syosu3.GetNonFormatText = "123,456,789"
        Me.txt_syosu3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_syosu3.Location = New System.Drawing.Point(262, 86)
        Me.txt_syosu3.Name = "txt_syosu3"
        Me.txt_syosu3.OriginalBackColor = System.Drawing.Color.White
        Me.txt_syosu3.OriginalText = "123,456,789"
        Me.txt_syosu3.ReadOnly = True
        Me.txt_syosu3.Size = New System.Drawing.Size(61, 23)
        Me.txt_syosu3.TabIndex = 30
        Me.txt_syosu3.Text = "123,456,789"
        Me.txt_syosu3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_syoname3
        '
        Me.txt_syoname3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_syoname3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_syoname3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txt_syoname3.GetNonFormatText = "１２３４５６７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txt_syoname3.Location = New System.Drawing.Point(6, 86)
        Me.txt_syoname3.Name = "txt_syoname3"
        Me.txt_syoname3.OriginalBackColor = System.Drawing.Color.White
        Me.txt_syoname3.OriginalText = "１２３４５６７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txt_syoname3.ReadOnly = True
        Me.txt_syoname3.Size = New System.Drawing.Size(257, 23)
        Me.txt_syoname3.TabIndex = 29
        Me.txt_syoname3.Text = "１２３４５６７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'txt_syoamount2
        '
        Me.txt_syoamount2.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.UInt
        Me.txt_syoamount2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_syoamount2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_syoamount2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txt_syoamount2.Format = "#,##0"
        Me.txt_syoamount2.GetNonFormatText = "123,456,789"
        Me.txt_syoamount2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_syoamount2.Location = New System.Drawing.Point(398, 64)
        Me.txt_syoamount2.Name = "txt_syoamount2"
        Me.txt_syoamount2.OriginalBackColor = System.Drawing.Color.White
        Me.txt_syoamount2.OriginalText = "123,456,789"
        Me.txt_syoamount2.ReadOnly = True
        Me.txt_syoamount2.Size = New System.Drawing.Size(101, 23)
        Me.txt_syoamount2.TabIndex = 28
        Me.txt_syoamount2.Text = "123,456,789"
        Me.txt_syoamount2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_syotanka2
        '
        Me.txt_syotanka2.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.UInt
        Me.txt_syotanka2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_syotanka2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_syotanka2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txt_syotanka2.Format = "#,##0"
        Me.txt_syotanka2.GetNonFormatText = "123,456,789"
        Me.txt_syotanka2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_syotanka2.Location = New System.Drawing.Point(322, 64)
        Me.txt_syotanka2.Name = "txt_syotanka2"
        Me.txt_syotanka2.OriginalBackColor = System.Drawing.Color.White
        Me.txt_syotanka2.OriginalText = "123,456,789"
        Me.txt_syotanka2.ReadOnly = True
        Me.txt_syotanka2.Size = New System.Drawing.Size(77, 23)
        Me.txt_syotanka2.TabIndex = 27
        Me.txt_syotanka2.Text = "123,456,789"
        Me.txt_syotanka2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_syosu2
        '
        Me.txt_syosu2.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.UInt
        Me.txt_syosu2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_syosu2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_syosu2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txt_syosu2.Format = "#,##0"
        Me.txt_syosu2.GetNonFormatText = "123,456,789"
        Me.txt_syosu2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_syosu2.Location = New System.Drawing.Point(262, 64)
        Me.txt_syosu2.Name = "txt_syosu2"
        Me.txt_syosu2.OriginalBackColor = System.Drawing.Color.White
        Me.txt_syosu2.OriginalText = "123,456,789"
        Me.txt_syosu2.ReadOnly = True
        Me.txt_syosu2.Size = New System.Drawing.Size(61, 23)
        Me.txt_syosu2.TabIndex = 26
        Me.txt_syosu2.Text = "123,456,789"
        Me.txt_syosu2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_syoname2
        '
        Me.txt_syoname2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_syoname2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_syoname2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txt_syoname2.GetNonFormatText = "１２３４５６７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txt_syoname2.Location = New System.Drawing.Point(6, 64)
        Me.txt_syoname2.Name = "txt_syoname2"
        Me.txt_syoname2.OriginalBackColor = System.Drawing.Color.White
        Me.txt_syoname2.OriginalText = "１２３４５６７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txt_syoname2.ReadOnly = True
        Me.txt_syoname2.Size = New System.Drawing.Size(257, 23)
        Me.txt_syoname2.TabIndex = 25
        Me.txt_syoname2.Text = "１２３４５６７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'txt_syoamount1
        '
        Me.txt_syoamount1.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.UInt
        Me.txt_syoamount1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_syoamount1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_syoamount1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txt_syoamount1.Format = "#,##0"
        Me.txt_syoamount1.GetNonFormatText = "123,456,789"
        Me.txt_syoamount1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_syoamount1.Location = New System.Drawing.Point(398, 42)
        Me.txt_syoamount1.Name = "txt_syoamount1"
        Me.txt_syoamount1.OriginalBackColor = System.Drawing.Color.White
        Me.txt_syoamount1.OriginalText = "123,456,789"
        Me.txt_syoamount1.ReadOnly = True
        Me.txt_syoamount1.Size = New System.Drawing.Size(101, 23)
        Me.txt_syoamount1.TabIndex = 24
        Me.txt_syoamount1.Text = "123,456,789"
        Me.txt_syoamount1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_syotanka1
        '
        Me.txt_syotanka1.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.UInt
        Me.txt_syotanka1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_syotanka1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_syotanka1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txt_syotanka1.Format = "#,##0"
        Me.txt_syotanka1.GetNonFormatText = "123,456,789"
        Me.txt_syotanka1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_syotanka1.Location = New System.Drawing.Point(322, 42)
        Me.txt_syotanka1.Name = "txt_syotanka1"
        Me.txt_syotanka1.OriginalBackColor = System.Drawing.Color.White
        Me.txt_syotanka1.OriginalText = "123,456,789"
        Me.txt_syotanka1.ReadOnly = True
        Me.txt_syotanka1.Size = New System.Drawing.Size(77, 23)
        Me.txt_syotanka1.TabIndex = 23
        Me.txt_syotanka1.Text = "123,456,789"
        Me.txt_syotanka1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_syosu1
        '
        Me.txt_syosu1.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.UInt
        Me.txt_syosu1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_syosu1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_syosu1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txt_syosu1.Format = "#,##0"
        Me.txt_syosu1.GetNonFormatText = "123,456,789"
        Me.txt_syosu1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_syosu1.Location = New System.Drawing.Point(262, 42)
        Me.txt_syosu1.Name = "txt_syosu1"
        Me.txt_syosu1.OriginalBackColor = System.Drawing.Color.White
        Me.txt_syosu1.OriginalText = "123,456,789"
        Me.txt_syosu1.ReadOnly = True
        Me.txt_syosu1.Size = New System.Drawing.Size(61, 23)
        Me.txt_syosu1.TabIndex = 22
        Me.txt_syosu1.Text = "123,456,789"
        Me.txt_syosu1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(398, 20)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(101, 23)
        Me.Label14.TabIndex = 21
        Me.Label14.Text = "金額"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(322, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(77, 23)
        Me.Label13.TabIndex = 20
        Me.Label13.Text = "単価"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(262, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(61, 23)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "数量"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_syoname1
        '
        Me.txt_syoname1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_syoname1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_syoname1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txt_syoname1.GetNonFormatText = "１２３４５６７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txt_syoname1.Location = New System.Drawing.Point(6, 42)
        Me.txt_syoname1.Name = "txt_syoname1"
        Me.txt_syoname1.OriginalBackColor = System.Drawing.Color.White
        Me.txt_syoname1.OriginalText = "１２３４５６７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txt_syoname1.ReadOnly = True
        Me.txt_syoname1.Size = New System.Drawing.Size(257, 23)
        Me.txt_syoname1.TabIndex = 18
        Me.txt_syoname1.Text = "１２３４５６７８９０１２３４５６７８９０" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(6, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(257, 23)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "商品"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txt_nyukin_dt)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txt_nyukin_jokyo)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txt_nyukin_hoho)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.RoyalBlue
        Me.GroupBox2.Location = New System.Drawing.Point(12, 223)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(464, 102)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "入金情報"
        '
        'txt_nyukin_dt
        '
        Me.txt_nyukin_dt.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Date
        Me.txt_nyukin_dt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_nyukin_dt.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_nyukin_dt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txt_nyukin_dt.Format = "yyyy/MM/dd"
        Me.txt_nyukin_dt.GetNonFormatText = "20091231"
        Me.txt_nyukin_dt.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_nyukin_dt.Location = New System.Drawing.Point(115, 74)
        Me.txt_nyukin_dt.Name = "txt_nyukin_dt"
        Me.txt_nyukin_dt.OriginalBackColor = System.Drawing.Color.White
        Me.txt_nyukin_dt.OriginalText = "2009/12/31"
        Me.txt_nyukin_dt.ReadOnly = True
        Me.txt_nyukin_dt.Size = New System.Drawing.Size(91, 23)
        Me.txt_nyukin_dt.TabIndex = 20
        Me.txt_nyukin_dt.Text = "2009/12/31"
        Me.txt_nyukin_dt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(6, 73)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(103, 23)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "入金日:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_nyukin_jokyo
        '
        Me.txt_nyukin_jokyo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_nyukin_jokyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_nyukin_jokyo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txt_nyukin_jokyo.GetNonFormatText = "1234567890123"
        Me.txt_nyukin_jokyo.Location = New System.Drawing.Point(115, 47)
        Me.txt_nyukin_jokyo.Name = "txt_nyukin_jokyo"
        Me.txt_nyukin_jokyo.OriginalBackColor = System.Drawing.Color.White
        Me.txt_nyukin_jokyo.OriginalText = "1234567890123"
        Me.txt_nyukin_jokyo.ReadOnly = True
        Me.txt_nyukin_jokyo.Size = New System.Drawing.Size(115, 23)
        Me.txt_nyukin_jokyo.TabIndex = 18
        Me.txt_nyukin_jokyo.Text = "1234567890123"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(6, 46)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(103, 23)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "入金状況:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_nyukin_hoho
        '
        Me.txt_nyukin_hoho.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_nyukin_hoho.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_nyukin_hoho.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txt_nyukin_hoho.GetNonFormatText = ""
        Me.txt_nyukin_hoho.Location = New System.Drawing.Point(115, 20)
        Me.txt_nyukin_hoho.Name = "txt_nyukin_hoho"
        Me.txt_nyukin_hoho.OriginalBackColor = System.Drawing.Color.White
        Me.txt_nyukin_hoho.OriginalText = ""
        Me.txt_nyukin_hoho.ReadOnly = True
        Me.txt_nyukin_hoho.Size = New System.Drawing.Size(343, 23)
        Me.txt_nyukin_hoho.TabIndex = 16
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(6, 19)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(103, 23)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "入金方法:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txt_todoke_add1)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.txt_todoke_add2)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.txt_irai_add2)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.txt_irai_add1)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.txt_todoke_tel)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txt_todoke_name)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txt_irai_tel)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txt_irai_name)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.RoyalBlue
        Me.GroupBox1.Location = New System.Drawing.Point(12, 34)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(464, 183)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "お客様情報"
        '
        'txt_todoke_add1
        '
        Me.txt_todoke_add1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_todoke_add1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_todoke_add1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txt_todoke_add1.GetNonFormatText = "1234567890123"
        Me.txt_todoke_add1.Location = New System.Drawing.Point(345, 126)
        Me.txt_todoke_add1.Name = "txt_todoke_add1"
        Me.txt_todoke_add1.OriginalBackColor = System.Drawing.Color.White
        Me.txt_todoke_add1.OriginalText = "1234567890123"
        Me.txt_todoke_add1.ReadOnly = True
        Me.txt_todoke_add1.Size = New System.Drawing.Size(113, 23)
        Me.txt_todoke_add1.TabIndex = 24
        Me.txt_todoke_add1.Text = "1234567890123"
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(236, 125)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(103, 23)
        Me.Label27.TabIndex = 23
        Me.Label27.Text = "県:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_todoke_add2
        '
        Me.txt_todoke_add2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_todoke_add2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_todoke_add2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txt_todoke_add2.GetNonFormatText = "1234567890123"
        Me.txt_todoke_add2.Location = New System.Drawing.Point(115, 151)
        Me.txt_todoke_add2.Name = "txt_todoke_add2"
        Me.txt_todoke_add2.OriginalBackColor = System.Drawing.Color.White
        Me.txt_todoke_add2.OriginalText = "1234567890123"
        Me.txt_todoke_add2.ReadOnly = True
        Me.txt_todoke_add2.Size = New System.Drawing.Size(343, 23)
        Me.txt_todoke_add2.TabIndex = 22
        Me.txt_todoke_add2.Text = "1234567890123"
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(6, 150)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(103, 23)
        Me.Label26.TabIndex = 21
        Me.Label26.Text = "届け先住所:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_irai_add2
        '
        Me.txt_irai_add2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_irai_add2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_irai_add2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txt_irai_add2.GetNonFormatText = "1234567890123"
        Me.txt_irai_add2.Location = New System.Drawing.Point(115, 70)
        Me.txt_irai_add2.Name = "txt_irai_add2"
        Me.txt_irai_add2.OriginalBackColor = System.Drawing.Color.White
        Me.txt_irai_add2.OriginalText = "1234567890123"
        Me.txt_irai_add2.ReadOnly = True
        Me.txt_irai_add2.Size = New System.Drawing.Size(343, 23)
        Me.txt_irai_add2.TabIndex = 20
        Me.txt_irai_add2.Text = "1234567890123"
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(6, 69)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(103, 23)
        Me.Label25.TabIndex = 19
        Me.Label25.Text = "依頼主住所:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_irai_add1
        '
        Me.txt_irai_add1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_irai_add1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_irai_add1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txt_irai_add1.GetNonFormatText = "1234567890123"
        Me.txt_irai_add1.Location = New System.Drawing.Point(345, 45)
        Me.txt_irai_add1.Name = "txt_irai_add1"
        Me.txt_irai_add1.OriginalBackColor = System.Drawing.Color.White
        Me.txt_irai_add1.OriginalText = "1234567890123"
        Me.txt_irai_add1.ReadOnly = True
        Me.txt_irai_add1.Size = New System.Drawing.Size(113, 23)
        Me.txt_irai_add1.TabIndex = 18
        Me.txt_irai_add1.Text = "1234567890123"
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(236, 44)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(103, 23)
        Me.Label24.TabIndex = 17
        Me.Label24.Text = "県:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_todoke_tel
        '
        Me.txt_todoke_tel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_todoke_tel.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_todoke_tel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txt_todoke_tel.GetNonFormatText = "1234567890123"
        Me.txt_todoke_tel.Location = New System.Drawing.Point(115, 126)
        Me.txt_todoke_tel.Name = "txt_todoke_tel"
        Me.txt_todoke_tel.OriginalBackColor = System.Drawing.Color.White
        Me.txt_todoke_tel.OriginalText = "1234567890123"
        Me.txt_todoke_tel.ReadOnly = True
        Me.txt_todoke_tel.Size = New System.Drawing.Size(115, 23)
        Me.txt_todoke_tel.TabIndex = 16
        Me.txt_todoke_tel.Text = "1234567890123"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(6, 125)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(103, 23)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "届け先電話:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_todoke_name
        '
        Me.txt_todoke_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_todoke_name.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_todoke_name.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txt_todoke_name.GetNonFormatText = ""
        Me.txt_todoke_name.Location = New System.Drawing.Point(115, 101)
        Me.txt_todoke_name.Name = "txt_todoke_name"
        Me.txt_todoke_name.OriginalBackColor = System.Drawing.Color.White
        Me.txt_todoke_name.OriginalText = ""
        Me.txt_todoke_name.ReadOnly = True
        Me.txt_todoke_name.Size = New System.Drawing.Size(343, 23)
        Me.txt_todoke_name.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(6, 100)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(103, 23)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "届け先:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_irai_tel
        '
        Me.txt_irai_tel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_irai_tel.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_irai_tel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txt_irai_tel.GetNonFormatText = "1234567890123"
        Me.txt_irai_tel.Location = New System.Drawing.Point(115, 45)
        Me.txt_irai_tel.Name = "txt_irai_tel"
        Me.txt_irai_tel.OriginalBackColor = System.Drawing.Color.White
        Me.txt_irai_tel.OriginalText = "1234567890123"
        Me.txt_irai_tel.ReadOnly = True
        Me.txt_irai_tel.Size = New System.Drawing.Size(115, 23)
        Me.txt_irai_tel.TabIndex = 12
        Me.txt_irai_tel.Text = "1234567890123"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(6, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(103, 23)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "依頼主電話:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_irai_name
        '
        Me.txt_irai_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_irai_name.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_irai_name.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txt_irai_name.GetNonFormatText = ""
        Me.txt_irai_name.Location = New System.Drawing.Point(115, 20)
        Me.txt_irai_name.Name = "txt_irai_name"
        Me.txt_irai_name.OriginalBackColor = System.Drawing.Color.White
        Me.txt_irai_name.OriginalText = ""
        Me.txt_irai_name.ReadOnly = True
        Me.txt_irai_name.Size = New System.Drawing.Size(343, 23)
        Me.txt_irai_name.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(6, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(103, 23)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "依頼主:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_print_dt
        '
        Me.txt_print_dt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_print_dt.GetNonFormatText = "2009/12/31 12:12:31"
        Me.txt_print_dt.Location = New System.Drawing.Point(510, 4)
        Me.txt_print_dt.Name = "txt_print_dt"
        Me.txt_print_dt.OriginalBackColor = System.Drawing.Color.White
        Me.txt_print_dt.OriginalText = "2009/12/31 12:12:31"
        Me.txt_print_dt.ReadOnly = True
        Me.txt_print_dt.Size = New System.Drawing.Size(160, 23)
        Me.txt_print_dt.TabIndex = 5
        Me.txt_print_dt.Text = "2009/12/31 12:12:31"
        Me.txt_print_dt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(419, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 23)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "印刷日時:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_den_toroku_dt
        '
        Me.txt_den_toroku_dt.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Date
        Me.txt_den_toroku_dt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_den_toroku_dt.Format = "yyyy/MM/dd"
        Me.txt_den_toroku_dt.GetNonFormatText = ""
        Me.txt_den_toroku_dt.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_den_toroku_dt.Location = New System.Drawing.Point(294, 4)
        Me.txt_den_toroku_dt.Name = "txt_den_toroku_dt"
        Me.txt_den_toroku_dt.OriginalBackColor = System.Drawing.Color.White
        Me.txt_den_toroku_dt.OriginalText = ""
        Me.txt_den_toroku_dt.ReadOnly = True
        Me.txt_den_toroku_dt.Size = New System.Drawing.Size(91, 23)
        Me.txt_den_toroku_dt.TabIndex = 3
        Me.txt_den_toroku_dt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(208, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 23)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "受付日:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_denno
        '
        Me.txt_denno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_denno.GetNonFormatText = "000000"
        Me.txt_denno.Location = New System.Drawing.Point(102, 4)
        Me.txt_denno.Name = "txt_denno"
        Me.txt_denno.OriginalBackColor = System.Drawing.Color.White
        Me.txt_denno.OriginalText = "000000"
        Me.txt_denno.ReadOnly = True
        Me.txt_denno.Size = New System.Drawing.Size(68, 23)
        Me.txt_denno.TabIndex = 1
        Me.txt_denno.Text = "000000"
        Me.txt_denno.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(9, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "受付番号:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb_close)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1002, 51)
        Me.Panel2.TabIndex = 2
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Location = New System.Drawing.Point(0, 0)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 51)
        Me.cb_close.TabIndex = 0
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 397)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.fp_list)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.WebBrowser1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1002, 329)
        Me.SplitContainer1.SplitterDistance = 359
        Me.SplitContainer1.SplitterWidth = 7
        Me.SplitContainer1.TabIndex = 3
        '
        'fp_list
        '
        Me.fp_list.AccessibleDescription = "fp_list, Sheet1, Row 0, Column 0, "
        Me.fp_list.BackColor = System.Drawing.SystemColors.Control
        Me.fp_list.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fp_list.EditModePermanent = True
        Me.fp_list.EditModeReplace = True
        Me.fp_list.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.Location = New System.Drawing.Point(0, 0)
        Me.fp_list.Margin = New System.Windows.Forms.Padding(4)
        Me.fp_list.Name = "fp_list"
        Me.fp_list.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(359, 329)
        Me.fp_list.TabIndex = 1
        Me.fp_list.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'Data Source configuration
        '
        Me.fps_list.ColumnCount = 8
        Me.fps_list.RowCount = 1
        Me.fps_list.RowHeader.ColumnCount = 0
        Me.fps_list.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1
        Me.fps_list.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Lavender
        Me.fps_list.AlternatingRows.Get(1).BackColor = System.Drawing.Color.WhiteSmoke
        Me.fps_list.Cells.Get(0, 3).Value = "123456789012"
        Me.fps_list.Cells.Get(0, 4).ParseFormatString = "E"
        Me.fps_list.Cells.Get(0, 4).Value = "１２３４５６７８９０１２３４５６７８９０"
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
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Value = "　"
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Value = "届け先名"
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).Value = "届け先電話"
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).Value = "問い合わせ番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).Value = "届け先住所"
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).Value = "受付日"
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).Value = "受付番号"
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).Value = "行番号"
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
        Me.fps_list.ColumnHeader.Rows.Get(0).Height = 26.0!
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.ShadowSize = 3
        ButtonCellType1.Text = "表示"
        Me.fps_list.Columns.Get(0).CellType = ButtonCellType1
        Me.fps_list.Columns.Get(0).Label = "　"
        TextCellType1.AllowEditorVerticalAlign = True
        TextCellType1.WordWrap = True
        Me.fps_list.Columns.Get(1).CellType = TextCellType1
        Me.fps_list.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(1).Label = "届け先名"
        Me.fps_list.Columns.Get(1).Locked = True
        Me.fps_list.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(1).Width = 131.0!
        TextCellType2.AllowEditorVerticalAlign = True
        TextCellType2.WordWrap = True
        Me.fps_list.Columns.Get(2).CellType = TextCellType2
        Me.fps_list.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(2).Label = "届け先電話"
        Me.fps_list.Columns.Get(2).Locked = True
        Me.fps_list.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(2).Width = 112.0!
        TextCellType3.AllowEditorVerticalAlign = True
        TextCellType3.ReadOnly = True
        TextCellType3.WordWrap = True
        Me.fps_list.Columns.Get(3).CellType = TextCellType3
        Me.fps_list.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(3).Label = "問い合わせ番号"
        Me.fps_list.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(3).Width = 136.0!
        TextCellType4.AllowEditorVerticalAlign = True
        TextCellType4.WordWrap = True
        Me.fps_list.Columns.Get(4).CellType = TextCellType4
        Me.fps_list.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(4).Label = "届け先住所"
        Me.fps_list.Columns.Get(4).Locked = True
        Me.fps_list.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(4).Width = 199.0!
        Me.fps_list.Columns.Get(5).Label = "受付日"
        Me.fps_list.Columns.Get(5).Visible = False
        Me.fps_list.Columns.Get(6).Label = "受付番号"
        Me.fps_list.Columns.Get(6).Visible = False
        Me.fps_list.Columns.Get(7).Label = "行番号"
        Me.fps_list.Columns.Get(7).Visible = False
        Me.fps_list.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.fps_list.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.fps_list.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.fps_list.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.fps_list.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_list.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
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
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.Margin = New System.Windows.Forms.Padding(4)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(27, 27)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(636, 329)
        Me.WebBrowser1.TabIndex = 0
        Me.WebBrowser1.Url = New System.Uri("http://www.vendor.example", System.UriKind.Absolute)
        '
        'GcResize1
        '
        Me.GcResize1.ResizePolicies.Add(SpreadResizePolicy1)
        Me.GcResize1.Target = Me
        '
        'Frm_tuiseki
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm_tuiseki"
        Me.Text = "送り状追跡"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents txt_print_dt As ExTextBoxs.ExTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_den_toroku_dt As ExTextBoxs.ExTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_denno As ExTextBoxs.ExTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_irai_name As ExTextBoxs.ExTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_irai_tel As ExTextBoxs.ExTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_nyukin_dt As ExTextBoxs.ExTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_nyukin_jokyo As ExTextBoxs.ExTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txt_nyukin_hoho As ExTextBoxs.ExTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txt_todoke_tel As ExTextBoxs.ExTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt_todoke_name As ExTextBoxs.ExTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_syosu1 As ExTextBoxs.ExTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txt_syoname1 As ExTextBoxs.ExTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txt_syoamount1 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_syotanka1 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_syoamount3 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_syotanka3 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_syosu3 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_syoname3 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_syoamount2 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_syotanka2 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_syosu2 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_syoname2 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_noshi As ExTextBoxs.ExTextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txt_okuri As ExTextBoxs.ExTextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txt_tekiyo As ExTextBoxs.ExTextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txt_hasou_dt As ExTextBoxs.ExTextBox
    Friend WithEvents txt_kibo_dt As ExTextBoxs.ExTextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txt_den_toiawase As ExTextBoxs.ExTextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txt_kibo_jikan As ExTextBoxs.ExTextBox
    Friend WithEvents txt_soryo As ExTextBoxs.ExTextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txt_todoke_add2 As ExTextBoxs.ExTextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txt_irai_add2 As ExTextBoxs.ExTextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txt_irai_add1 As ExTextBoxs.ExTextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txt_todoke_add1 As ExTextBoxs.ExTextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents GcResize1 As GrapeCity.Win.Components.GcResize

End Class
