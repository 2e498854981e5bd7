<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_menu2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_menu2))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cbo_company = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GcTabControl1 = New GrapeCity.Win.Containers.GcTabControl()
        Me.tp_mitumori = New GrapeCity.Win.Containers.GcTabPage()
        Me.cb_mitu_list = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_mitu = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.tp_jutyu = New GrapeCity.Win.Containers.GcTabPage()
        Me.GcShapeButton1 = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_minyukin_list = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_nyukin = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_nyukin_yotei_list = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_seikyu_yotei_list = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_seikyu_print = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_miseikyu_list = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_jutyu_list = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_jutyu_entry = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.tp_kihon = New GrapeCity.Win.Containers.GcTabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cb_com = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_siharaijoken = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.cb_syo = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_syo_bunrui = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cb_customer = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_priority = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_cust_bun = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.TableLayoutPanel1.SuspendLayout
        Me.Panel1.SuspendLayout
        Me.Panel2.SuspendLayout
        CType(Me.GcTabControl1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.GcTabControl1.SuspendLayout
        Me.tp_mitumori.SuspendLayout
        Me.tp_jutyu.SuspendLayout
        Me.tp_kihon.SuspendLayout
        Me.GroupBox1.SuspendLayout
        Me.GroupBox5.SuspendLayout
        Me.GroupBox4.SuspendLayout
        Me.SuspendLayout
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 59!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1008, 611)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cbo_company)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1002, 53)
        Me.Panel1.TabIndex = 0
        '
        'cbo_company
        '
        Me.cbo_company.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_company.FormattingEnabled = true
        Me.cbo_company.Location = New System.Drawing.Point(77, 9)
        Me.cbo_company.Name = "cbo_company"
        Me.cbo_company.Size = New System.Drawing.Size(492, 36)
        Me.cbo_company.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 31)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "会社:"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GcTabControl1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 62)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1002, 546)
        Me.Panel2.TabIndex = 1
        '
        'GcTabControl1
        '
        Me.GcTabControl1.Appearance = GrapeCity.Win.Containers.TabAppearance.FlatButtons
        Me.GcTabControl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.GcTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GcTabControl1.HotTrack = true
        Me.GcTabControl1.HotTrackEffect = GrapeCity.Win.Containers.HotTrackEffect.Flicker
        Me.GcTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.GcTabControl1.Name = "GcTabControl1"
        Me.GcTabControl1.Size = New System.Drawing.Size(1002, 546)
        Me.GcTabControl1.SizeMode = GrapeCity.Win.Containers.TabSizeMode.Fixed
        Me.GcTabControl1.TabIndex = 3
        Me.GcTabControl1.TabPages.Add(Me.tp_mitumori)
        Me.GcTabControl1.TabPages.Add(Me.tp_jutyu)
        Me.GcTabControl1.TabPages.Add(Me.tp_kihon)
        Me.GcTabControl1.TransparentBackground = true
        '
        'tp_mitumori
        '
        Me.tp_mitumori.Controls.Add(Me.cb_mitu_list)
        Me.tp_mitumori.Controls.Add(Me.cb_mitu)
        Me.tp_mitumori.Location = New System.Drawing.Point(4, 40)
        Me.tp_mitumori.Name = "tp_mitumori"
        Me.tp_mitumori.Size = New System.Drawing.Size(994, 502)
        Me.tp_mitumori.TabIndex = 0
        Me.tp_mitumori.Text = "見積もり"
        Me.tp_mitumori.UseVisualStyleBackColor = true
        '
        'cb_mitu_list
        '
        Me.cb_mitu_list.AutoSize = true
        Me.cb_mitu_list.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_mitu_list.DefaultImage = CType(resources.GetObject("cb_mitu_list.DefaultImage"),System.Drawing.Image)
        Me.cb_mitu_list.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.cb_mitu_list.Location = New System.Drawing.Point(279, 31)
        Me.cb_mitu_list.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_mitu_list.Name = "cb_mitu_list"
        Me.cb_mitu_list.PressedImage = CType(resources.GetObject("cb_mitu_list.PressedImage"),System.Drawing.Image)
        Me.cb_mitu_list.Size = New System.Drawing.Size(207, 77)
        Me.cb_mitu_list.TabIndex = 4
        Me.cb_mitu_list.Text = "見積一覧"
        Me.cb_mitu_list.UseVisualStyleBackColor = true
        '
        'cb_mitu
        '
        Me.cb_mitu.AutoSize = true
        Me.cb_mitu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_mitu.DefaultImage = CType(resources.GetObject("cb_mitu.DefaultImage"),System.Drawing.Image)
        Me.cb_mitu.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.cb_mitu.Location = New System.Drawing.Point(26, 31)
        Me.cb_mitu.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_mitu.Name = "cb_mitu"
        Me.cb_mitu.PressedImage = CType(resources.GetObject("cb_mitu.PressedImage"),System.Drawing.Image)
        Me.cb_mitu.Size = New System.Drawing.Size(207, 77)
        Me.cb_mitu.TabIndex = 3
        Me.cb_mitu.Text = "見積入力"
        Me.cb_mitu.UseVisualStyleBackColor = true
        '
        'tp_jutyu
        '
        Me.tp_jutyu.Controls.Add(Me.GcShapeButton1)
        Me.tp_jutyu.Controls.Add(Me.cb_minyukin_list)
        Me.tp_jutyu.Controls.Add(Me.cb_nyukin)
        Me.tp_jutyu.Controls.Add(Me.cb_nyukin_yotei_list)
        Me.tp_jutyu.Controls.Add(Me.cb_seikyu_yotei_list)
        Me.tp_jutyu.Controls.Add(Me.cb_seikyu_print)
        Me.tp_jutyu.Controls.Add(Me.cb_miseikyu_list)
        Me.tp_jutyu.Controls.Add(Me.cb_jutyu_list)
        Me.tp_jutyu.Controls.Add(Me.cb_jutyu_entry)
        Me.tp_jutyu.Location = New System.Drawing.Point(4, 40)
        Me.tp_jutyu.Name = "tp_jutyu"
        Me.tp_jutyu.Size = New System.Drawing.Size(994, 502)
        Me.tp_jutyu.TabIndex = 2
        Me.tp_jutyu.Text = "受注/請求"
        Me.tp_jutyu.UseVisualStyleBackColor = true
        '
        'GcShapeButton1
        '
        Me.GcShapeButton1.AutoSize = true
        Me.GcShapeButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GcShapeButton1.DefaultImage = CType(resources.GetObject("GcShapeButton1.DefaultImage"),System.Drawing.Image)
        Me.GcShapeButton1.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.GcShapeButton1.Location = New System.Drawing.Point(530, 274)
        Me.GcShapeButton1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GcShapeButton1.Name = "GcShapeButton1"
        Me.GcShapeButton1.PressedImage = CType(resources.GetObject("GcShapeButton1.PressedImage"),System.Drawing.Image)
        Me.GcShapeButton1.Size = New System.Drawing.Size(207, 77)
        Me.GcShapeButton1.TabIndex = 12
        Me.GcShapeButton1.Text = "月別実績表"
        Me.GcShapeButton1.UseVisualStyleBackColor = true
        '
        'cb_minyukin_list
        '
        Me.cb_minyukin_list.AutoSize = true
        Me.cb_minyukin_list.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_minyukin_list.DefaultImage = CType(resources.GetObject("cb_minyukin_list.DefaultImage"),System.Drawing.Image)
        Me.cb_minyukin_list.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.cb_minyukin_list.Location = New System.Drawing.Point(530, 153)
        Me.cb_minyukin_list.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_minyukin_list.Name = "cb_minyukin_list"
        Me.cb_minyukin_list.PressedImage = CType(resources.GetObject("cb_minyukin_list.PressedImage"),System.Drawing.Image)
        Me.cb_minyukin_list.Size = New System.Drawing.Size(207, 77)
        Me.cb_minyukin_list.TabIndex = 11
        Me.cb_minyukin_list.Text = "未入金一覧表"
        Me.cb_minyukin_list.UseVisualStyleBackColor = true
        '
        'cb_nyukin
        '
        Me.cb_nyukin.AutoSize = true
        Me.cb_nyukin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_nyukin.DefaultImage = CType(resources.GetObject("cb_nyukin.DefaultImage"),System.Drawing.Image)
        Me.cb_nyukin.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.cb_nyukin.Location = New System.Drawing.Point(530, 31)
        Me.cb_nyukin.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_nyukin.Name = "cb_nyukin"
        Me.cb_nyukin.PressedImage = CType(resources.GetObject("cb_nyukin.PressedImage"),System.Drawing.Image)
        Me.cb_nyukin.Size = New System.Drawing.Size(207, 77)
        Me.cb_nyukin.TabIndex = 10
        Me.cb_nyukin.Text = "入金入力"
        Me.cb_nyukin.UseVisualStyleBackColor = true
        '
        'cb_nyukin_yotei_list
        '
        Me.cb_nyukin_yotei_list.AutoSize = true
        Me.cb_nyukin_yotei_list.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_nyukin_yotei_list.DefaultImage = CType(resources.GetObject("cb_nyukin_yotei_list.DefaultImage"),System.Drawing.Image)
        Me.cb_nyukin_yotei_list.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.cb_nyukin_yotei_list.Location = New System.Drawing.Point(278, 274)
        Me.cb_nyukin_yotei_list.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_nyukin_yotei_list.Name = "cb_nyukin_yotei_list"
        Me.cb_nyukin_yotei_list.PressedImage = CType(resources.GetObject("cb_nyukin_yotei_list.PressedImage"),System.Drawing.Image)
        Me.cb_nyukin_yotei_list.Size = New System.Drawing.Size(207, 77)
        Me.cb_nyukin_yotei_list.TabIndex = 9
        Me.cb_nyukin_yotei_list.Text = "月別入金予定表"
        Me.cb_nyukin_yotei_list.UseVisualStyleBackColor = true
        '
        'cb_seikyu_yotei_list
        '
        Me.cb_seikyu_yotei_list.AutoSize = true
        Me.cb_seikyu_yotei_list.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_seikyu_yotei_list.DefaultImage = CType(resources.GetObject("cb_seikyu_yotei_list.DefaultImage"),System.Drawing.Image)
        Me.cb_seikyu_yotei_list.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.cb_seikyu_yotei_list.Location = New System.Drawing.Point(26, 274)
        Me.cb_seikyu_yotei_list.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_seikyu_yotei_list.Name = "cb_seikyu_yotei_list"
        Me.cb_seikyu_yotei_list.PressedImage = CType(resources.GetObject("cb_seikyu_yotei_list.PressedImage"),System.Drawing.Image)
        Me.cb_seikyu_yotei_list.Size = New System.Drawing.Size(207, 77)
        Me.cb_seikyu_yotei_list.TabIndex = 8
        Me.cb_seikyu_yotei_list.Text = "月別請求予定表"
        Me.cb_seikyu_yotei_list.UseVisualStyleBackColor = true
        '
        'cb_seikyu_print
        '
        Me.cb_seikyu_print.AutoSize = true
        Me.cb_seikyu_print.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_seikyu_print.DefaultImage = CType(resources.GetObject("cb_seikyu_print.DefaultImage"),System.Drawing.Image)
        Me.cb_seikyu_print.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.cb_seikyu_print.Location = New System.Drawing.Point(278, 153)
        Me.cb_seikyu_print.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_seikyu_print.Name = "cb_seikyu_print"
        Me.cb_seikyu_print.PressedImage = CType(resources.GetObject("cb_seikyu_print.PressedImage"),System.Drawing.Image)
        Me.cb_seikyu_print.Size = New System.Drawing.Size(207, 77)
        Me.cb_seikyu_print.TabIndex = 7
        Me.cb_seikyu_print.Text = "請求まとめ印刷"
        Me.cb_seikyu_print.UseVisualStyleBackColor = true
        '
        'cb_miseikyu_list
        '
        Me.cb_miseikyu_list.AutoSize = true
        Me.cb_miseikyu_list.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_miseikyu_list.DefaultImage = CType(resources.GetObject("cb_miseikyu_list.DefaultImage"),System.Drawing.Image)
        Me.cb_miseikyu_list.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.cb_miseikyu_list.Location = New System.Drawing.Point(26, 153)
        Me.cb_miseikyu_list.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_miseikyu_list.Name = "cb_miseikyu_list"
        Me.cb_miseikyu_list.PressedImage = CType(resources.GetObject("cb_miseikyu_list.PressedImage"),System.Drawing.Image)
        Me.cb_miseikyu_list.Size = New System.Drawing.Size(207, 77)
        Me.cb_miseikyu_list.TabIndex = 6
        Me.cb_miseikyu_list.Text = "未請求一覧"
        Me.cb_miseikyu_list.UseVisualStyleBackColor = true
        '
        'cb_jutyu_list
        '
        Me.cb_jutyu_list.AutoSize = true
        Me.cb_jutyu_list.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_jutyu_list.DefaultImage = CType(resources.GetObject("cb_jutyu_list.DefaultImage"),System.Drawing.Image)
        Me.cb_jutyu_list.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.cb_jutyu_list.Location = New System.Drawing.Point(278, 31)
        Me.cb_jutyu_list.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_jutyu_list.Name = "cb_jutyu_list"
        Me.cb_jutyu_list.PressedImage = CType(resources.GetObject("cb_jutyu_list.PressedImage"),System.Drawing.Image)
        Me.cb_jutyu_list.Size = New System.Drawing.Size(207, 77)
        Me.cb_jutyu_list.TabIndex = 5
        Me.cb_jutyu_list.Text = "月別受注一覧"
        Me.cb_jutyu_list.UseVisualStyleBackColor = true
        '
        'cb_jutyu_entry
        '
        Me.cb_jutyu_entry.AutoSize = true
        Me.cb_jutyu_entry.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_jutyu_entry.DefaultImage = CType(resources.GetObject("cb_jutyu_entry.DefaultImage"),System.Drawing.Image)
        Me.cb_jutyu_entry.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.cb_jutyu_entry.Location = New System.Drawing.Point(26, 31)
        Me.cb_jutyu_entry.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_jutyu_entry.Name = "cb_jutyu_entry"
        Me.cb_jutyu_entry.PressedImage = CType(resources.GetObject("cb_jutyu_entry.PressedImage"),System.Drawing.Image)
        Me.cb_jutyu_entry.Size = New System.Drawing.Size(207, 77)
        Me.cb_jutyu_entry.TabIndex = 4
        Me.cb_jutyu_entry.Text = "受注入力"
        Me.cb_jutyu_entry.UseVisualStyleBackColor = true
        '
        'tp_kihon
        '
        Me.tp_kihon.Controls.Add(Me.GroupBox1)
        Me.tp_kihon.Controls.Add(Me.GroupBox5)
        Me.tp_kihon.Controls.Add(Me.GroupBox4)
        Me.tp_kihon.Location = New System.Drawing.Point(4, 40)
        Me.tp_kihon.Name = "tp_kihon"
        Me.tp_kihon.Size = New System.Drawing.Size(994, 502)
        Me.tp_kihon.TabIndex = 1
        Me.tp_kihon.Text = "基本情報"
        Me.tp_kihon.UseVisualStyleBackColor = true
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cb_com)
        Me.GroupBox1.Controls.Add(Me.cb_siharaijoken)
        Me.GroupBox1.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(56, 333)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(488, 119)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Text = "基本情報"
        '
        'cb_com
        '
        Me.cb_com.AutoSize = true
        Me.cb_com.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_com.DefaultImage = CType(resources.GetObject("cb_com.DefaultImage"),System.Drawing.Image)
        Me.cb_com.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.cb_com.Location = New System.Drawing.Point(17, 28)
        Me.cb_com.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_com.Name = "cb_com"
        Me.cb_com.PressedImage = CType(resources.GetObject("cb_com.PressedImage"),System.Drawing.Image)
        Me.cb_com.Size = New System.Drawing.Size(207, 77)
        Me.cb_com.TabIndex = 6
        Me.cb_com.Text = "自社登録"
        Me.cb_com.UseVisualStyleBackColor = true
        '
        'cb_siharaijoken
        '
        Me.cb_siharaijoken.AutoSize = true
        Me.cb_siharaijoken.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_siharaijoken.DefaultImage = CType(resources.GetObject("cb_siharaijoken.DefaultImage"),System.Drawing.Image)
        Me.cb_siharaijoken.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.cb_siharaijoken.Location = New System.Drawing.Point(264, 28)
        Me.cb_siharaijoken.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_siharaijoken.Name = "cb_siharaijoken"
        Me.cb_siharaijoken.PressedImage = CType(resources.GetObject("cb_siharaijoken.PressedImage"),System.Drawing.Image)
        Me.cb_siharaijoken.Size = New System.Drawing.Size(207, 77)
        Me.cb_siharaijoken.TabIndex = 7
        Me.cb_siharaijoken.Text = "支払条件登録"
        Me.cb_siharaijoken.UseVisualStyleBackColor = true
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cb_syo)
        Me.GroupBox5.Controls.Add(Me.cb_syo_bunrui)
        Me.GroupBox5.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(55, 210)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(488, 119)
        Me.GroupBox5.TabIndex = 13
        Me.GroupBox5.TabStop = false
        Me.GroupBox5.Text = "商品情報"
        '
        'cb_syo
        '
        Me.cb_syo.AutoSize = true
        Me.cb_syo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_syo.DefaultImage = CType(resources.GetObject("cb_syo.DefaultImage"),System.Drawing.Image)
        Me.cb_syo.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.cb_syo.Location = New System.Drawing.Point(17, 28)
        Me.cb_syo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_syo.Name = "cb_syo"
        Me.cb_syo.PressedImage = CType(resources.GetObject("cb_syo.PressedImage"),System.Drawing.Image)
        Me.cb_syo.Size = New System.Drawing.Size(207, 77)
        Me.cb_syo.TabIndex = 6
        Me.cb_syo.Text = "商品登録"
        Me.cb_syo.UseVisualStyleBackColor = true
        '
        'cb_syo_bunrui
        '
        Me.cb_syo_bunrui.AutoSize = true
        Me.cb_syo_bunrui.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_syo_bunrui.DefaultImage = CType(resources.GetObject("cb_syo_bunrui.DefaultImage"),System.Drawing.Image)
        Me.cb_syo_bunrui.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.cb_syo_bunrui.Location = New System.Drawing.Point(264, 28)
        Me.cb_syo_bunrui.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_syo_bunrui.Name = "cb_syo_bunrui"
        Me.cb_syo_bunrui.PressedImage = CType(resources.GetObject("cb_syo_bunrui.PressedImage"),System.Drawing.Image)
        Me.cb_syo_bunrui.Size = New System.Drawing.Size(207, 77)
        Me.cb_syo_bunrui.TabIndex = 7
        Me.cb_syo_bunrui.Text = "商品分類"
        Me.cb_syo_bunrui.UseVisualStyleBackColor = true
        '
        'GroupBox4
        '
        Me.GroupBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox4.Controls.Add(Me.cb_customer)
        Me.GroupBox4.Controls.Add(Me.cb_priority)
        Me.GroupBox4.Controls.Add(Me.cb_cust_bun)
        Me.GroupBox4.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(56, 7)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox4.Size = New System.Drawing.Size(488, 202)
        Me.GroupBox4.TabIndex = 12
        Me.GroupBox4.TabStop = false
        Me.GroupBox4.Text = "お客様情報"
        '
        'cb_customer
        '
        Me.cb_customer.AutoSize = true
        Me.cb_customer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_customer.DefaultImage = CType(resources.GetObject("cb_customer.DefaultImage"),System.Drawing.Image)
        Me.cb_customer.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.cb_customer.Location = New System.Drawing.Point(17, 28)
        Me.cb_customer.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_customer.Name = "cb_customer"
        Me.cb_customer.PressedImage = CType(resources.GetObject("cb_customer.PressedImage"),System.Drawing.Image)
        Me.cb_customer.Size = New System.Drawing.Size(207, 77)
        Me.cb_customer.TabIndex = 2
        Me.cb_customer.Text = "お客様登録"
        Me.cb_customer.UseVisualStyleBackColor = true
        '
        'cb_priority
        '
        Me.cb_priority.AutoSize = true
        Me.cb_priority.BackColor = System.Drawing.SystemColors.Control
        Me.cb_priority.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_priority.DefaultImage = CType(resources.GetObject("cb_priority.DefaultImage"),System.Drawing.Image)
        Me.cb_priority.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.cb_priority.Location = New System.Drawing.Point(18, 112)
        Me.cb_priority.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_priority.Name = "cb_priority"
        Me.cb_priority.PressedImage = CType(resources.GetObject("cb_priority.PressedImage"),System.Drawing.Image)
        Me.cb_priority.Size = New System.Drawing.Size(207, 77)
        Me.cb_priority.TabIndex = 5
        Me.cb_priority.Text = "重要度登録"
        Me.cb_priority.UseVisualStyleBackColor = false
        '
        'cb_cust_bun
        '
        Me.cb_cust_bun.AutoSize = true
        Me.cb_cust_bun.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_cust_bun.DefaultImage = CType(resources.GetObject("cb_cust_bun.DefaultImage"),System.Drawing.Image)
        Me.cb_cust_bun.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.cb_cust_bun.Location = New System.Drawing.Point(264, 28)
        Me.cb_cust_bun.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_cust_bun.Name = "cb_cust_bun"
        Me.cb_cust_bun.PressedImage = CType(resources.GetObject("cb_cust_bun.PressedImage"),System.Drawing.Image)
        Me.cb_cust_bun.Size = New System.Drawing.Size(207, 77)
        Me.cb_cust_bun.TabIndex = 3
        Me.cb_cust_bun.Text = "お客様分類"
        Me.cb_cust_bun.UseVisualStyleBackColor = true
        '
        'Frm_menu2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12!, 28!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 611)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.Name = "Frm_menu2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "見積り作成"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(false)
        Me.Panel1.ResumeLayout(false)
        Me.Panel1.PerformLayout
        Me.Panel2.ResumeLayout(false)
        CType(Me.GcTabControl1,System.ComponentModel.ISupportInitialize).EndInit
        Me.GcTabControl1.ResumeLayout(false)
        Me.tp_mitumori.ResumeLayout(false)
        Me.tp_mitumori.PerformLayout
        Me.tp_jutyu.ResumeLayout(false)
        Me.tp_jutyu.PerformLayout
        Me.tp_kihon.ResumeLayout(false)
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        Me.GroupBox5.ResumeLayout(false)
        Me.GroupBox5.PerformLayout
        Me.GroupBox4.ResumeLayout(false)
        Me.GroupBox4.PerformLayout
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cbo_company As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GcTabControl1 As GrapeCity.Win.Containers.GcTabControl
    Friend WithEvents tp_mitumori As GrapeCity.Win.Containers.GcTabPage
    Friend WithEvents tp_kihon As GrapeCity.Win.Containers.GcTabPage
    Friend WithEvents cb_mitu As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cb_com As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_siharaijoken As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents cb_syo As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_syo_bunrui As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cb_customer As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_priority As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_cust_bun As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents tp_jutyu As GrapeCity.Win.Containers.GcTabPage
    Friend WithEvents cb_jutyu_entry As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_mitu_list As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_nyukin_yotei_list As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_seikyu_yotei_list As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_seikyu_print As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_miseikyu_list As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_jutyu_list As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_nyukin As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_minyukin_list As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents GcShapeButton1 As GrapeCity.Win.Buttons.GcShapeButton

End Class
