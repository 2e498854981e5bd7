<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_taiou_detail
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_delete = New System.Windows.Forms.Button()
        Me.cb_update = New System.Windows.Forms.Button()
        Me.cb_new = New System.Windows.Forms.Button()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.flow_tango = New GrapeCity.Win.Containers.GcFlowLayoutContainer()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txt_syagai_dt = New System.Windows.Forms.MaskedTextBox()
        Me.cb_now1 = New System.Windows.Forms.Button()
        Me.txt_syagai_name = New ExTextBoxs.ExTextBox()
        Me.lbl_tempfile = New System.Windows.Forms.Label()
        Me.lbl_cust_name = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbl_no = New System.Windows.Forms.Label()
        Me.cb_tenpu = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbo_status_syagai = New System.Windows.Forms.ComboBox()
        Me.cb_calendar = New System.Windows.Forms.Button()
        Me.txt_dt = New ExTextBoxs.ExTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cb_ins_dt = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rtxt_taiou = New System.Windows.Forms.RichTextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.この単語を登録するToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 57.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(943, 654)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_close)
        Me.Panel1.Controls.Add(Me.cb_delete)
        Me.Panel1.Controls.Add(Me.cb_update)
        Me.Panel1.Controls.Add(Me.cb_new)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(937, 51)
        Me.Panel1.TabIndex = 3
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Location = New System.Drawing.Point(375, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 51)
        Me.cb_close.TabIndex = 4
        Me.cb_close.TabStop = False
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_delete
        '
        Me.cb_delete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_delete.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_delete.Location = New System.Drawing.Point(250, 0)
        Me.cb_delete.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_delete.Name = "cb_delete"
        Me.cb_delete.Size = New System.Drawing.Size(125, 51)
        Me.cb_delete.TabIndex = 6
        Me.cb_delete.TabStop = False
        Me.cb_delete.Text = "削除"
        Me.cb_delete.UseVisualStyleBackColor = True
        '
        'cb_update
        '
        Me.cb_update.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_update.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_update.Location = New System.Drawing.Point(125, 0)
        Me.cb_update.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_update.Name = "cb_update"
        Me.cb_update.Size = New System.Drawing.Size(125, 51)
        Me.cb_update.TabIndex = 1
        Me.cb_update.TabStop = False
        Me.cb_update.Text = "保存(&S)"
        Me.cb_update.UseVisualStyleBackColor = True
        '
        'cb_new
        '
        Me.cb_new.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_new.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_new.Location = New System.Drawing.Point(0, 0)
        Me.cb_new.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_new.Name = "cb_new"
        Me.cb_new.Size = New System.Drawing.Size(125, 51)
        Me.cb_new.TabIndex = 5
        Me.cb_new.TabStop = False
        Me.cb_new.Text = "新規作成"
        Me.cb_new.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 447.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel3, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 60)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(937, 591)
        Me.TableLayoutPanel2.TabIndex = 4
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.flow_tango)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.txt_syagai_dt)
        Me.Panel2.Controls.Add(Me.cb_now1)
        Me.Panel2.Controls.Add(Me.txt_syagai_name)
        Me.Panel2.Controls.Add(Me.lbl_tempfile)
        Me.Panel2.Controls.Add(Me.lbl_cust_name)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.lbl_no)
        Me.Panel2.Controls.Add(Me.cb_tenpu)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.cbo_status_syagai)
        Me.Panel2.Controls.Add(Me.cb_calendar)
        Me.Panel2.Controls.Add(Me.txt_dt)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(441, 585)
        Me.Panel2.TabIndex = 0
        '
        'flow_tango
        '
        Me.flow_tango.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.flow_tango.Location = New System.Drawing.Point(0, 214)
        Me.flow_tango.Name = "flow_tango"
        Me.flow_tango.Size = New System.Drawing.Size(441, 371)
        Me.flow_tango.TabIndex = 55
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Blue
        Me.Label16.Location = New System.Drawing.Point(313, 2)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(125, 11)
        Me.Label16.TabIndex = 54
        Me.Label16.Text = "※青字は必須入力です"
        '
        'txt_syagai_dt
        '
        Me.txt_syagai_dt.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_syagai_dt.Location = New System.Drawing.Point(103, 105)
        Me.txt_syagai_dt.Mask = "0000/00/00 00:00"
        Me.txt_syagai_dt.Name = "txt_syagai_dt"
        Me.txt_syagai_dt.Size = New System.Drawing.Size(142, 23)
        Me.txt_syagai_dt.TabIndex = 4
        '
        'cb_now1
        '
        Me.cb_now1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_now1.Location = New System.Drawing.Point(247, 105)
        Me.cb_now1.Name = "cb_now1"
        Me.cb_now1.Size = New System.Drawing.Size(41, 23)
        Me.cb_now1.TabIndex = 5
        Me.cb_now1.TabStop = False
        Me.cb_now1.Text = "Now"
        Me.cb_now1.UseVisualStyleBackColor = True
        '
        'txt_syagai_name
        '
        Me.txt_syagai_name.GetNonFormatText = ""
        Me.txt_syagai_name.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_syagai_name.Location = New System.Drawing.Point(269, 77)
        Me.txt_syagai_name.MaxLength = 30
        Me.txt_syagai_name.Name = "txt_syagai_name"
        Me.txt_syagai_name.OriginalText = ""
        Me.txt_syagai_name.Size = New System.Drawing.Size(162, 23)
        Me.txt_syagai_name.TabIndex = 3
        '
        'lbl_tempfile
        '
        Me.lbl_tempfile.Location = New System.Drawing.Point(130, 176)
        Me.lbl_tempfile.Name = "lbl_tempfile"
        Me.lbl_tempfile.Size = New System.Drawing.Size(301, 23)
        Me.lbl_tempfile.TabIndex = 19
        Me.lbl_tempfile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_cust_name
        '
        Me.lbl_cust_name.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_cust_name.Location = New System.Drawing.Point(6, 13)
        Me.lbl_cust_name.Name = "lbl_cust_name"
        Me.lbl_cust_name.Size = New System.Drawing.Size(414, 19)
        Me.lbl_cust_name.TabIndex = 52
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(346, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 23)
        Me.Label3.TabIndex = 51
        Me.Label3.Text = "№"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_no
        '
        Me.lbl_no.Location = New System.Drawing.Point(372, 43)
        Me.lbl_no.Name = "lbl_no"
        Me.lbl_no.Size = New System.Drawing.Size(64, 23)
        Me.lbl_no.TabIndex = 50
        Me.lbl_no.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cb_tenpu
        '
        Me.cb_tenpu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_tenpu.Location = New System.Drawing.Point(10, 167)
        Me.cb_tenpu.Name = "cb_tenpu"
        Me.cb_tenpu.Size = New System.Drawing.Size(114, 41)
        Me.cb_tenpu.TabIndex = 18
        Me.cb_tenpu.TabStop = False
        Me.cb_tenpu.Text = "ファイル添付"
        Me.cb_tenpu.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(5, 77)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 24)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "対応状況:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbo_status_syagai
        '
        Me.cbo_status_syagai.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_status_syagai.FormattingEnabled = True
        Me.cbo_status_syagai.Location = New System.Drawing.Point(103, 77)
        Me.cbo_status_syagai.Name = "cbo_status_syagai"
        Me.cbo_status_syagai.Size = New System.Drawing.Size(161, 24)
        Me.cbo_status_syagai.TabIndex = 2
        '
        'cb_calendar
        '
        Me.cb_calendar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_calendar.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_calendar.Location = New System.Drawing.Point(191, 43)
        Me.cb_calendar.Name = "cb_calendar"
        Me.cb_calendar.Size = New System.Drawing.Size(27, 23)
        Me.cb_calendar.TabIndex = 1
        Me.cb_calendar.TabStop = False
        Me.cb_calendar.Text = "▼"
        Me.cb_calendar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cb_calendar.UseVisualStyleBackColor = True
        '
        'txt_dt
        '
        Me.txt_dt.AvailableType = CType(160, ExTextBoxs.ExTextBox.EnumAvailableType)
        Me.txt_dt.Format = "yyyy/MM/dd"
        Me.txt_dt.GetNonFormatText = ""
        Me.txt_dt.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_dt.Location = New System.Drawing.Point(103, 43)
        Me.txt_dt.MaxLength = 8
        Me.txt_dt.Name = "txt_dt"
        Me.txt_dt.OriginalText = ""
        Me.txt_dt.Size = New System.Drawing.Size(88, 23)
        Me.txt_dt.TabIndex = 0
        Me.txt_dt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(5, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(98, 23)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "対応日:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Panel3, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.rtxt_taiou, 0, 1)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(450, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(484, 585)
        Me.TableLayoutPanel3.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.cb_ins_dt)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(478, 29)
        Me.Panel3.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(148, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(329, 22)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "←対応内容の最終行に現在の日付時刻を挿入します"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cb_ins_dt
        '
        Me.cb_ins_dt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_ins_dt.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_ins_dt.Location = New System.Drawing.Point(103, 2)
        Me.cb_ins_dt.Name = "cb_ins_dt"
        Me.cb_ins_dt.Size = New System.Drawing.Size(43, 25)
        Me.cb_ins_dt.TabIndex = 1
        Me.cb_ins_dt.TabStop = False
        Me.cb_ins_dt.Text = "Now"
        Me.cb_ins_dt.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(0, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "＜対応内容＞"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'rtxt_taiou
        '
        Me.rtxt_taiou.AutoWordSelection = True
        Me.rtxt_taiou.ContextMenuStrip = Me.ContextMenuStrip1
        Me.rtxt_taiou.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxt_taiou.HideSelection = False
        Me.rtxt_taiou.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.rtxt_taiou.Location = New System.Drawing.Point(3, 38)
        Me.rtxt_taiou.Name = "rtxt_taiou"
        Me.rtxt_taiou.Size = New System.Drawing.Size(478, 544)
        Me.rtxt_taiou.TabIndex = 0
        Me.rtxt_taiou.Text = ""
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.この単語を登録するToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(221, 26)
        '
        'この単語を登録するToolStripMenuItem
        '
        Me.この単語を登録するToolStripMenuItem.Name = "この単語を登録するToolStripMenuItem"
        Me.この単語を登録するToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.この単語を登録するToolStripMenuItem.Text = "この単語を登録する"
        '
        'frm_taiou_detail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(943, 654)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.KeyPreview = True
        Me.Name = "frm_taiou_detail"
        Me.Text = "受付対応詳細"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents cb_delete As System.Windows.Forms.Button
    Friend WithEvents cb_update As System.Windows.Forms.Button
    Friend WithEvents cb_new As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rtxt_taiou As System.Windows.Forms.RichTextBox
    Friend WithEvents cb_calendar As System.Windows.Forms.Button
    Friend WithEvents txt_dt As ExTextBoxs.ExTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbo_status_syagai As System.Windows.Forms.ComboBox
    Friend WithEvents cb_ins_dt As System.Windows.Forms.Button
    Friend WithEvents cb_tenpu As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl_no As System.Windows.Forms.Label
    Friend WithEvents lbl_cust_name As System.Windows.Forms.Label
    Friend WithEvents lbl_tempfile As System.Windows.Forms.Label
    Friend WithEvents txt_syagai_name As ExTextBoxs.ExTextBox
    Friend WithEvents cb_now1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_syagai_dt As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents flow_tango As GrapeCity.Win.Containers.GcFlowLayoutContainer
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents この単語を登録するToolStripMenuItem As ToolStripMenuItem
End Class
