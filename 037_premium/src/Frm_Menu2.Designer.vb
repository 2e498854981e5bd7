<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Menu2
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Menu2))
    Me.GcTabControl1 = New GrapeCity.Win.Containers.GcTabControl()
    Me.tp_hassou_v3 = New GrapeCity.Win.Containers.GcTabPage()
    Me.GroupBox3 = New System.Windows.Forms.GroupBox()
    Me.cb_soryo_kokai = New GrapeCity.Win.Buttons.GcShapeButton()
    Me.cb_syohin_kokai = New GrapeCity.Win.Buttons.GcShapeButton()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.cb_nissi = New GrapeCity.Win.Buttons.GcShapeButton()
    Me.cb_hikaku = New GrapeCity.Win.Buttons.GcShapeButton()
    Me.GroupBox2 = New System.Windows.Forms.GroupBox()
    Me.cb_event_kokai = New GrapeCity.Win.Buttons.GcShapeButton()
    Me.cb_info_kokai = New GrapeCity.Win.Buttons.GcShapeButton()
    Me.cb_nissi_kokai = New GrapeCity.Win.Buttons.GcShapeButton()
    Me.tp_hassou = New GrapeCity.Win.Containers.GcTabPage()
    Me.cb_info_mail = New GrapeCity.Win.Buttons.GcShapeButton()
    Me.cb_import_tyumon = New GrapeCity.Win.Buttons.GcShapeButton()
    Me.cb_mail_reg = New GrapeCity.Win.Buttons.GcShapeButton()
    Me.cb_uke_mail = New GrapeCity.Win.Buttons.GcShapeButton()
    Me.GcTabPage1 = New GrapeCity.Win.Containers.GcTabPage()
    Me.cb_design = New GrapeCity.Win.Buttons.GcShapeButton()
    Me.GroupBox5 = New System.Windows.Forms.GroupBox()
    Me.cb_haiso = New GrapeCity.Win.Buttons.GcShapeButton()
    Me.cb_siharai = New GrapeCity.Win.Buttons.GcShapeButton()
    Me.cb_mail_settei = New GrapeCity.Win.Buttons.GcShapeButton()
    Me.cb_noen = New GrapeCity.Win.Buttons.GcShapeButton()
    Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
    Me.cb_google = New GrapeCity.Win.Buttons.GcShapeButton()
    Me.GcTabControl1.SuspendLayout()
    Me.tp_hassou_v3.SuspendLayout()
    Me.GroupBox3.SuspendLayout()
    Me.GroupBox1.SuspendLayout()
    Me.GroupBox2.SuspendLayout()
    Me.tp_hassou.SuspendLayout()
    Me.GcTabPage1.SuspendLayout()
    Me.GroupBox5.SuspendLayout()
    Me.TableLayoutPanel1.SuspendLayout()
    Me.SuspendLayout()
    '
    'GcTabControl1
    '
    Me.GcTabControl1.Appearance = CType(11, GrapeCity.Win.Containers.TabAppearance)
    Me.GcTabControl1.BackColor = System.Drawing.Color.White
    Me.GcTabControl1.Cursor = System.Windows.Forms.Cursors.Default
    Me.GcTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.GcTabControl1.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.GcTabControl1.HotTrack = True
    Me.GcTabControl1.Location = New System.Drawing.Point(0, 0)
    Me.GcTabControl1.Margin = New System.Windows.Forms.Padding(0)
    Me.GcTabControl1.Name = "GcTabControl1"
    Me.GcTabControl1.OutLineColor = System.Drawing.Color.White
    Me.GcTabControl1.ShowFocus = False
    Me.GcTabControl1.Size = New System.Drawing.Size(651, 598)
    Me.GcTabControl1.SizeMode = CType(1, GrapeCity.Win.Containers.TabSizeMode)
    Me.GcTabControl1.TabIndex = 0
    Me.GcTabControl1.TabPages.Add(Me.tp_hassou_v3)
    Me.GcTabControl1.TabPages.Add(Me.tp_hassou)
    Me.GcTabControl1.TabPages.Add(Me.GcTabPage1)
    Me.GcTabControl1.TabStyle = New GrapeCity.Win.Containers.TabStyle(System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer)), System.Drawing.Color.Empty, Nothing, GrapeCity.Win.Common.TextEffect.Default, GrapeCity.Win.Common.TextHAlign.Default, GrapeCity.Win.Common.TextVAlign.Default, GrapeCity.Win.Common.ImageAlign.Default, GrapeCity.Win.Common.TextWrapMode.Default, GrapeCity.Win.Common.EllipsisMode.Default, Nothing, Nothing, New GrapeCity.Win.Common.Margins(0, 0, 0, 0), New System.Drawing.Size(120, 45))
    Me.GcTabControl1.TransparentBackground = True
    '
    'tp_hassou_v3
    '
    Me.tp_hassou_v3.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(234, Byte), Integer))
    Me.tp_hassou_v3.Controls.Add(Me.GroupBox3)
    Me.tp_hassou_v3.Controls.Add(Me.GroupBox1)
    Me.tp_hassou_v3.Controls.Add(Me.GroupBox2)
    Me.tp_hassou_v3.Cursor = System.Windows.Forms.Cursors.Default
    Me.tp_hassou_v3.Location = New System.Drawing.Point(4, 48)
    Me.tp_hassou_v3.Margin = New System.Windows.Forms.Padding(0)
    Me.tp_hassou_v3.Name = "tp_hassou_v3"
    Me.tp_hassou_v3.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.tp_hassou_v3.Size = New System.Drawing.Size(643, 546)
    Me.tp_hassou_v3.TabIndex = 0
    Me.tp_hassou_v3.TabStyle = New GrapeCity.Win.Containers.TabStyle(System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(194, Byte), Integer)), System.Drawing.Color.Empty, New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte)), GrapeCity.Win.Common.TextEffect.Default, GrapeCity.Win.Common.TextHAlign.Default, GrapeCity.Win.Common.TextVAlign.Default, GrapeCity.Win.Common.ImageAlign.Default, GrapeCity.Win.Common.TextWrapMode.Default, GrapeCity.Win.Common.EllipsisMode.Default, Nothing, Nothing, New GrapeCity.Win.Common.Margins(0, 0, 0, 0), New System.Drawing.Size(0, 0))
    Me.tp_hassou_v3.Text = "情報公開"
    '
    'GroupBox3
    '
    Me.GroupBox3.Controls.Add(Me.cb_soryo_kokai)
    Me.GroupBox3.Controls.Add(Me.cb_syohin_kokai)
    Me.GroupBox3.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.GroupBox3.Location = New System.Drawing.Point(6, 287)
    Me.GroupBox3.Name = "GroupBox3"
    Me.GroupBox3.Size = New System.Drawing.Size(365, 113)
    Me.GroupBox3.TabIndex = 8
    Me.GroupBox3.TabStop = False
    Me.GroupBox3.Text = "商品公開"
    '
    'cb_soryo_kokai
    '
    Me.cb_soryo_kokai.AutoSize = True
    Me.cb_soryo_kokai.Cursor = System.Windows.Forms.Cursors.Hand
    Me.cb_soryo_kokai.DefaultImage = CType(resources.GetObject("cb_soryo_kokai.DefaultImage"), System.Drawing.Image)
    Me.cb_soryo_kokai.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cb_soryo_kokai.Location = New System.Drawing.Point(187, 36)
    Me.cb_soryo_kokai.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.cb_soryo_kokai.Name = "cb_soryo_kokai"
    Me.cb_soryo_kokai.PressedImage = CType(resources.GetObject("cb_soryo_kokai.PressedImage"), System.Drawing.Image)
    Me.cb_soryo_kokai.Size = New System.Drawing.Size(160, 55)
    Me.cb_soryo_kokai.TabIndex = 7
    Me.cb_soryo_kokai.Text = "送料公開"
    Me.cb_soryo_kokai.UseVisualStyleBackColor = True
    '
    'cb_syohin_kokai
    '
    Me.cb_syohin_kokai.AutoSize = True
    Me.cb_syohin_kokai.Cursor = System.Windows.Forms.Cursors.Hand
    Me.cb_syohin_kokai.DefaultImage = CType(resources.GetObject("cb_syohin_kokai.DefaultImage"), System.Drawing.Image)
    Me.cb_syohin_kokai.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cb_syohin_kokai.Location = New System.Drawing.Point(17, 36)
    Me.cb_syohin_kokai.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.cb_syohin_kokai.Name = "cb_syohin_kokai"
    Me.cb_syohin_kokai.PressedImage = CType(resources.GetObject("cb_syohin_kokai.PressedImage"), System.Drawing.Image)
    Me.cb_syohin_kokai.Size = New System.Drawing.Size(160, 55)
    Me.cb_syohin_kokai.TabIndex = 6
    Me.cb_syohin_kokai.Text = "商品公開"
    Me.cb_syohin_kokai.UseVisualStyleBackColor = True
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.cb_nissi)
    Me.GroupBox1.Controls.Add(Me.cb_hikaku)
    Me.GroupBox1.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.GroupBox1.Location = New System.Drawing.Point(6, 8)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(429, 135)
    Me.GroupBox1.TabIndex = 7
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "日誌入力"
    '
    'cb_nissi
    '
    Me.cb_nissi.AutoSize = True
    Me.cb_nissi.Cursor = System.Windows.Forms.Cursors.Hand
    Me.cb_nissi.DefaultImage = CType(resources.GetObject("cb_nissi.DefaultImage"), System.Drawing.Image)
    Me.cb_nissi.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cb_nissi.Location = New System.Drawing.Point(17, 36)
    Me.cb_nissi.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.cb_nissi.Name = "cb_nissi"
    Me.cb_nissi.PressedImage = CType(resources.GetObject("cb_nissi.PressedImage"), System.Drawing.Image)
    Me.cb_nissi.Size = New System.Drawing.Size(207, 77)
    Me.cb_nissi.TabIndex = 3
    Me.cb_nissi.Text = "       日誌入力"
    Me.cb_nissi.UseVisualStyleBackColor = True
    '
    'cb_hikaku
    '
    Me.cb_hikaku.AutoSize = True
    Me.cb_hikaku.Cursor = System.Windows.Forms.Cursors.Hand
    Me.cb_hikaku.DefaultImage = CType(resources.GetObject("cb_hikaku.DefaultImage"), System.Drawing.Image)
    Me.cb_hikaku.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cb_hikaku.Location = New System.Drawing.Point(251, 47)
    Me.cb_hikaku.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.cb_hikaku.Name = "cb_hikaku"
    Me.cb_hikaku.PressedImage = CType(resources.GetObject("cb_hikaku.PressedImage"), System.Drawing.Image)
    Me.cb_hikaku.Size = New System.Drawing.Size(160, 55)
    Me.cb_hikaku.TabIndex = 4
    Me.cb_hikaku.Text = "発育比較"
    Me.cb_hikaku.UseVisualStyleBackColor = True
    '
    'GroupBox2
    '
    Me.GroupBox2.Controls.Add(Me.cb_event_kokai)
    Me.GroupBox2.Controls.Add(Me.cb_info_kokai)
    Me.GroupBox2.Controls.Add(Me.cb_nissi_kokai)
    Me.GroupBox2.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.GroupBox2.Location = New System.Drawing.Point(6, 156)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Size = New System.Drawing.Size(535, 113)
    Me.GroupBox2.TabIndex = 6
    Me.GroupBox2.TabStop = False
    Me.GroupBox2.Text = "情報公開"
    '
    'cb_event_kokai
    '
    Me.cb_event_kokai.AutoSize = True
    Me.cb_event_kokai.Cursor = System.Windows.Forms.Cursors.Hand
    Me.cb_event_kokai.DefaultImage = CType(resources.GetObject("cb_event_kokai.DefaultImage"), System.Drawing.Image)
    Me.cb_event_kokai.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cb_event_kokai.Location = New System.Drawing.Point(357, 36)
    Me.cb_event_kokai.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.cb_event_kokai.Name = "cb_event_kokai"
    Me.cb_event_kokai.PressedImage = CType(resources.GetObject("cb_event_kokai.PressedImage"), System.Drawing.Image)
    Me.cb_event_kokai.Size = New System.Drawing.Size(160, 55)
    Me.cb_event_kokai.TabIndex = 6
    Me.cb_event_kokai.Text = "イベント公開"
    Me.cb_event_kokai.UseVisualStyleBackColor = True
    '
    'cb_info_kokai
    '
    Me.cb_info_kokai.AutoSize = True
    Me.cb_info_kokai.Cursor = System.Windows.Forms.Cursors.Hand
    Me.cb_info_kokai.DefaultImage = CType(resources.GetObject("cb_info_kokai.DefaultImage"), System.Drawing.Image)
    Me.cb_info_kokai.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cb_info_kokai.Location = New System.Drawing.Point(187, 36)
    Me.cb_info_kokai.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.cb_info_kokai.Name = "cb_info_kokai"
    Me.cb_info_kokai.PressedImage = CType(resources.GetObject("cb_info_kokai.PressedImage"), System.Drawing.Image)
    Me.cb_info_kokai.Size = New System.Drawing.Size(160, 55)
    Me.cb_info_kokai.TabIndex = 5
    Me.cb_info_kokai.Text = "お知らせ公開"
    Me.cb_info_kokai.UseVisualStyleBackColor = True
    '
    'cb_nissi_kokai
    '
    Me.cb_nissi_kokai.AutoSize = True
    Me.cb_nissi_kokai.Cursor = System.Windows.Forms.Cursors.Hand
    Me.cb_nissi_kokai.DefaultImage = CType(resources.GetObject("cb_nissi_kokai.DefaultImage"), System.Drawing.Image)
    Me.cb_nissi_kokai.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cb_nissi_kokai.Location = New System.Drawing.Point(17, 36)
    Me.cb_nissi_kokai.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.cb_nissi_kokai.Name = "cb_nissi_kokai"
    Me.cb_nissi_kokai.PressedImage = CType(resources.GetObject("cb_nissi_kokai.PressedImage"), System.Drawing.Image)
    Me.cb_nissi_kokai.Size = New System.Drawing.Size(160, 55)
    Me.cb_nissi_kokai.TabIndex = 4
    Me.cb_nissi_kokai.Text = "日誌公開"
    Me.cb_nissi_kokai.UseVisualStyleBackColor = True
    '
    'tp_hassou
    '
    Me.tp_hassou.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(232, Byte), Integer))
    Me.tp_hassou.Controls.Add(Me.cb_info_mail)
    Me.tp_hassou.Controls.Add(Me.cb_import_tyumon)
    Me.tp_hassou.Controls.Add(Me.cb_mail_reg)
    Me.tp_hassou.Controls.Add(Me.cb_uke_mail)
    Me.tp_hassou.Location = New System.Drawing.Point(4, 48)
    Me.tp_hassou.Margin = New System.Windows.Forms.Padding(0)
    Me.tp_hassou.Name = "tp_hassou"
    Me.tp_hassou.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.tp_hassou.Size = New System.Drawing.Size(643, 546)
    Me.tp_hassou.TabIndex = 7
    Me.tp_hassou.TabStyle = New GrapeCity.Win.Containers.TabStyle(System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer)), System.Drawing.Color.Empty, New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte)), GrapeCity.Win.Common.TextEffect.Default, GrapeCity.Win.Common.TextHAlign.Default, GrapeCity.Win.Common.TextVAlign.Default, GrapeCity.Win.Common.ImageAlign.Default, GrapeCity.Win.Common.TextWrapMode.Default, GrapeCity.Win.Common.EllipsisMode.Default, Nothing, Nothing, New GrapeCity.Win.Common.Margins(0, 0, 0, 0), New System.Drawing.Size(120, 45))
    Me.tp_hassou.Text = "注文管理"
    '
    'cb_info_mail
    '
    Me.cb_info_mail.AutoSize = True
    Me.cb_info_mail.Cursor = System.Windows.Forms.Cursors.Hand
    Me.cb_info_mail.DefaultImage = CType(resources.GetObject("cb_info_mail.DefaultImage"), System.Drawing.Image)
    Me.cb_info_mail.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cb_info_mail.Location = New System.Drawing.Point(23, 133)
    Me.cb_info_mail.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.cb_info_mail.Name = "cb_info_mail"
    Me.cb_info_mail.PressedImage = CType(resources.GetObject("cb_info_mail.PressedImage"), System.Drawing.Image)
    Me.cb_info_mail.Size = New System.Drawing.Size(207, 77)
    Me.cb_info_mail.TabIndex = 9
    Me.cb_info_mail.Text = "メール状況照会"
    Me.cb_info_mail.UseVisualStyleBackColor = True
    '
    'cb_import_tyumon
    '
    Me.cb_import_tyumon.AutoSize = True
    Me.cb_import_tyumon.Cursor = System.Windows.Forms.Cursors.Hand
    Me.cb_import_tyumon.DefaultImage = CType(resources.GetObject("cb_import_tyumon.DefaultImage"), System.Drawing.Image)
    Me.cb_import_tyumon.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cb_import_tyumon.Location = New System.Drawing.Point(23, 36)
    Me.cb_import_tyumon.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.cb_import_tyumon.Name = "cb_import_tyumon"
    Me.cb_import_tyumon.PressedImage = CType(resources.GetObject("cb_import_tyumon.PressedImage"), System.Drawing.Image)
    Me.cb_import_tyumon.Size = New System.Drawing.Size(207, 77)
    Me.cb_import_tyumon.TabIndex = 4
    Me.cb_import_tyumon.Text = "注文データ取込"
    Me.cb_import_tyumon.UseVisualStyleBackColor = True
    '
    'cb_mail_reg
    '
    Me.cb_mail_reg.AutoSize = True
    Me.cb_mail_reg.Cursor = System.Windows.Forms.Cursors.Hand
    Me.cb_mail_reg.DefaultImage = CType(resources.GetObject("cb_mail_reg.DefaultImage"), System.Drawing.Image)
    Me.cb_mail_reg.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cb_mail_reg.Location = New System.Drawing.Point(270, 133)
    Me.cb_mail_reg.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.cb_mail_reg.Name = "cb_mail_reg"
    Me.cb_mail_reg.PressedImage = CType(resources.GetObject("cb_mail_reg.PressedImage"), System.Drawing.Image)
    Me.cb_mail_reg.Size = New System.Drawing.Size(207, 77)
    Me.cb_mail_reg.TabIndex = 5
    Me.cb_mail_reg.Text = "受付確認連絡設定"
    Me.cb_mail_reg.UseVisualStyleBackColor = True
    '
    'cb_uke_mail
    '
    Me.cb_uke_mail.AutoSize = True
    Me.cb_uke_mail.Cursor = System.Windows.Forms.Cursors.Hand
    Me.cb_uke_mail.DefaultImage = CType(resources.GetObject("cb_uke_mail.DefaultImage"), System.Drawing.Image)
    Me.cb_uke_mail.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cb_uke_mail.Location = New System.Drawing.Point(270, 36)
    Me.cb_uke_mail.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.cb_uke_mail.Name = "cb_uke_mail"
    Me.cb_uke_mail.PressedImage = CType(resources.GetObject("cb_uke_mail.PressedImage"), System.Drawing.Image)
    Me.cb_uke_mail.Size = New System.Drawing.Size(207, 77)
    Me.cb_uke_mail.TabIndex = 8
    Me.cb_uke_mail.Text = "受付確認連絡"
    Me.cb_uke_mail.UseVisualStyleBackColor = True
    '
    'GcTabPage1
    '
    Me.GcTabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer))
    Me.GcTabPage1.Controls.Add(Me.cb_google)
    Me.GcTabPage1.Controls.Add(Me.cb_design)
    Me.GcTabPage1.Controls.Add(Me.GroupBox5)
    Me.GcTabPage1.Controls.Add(Me.cb_mail_settei)
    Me.GcTabPage1.Controls.Add(Me.cb_noen)
    Me.GcTabPage1.Location = New System.Drawing.Point(4, 48)
    Me.GcTabPage1.Margin = New System.Windows.Forms.Padding(0)
    Me.GcTabPage1.Name = "GcTabPage1"
    Me.GcTabPage1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.GcTabPage1.Size = New System.Drawing.Size(643, 546)
    Me.GcTabPage1.TabIndex = 8
    Me.GcTabPage1.TabStyle = New GrapeCity.Win.Containers.TabStyle(System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer)), System.Drawing.Color.Empty, New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte)), GrapeCity.Win.Common.TextEffect.Default, GrapeCity.Win.Common.TextHAlign.Default, GrapeCity.Win.Common.TextVAlign.Default, GrapeCity.Win.Common.ImageAlign.Default, GrapeCity.Win.Common.TextWrapMode.Default, GrapeCity.Win.Common.EllipsisMode.Default, Nothing, Nothing, New GrapeCity.Win.Common.Margins(0, 0, 0, 0), New System.Drawing.Size(180, 45))
    Me.GcTabPage1.Text = "ホームページ管理"
    '
    'cb_design
    '
    Me.cb_design.AutoSize = True
    Me.cb_design.Cursor = System.Windows.Forms.Cursors.Hand
    Me.cb_design.DefaultImage = CType(resources.GetObject("cb_design.DefaultImage"), System.Drawing.Image)
    Me.cb_design.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cb_design.Location = New System.Drawing.Point(23, 32)
    Me.cb_design.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.cb_design.Name = "cb_design"
    Me.cb_design.PressedImage = CType(resources.GetObject("cb_design.PressedImage"), System.Drawing.Image)
    Me.cb_design.Size = New System.Drawing.Size(207, 77)
    Me.cb_design.TabIndex = 12
    Me.cb_design.Text = "デザイン変更"
    Me.cb_design.UseVisualStyleBackColor = True
    '
    'GroupBox5
    '
    Me.GroupBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
    Me.GroupBox5.Controls.Add(Me.cb_haiso)
    Me.GroupBox5.Controls.Add(Me.cb_siharai)
    Me.GroupBox5.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.GroupBox5.Location = New System.Drawing.Point(8, 131)
    Me.GroupBox5.Margin = New System.Windows.Forms.Padding(0)
    Me.GroupBox5.Name = "GroupBox5"
    Me.GroupBox5.Padding = New System.Windows.Forms.Padding(0)
    Me.GroupBox5.Size = New System.Drawing.Size(490, 145)
    Me.GroupBox5.TabIndex = 11
    Me.GroupBox5.TabStop = False
    Me.GroupBox5.Text = "カート受付初期設定"
    '
    'cb_haiso
    '
    Me.cb_haiso.AutoSize = True
    Me.cb_haiso.Cursor = System.Windows.Forms.Cursors.Hand
    Me.cb_haiso.DefaultImage = CType(resources.GetObject("cb_haiso.DefaultImage"), System.Drawing.Image)
    Me.cb_haiso.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cb_haiso.Location = New System.Drawing.Point(17, 40)
    Me.cb_haiso.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.cb_haiso.Name = "cb_haiso"
    Me.cb_haiso.PressedImage = CType(resources.GetObject("cb_haiso.PressedImage"), System.Drawing.Image)
    Me.cb_haiso.Size = New System.Drawing.Size(207, 77)
    Me.cb_haiso.TabIndex = 2
    Me.cb_haiso.Text = "配送設定"
    Me.cb_haiso.UseVisualStyleBackColor = True
    '
    'cb_siharai
    '
    Me.cb_siharai.AutoSize = True
    Me.cb_siharai.Cursor = System.Windows.Forms.Cursors.Hand
    Me.cb_siharai.DefaultImage = CType(resources.GetObject("cb_siharai.DefaultImage"), System.Drawing.Image)
    Me.cb_siharai.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cb_siharai.Location = New System.Drawing.Point(264, 40)
    Me.cb_siharai.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.cb_siharai.Name = "cb_siharai"
    Me.cb_siharai.PressedImage = CType(resources.GetObject("cb_siharai.PressedImage"), System.Drawing.Image)
    Me.cb_siharai.Size = New System.Drawing.Size(207, 77)
    Me.cb_siharai.TabIndex = 3
    Me.cb_siharai.Text = "支払設定"
    Me.cb_siharai.UseVisualStyleBackColor = True
    '
    'cb_mail_settei
    '
    Me.cb_mail_settei.AutoSize = True
    Me.cb_mail_settei.BackColor = System.Drawing.SystemColors.Control
    Me.cb_mail_settei.Cursor = System.Windows.Forms.Cursors.Hand
    Me.cb_mail_settei.DefaultImage = CType(resources.GetObject("cb_mail_settei.DefaultImage"), System.Drawing.Image)
    Me.cb_mail_settei.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cb_mail_settei.Location = New System.Drawing.Point(23, 296)
    Me.cb_mail_settei.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.cb_mail_settei.Name = "cb_mail_settei"
    Me.cb_mail_settei.PressedImage = CType(resources.GetObject("cb_mail_settei.PressedImage"), System.Drawing.Image)
    Me.cb_mail_settei.Size = New System.Drawing.Size(207, 77)
    Me.cb_mail_settei.TabIndex = 5
    Me.cb_mail_settei.Text = "メール送信設定"
    Me.cb_mail_settei.UseVisualStyleBackColor = False
    '
    'cb_noen
    '
    Me.cb_noen.AutoSize = True
    Me.cb_noen.Cursor = System.Windows.Forms.Cursors.Hand
    Me.cb_noen.DefaultImage = CType(resources.GetObject("cb_noen.DefaultImage"), System.Drawing.Image)
    Me.cb_noen.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cb_noen.Location = New System.Drawing.Point(270, 32)
    Me.cb_noen.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.cb_noen.Name = "cb_noen"
    Me.cb_noen.PressedImage = CType(resources.GetObject("cb_noen.PressedImage"), System.Drawing.Image)
    Me.cb_noen.Size = New System.Drawing.Size(207, 77)
    Me.cb_noen.TabIndex = 4
    Me.cb_noen.Text = "農園基本情報"
    Me.cb_noen.UseVisualStyleBackColor = True
    '
    'TableLayoutPanel1
    '
    Me.TableLayoutPanel1.BackColor = System.Drawing.SystemColors.Control
    Me.TableLayoutPanel1.ColumnCount = 1
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel1.Controls.Add(Me.GcTabControl1, 0, 0)
    Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TableLayoutPanel1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
    Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
    Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
    Me.TableLayoutPanel1.RowCount = 1
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
    Me.TableLayoutPanel1.Size = New System.Drawing.Size(651, 598)
    Me.TableLayoutPanel1.TabIndex = 2
    '
    'cb_google
    '
    Me.cb_google.AutoSize = True
    Me.cb_google.BackColor = System.Drawing.SystemColors.Control
    Me.cb_google.Cursor = System.Windows.Forms.Cursors.Hand
    Me.cb_google.DefaultImage = CType(resources.GetObject("cb_google.DefaultImage"), System.Drawing.Image)
    Me.cb_google.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cb_google.Location = New System.Drawing.Point(270, 296)
    Me.cb_google.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.cb_google.Name = "cb_google"
    Me.cb_google.PressedImage = CType(resources.GetObject("cb_google.PressedImage"), System.Drawing.Image)
    Me.cb_google.Size = New System.Drawing.Size(207, 77)
    Me.cb_google.TabIndex = 13
    Me.cb_google.Text = "Google設定"
    Me.cb_google.UseVisualStyleBackColor = False
    '
    'Frm_Menu2
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 18.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(651, 598)
    Me.Controls.Add(Me.TableLayoutPanel1)
    Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.Name = "Frm_Menu2"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "ミライ産直"
    Me.GcTabControl1.ResumeLayout(False)
    Me.tp_hassou_v3.ResumeLayout(False)
    Me.GroupBox3.ResumeLayout(False)
    Me.GroupBox3.PerformLayout()
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.GroupBox2.ResumeLayout(False)
    Me.GroupBox2.PerformLayout()
    Me.tp_hassou.ResumeLayout(False)
    Me.tp_hassou.PerformLayout()
    Me.GcTabPage1.ResumeLayout(False)
    Me.GcTabPage1.PerformLayout()
    Me.GroupBox5.ResumeLayout(False)
    Me.GroupBox5.PerformLayout()
    Me.TableLayoutPanel1.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents GcTabControl1 As GrapeCity.Win.Containers.GcTabControl
  Friend WithEvents tp_hassou_v3 As GrapeCity.Win.Containers.GcTabPage
  Friend WithEvents tp_hassou As GrapeCity.Win.Containers.GcTabPage
  Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
  Friend WithEvents GroupBox2 As GroupBox
  Friend WithEvents cb_nissi_kokai As GrapeCity.Win.Buttons.GcShapeButton
  Friend WithEvents GroupBox1 As GroupBox
  Friend WithEvents cb_nissi As GrapeCity.Win.Buttons.GcShapeButton
  Friend WithEvents cb_hikaku As GrapeCity.Win.Buttons.GcShapeButton
  Friend WithEvents cb_event_kokai As GrapeCity.Win.Buttons.GcShapeButton
  Friend WithEvents cb_info_kokai As GrapeCity.Win.Buttons.GcShapeButton
  Friend WithEvents cb_mail_reg As GrapeCity.Win.Buttons.GcShapeButton
  Friend WithEvents cb_import_tyumon As GrapeCity.Win.Buttons.GcShapeButton
  Friend WithEvents GcTabPage1 As GrapeCity.Win.Containers.GcTabPage
  Friend WithEvents cb_info_mail As GrapeCity.Win.Buttons.GcShapeButton
  Friend WithEvents cb_uke_mail As GrapeCity.Win.Buttons.GcShapeButton
  Friend WithEvents GroupBox5 As GroupBox
  Friend WithEvents cb_haiso As GrapeCity.Win.Buttons.GcShapeButton
  Friend WithEvents cb_mail_settei As GrapeCity.Win.Buttons.GcShapeButton
  Friend WithEvents cb_siharai As GrapeCity.Win.Buttons.GcShapeButton
  Friend WithEvents cb_noen As GrapeCity.Win.Buttons.GcShapeButton
  Friend WithEvents GroupBox3 As GroupBox
  Friend WithEvents cb_soryo_kokai As GrapeCity.Win.Buttons.GcShapeButton
  Friend WithEvents cb_syohin_kokai As GrapeCity.Win.Buttons.GcShapeButton
  Friend WithEvents cb_design As GrapeCity.Win.Buttons.GcShapeButton
  Friend WithEvents cb_google As GrapeCity.Win.Buttons.GcShapeButton
End Class
