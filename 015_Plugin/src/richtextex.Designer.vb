<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class richtextex
    Inherits System.Windows.Forms.UserControl

    'UserControl1 は、コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cb_ctrl = New GrapeCity.Win.Buttons.GcButton
        Me.GcDropDownButton1 = New GrapeCity.Win.Buttons.GcDropDownButton
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.リンクの挿入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.リンクの削除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.cmb_fontsize = New GrapeCity.Win.Containers.GcComboFrame
        Me.lbl_size = New System.Windows.Forms.Label
        Me.lb_size = New System.Windows.Forms.ListBox
        Me.DropDownButton1 = New GrapeCity.Win.Common.DropDownButton
        Me.GcLabel2 = New GrapeCity.Win.Buttons.GcLabel
        Me.cmb_fontcolor = New GrapeCity.Win.Pickers.GcColorPicker
        Me.DropDownButton2 = New GrapeCity.Win.Common.DropDownButton
        Me.GcLabel1 = New GrapeCity.Win.Buttons.GcLabel
        Me.cb_deco = New GrapeCity.Win.Buttons.GcSplitButton
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.標準ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.太字ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.下線ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.取消線ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.斜体ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.rt_honbun = New System.Windows.Forms.RichTextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ddb_picture_link = New GrapeCity.Win.Buttons.GcDropDownButton
        Me.cms_picture_link = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.画像リンクの挿入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.画像リンクの削除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.cb_picture_list = New GrapeCity.Win.Buttons.GcButton
        Me.cb_picture_ins = New GrapeCity.Win.Buttons.GcButton
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        CType(Me.cmb_fontsize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmb_fontsize.ContentPanel.SuspendLayout()
        Me.cmb_fontsize.SuspendLayout()
        CType(Me.cmb_fontcolor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.cms_picture_link.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.rt_honbun, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(712, 452)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_ctrl)
        Me.Panel1.Controls.Add(Me.GcDropDownButton1)
        Me.Panel1.Controls.Add(Me.cmb_fontsize)
        Me.Panel1.Controls.Add(Me.GcLabel2)
        Me.Panel1.Controls.Add(Me.cmb_fontcolor)
        Me.Panel1.Controls.Add(Me.GcLabel1)
        Me.Panel1.Controls.Add(Me.cb_deco)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(712, 24)
        Me.Panel1.TabIndex = 1
        '
        'cb_ctrl
        '
        Me.cb_ctrl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_ctrl.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_ctrl.Location = New System.Drawing.Point(686, 0)
        Me.cb_ctrl.Name = "cb_ctrl"
        Me.cb_ctrl.Size = New System.Drawing.Size(26, 24)
        Me.cb_ctrl.TabIndex = 13
        Me.cb_ctrl.Text = "＋"
        Me.cb_ctrl.UseVisualStyleBackColor = True
        Me.cb_ctrl.Visible = False
        '
        'GcDropDownButton1
        '
        Me.GcDropDownButton1.Dock = System.Windows.Forms.DockStyle.Left
        Me.GcDropDownButton1.DropDown = Me.ContextMenuStrip2
        Me.GcDropDownButton1.Location = New System.Drawing.Point(475, 0)
        Me.GcDropDownButton1.Name = "GcDropDownButton1"
        Me.GcDropDownButton1.Size = New System.Drawing.Size(102, 24)
        Me.GcDropDownButton1.TabIndex = 12
        Me.GcDropDownButton1.Text = "リンク操作"
        Me.GcDropDownButton1.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.リンクの挿入ToolStripMenuItem, Me.リンクの削除ToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(130, 48)
        '
        'リンクの挿入ToolStripMenuItem
        '
        Me.リンクの挿入ToolStripMenuItem.Name = "リンクの挿入ToolStripMenuItem"
        Me.リンクの挿入ToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.リンクの挿入ToolStripMenuItem.Text = "挿入/修正"
        '
        'リンクの削除ToolStripMenuItem
        '
        Me.リンクの削除ToolStripMenuItem.Name = "リンクの削除ToolStripMenuItem"
        Me.リンクの削除ToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.リンクの削除ToolStripMenuItem.Text = "削除"
        '
        'cmb_fontsize
        '
        '
        'cmb_fontsize.ContentPanel
        '
        Me.cmb_fontsize.ContentPanel.Controls.Add(Me.lbl_size)
        Me.cmb_fontsize.Dock = System.Windows.Forms.DockStyle.Left
        Me.cmb_fontsize.DropDownControl = Me.lb_size
        Me.cmb_fontsize.DropDownSettings.AllowResize = False
        Me.cmb_fontsize.DropDownSettings.ShowShadow = True
        Me.cmb_fontsize.DropDownSettings.Size = New System.Drawing.Size(300, 250)
        Me.cmb_fontsize.Location = New System.Drawing.Point(360, 0)
        Me.cmb_fontsize.Name = "cmb_fontsize"
        Me.cmb_fontsize.SideButtons.AddRange(New GrapeCity.Win.Common.SideButtonBase() {Me.DropDownButton1})
        Me.cmb_fontsize.Size = New System.Drawing.Size(115, 24)
        Me.cmb_fontsize.TabIndex = 9
        '
        'lbl_size
        '
        Me.lbl_size.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_size.Location = New System.Drawing.Point(0, 0)
        Me.lbl_size.Name = "lbl_size"
        Me.lbl_size.Size = New System.Drawing.Size(95, 20)
        Me.lbl_size.TabIndex = 0
        Me.lbl_size.Text = "標準"
        Me.lbl_size.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb_size
        '
        Me.lb_size.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lb_size.FormattingEnabled = True
        Me.lb_size.Items.AddRange(New Object() {"標準", "1 (   8pt )", "2 ( 10pt )", "3 ( 12pt )", "4 ( 14pt )", "5 ( 18pt )", "6 ( 24pt )", "7 ( 36pt )"})
        Me.lb_size.Location = New System.Drawing.Point(0, 0)
        Me.lb_size.Name = "lb_size"
        Me.lb_size.Size = New System.Drawing.Size(298, 248)
        Me.lb_size.TabIndex = 10
        '
        'DropDownButton1
        '
        Me.DropDownButton1.Name = "DropDownButton1"
        '
        'GcLabel2
        '
        Me.GcLabel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.GcLabel2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GcLabel2.Location = New System.Drawing.Point(265, 0)
        Me.GcLabel2.Name = "GcLabel2"
        Me.GcLabel2.Size = New System.Drawing.Size(95, 24)
        Me.GcLabel2.TabIndex = 7
        Me.GcLabel2.Text = "文字の大きさ"
        Me.GcLabel2.TextHAlign = GrapeCity.Win.Common.TextHAlign.Near
        Me.GcLabel2.TextVAlign = GrapeCity.Win.Common.TextVAlign.Near
        '
        'cmb_fontcolor
        '
        Me.cmb_fontcolor.Dock = System.Windows.Forms.DockStyle.Left
        Me.cmb_fontcolor.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_fontcolor.Location = New System.Drawing.Point(146, 0)
        Me.cmb_fontcolor.Name = "cmb_fontcolor"
        Me.cmb_fontcolor.ShowRecentlyUsedColors = False
        Me.cmb_fontcolor.SideButtons.AddRange(New GrapeCity.Win.Common.SideButtonBase() {Me.DropDownButton2})
        Me.cmb_fontcolor.Size = New System.Drawing.Size(119, 24)
        Me.cmb_fontcolor.TabIndex = 6
        '
        'DropDownButton2
        '
        Me.DropDownButton2.Name = "DropDownButton2"
        '
        'GcLabel1
        '
        Me.GcLabel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.GcLabel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GcLabel1.Location = New System.Drawing.Point(80, 0)
        Me.GcLabel1.Name = "GcLabel1"
        Me.GcLabel1.Size = New System.Drawing.Size(66, 24)
        Me.GcLabel1.TabIndex = 5
        Me.GcLabel1.Text = "文字の色"
        Me.GcLabel1.TextHAlign = GrapeCity.Win.Common.TextHAlign.Near
        Me.GcLabel1.TextVAlign = GrapeCity.Win.Common.TextVAlign.Near
        '
        'cb_deco
        '
        Me.cb_deco.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_deco.DropDown = Me.ContextMenuStrip1
        Me.cb_deco.Location = New System.Drawing.Point(0, 0)
        Me.cb_deco.Name = "cb_deco"
        Me.cb_deco.Size = New System.Drawing.Size(80, 24)
        Me.cb_deco.TabIndex = 10
        Me.cb_deco.Text = "標準"
        Me.cb_deco.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cb_deco.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.標準ToolStripMenuItem, Me.太字ToolStripMenuItem, Me.下線ToolStripMenuItem, Me.取消線ToolStripMenuItem, Me.斜体ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(113, 114)
        '
        '標準ToolStripMenuItem
        '
        Me.標準ToolStripMenuItem.Checked = True
        Me.標準ToolStripMenuItem.CheckOnClick = True
        Me.標準ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.標準ToolStripMenuItem.Name = "標準ToolStripMenuItem"
        Me.標準ToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.標準ToolStripMenuItem.Text = "標準"
        '
        '太字ToolStripMenuItem
        '
        Me.太字ToolStripMenuItem.CheckOnClick = True
        Me.太字ToolStripMenuItem.Name = "太字ToolStripMenuItem"
        Me.太字ToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.太字ToolStripMenuItem.Text = "太字"
        '
        '下線ToolStripMenuItem
        '
        Me.下線ToolStripMenuItem.CheckOnClick = True
        Me.下線ToolStripMenuItem.Name = "下線ToolStripMenuItem"
        Me.下線ToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.下線ToolStripMenuItem.Text = "下線"
        '
        '取消線ToolStripMenuItem
        '
        Me.取消線ToolStripMenuItem.CheckOnClick = True
        Me.取消線ToolStripMenuItem.Name = "取消線ToolStripMenuItem"
        Me.取消線ToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.取消線ToolStripMenuItem.Text = "取消線"
        '
        '斜体ToolStripMenuItem
        '
        Me.斜体ToolStripMenuItem.CheckOnClick = True
        Me.斜体ToolStripMenuItem.Name = "斜体ToolStripMenuItem"
        Me.斜体ToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.斜体ToolStripMenuItem.Text = "斜体"
        '
        'rt_honbun
        '
        Me.rt_honbun.AutoWordSelection = True
        Me.rt_honbun.DetectUrls = False
        Me.rt_honbun.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rt_honbun.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rt_honbun.HideSelection = False
        Me.rt_honbun.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.rt_honbun.Location = New System.Drawing.Point(3, 56)
        Me.rt_honbun.Name = "rt_honbun"
        Me.rt_honbun.Size = New System.Drawing.Size(706, 393)
        Me.rt_honbun.TabIndex = 0
        Me.rt_honbun.Text = ""
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ddb_picture_link)
        Me.Panel2.Controls.Add(Me.cb_picture_list)
        Me.Panel2.Controls.Add(Me.cb_picture_ins)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 29)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(712, 24)
        Me.Panel2.TabIndex = 2
        '
        'ddb_picture_link
        '
        Me.ddb_picture_link.Dock = System.Windows.Forms.DockStyle.Left
        Me.ddb_picture_link.DropDown = Me.cms_picture_link
        Me.ddb_picture_link.Location = New System.Drawing.Point(300, 0)
        Me.ddb_picture_link.Name = "ddb_picture_link"
        Me.ddb_picture_link.Size = New System.Drawing.Size(135, 24)
        Me.ddb_picture_link.TabIndex = 13
        Me.ddb_picture_link.Text = "画像リンク操作"
        Me.ddb_picture_link.UseVisualStyleBackColor = True
        '
        'cms_picture_link
        '
        Me.cms_picture_link.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.画像リンクの挿入ToolStripMenuItem, Me.画像リンクの削除ToolStripMenuItem})
        Me.cms_picture_link.Name = "ContextMenuStrip2"
        Me.cms_picture_link.Size = New System.Drawing.Size(153, 70)
        '
        '画像リンクの挿入ToolStripMenuItem
        '
        Me.画像リンクの挿入ToolStripMenuItem.Name = "画像リンクの挿入ToolStripMenuItem"
        Me.画像リンクの挿入ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.画像リンクの挿入ToolStripMenuItem.Text = "挿入"
        '
        '画像リンクの削除ToolStripMenuItem
        '
        Me.画像リンクの削除ToolStripMenuItem.Name = "画像リンクの削除ToolStripMenuItem"
        Me.画像リンクの削除ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.画像リンクの削除ToolStripMenuItem.Text = "削除"
        '
        'cb_picture_list
        '
        Me.cb_picture_list.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_picture_list.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_picture_list.Location = New System.Drawing.Point(129, 0)
        Me.cb_picture_list.Name = "cb_picture_list"
        Me.cb_picture_list.Size = New System.Drawing.Size(171, 24)
        Me.cb_picture_list.TabIndex = 1
        Me.cb_picture_list.Text = "挿入済アルバム画像一覧"
        Me.cb_picture_list.UseVisualStyleBackColor = True
        '
        'cb_picture_ins
        '
        Me.cb_picture_ins.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_picture_ins.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_picture_ins.Location = New System.Drawing.Point(0, 0)
        Me.cb_picture_ins.Name = "cb_picture_ins"
        Me.cb_picture_ins.Size = New System.Drawing.Size(129, 24)
        Me.cb_picture_ins.TabIndex = 0
        Me.cb_picture_ins.Text = "アルバム画像挿入"
        Me.cb_picture_ins.UseVisualStyleBackColor = True
        '
        'richtextex
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "richtextex"
        Me.Size = New System.Drawing.Size(712, 452)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.cmb_fontsize.ContentPanel.ResumeLayout(False)
        CType(Me.cmb_fontsize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmb_fontsize.ResumeLayout(False)
        CType(Me.cmb_fontcolor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.cms_picture_link.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmb_fontcolor As GrapeCity.Win.Pickers.GcColorPicker
    Friend WithEvents DropDownButton2 As GrapeCity.Win.Common.DropDownButton
    Friend WithEvents GcLabel1 As GrapeCity.Win.Buttons.GcLabel
    Friend WithEvents GcLabel2 As GrapeCity.Win.Buttons.GcLabel
    Friend WithEvents cmb_fontsize As GrapeCity.Win.Containers.GcComboFrame
    Friend WithEvents DropDownButton1 As GrapeCity.Win.Common.DropDownButton
    Friend WithEvents lbl_size As System.Windows.Forms.Label
    Friend WithEvents lb_size As System.Windows.Forms.ListBox
    Friend WithEvents rt_honbun As System.Windows.Forms.RichTextBox
    Friend WithEvents cb_deco As GrapeCity.Win.Buttons.GcSplitButton
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 標準ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 太字ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 下線ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 取消線ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 斜体ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GcDropDownButton1 As GrapeCity.Win.Buttons.GcDropDownButton
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents リンクの挿入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents リンクの削除ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cb_picture_ins As GrapeCity.Win.Buttons.GcButton
    Friend WithEvents cb_picture_list As GrapeCity.Win.Buttons.GcButton
    Public WithEvents cb_ctrl As GrapeCity.Win.Buttons.GcButton
    Friend WithEvents ddb_picture_link As GrapeCity.Win.Buttons.GcDropDownButton
    Friend WithEvents cms_picture_link As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 画像リンクの挿入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 画像リンクの削除ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel

End Class
