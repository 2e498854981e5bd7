<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_nissi_kobetu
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_nissi_kobetu))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button2 = New System.Windows.Forms.Button
        Me.cb_del_image = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.cb_delete = New System.Windows.Forms.Button
        Me.cb_save = New System.Windows.Forms.Button
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.dtp_mydate = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmb_tenki = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt_kiji = New System.Windows.Forms.TextBox
        Me.cb_ref = New System.Windows.Forms.Button
        Me.gazou = New System.Windows.Forms.PictureBox
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cms_90 = New System.Windows.Forms.ToolStripMenuItem
        Me.cms_180 = New System.Windows.Forms.ToolStripMenuItem
        Me.cms_270 = New System.Windows.Forms.ToolStripMenuItem
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cb_close = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.txt_naiyo = New Plugin.richtextex
        Me.Uc_1year = New Uc_gazou
        Me.Uc_2year = New Uc_gazou
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.gazou, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel4, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 77.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1081, 667)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.cb_del_image)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.cb_delete)
        Me.Panel1.Controls.Add(Me.cb_save)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(642, 71)
        Me.Panel1.TabIndex = 3
        '
        'Button2
        '
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button2.Location = New System.Drawing.Point(352, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(88, 71)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "日誌検索"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'cb_del_image
        '
        Me.cb_del_image.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_del_image.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_del_image.Location = New System.Drawing.Point(264, 0)
        Me.cb_del_image.Name = "cb_del_image"
        Me.cb_del_image.Size = New System.Drawing.Size(88, 71)
        Me.cb_del_image.TabIndex = 3
        Me.cb_del_image.Text = "画像削除"
        Me.cb_del_image.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button1.Location = New System.Drawing.Point(176, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 71)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "新規"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'cb_delete
        '
        Me.cb_delete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_delete.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_delete.Location = New System.Drawing.Point(88, 0)
        Me.cb_delete.Name = "cb_delete"
        Me.cb_delete.Size = New System.Drawing.Size(88, 71)
        Me.cb_delete.TabIndex = 1
        Me.cb_delete.Text = "削除"
        Me.cb_delete.UseVisualStyleBackColor = True
        '
        'cb_save
        '
        Me.cb_save.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_save.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_save.Location = New System.Drawing.Point(0, 0)
        Me.cb_save.Name = "cb_save"
        Me.cb_save.Size = New System.Drawing.Size(88, 71)
        Me.cb_save.TabIndex = 0
        Me.cb_save.Text = "保存"
        Me.cb_save.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Panel3, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Panel5, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.TableLayoutPanel5, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.TableLayoutPanel6, 0, 4)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 77)
        Me.TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 5
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 350.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(648, 590)
        Me.TableLayoutPanel4.TabIndex = 2
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.cmb_tenki)
        Me.Panel3.Controls.Add(Me.dtp_mydate)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(648, 33)
        Me.Panel3.TabIndex = 0
        '
        'dtp_mydate
        '
        Me.dtp_mydate.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.dtp_mydate.Location = New System.Drawing.Point(91, 5)
        Me.dtp_mydate.Name = "dtp_mydate"
        Me.dtp_mydate.Size = New System.Drawing.Size(156, 23)
        Me.dtp_mydate.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(4, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "年月日:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmb_tenki
        '
        Me.cmb_tenki.FormattingEnabled = True
        Me.cmb_tenki.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb_tenki.Items.AddRange(New Object() {"晴れ", "曇り", "雨", "晴れ/曇り", "曇り/晴れ", "雨/曇り", "曇り/雨", "にわか雨", "雷雨", "雪"})
        Me.cmb_tenki.Location = New System.Drawing.Point(361, 5)
        Me.cmb_tenki.Name = "cmb_tenki"
        Me.cmb_tenki.Size = New System.Drawing.Size(141, 24)
        Me.cmb_tenki.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(274, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 24)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "天候:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.TableLayoutPanel2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 33)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(648, 30)
        Me.Panel5.TabIndex = 2
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 88.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.txt_kiji, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(648, 30)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 27)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "タイトル:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_kiji
        '
        Me.txt_kiji.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_kiji.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_kiji.Location = New System.Drawing.Point(91, 3)
        Me.txt_kiji.MaxLength = 255
        Me.txt_kiji.Name = "txt_kiji"
        Me.txt_kiji.Size = New System.Drawing.Size(554, 23)
        Me.txt_kiji.TabIndex = 0
        '
        'cb_ref
        '
        Me.cb_ref.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_ref.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cb_ref.Location = New System.Drawing.Point(0, 0)
        Me.cb_ref.Margin = New System.Windows.Forms.Padding(0)
        Me.cb_ref.Name = "cb_ref"
        Me.cb_ref.Size = New System.Drawing.Size(194, 160)
        Me.cb_ref.TabIndex = 4
        Me.cb_ref.Text = "参照..."
        Me.cb_ref.UseVisualStyleBackColor = True
        '
        'gazou
        '
        Me.gazou.ContextMenuStrip = Me.ContextMenuStrip1
        Me.gazou.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gazou.Image = CType(resources.GetObject("gazou.Image"), System.Drawing.Image)
        Me.gazou.InitialImage = CType(resources.GetObject("gazou.InitialImage"), System.Drawing.Image)
        Me.gazou.Location = New System.Drawing.Point(0, 0)
        Me.gazou.Margin = New System.Windows.Forms.Padding(0)
        Me.gazou.Name = "gazou"
        Me.gazou.Size = New System.Drawing.Size(442, 166)
        Me.gazou.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.gazou.TabIndex = 0
        Me.gazou.TabStop = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cms_90, Me.cms_180, Me.cms_270})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(134, 70)
        '
        'cms_90
        '
        Me.cms_90.Name = "cms_90"
        Me.cms_90.Size = New System.Drawing.Size(133, 22)
        Me.cms_90.Text = "90度回転"
        '
        'cms_180
        '
        Me.cms_180.Name = "cms_180"
        Me.cms_180.Size = New System.Drawing.Size(133, 22)
        Me.cms_180.Text = "180度回転"
        '
        'cms_270
        '
        Me.cms_270.Name = "cms_270"
        Me.cms_270.Size = New System.Drawing.Size(133, 22)
        Me.cms_270.Text = "270度回転"
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.txt_naiyo, 0, 0)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(3, 71)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(642, 344)
        Me.TableLayoutPanel5.TabIndex = 6
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Uc_1year, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Uc_2year, 0, 1)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(648, 77)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(433, 590)
        Me.TableLayoutPanel3.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb_close)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(651, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(427, 71)
        Me.Panel2.TabIndex = 4
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_close.Location = New System.Drawing.Point(318, 0)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(109, 71)
        Me.cb_close.TabIndex = 2
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Filter = "jpeg|*.jpg|bmp|*.bmp"
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.Panel6, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.gazou, 0, 0)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(3, 421)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(642, 166)
        Me.TableLayoutPanel6.TabIndex = 7
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.cb_ref)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(445, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(194, 160)
        Me.Panel6.TabIndex = 0
        '
        'txt_naiyo
        '
        Me.txt_naiyo.company_cd = ""
        Me.txt_naiyo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_naiyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_naiyo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_naiyo.Location = New System.Drawing.Point(0, 0)
        Me.txt_naiyo.Margin = New System.Windows.Forms.Padding(0)
        Me.txt_naiyo.Name = "txt_naiyo"
        Me.txt_naiyo.rtf = "{\rtf1\ansi\ansicpg932\deff0\deflang1033\deflangfe1041{\fonttbl{\f0\fnil\fcharse" & _
            "t128 \'82\'6c\'82\'72 \'83\'53\'83\'56\'83\'62\'83\'4e;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\viewkind4\uc1\pard\lang1041\f0\fs24\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txt_naiyo.Size = New System.Drawing.Size(642, 344)
        Me.txt_naiyo.TabIndex = 0
        Me.txt_naiyo.txt = ""
        '
        'Uc_1year
        '
        Me.Uc_1year.AutoSize = True
        Me.Uc_1year.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Uc_1year.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Uc_1year.Kijun = New Date(2010, 11, 23, 0, 0, 0, 0)
        Me.Uc_1year.Location = New System.Drawing.Point(0, 0)
        Me.Uc_1year.Margin = New System.Windows.Forms.Padding(0)
        Me.Uc_1year.Mydate = New Date(2010, 11, 23, 0, 0, 0, 0)
        Me.Uc_1year.Name = "Uc_1year"
        Me.Uc_1year.seq = "2"
        Me.Uc_1year.Size = New System.Drawing.Size(433, 295)
        Me.Uc_1year.TabIndex = 0
        '
        'Uc_2year
        '
        Me.Uc_2year.AutoSize = True
        Me.Uc_2year.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Uc_2year.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Uc_2year.Kijun = New Date(2010, 11, 23, 0, 0, 0, 0)
        Me.Uc_2year.Location = New System.Drawing.Point(0, 295)
        Me.Uc_2year.Margin = New System.Windows.Forms.Padding(0)
        Me.Uc_2year.Mydate = New Date(2010, 11, 23, 0, 0, 0, 0)
        Me.Uc_2year.Name = "Uc_2year"
        Me.Uc_2year.seq = "3"
        Me.Uc_2year.Size = New System.Drawing.Size(433, 295)
        Me.Uc_2year.TabIndex = 1
        '
        'frm_nissi_kobetu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(1081, 667)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frm_nissi_kobetu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "日誌入力"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        CType(Me.gazou, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents gazou As System.Windows.Forms.PictureBox
    Friend WithEvents cb_ref As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Uc_1year As Uc_gazou
    Friend WithEvents Uc_2year As Uc_gazou
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cb_delete As System.Windows.Forms.Button
    Friend WithEvents cb_save As System.Windows.Forms.Button
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmb_tenki As System.Windows.Forms.ComboBox
    Friend WithEvents txt_kiji As System.Windows.Forms.TextBox
    Friend WithEvents txt_naiyo As Plugin.richtextex
    Friend WithEvents dtp_mydate As System.Windows.Forms.DateTimePicker
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cms_90 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cms_180 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cms_270 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cb_del_image As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel

End Class
