<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmListPreview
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmListPreview))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_nohindt = New System.Windows.Forms.Button()
        Me.cb_biko = New System.Windows.Forms.Button()
        Me.cb_lastpage = New System.Windows.Forms.Button()
        Me.cb_nextpage = New System.Windows.Forms.Button()
        Me.cb_previouspage = New System.Windows.Forms.Button()
        Me.cb_firstpage = New System.Windows.Forms.Button()
        Me.cb_zoom = New System.Windows.Forms.Button()
        Me.cb_print = New System.Windows.Forms.Button()
        Me.CrystalReportViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cb_search = New System.Windows.Forms.Button()
        Me.cb_calendar_e = New System.Windows.Forms.Button()
        Me.txt_dte = New ExTextBoxs.ExTextBox()
        Me.cb_calendar_s = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_dts = New ExTextBoxs.ExTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.chk_mitei = New GrapeCity.Win.Buttons.GcCheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rb_kana = New System.Windows.Forms.RadioButton()
        Me.rb_yotei = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rb_all = New System.Windows.Forms.RadioButton()
        Me.rb_mihassou = New System.Windows.Forms.RadioButton()
        Me.rb_hassou = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.CrystalReportViewer1, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 57.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 89.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1008, 681)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_close)
        Me.Panel1.Controls.Add(Me.cb_nohindt)
        Me.Panel1.Controls.Add(Me.cb_biko)
        Me.Panel1.Controls.Add(Me.cb_lastpage)
        Me.Panel1.Controls.Add(Me.cb_nextpage)
        Me.Panel1.Controls.Add(Me.cb_previouspage)
        Me.Panel1.Controls.Add(Me.cb_firstpage)
        Me.Panel1.Controls.Add(Me.cb_zoom)
        Me.Panel1.Controls.Add(Me.cb_print)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(4, 4)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1000, 49)
        Me.Panel1.TabIndex = 3
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(880, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(110, 49)
        Me.cb_close.TabIndex = 5
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_nohindt
        '
        Me.cb_nohindt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_nohindt.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_nohindt.Location = New System.Drawing.Point(770, 0)
        Me.cb_nohindt.Name = "cb_nohindt"
        Me.cb_nohindt.Size = New System.Drawing.Size(110, 49)
        Me.cb_nohindt.TabIndex = 46
        Me.cb_nohindt.TabStop = False
        Me.cb_nohindt.Text = "印刷設定"
        Me.cb_nohindt.UseVisualStyleBackColor = True
        Me.cb_nohindt.Visible = False
        '
        'cb_biko
        '
        Me.cb_biko.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_biko.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_biko.Location = New System.Drawing.Point(660, 0)
        Me.cb_biko.Name = "cb_biko"
        Me.cb_biko.Size = New System.Drawing.Size(110, 49)
        Me.cb_biko.TabIndex = 45
        Me.cb_biko.TabStop = False
        Me.cb_biko.Text = "備考入力"
        Me.cb_biko.UseVisualStyleBackColor = True
        Me.cb_biko.Visible = False
        '
        'cb_lastpage
        '
        Me.cb_lastpage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_lastpage.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_lastpage.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_lastpage.Location = New System.Drawing.Point(550, 0)
        Me.cb_lastpage.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_lastpage.Name = "cb_lastpage"
        Me.cb_lastpage.Size = New System.Drawing.Size(110, 49)
        Me.cb_lastpage.TabIndex = 4
        Me.cb_lastpage.Text = "最後"
        Me.cb_lastpage.UseVisualStyleBackColor = True
        '
        'cb_nextpage
        '
        Me.cb_nextpage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_nextpage.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_nextpage.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_nextpage.Location = New System.Drawing.Point(440, 0)
        Me.cb_nextpage.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_nextpage.Name = "cb_nextpage"
        Me.cb_nextpage.Size = New System.Drawing.Size(110, 49)
        Me.cb_nextpage.TabIndex = 3
        Me.cb_nextpage.Text = "次へ"
        Me.cb_nextpage.UseVisualStyleBackColor = True
        '
        'cb_previouspage
        '
        Me.cb_previouspage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_previouspage.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_previouspage.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_previouspage.Location = New System.Drawing.Point(330, 0)
        Me.cb_previouspage.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_previouspage.Name = "cb_previouspage"
        Me.cb_previouspage.Size = New System.Drawing.Size(110, 49)
        Me.cb_previouspage.TabIndex = 2
        Me.cb_previouspage.Text = "前へ"
        Me.cb_previouspage.UseVisualStyleBackColor = True
        '
        'cb_firstpage
        '
        Me.cb_firstpage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_firstpage.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_firstpage.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_firstpage.Location = New System.Drawing.Point(220, 0)
        Me.cb_firstpage.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_firstpage.Name = "cb_firstpage"
        Me.cb_firstpage.Size = New System.Drawing.Size(110, 49)
        Me.cb_firstpage.TabIndex = 1
        Me.cb_firstpage.Text = "最初"
        Me.cb_firstpage.UseVisualStyleBackColor = True
        '
        'cb_zoom
        '
        Me.cb_zoom.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_zoom.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_zoom.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_zoom.Location = New System.Drawing.Point(110, 0)
        Me.cb_zoom.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_zoom.Name = "cb_zoom"
        Me.cb_zoom.Size = New System.Drawing.Size(110, 49)
        Me.cb_zoom.TabIndex = 7
        Me.cb_zoom.Text = "倍率変更"
        Me.cb_zoom.UseVisualStyleBackColor = True
        '
        'cb_print
        '
        Me.cb_print.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_print.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_print.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_print.Location = New System.Drawing.Point(0, 0)
        Me.cb_print.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_print.Name = "cb_print"
        Me.cb_print.Size = New System.Drawing.Size(110, 49)
        Me.cb_print.TabIndex = 0
        Me.cb_print.Text = "印刷"
        Me.cb_print.UseVisualStyleBackColor = True
        '
        'CrystalReportViewer1
        '
        Me.CrystalReportViewer1.ActiveViewIndex = -1
        Me.CrystalReportViewer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CrystalReportViewer1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CrystalReportViewer1.DisplayToolbar = False
        Me.CrystalReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CrystalReportViewer1.EnableDrillDown = False
        Me.CrystalReportViewer1.Location = New System.Drawing.Point(4, 149)
        Me.CrystalReportViewer1.Margin = New System.Windows.Forms.Padding(4)
        Me.CrystalReportViewer1.Name = "CrystalReportViewer1"
        Me.CrystalReportViewer1.SelectionFormula = ""
        Me.CrystalReportViewer1.ShowCloseButton = False
        Me.CrystalReportViewer1.ShowExportButton = False
        Me.CrystalReportViewer1.ShowGotoPageButton = False
        Me.CrystalReportViewer1.ShowGroupTreeButton = False
        Me.CrystalReportViewer1.ShowPageNavigateButtons = False
        Me.CrystalReportViewer1.ShowPrintButton = False
        Me.CrystalReportViewer1.ShowRefreshButton = False
        Me.CrystalReportViewer1.ShowTextSearchButton = False
        Me.CrystalReportViewer1.ShowZoomButton = False
        Me.CrystalReportViewer1.Size = New System.Drawing.Size(1000, 528)
        Me.CrystalReportViewer1.TabIndex = 2
        Me.CrystalReportViewer1.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
        Me.CrystalReportViewer1.ViewTimeSelectionFormula = ""
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb_search)
        Me.Panel2.Controls.Add(Me.cb_calendar_e)
        Me.Panel2.Controls.Add(Me.txt_dte)
        Me.Panel2.Controls.Add(Me.cb_calendar_s)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.txt_dts)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 110)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1002, 32)
        Me.Panel2.TabIndex = 1
        '
        'cb_search
        '
        Me.cb_search.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_search.Location = New System.Drawing.Point(387, 2)
        Me.cb_search.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_search.Name = "cb_search"
        Me.cb_search.Size = New System.Drawing.Size(125, 30)
        Me.cb_search.TabIndex = 3
        Me.cb_search.Text = "検索"
        Me.cb_search.UseVisualStyleBackColor = True
        '
        'cb_calendar_e
        '
        Me.cb_calendar_e.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_calendar_e.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_calendar_e.Location = New System.Drawing.Point(344, 5)
        Me.cb_calendar_e.Name = "cb_calendar_e"
        Me.cb_calendar_e.Size = New System.Drawing.Size(27, 23)
        Me.cb_calendar_e.TabIndex = 29
        Me.cb_calendar_e.TabStop = False
        Me.cb_calendar_e.Text = "▼"
        Me.cb_calendar_e.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cb_calendar_e.UseVisualStyleBackColor = True
        '
        'txt_dte
        '
        Me.txt_dte.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Date
        Me.txt_dte.Format = "yyyy/MM/dd"
        Me.txt_dte.GetNonFormatText = ""
        Me.txt_dte.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_dte.Location = New System.Drawing.Point(256, 5)
        Me.txt_dte.MaxLength = 8
        Me.txt_dte.Name = "txt_dte"
        Me.txt_dte.OriginalBackColor = System.Drawing.Color.White
        Me.txt_dte.OriginalText = ""
        Me.txt_dte.Size = New System.Drawing.Size(88, 23)
        Me.txt_dte.TabIndex = 2
        Me.txt_dte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cb_calendar_s
        '
        Me.cb_calendar_s.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_calendar_s.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_calendar_s.Location = New System.Drawing.Point(191, 5)
        Me.cb_calendar_s.Name = "cb_calendar_s"
        Me.cb_calendar_s.Size = New System.Drawing.Size(27, 23)
        Me.cb_calendar_s.TabIndex = 27
        Me.cb_calendar_s.TabStop = False
        Me.cb_calendar_s.Text = "▼"
        Me.cb_calendar_s.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cb_calendar_s.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(222, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 19)
        Me.Label5.TabIndex = 30
        Me.Label5.Text = "～"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txt_dts
        '
        Me.txt_dts.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Date
        Me.txt_dts.Format = "yyyy/MM/dd"
        Me.txt_dts.GetNonFormatText = ""
        Me.txt_dts.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_dts.Location = New System.Drawing.Point(103, 5)
        Me.txt_dts.MaxLength = 8
        Me.txt_dts.Name = "txt_dts"
        Me.txt_dts.OriginalBackColor = System.Drawing.Color.White
        Me.txt_dts.OriginalText = ""
        Me.txt_dts.Size = New System.Drawing.Size(88, 23)
        Me.txt_dts.TabIndex = 1
        Me.txt_dts.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(3, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 23)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "発送日:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.chk_mitei)
        Me.Panel3.Controls.Add(Me.GroupBox2)
        Me.Panel3.Controls.Add(Me.GroupBox1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 60)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1002, 44)
        Me.Panel3.TabIndex = 0
        '
        'chk_mitei
        '
        Me.chk_mitei.CheckMark.CheckedHoverImage = CType(resources.GetObject("chk_mitei.CheckMark.CheckedHoverImage"), System.Drawing.Image)
        Me.chk_mitei.CheckMark.CheckedNormalImage = CType(resources.GetObject("chk_mitei.CheckMark.CheckedNormalImage"), System.Drawing.Image)
        Me.chk_mitei.CheckMark.CheckedPressedImage = CType(resources.GetObject("chk_mitei.CheckMark.CheckedPressedImage"), System.Drawing.Image)
        Me.chk_mitei.CheckMark.UncheckedHoverImage = CType(resources.GetObject("chk_mitei.CheckMark.UncheckedHoverImage"), System.Drawing.Image)
        Me.chk_mitei.CheckMark.UncheckedNormalImage = CType(resources.GetObject("chk_mitei.CheckMark.UncheckedNormalImage"), System.Drawing.Image)
        Me.chk_mitei.CheckMark.UncheckedPressedImage = CType(resources.GetObject("chk_mitei.CheckMark.UncheckedPressedImage"), System.Drawing.Image)
        Me.chk_mitei.CheckMarkSize = New System.Drawing.Size(30, 30)
        Me.chk_mitei.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chk_mitei.Location = New System.Drawing.Point(515, 10)
        Me.chk_mitei.Name = "chk_mitei"
        Me.chk_mitei.Size = New System.Drawing.Size(271, 31)
        Me.chk_mitei.TabIndex = 24
        Me.chk_mitei.Text = "発送予定日が未定者も含める"
        Me.chk_mitei.UseVisualStyleBackColor = True
        Me.chk_mitei.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rb_kana)
        Me.GroupBox2.Controls.Add(Me.rb_yotei)
        Me.GroupBox2.Location = New System.Drawing.Point(277, 1)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(222, 41)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Visible = False
        '
        'rb_kana
        '
        Me.rb_kana.AutoSize = True
        Me.rb_kana.Location = New System.Drawing.Point(137, 15)
        Me.rb_kana.Name = "rb_kana"
        Me.rb_kana.Size = New System.Drawing.Size(74, 20)
        Me.rb_kana.TabIndex = 1
        Me.rb_kana.Text = "カナ順"
        Me.rb_kana.UseVisualStyleBackColor = True
        '
        'rb_yotei
        '
        Me.rb_yotei.AutoSize = True
        Me.rb_yotei.Checked = True
        Me.rb_yotei.Location = New System.Drawing.Point(9, 15)
        Me.rb_yotei.Name = "rb_yotei"
        Me.rb_yotei.Size = New System.Drawing.Size(122, 20)
        Me.rb_yotei.TabIndex = 0
        Me.rb_yotei.TabStop = True
        Me.rb_yotei.Text = "発送予定日順"
        Me.rb_yotei.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rb_all)
        Me.GroupBox1.Controls.Add(Me.rb_mihassou)
        Me.GroupBox1.Controls.Add(Me.rb_hassou)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(243, 41)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'rb_all
        '
        Me.rb_all.AutoSize = True
        Me.rb_all.Location = New System.Drawing.Point(169, 15)
        Me.rb_all.Name = "rb_all"
        Me.rb_all.Size = New System.Drawing.Size(58, 20)
        Me.rb_all.TabIndex = 2
        Me.rb_all.Text = "全件"
        Me.rb_all.UseVisualStyleBackColor = True
        '
        'rb_mihassou
        '
        Me.rb_mihassou.AutoSize = True
        Me.rb_mihassou.Location = New System.Drawing.Point(89, 15)
        Me.rb_mihassou.Name = "rb_mihassou"
        Me.rb_mihassou.Size = New System.Drawing.Size(74, 20)
        Me.rb_mihassou.TabIndex = 1
        Me.rb_mihassou.Text = "未発送"
        Me.rb_mihassou.UseVisualStyleBackColor = True
        '
        'rb_hassou
        '
        Me.rb_hassou.AutoSize = True
        Me.rb_hassou.Checked = True
        Me.rb_hassou.Location = New System.Drawing.Point(9, 15)
        Me.rb_hassou.Name = "rb_hassou"
        Me.rb_hassou.Size = New System.Drawing.Size(74, 20)
        Me.rb_hassou.TabIndex = 0
        Me.rb_hassou.TabStop = True
        Me.rb_hassou.Text = "発送済"
        Me.rb_hassou.UseVisualStyleBackColor = True
        '
        'FrmListPreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 681)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmListPreview"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents cb_print As Button
    Friend WithEvents cb_lastpage As Button
    Friend WithEvents cb_nextpage As Button
    Friend WithEvents cb_previouspage As Button
    Friend WithEvents cb_firstpage As Button
    Friend WithEvents cb_close As Button
    Friend WithEvents cb_zoom As Button
    Friend WithEvents Panel2 As Panel
    Friend WithEvents cb_search As Button
    Friend WithEvents cb_calendar_e As Button
    Friend WithEvents txt_dte As ExTextBoxs.ExTextBox
    Friend WithEvents cb_calendar_s As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents txt_dts As ExTextBoxs.ExTextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents rb_all As RadioButton
    Friend WithEvents rb_mihassou As RadioButton
    Friend WithEvents rb_hassou As RadioButton
    Friend WithEvents CrystalReportViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents Panel3 As Panel
    Friend WithEvents cb_biko As Button
    Friend WithEvents cb_nohindt As Button
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents rb_kana As RadioButton
    Friend WithEvents rb_yotei As RadioButton
    Friend WithEvents chk_mitei As GrapeCity.Win.Buttons.GcCheckBox
End Class
