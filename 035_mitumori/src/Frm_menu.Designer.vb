<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_menu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_menu))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cbo_company = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cb_close = New GrapeCity.Win.Buttons.GcButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GcTabControl1 = New GrapeCity.Win.Containers.GcTabControl()
        Me.tp_mitumori = New GrapeCity.Win.Containers.GcTabPage()
        Me.cb_mitu_list = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_mitu = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.tp_jutyu = New GrapeCity.Win.Containers.GcTabPage()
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
        Me.tp_hosyu = New GrapeCity.Win.Containers.GcTabPage()
        Me.cb_asyuku = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_restore = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.cb_backup = New GrapeCity.Win.Buttons.GcShapeButton()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GcTabControl1.SuspendLayout()
        Me.tp_mitumori.SuspendLayout()
        Me.tp_jutyu.SuspendLayout()
        Me.tp_kihon.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.tp_hosyu.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 59.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1008, 611)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cbo_company)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cb_close)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1002, 53)
        Me.Panel1.TabIndex = 0
        '
        'cbo_company
        '
        Me.cbo_company.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_company.FormattingEnabled = True
        Me.cbo_company.Location = New System.Drawing.Point(77, 9)
        Me.cbo_company.Name = "cbo_company"
        Me.cbo_company.Size = New System.Drawing.Size(390, 36)
        Me.cbo_company.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 31)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "会社:"
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_close.Location = New System.Drawing.Point(877, 0)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 53)
        Me.cb_close.TabIndex = 0
        Me.cb_close.Text = "終了"
        Me.cb_close.UseVisualStyleBackColor = True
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
        Me.GcTabControl1.Appearance = GrapeCity.Win.Containers.TabAppearance.GcSimple
        Me.GcTabControl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.GcTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GcTabControl1.HotTrack = True
        Me.GcTabControl1.HotTrackEffect = GrapeCity.Win.Containers.HotTrackEffect.Text
        Me.GcTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.GcTabControl1.Name = "GcTabControl1"
        Me.GcTabControl1.Size = New System.Drawing.Size(1002, 546)
        Me.GcTabControl1.SizeMode = GrapeCity.Win.Containers.TabSizeMode.SquarePadding
        Me.GcTabControl1.TabIndex = 3
        Me.GcTabControl1.TabPages.Add(Me.tp_mitumori)
        Me.GcTabControl1.TabPages.Add(Me.tp_jutyu)
        Me.GcTabControl1.TabPages.Add(Me.tp_kihon)
        Me.GcTabControl1.TabPages.Add(Me.tp_hosyu)
        Me.GcTabControl1.TransparentBackground = True
        '
        'tp_mitumori
        '
        Me.tp_mitumori.Controls.Add(Me.cb_mitu_list)
        Me.tp_mitumori.Controls.Add(Me.cb_mitu)
        Me.tp_mitumori.Location = New System.Drawing.Point(4, 40)
        Me.tp_mitumori.Name = "tp_mitumori"
        Me.tp_mitumori.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_mitumori.Size = New System.Drawing.Size(994, 502)
        Me.tp_mitumori.TabIndex = 0
        Me.tp_mitumori.Text = "見積もり"
        Me.tp_mitumori.UseVisualStyleBackColor = True
        '
        'cb_mitu_list
        '
        Me.cb_mitu_list.AutoSize = True
        Me.cb_mitu_list.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_mitu_list.DefaultImage = CType(resources.GetObject("cb_mitu_list.DefaultImage"), System.Drawing.Image)
        Me.cb_mitu_list.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_mitu_list.Location = New System.Drawing.Point(279, 31)
        Me.cb_mitu_list.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_mitu_list.Name = "cb_mitu_list"
        Me.cb_mitu_list.PressedImage = CType(resources.GetObject("cb_mitu_list.PressedImage"), System.Drawing.Image)
        Me.cb_mitu_list.Size = New System.Drawing.Size(207, 77)
        Me.cb_mitu_list.TabIndex = 4
        Me.cb_mitu_list.Text = "見積一覧"
        Me.cb_mitu_list.UseVisualStyleBackColor = True
        '
        'cb_mitu
        '
        Me.cb_mitu.AutoSize = True
        Me.cb_mitu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_mitu.DefaultImage = CType(resources.GetObject("cb_mitu.DefaultImage"), System.Drawing.Image)
        Me.cb_mitu.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_mitu.Location = New System.Drawing.Point(26, 31)
        Me.cb_mitu.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_mitu.Name = "cb_mitu"
        Me.cb_mitu.PressedImage = CType(resources.GetObject("cb_mitu.PressedImage"), System.Drawing.Image)
        Me.cb_mitu.Size = New System.Drawing.Size(207, 77)
        Me.cb_mitu.TabIndex = 3
        Me.cb_mitu.Text = "見積入力"
        Me.cb_mitu.UseVisualStyleBackColor = True
        '
        'tp_jutyu
        '
        Me.tp_jutyu.Controls.Add(Me.cb_nyukin_yotei_list)
        Me.tp_jutyu.Controls.Add(Me.cb_seikyu_yotei_list)
        Me.tp_jutyu.Controls.Add(Me.cb_seikyu_print)
        Me.tp_jutyu.Controls.Add(Me.cb_miseikyu_list)
        Me.tp_jutyu.Controls.Add(Me.cb_jutyu_list)
        Me.tp_jutyu.Controls.Add(Me.cb_jutyu_entry)
        Me.tp_jutyu.Location = New System.Drawing.Point(4, 40)
        Me.tp_jutyu.Name = "tp_jutyu"
        Me.tp_jutyu.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_jutyu.Size = New System.Drawing.Size(994, 502)
        Me.tp_jutyu.TabIndex = 2
        Me.tp_jutyu.Text = "受注/請求"
        Me.tp_jutyu.UseVisualStyleBackColor = True
        '
        'cb_nyukin_yotei_list
        '
        Me.cb_nyukin_yotei_list.AutoSize = True
        Me.cb_nyukin_yotei_list.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_nyukin_yotei_list.DefaultImage = CType(resources.GetObject("cb_nyukin_yotei_list.DefaultImage"), System.Drawing.Image)
        Me.cb_nyukin_yotei_list.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_nyukin_yotei_list.Location = New System.Drawing.Point(279, 274)
        Me.cb_nyukin_yotei_list.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_nyukin_yotei_list.Name = "cb_nyukin_yotei_list"
        Me.cb_nyukin_yotei_list.PressedImage = CType(resources.GetObject("cb_nyukin_yotei_list.PressedImage"), System.Drawing.Image)
        Me.cb_nyukin_yotei_list.Size = New System.Drawing.Size(207, 77)
        Me.cb_nyukin_yotei_list.TabIndex = 9
        Me.cb_nyukin_yotei_list.Text = "月別入金予定表"
        Me.cb_nyukin_yotei_list.UseVisualStyleBackColor = True
        '
        'cb_seikyu_yotei_list
        '
        Me.cb_seikyu_yotei_list.AutoSize = True
        Me.cb_seikyu_yotei_list.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_seikyu_yotei_list.DefaultImage = CType(resources.GetObject("cb_seikyu_yotei_list.DefaultImage"), System.Drawing.Image)
        Me.cb_seikyu_yotei_list.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_seikyu_yotei_list.Location = New System.Drawing.Point(26, 274)
        Me.cb_seikyu_yotei_list.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_seikyu_yotei_list.Name = "cb_seikyu_yotei_list"
        Me.cb_seikyu_yotei_list.PressedImage = CType(resources.GetObject("cb_seikyu_yotei_list.PressedImage"), System.Drawing.Image)
        Me.cb_seikyu_yotei_list.Size = New System.Drawing.Size(207, 77)
        Me.cb_seikyu_yotei_list.TabIndex = 8
        Me.cb_seikyu_yotei_list.Text = "月別請求予定表"
        Me.cb_seikyu_yotei_list.UseVisualStyleBackColor = True
        '
        'cb_seikyu_print
        '
        Me.cb_seikyu_print.AutoSize = True
        Me.cb_seikyu_print.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_seikyu_print.DefaultImage = CType(resources.GetObject("cb_seikyu_print.DefaultImage"), System.Drawing.Image)
        Me.cb_seikyu_print.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_seikyu_print.Location = New System.Drawing.Point(279, 153)
        Me.cb_seikyu_print.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_seikyu_print.Name = "cb_seikyu_print"
        Me.cb_seikyu_print.PressedImage = CType(resources.GetObject("cb_seikyu_print.PressedImage"), System.Drawing.Image)
        Me.cb_seikyu_print.Size = New System.Drawing.Size(207, 77)
        Me.cb_seikyu_print.TabIndex = 7
        Me.cb_seikyu_print.Text = "請求まとめ印刷"
        Me.cb_seikyu_print.UseVisualStyleBackColor = True
        '
        'cb_miseikyu_list
        '
        Me.cb_miseikyu_list.AutoSize = True
        Me.cb_miseikyu_list.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_miseikyu_list.DefaultImage = CType(resources.GetObject("cb_miseikyu_list.DefaultImage"), System.Drawing.Image)
        Me.cb_miseikyu_list.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_miseikyu_list.Location = New System.Drawing.Point(26, 153)
        Me.cb_miseikyu_list.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_miseikyu_list.Name = "cb_miseikyu_list"
        Me.cb_miseikyu_list.PressedImage = CType(resources.GetObject("cb_miseikyu_list.PressedImage"), System.Drawing.Image)
        Me.cb_miseikyu_list.Size = New System.Drawing.Size(207, 77)
        Me.cb_miseikyu_list.TabIndex = 6
        Me.cb_miseikyu_list.Text = "未請求一覧"
        Me.cb_miseikyu_list.UseVisualStyleBackColor = True
        '
        'cb_jutyu_list
        '
        Me.cb_jutyu_list.AutoSize = True
        Me.cb_jutyu_list.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_jutyu_list.DefaultImage = CType(resources.GetObject("cb_jutyu_list.DefaultImage"), System.Drawing.Image)
        Me.cb_jutyu_list.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_jutyu_list.Location = New System.Drawing.Point(279, 31)
        Me.cb_jutyu_list.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_jutyu_list.Name = "cb_jutyu_list"
        Me.cb_jutyu_list.PressedImage = CType(resources.GetObject("cb_jutyu_list.PressedImage"), System.Drawing.Image)
        Me.cb_jutyu_list.Size = New System.Drawing.Size(207, 77)
        Me.cb_jutyu_list.TabIndex = 5
        Me.cb_jutyu_list.Text = "月別受注一覧"
        Me.cb_jutyu_list.UseVisualStyleBackColor = True
        '
        'cb_jutyu_entry
        '
        Me.cb_jutyu_entry.AutoSize = True
        Me.cb_jutyu_entry.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_jutyu_entry.DefaultImage = CType(resources.GetObject("cb_jutyu_entry.DefaultImage"), System.Drawing.Image)
        Me.cb_jutyu_entry.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_jutyu_entry.Location = New System.Drawing.Point(26, 31)
        Me.cb_jutyu_entry.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_jutyu_entry.Name = "cb_jutyu_entry"
        Me.cb_jutyu_entry.PressedImage = CType(resources.GetObject("cb_jutyu_entry.PressedImage"), System.Drawing.Image)
        Me.cb_jutyu_entry.Size = New System.Drawing.Size(207, 77)
        Me.cb_jutyu_entry.TabIndex = 4
        Me.cb_jutyu_entry.Text = "受注入力"
        Me.cb_jutyu_entry.UseVisualStyleBackColor = True
        '
        'tp_kihon
        '
        Me.tp_kihon.Controls.Add(Me.GroupBox1)
        Me.tp_kihon.Controls.Add(Me.GroupBox5)
        Me.tp_kihon.Controls.Add(Me.GroupBox4)
        Me.tp_kihon.Location = New System.Drawing.Point(4, 40)
        Me.tp_kihon.Name = "tp_kihon"
        Me.tp_kihon.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_kihon.Size = New System.Drawing.Size(994, 502)
        Me.tp_kihon.TabIndex = 1
        Me.tp_kihon.Text = "基本情報"
        Me.tp_kihon.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cb_com)
        Me.GroupBox1.Controls.Add(Me.cb_siharaijoken)
        Me.GroupBox1.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(56, 333)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(488, 119)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "基本情報"
        '
        'cb_com
        '
        Me.cb_com.AutoSize = True
        Me.cb_com.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_com.DefaultImage = CType(resources.GetObject("cb_com.DefaultImage"), System.Drawing.Image)
        Me.cb_com.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_com.Location = New System.Drawing.Point(17, 28)
        Me.cb_com.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_com.Name = "cb_com"
        Me.cb_com.PressedImage = CType(resources.GetObject("cb_com.PressedImage"), System.Drawing.Image)
        Me.cb_com.Size = New System.Drawing.Size(207, 77)
        Me.cb_com.TabIndex = 6
        Me.cb_com.Text = "自社登録"
        Me.cb_com.UseVisualStyleBackColor = True
        '
        'cb_siharaijoken
        '
        Me.cb_siharaijoken.AutoSize = True
        Me.cb_siharaijoken.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_siharaijoken.DefaultImage = CType(resources.GetObject("cb_siharaijoken.DefaultImage"), System.Drawing.Image)
        Me.cb_siharaijoken.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_siharaijoken.Location = New System.Drawing.Point(264, 28)
        Me.cb_siharaijoken.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_siharaijoken.Name = "cb_siharaijoken"
        Me.cb_siharaijoken.PressedImage = CType(resources.GetObject("cb_siharaijoken.PressedImage"), System.Drawing.Image)
        Me.cb_siharaijoken.Size = New System.Drawing.Size(207, 77)
        Me.cb_siharaijoken.TabIndex = 7
        Me.cb_siharaijoken.Text = "支払条件登録"
        Me.cb_siharaijoken.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cb_syo)
        Me.GroupBox5.Controls.Add(Me.cb_syo_bunrui)
        Me.GroupBox5.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(55, 210)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(488, 119)
        Me.GroupBox5.TabIndex = 13
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "商品情報"
        '
        'cb_syo
        '
        Me.cb_syo.AutoSize = True
        Me.cb_syo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_syo.DefaultImage = CType(resources.GetObject("cb_syo.DefaultImage"), System.Drawing.Image)
        Me.cb_syo.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_syo.Location = New System.Drawing.Point(17, 28)
        Me.cb_syo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_syo.Name = "cb_syo"
        Me.cb_syo.PressedImage = CType(resources.GetObject("cb_syo.PressedImage"), System.Drawing.Image)
        Me.cb_syo.Size = New System.Drawing.Size(207, 77)
        Me.cb_syo.TabIndex = 6
        Me.cb_syo.Text = "商品登録"
        Me.cb_syo.UseVisualStyleBackColor = True
        '
        'cb_syo_bunrui
        '
        Me.cb_syo_bunrui.AutoSize = True
        Me.cb_syo_bunrui.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_syo_bunrui.DefaultImage = CType(resources.GetObject("cb_syo_bunrui.DefaultImage"), System.Drawing.Image)
        Me.cb_syo_bunrui.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_syo_bunrui.Location = New System.Drawing.Point(264, 28)
        Me.cb_syo_bunrui.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_syo_bunrui.Name = "cb_syo_bunrui"
        Me.cb_syo_bunrui.PressedImage = CType(resources.GetObject("cb_syo_bunrui.PressedImage"), System.Drawing.Image)
        Me.cb_syo_bunrui.Size = New System.Drawing.Size(207, 77)
        Me.cb_syo_bunrui.TabIndex = 7
        Me.cb_syo_bunrui.Text = "商品分類"
        Me.cb_syo_bunrui.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox4.Controls.Add(Me.cb_customer)
        Me.GroupBox4.Controls.Add(Me.cb_priority)
        Me.GroupBox4.Controls.Add(Me.cb_cust_bun)
        Me.GroupBox4.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(56, 7)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox4.Size = New System.Drawing.Size(488, 202)
        Me.GroupBox4.TabIndex = 12
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "お客様情報"
        '
        'cb_customer
        '
        Me.cb_customer.AutoSize = True
        Me.cb_customer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_customer.DefaultImage = CType(resources.GetObject("cb_customer.DefaultImage"), System.Drawing.Image)
        Me.cb_customer.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_customer.Location = New System.Drawing.Point(17, 28)
        Me.cb_customer.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_customer.Name = "cb_customer"
        Me.cb_customer.PressedImage = CType(resources.GetObject("cb_customer.PressedImage"), System.Drawing.Image)
        Me.cb_customer.Size = New System.Drawing.Size(207, 77)
        Me.cb_customer.TabIndex = 2
        Me.cb_customer.Text = "お客様登録"
        Me.cb_customer.UseVisualStyleBackColor = True
        '
        'cb_priority
        '
        Me.cb_priority.AutoSize = True
        Me.cb_priority.BackColor = System.Drawing.SystemColors.Control
        Me.cb_priority.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_priority.DefaultImage = CType(resources.GetObject("cb_priority.DefaultImage"), System.Drawing.Image)
        Me.cb_priority.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_priority.Location = New System.Drawing.Point(18, 112)
        Me.cb_priority.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_priority.Name = "cb_priority"
        Me.cb_priority.PressedImage = CType(resources.GetObject("cb_priority.PressedImage"), System.Drawing.Image)
        Me.cb_priority.Size = New System.Drawing.Size(207, 77)
        Me.cb_priority.TabIndex = 5
        Me.cb_priority.Text = "重要度登録"
        Me.cb_priority.UseVisualStyleBackColor = False
        '
        'cb_cust_bun
        '
        Me.cb_cust_bun.AutoSize = True
        Me.cb_cust_bun.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_cust_bun.DefaultImage = CType(resources.GetObject("cb_cust_bun.DefaultImage"), System.Drawing.Image)
        Me.cb_cust_bun.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_cust_bun.Location = New System.Drawing.Point(264, 28)
        Me.cb_cust_bun.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_cust_bun.Name = "cb_cust_bun"
        Me.cb_cust_bun.PressedImage = CType(resources.GetObject("cb_cust_bun.PressedImage"), System.Drawing.Image)
        Me.cb_cust_bun.Size = New System.Drawing.Size(207, 77)
        Me.cb_cust_bun.TabIndex = 3
        Me.cb_cust_bun.Text = "お客様分類"
        Me.cb_cust_bun.UseVisualStyleBackColor = True
        '
        'tp_hosyu
        '
        Me.tp_hosyu.Controls.Add(Me.cb_asyuku)
        Me.tp_hosyu.Controls.Add(Me.cb_restore)
        Me.tp_hosyu.Controls.Add(Me.cb_backup)
        Me.tp_hosyu.Location = New System.Drawing.Point(4, 40)
        Me.tp_hosyu.Name = "tp_hosyu"
        Me.tp_hosyu.Padding = New System.Windows.Forms.Padding(3)
        Me.tp_hosyu.Size = New System.Drawing.Size(994, 502)
        Me.tp_hosyu.TabIndex = 3
        Me.tp_hosyu.Text = "保守"
        Me.tp_hosyu.UseVisualStyleBackColor = True
        '
        'cb_asyuku
        '
        Me.cb_asyuku.AutoSize = True
        Me.cb_asyuku.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_asyuku.DefaultImage = CType(resources.GetObject("cb_asyuku.DefaultImage"), System.Drawing.Image)
        Me.cb_asyuku.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_asyuku.Location = New System.Drawing.Point(26, 153)
        Me.cb_asyuku.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_asyuku.Name = "cb_asyuku"
        Me.cb_asyuku.PressedImage = CType(resources.GetObject("cb_asyuku.PressedImage"), System.Drawing.Image)
        Me.cb_asyuku.Size = New System.Drawing.Size(207, 77)
        Me.cb_asyuku.TabIndex = 7
        Me.cb_asyuku.Text = "データ圧縮"
        Me.cb_asyuku.UseVisualStyleBackColor = True
        '
        'cb_restore
        '
        Me.cb_restore.AutoSize = True
        Me.cb_restore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_restore.DefaultImage = CType(resources.GetObject("cb_restore.DefaultImage"), System.Drawing.Image)
        Me.cb_restore.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_restore.Location = New System.Drawing.Point(279, 31)
        Me.cb_restore.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_restore.Name = "cb_restore"
        Me.cb_restore.PressedImage = CType(resources.GetObject("cb_restore.PressedImage"), System.Drawing.Image)
        Me.cb_restore.Size = New System.Drawing.Size(207, 77)
        Me.cb_restore.TabIndex = 6
        Me.cb_restore.Text = "復元"
        Me.cb_restore.UseVisualStyleBackColor = True
        '
        'cb_backup
        '
        Me.cb_backup.AutoSize = True
        Me.cb_backup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_backup.DefaultImage = CType(resources.GetObject("cb_backup.DefaultImage"), System.Drawing.Image)
        Me.cb_backup.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_backup.Location = New System.Drawing.Point(26, 31)
        Me.cb_backup.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_backup.Name = "cb_backup"
        Me.cb_backup.PressedImage = CType(resources.GetObject("cb_backup.PressedImage"), System.Drawing.Image)
        Me.cb_backup.Size = New System.Drawing.Size(207, 77)
        Me.cb_backup.TabIndex = 5
        Me.cb_backup.Text = "バックアップ"
        Me.cb_backup.UseVisualStyleBackColor = True
        '
        'Frm_menu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 28.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 611)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.Name = "Frm_menu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "メニュー"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.GcTabControl1.ResumeLayout(False)
        Me.tp_mitumori.ResumeLayout(False)
        Me.tp_mitumori.PerformLayout()
        Me.tp_jutyu.ResumeLayout(False)
        Me.tp_jutyu.PerformLayout()
        Me.tp_kihon.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.tp_hosyu.ResumeLayout(False)
        Me.tp_hosyu.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents cb_close As GrapeCity.Win.Buttons.GcButton
    Friend WithEvents Panel2 As Panel
    Friend WithEvents cbo_company As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents GcTabControl1 As GrapeCity.Win.Containers.GcTabControl
    Friend WithEvents tp_mitumori As GrapeCity.Win.Containers.GcTabPage
    Friend WithEvents tp_kihon As GrapeCity.Win.Containers.GcTabPage
    Friend WithEvents cb_mitu As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents cb_com As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_siharaijoken As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents cb_syo As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_syo_bunrui As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents GroupBox4 As GroupBox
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
    Friend WithEvents tp_hosyu As GrapeCity.Win.Containers.GcTabPage
    Friend WithEvents cb_asyuku As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_restore As GrapeCity.Win.Buttons.GcShapeButton
    Friend WithEvents cb_backup As GrapeCity.Win.Buttons.GcShapeButton
End Class
