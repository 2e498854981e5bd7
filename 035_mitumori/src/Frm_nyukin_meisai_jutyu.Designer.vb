<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_nyukin_meisai_jutyu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_nyukin_meisai_jutyu))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_delete = New System.Windows.Forms.Button()
        Me.cb_detail_delete = New System.Windows.Forms.Button()
        Me.cb_detail_add = New System.Windows.Forms.Button()
        Me.cb_update = New System.Windows.Forms.Button()
        Me.pnl_main = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lbl_seikyu_amount = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chk_nyukin_kakutei_flg = New GrapeCity.Win.Buttons.GcCheckBox()
        Me.lbl_seikyu_no = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbl_seikyu_dt = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbl_seikyu_name = New System.Windows.Forms.Label()
        Me.mr_list = New GrapeCity.Win.MultiRow.GcMultiRow()
        Me.Mlr_nyukin1 = New mitumori.Mlr_nyukin()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnl_main.SuspendLayout()
        CType(Me.mr_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.pnl_main, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.mr_list, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 61.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 138.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(781, 461)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_close)
        Me.Panel1.Controls.Add(Me.cb_delete)
        Me.Panel1.Controls.Add(Me.cb_detail_delete)
        Me.Panel1.Controls.Add(Me.cb_detail_add)
        Me.Panel1.Controls.Add(Me.cb_update)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(771, 51)
        Me.Panel1.TabIndex = 3
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(500, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 51)
        Me.cb_close.TabIndex = 0
        Me.cb_close.TabStop = False
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_delete
        '
        Me.cb_delete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_delete.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_delete.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_delete.Location = New System.Drawing.Point(375, 0)
        Me.cb_delete.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_delete.Name = "cb_delete"
        Me.cb_delete.Size = New System.Drawing.Size(125, 51)
        Me.cb_delete.TabIndex = 2
        Me.cb_delete.TabStop = False
        Me.cb_delete.Text = "削除"
        Me.cb_delete.UseVisualStyleBackColor = True
        '
        'cb_detail_delete
        '
        Me.cb_detail_delete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_detail_delete.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_detail_delete.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_detail_delete.Location = New System.Drawing.Point(250, 0)
        Me.cb_detail_delete.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_detail_delete.Name = "cb_detail_delete"
        Me.cb_detail_delete.Size = New System.Drawing.Size(125, 51)
        Me.cb_detail_delete.TabIndex = 0
        Me.cb_detail_delete.TabStop = False
        Me.cb_detail_delete.Text = "行削除"
        Me.cb_detail_delete.UseVisualStyleBackColor = True
        '
        'cb_detail_add
        '
        Me.cb_detail_add.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_detail_add.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_detail_add.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_detail_add.Location = New System.Drawing.Point(125, 0)
        Me.cb_detail_add.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_detail_add.Name = "cb_detail_add"
        Me.cb_detail_add.Size = New System.Drawing.Size(125, 51)
        Me.cb_detail_add.TabIndex = 1
        Me.cb_detail_add.TabStop = False
        Me.cb_detail_add.Text = "行追加"
        Me.cb_detail_add.UseVisualStyleBackColor = True
        '
        'cb_update
        '
        Me.cb_update.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_update.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_update.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_update.Location = New System.Drawing.Point(0, 0)
        Me.cb_update.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_update.Name = "cb_update"
        Me.cb_update.Size = New System.Drawing.Size(125, 51)
        Me.cb_update.TabIndex = 0
        Me.cb_update.TabStop = False
        Me.cb_update.Text = "保存(&S)"
        Me.cb_update.UseVisualStyleBackColor = True
        '
        'pnl_main
        '
        Me.pnl_main.Controls.Add(Me.Label8)
        Me.pnl_main.Controls.Add(Me.lbl_seikyu_amount)
        Me.pnl_main.Controls.Add(Me.Label6)
        Me.pnl_main.Controls.Add(Me.chk_nyukin_kakutei_flg)
        Me.pnl_main.Controls.Add(Me.lbl_seikyu_no)
        Me.pnl_main.Controls.Add(Me.Label4)
        Me.pnl_main.Controls.Add(Me.lbl_seikyu_dt)
        Me.pnl_main.Controls.Add(Me.Label1)
        Me.pnl_main.Controls.Add(Me.Label5)
        Me.pnl_main.Controls.Add(Me.lbl_seikyu_name)
        Me.pnl_main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_main.Location = New System.Drawing.Point(3, 64)
        Me.pnl_main.Name = "pnl_main"
        Me.pnl_main.Size = New System.Drawing.Size(775, 132)
        Me.pnl_main.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(364, 84)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(118, 35)
        Me.Label8.TabIndex = 124
        Me.Label8.Text = "入金確定:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_seikyu_amount
        '
        Me.lbl_seikyu_amount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_seikyu_amount.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_seikyu_amount.Location = New System.Drawing.Point(136, 84)
        Me.lbl_seikyu_amount.Name = "lbl_seikyu_amount"
        Me.lbl_seikyu_amount.Size = New System.Drawing.Size(175, 35)
        Me.lbl_seikyu_amount.TabIndex = 123
        Me.lbl_seikyu_amount.Text = "\0"
        Me.lbl_seikyu_amount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(15, 84)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(118, 35)
        Me.Label6.TabIndex = 122
        Me.Label6.Text = "請求金額:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chk_nyukin_kakutei_flg
        '
        Me.chk_nyukin_kakutei_flg.CheckMark.CheckedHoverImage = CType(resources.GetObject("chk_nyukin_kakutei_flg.CheckMark.CheckedHoverImage"), System.Drawing.Image)
        Me.chk_nyukin_kakutei_flg.CheckMark.CheckedNormalImage = CType(resources.GetObject("chk_nyukin_kakutei_flg.CheckMark.CheckedNormalImage"), System.Drawing.Image)
        Me.chk_nyukin_kakutei_flg.CheckMark.CheckedPressedImage = CType(resources.GetObject("chk_nyukin_kakutei_flg.CheckMark.CheckedPressedImage"), System.Drawing.Image)
        Me.chk_nyukin_kakutei_flg.CheckMark.UncheckedHoverImage = CType(resources.GetObject("chk_nyukin_kakutei_flg.CheckMark.UncheckedHoverImage"), System.Drawing.Image)
        Me.chk_nyukin_kakutei_flg.CheckMark.UncheckedNormalImage = CType(resources.GetObject("chk_nyukin_kakutei_flg.CheckMark.UncheckedNormalImage"), System.Drawing.Image)
        Me.chk_nyukin_kakutei_flg.CheckMark.UncheckedPressedImage = CType(resources.GetObject("chk_nyukin_kakutei_flg.CheckMark.UncheckedPressedImage"), System.Drawing.Image)
        Me.chk_nyukin_kakutei_flg.CheckMarkSize = New System.Drawing.Size(30, 30)
        Me.chk_nyukin_kakutei_flg.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chk_nyukin_kakutei_flg.Location = New System.Drawing.Point(485, 84)
        Me.chk_nyukin_kakutei_flg.Name = "chk_nyukin_kakutei_flg"
        Me.chk_nyukin_kakutei_flg.Size = New System.Drawing.Size(43, 35)
        Me.chk_nyukin_kakutei_flg.TabIndex = 121
        Me.chk_nyukin_kakutei_flg.UseVisualStyleBackColor = True
        '
        'lbl_seikyu_no
        '
        Me.lbl_seikyu_no.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_seikyu_no.Location = New System.Drawing.Point(336, 47)
        Me.lbl_seikyu_no.Name = "lbl_seikyu_no"
        Me.lbl_seikyu_no.Size = New System.Drawing.Size(62, 23)
        Me.lbl_seikyu_no.TabIndex = 120
        Me.lbl_seikyu_no.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(263, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 23)
        Me.Label4.TabIndex = 119
        Me.Label4.Text = "請求№:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_seikyu_dt
        '
        Me.lbl_seikyu_dt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_seikyu_dt.Location = New System.Drawing.Point(136, 47)
        Me.lbl_seikyu_dt.Name = "lbl_seikyu_dt"
        Me.lbl_seikyu_dt.Size = New System.Drawing.Size(96, 23)
        Me.lbl_seikyu_dt.TabIndex = 118
        Me.lbl_seikyu_dt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(15, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(118, 23)
        Me.Label1.TabIndex = 117
        Me.Label1.Text = "請求日:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(15, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(118, 23)
        Me.Label5.TabIndex = 116
        Me.Label5.Text = "請求先名:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_seikyu_name
        '
        Me.lbl_seikyu_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_seikyu_name.Location = New System.Drawing.Point(136, 15)
        Me.lbl_seikyu_name.Name = "lbl_seikyu_name"
        Me.lbl_seikyu_name.Size = New System.Drawing.Size(377, 23)
        Me.lbl_seikyu_name.TabIndex = 115
        Me.lbl_seikyu_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mr_list
        '
        Me.mr_list.AllowUserToDeleteRows = False
        Me.mr_list.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mr_list.EditMode = GrapeCity.Win.MultiRow.EditMode.EditOnKeystrokeOrShortcutKey
        Me.mr_list.HorizontalScrollBarMode = GrapeCity.Win.MultiRow.ScrollBarMode.GcScrollBar
        Me.mr_list.Location = New System.Drawing.Point(3, 202)
        Me.mr_list.Name = "mr_list"
        Me.mr_list.Size = New System.Drawing.Size(775, 256)
        Me.mr_list.TabIndex = 5
        Me.mr_list.Template = Me.Mlr_nyukin1
        Me.mr_list.Text = "GcMultiRow1"
        Me.mr_list.VerticalScrollBarMode = GrapeCity.Win.MultiRow.ScrollBarMode.GcScrollBar
        Me.mr_list.ViewMode = GrapeCity.Win.MultiRow.ViewMode.Excel
        '
        'Frm_nyukin_meisai
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(781, 461)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_nyukin_meisai"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "入金入力－複数回入金"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.pnl_main.ResumeLayout(False)
        CType(Me.mr_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents cb_delete As System.Windows.Forms.Button
    Friend WithEvents cb_detail_delete As System.Windows.Forms.Button
    Friend WithEvents cb_detail_add As System.Windows.Forms.Button
    Friend WithEvents cb_update As System.Windows.Forms.Button
    Friend WithEvents pnl_main As System.Windows.Forms.Panel
    Friend WithEvents mr_list As GrapeCity.Win.MultiRow.GcMultiRow
    Friend WithEvents Mlr_nyukin1 As mitumori.Mlr_nyukin
    Friend WithEvents lbl_seikyu_no As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents lbl_seikyu_dt As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents lbl_seikyu_name As Label
    Friend WithEvents lbl_seikyu_amount As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents chk_nyukin_kakutei_flg As GrapeCity.Win.Buttons.GcCheckBox
    Friend WithEvents Label8 As Label
End Class
