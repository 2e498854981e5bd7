<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_task_print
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.CrystalReportViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chk_taiou = New System.Windows.Forms.CheckBox()
        Me.cbo_print_kbn = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_tanto = New ExTextBoxs.ExTextBox()
        Me.gb_hiduke = New System.Windows.Forms.GroupBox()
        Me.txt_ms = New ExTextBoxs.ExTextBox()
        Me.txt_me = New ExTextBoxs.ExTextBox()
        Me.cb_calendar_e = New System.Windows.Forms.Button()
        Me.txt_dte = New ExTextBoxs.ExTextBox()
        Me.txt_y = New ExTextBoxs.ExTextBox()
        Me.cb_calendar_s = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_dts = New ExTextBoxs.ExTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.rb_dt2 = New System.Windows.Forms.RadioButton()
        Me.rb_dt1 = New System.Windows.Forms.RadioButton()
        Me.cb_search = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_print = New System.Windows.Forms.Button()
        Me.cb_zoom = New System.Windows.Forms.Button()
        Me.cb_lastpage = New System.Windows.Forms.Button()
        Me.cb_nextpage = New System.Windows.Forms.Button()
        Me.cb_previouspage = New System.Windows.Forms.Button()
        Me.cb_firstpage = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.gb_hiduke.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.CrystalReportViewer1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 59.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 99.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1023, 681)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'CrystalReportViewer1
        '
        Me.CrystalReportViewer1.ActiveViewIndex = -1
        Me.CrystalReportViewer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CrystalReportViewer1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CrystalReportViewer1.DisplayToolbar = False
        Me.CrystalReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CrystalReportViewer1.EnableDrillDown = False
        Me.CrystalReportViewer1.Location = New System.Drawing.Point(4, 162)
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
        Me.CrystalReportViewer1.Size = New System.Drawing.Size(1015, 515)
        Me.CrystalReportViewer1.TabIndex = 1
        Me.CrystalReportViewer1.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
        Me.CrystalReportViewer1.ViewTimeSelectionFormula = ""
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.chk_taiou)
        Me.Panel2.Controls.Add(Me.cbo_print_kbn)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.txt_tanto)
        Me.Panel2.Controls.Add(Me.gb_hiduke)
        Me.Panel2.Controls.Add(Me.cb_search)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 62)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1017, 93)
        Me.Panel2.TabIndex = 0
        '
        'chk_taiou
        '
        Me.chk_taiou.Location = New System.Drawing.Point(578, 20)
        Me.chk_taiou.Name = "chk_taiou"
        Me.chk_taiou.Size = New System.Drawing.Size(187, 24)
        Me.chk_taiou.TabIndex = 2
        Me.chk_taiou.Text = "顧客対応情報を含める"
        Me.chk_taiou.UseVisualStyleBackColor = True
        '
        'cbo_print_kbn
        '
        Me.cbo_print_kbn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_print_kbn.FormattingEnabled = True
        Me.cbo_print_kbn.Items.AddRange(New Object() {"予定表", "3年分比較予定表", "顧客対応一覧"})
        Me.cbo_print_kbn.Location = New System.Drawing.Point(409, 20)
        Me.cbo_print_kbn.Name = "cbo_print_kbn"
        Me.cbo_print_kbn.Size = New System.Drawing.Size(152, 24)
        Me.cbo_print_kbn.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(324, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(82, 24)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "印刷種類:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(324, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 21)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "担当名:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_tanto
        '
        Me.txt_tanto.GetNonFormatText = ""
        Me.txt_tanto.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_tanto.Location = New System.Drawing.Point(409, 60)
        Me.txt_tanto.MaxLength = 50
        Me.txt_tanto.Name = "txt_tanto"
        Me.txt_tanto.OriginalBackColor = System.Drawing.Color.White
        Me.txt_tanto.OriginalText = ""
        Me.txt_tanto.Size = New System.Drawing.Size(252, 23)
        Me.txt_tanto.TabIndex = 3
        '
        'gb_hiduke
        '
        Me.gb_hiduke.Controls.Add(Me.txt_ms)
        Me.gb_hiduke.Controls.Add(Me.txt_me)
        Me.gb_hiduke.Controls.Add(Me.cb_calendar_e)
        Me.gb_hiduke.Controls.Add(Me.txt_dte)
        Me.gb_hiduke.Controls.Add(Me.txt_y)
        Me.gb_hiduke.Controls.Add(Me.cb_calendar_s)
        Me.gb_hiduke.Controls.Add(Me.Label5)
        Me.gb_hiduke.Controls.Add(Me.txt_dts)
        Me.gb_hiduke.Controls.Add(Me.Label4)
        Me.gb_hiduke.Controls.Add(Me.Label3)
        Me.gb_hiduke.Controls.Add(Me.Label2)
        Me.gb_hiduke.Controls.Add(Me.Label6)
        Me.gb_hiduke.Controls.Add(Me.rb_dt2)
        Me.gb_hiduke.Controls.Add(Me.rb_dt1)
        Me.gb_hiduke.ForeColor = System.Drawing.Color.Black
        Me.gb_hiduke.Location = New System.Drawing.Point(9, 6)
        Me.gb_hiduke.Name = "gb_hiduke"
        Me.gb_hiduke.Size = New System.Drawing.Size(306, 86)
        Me.gb_hiduke.TabIndex = 0
        Me.gb_hiduke.TabStop = False
        Me.gb_hiduke.Text = "表示日付を指定して下さい"
        '
        'txt_ms
        '
        Me.txt_ms.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txt_ms.Enabled = False
        Me.txt_ms.Format = "00"
        Me.txt_ms.GetNonFormatText = "01"
        Me.txt_ms.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_ms.Location = New System.Drawing.Point(97, 22)
        Me.txt_ms.MaxLength = 2
        Me.txt_ms.Name = "txt_ms"
        Me.txt_ms.OriginalBackColor = System.Drawing.Color.White
        Me.txt_ms.OriginalText = "01"
        Me.txt_ms.Size = New System.Drawing.Size(26, 23)
        Me.txt_ms.TabIndex = 2
        Me.txt_ms.Text = "01"
        Me.txt_ms.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_me
        '
        Me.txt_me.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txt_me.Enabled = False
        Me.txt_me.Format = "00"
        Me.txt_me.GetNonFormatText = "01"
        Me.txt_me.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_me.Location = New System.Drawing.Point(182, 22)
        Me.txt_me.MaxLength = 2
        Me.txt_me.Name = "txt_me"
        Me.txt_me.OriginalBackColor = System.Drawing.Color.White
        Me.txt_me.OriginalText = "01"
        Me.txt_me.Size = New System.Drawing.Size(26, 23)
        Me.txt_me.TabIndex = 3
        Me.txt_me.Text = "01"
        Me.txt_me.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cb_calendar_e
        '
        Me.cb_calendar_e.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_calendar_e.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_calendar_e.Location = New System.Drawing.Point(270, 54)
        Me.cb_calendar_e.Name = "cb_calendar_e"
        Me.cb_calendar_e.Size = New System.Drawing.Size(27, 23)
        Me.cb_calendar_e.TabIndex = 9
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
        Me.txt_dte.Location = New System.Drawing.Point(182, 54)
        Me.txt_dte.MaxLength = 8
        Me.txt_dte.Name = "txt_dte"
        Me.txt_dte.OriginalBackColor = System.Drawing.Color.White
        Me.txt_dte.OriginalText = ""
        Me.txt_dte.Size = New System.Drawing.Size(88, 23)
        Me.txt_dte.TabIndex = 8
        Me.txt_dte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_y
        '
        Me.txt_y.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Date
        Me.txt_y.Enabled = False
        Me.txt_y.Format = "yyyy"
        Me.txt_y.GetNonFormatText = "2009"
        Me.txt_y.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_y.Location = New System.Drawing.Point(29, 22)
        Me.txt_y.MaxLength = 4
        Me.txt_y.Name = "txt_y"
        Me.txt_y.OriginalBackColor = System.Drawing.Color.White
        Me.txt_y.OriginalText = "2009"
        Me.txt_y.Size = New System.Drawing.Size(40, 23)
        Me.txt_y.TabIndex = 1
        Me.txt_y.Text = "2009"
        Me.txt_y.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cb_calendar_s
        '
        Me.cb_calendar_s.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_calendar_s.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_calendar_s.Location = New System.Drawing.Point(117, 54)
        Me.cb_calendar_s.Name = "cb_calendar_s"
        Me.cb_calendar_s.Size = New System.Drawing.Size(27, 23)
        Me.cb_calendar_s.TabIndex = 6
        Me.cb_calendar_s.TabStop = False
        Me.cb_calendar_s.Text = "▼"
        Me.cb_calendar_s.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cb_calendar_s.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(148, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 19)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "～"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txt_dts
        '
        Me.txt_dts.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Date
        Me.txt_dts.Format = "yyyy/MM/dd"
        Me.txt_dts.GetNonFormatText = ""
        Me.txt_dts.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_dts.Location = New System.Drawing.Point(29, 54)
        Me.txt_dts.MaxLength = 8
        Me.txt_dts.Name = "txt_dts"
        Me.txt_dts.OriginalBackColor = System.Drawing.Color.White
        Me.txt_dts.OriginalText = ""
        Me.txt_dts.Size = New System.Drawing.Size(88, 23)
        Me.txt_dts.TabIndex = 5
        Me.txt_dts.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(210, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(19, 19)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "月"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(148, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 19)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "～"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(126, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(19, 19)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "月"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(72, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(19, 19)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "年"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'rb_dt2
        '
        Me.rb_dt2.AutoSize = True
        Me.rb_dt2.Checked = True
        Me.rb_dt2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb_dt2.Location = New System.Drawing.Point(9, 59)
        Me.rb_dt2.Name = "rb_dt2"
        Me.rb_dt2.Size = New System.Drawing.Size(14, 13)
        Me.rb_dt2.TabIndex = 4
        Me.rb_dt2.TabStop = True
        Me.rb_dt2.UseVisualStyleBackColor = True
        '
        'rb_dt1
        '
        Me.rb_dt1.AutoSize = True
        Me.rb_dt1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb_dt1.Location = New System.Drawing.Point(9, 27)
        Me.rb_dt1.Name = "rb_dt1"
        Me.rb_dt1.Size = New System.Drawing.Size(14, 13)
        Me.rb_dt1.TabIndex = 0
        Me.rb_dt1.UseVisualStyleBackColor = True
        '
        'cb_search
        '
        Me.cb_search.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_search.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_search.Location = New System.Drawing.Point(688, 52)
        Me.cb_search.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_search.Name = "cb_search"
        Me.cb_search.Size = New System.Drawing.Size(138, 37)
        Me.cb_search.TabIndex = 4
        Me.cb_search.Text = "検索"
        Me.cb_search.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_close)
        Me.Panel1.Controls.Add(Me.cb_print)
        Me.Panel1.Controls.Add(Me.cb_zoom)
        Me.Panel1.Controls.Add(Me.cb_lastpage)
        Me.Panel1.Controls.Add(Me.cb_nextpage)
        Me.Panel1.Controls.Add(Me.cb_previouspage)
        Me.Panel1.Controls.Add(Me.cb_firstpage)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel1.Location = New System.Drawing.Point(4, 4)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1015, 51)
        Me.Panel1.TabIndex = 2
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Location = New System.Drawing.Point(750, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 51)
        Me.cb_close.TabIndex = 5
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_print
        '
        Me.cb_print.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_print.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_print.Location = New System.Drawing.Point(625, 0)
        Me.cb_print.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_print.Name = "cb_print"
        Me.cb_print.Size = New System.Drawing.Size(125, 51)
        Me.cb_print.TabIndex = 0
        Me.cb_print.Text = "印刷"
        Me.cb_print.UseVisualStyleBackColor = True
        '
        'cb_zoom
        '
        Me.cb_zoom.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_zoom.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_zoom.Location = New System.Drawing.Point(500, 0)
        Me.cb_zoom.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_zoom.Name = "cb_zoom"
        Me.cb_zoom.Size = New System.Drawing.Size(125, 51)
        Me.cb_zoom.TabIndex = 7
        Me.cb_zoom.Text = "倍率変更"
        Me.cb_zoom.UseVisualStyleBackColor = True
        '
        'cb_lastpage
        '
        Me.cb_lastpage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_lastpage.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_lastpage.Location = New System.Drawing.Point(375, 0)
        Me.cb_lastpage.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_lastpage.Name = "cb_lastpage"
        Me.cb_lastpage.Size = New System.Drawing.Size(125, 51)
        Me.cb_lastpage.TabIndex = 4
        Me.cb_lastpage.Text = "最終ページ"
        Me.cb_lastpage.UseVisualStyleBackColor = True
        '
        'cb_nextpage
        '
        Me.cb_nextpage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_nextpage.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_nextpage.Location = New System.Drawing.Point(250, 0)
        Me.cb_nextpage.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_nextpage.Name = "cb_nextpage"
        Me.cb_nextpage.Size = New System.Drawing.Size(125, 51)
        Me.cb_nextpage.TabIndex = 3
        Me.cb_nextpage.Text = "次ページ"
        Me.cb_nextpage.UseVisualStyleBackColor = True
        '
        'cb_previouspage
        '
        Me.cb_previouspage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_previouspage.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_previouspage.Location = New System.Drawing.Point(125, 0)
        Me.cb_previouspage.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_previouspage.Name = "cb_previouspage"
        Me.cb_previouspage.Size = New System.Drawing.Size(125, 51)
        Me.cb_previouspage.TabIndex = 2
        Me.cb_previouspage.Text = "前ページ"
        Me.cb_previouspage.UseVisualStyleBackColor = True
        '
        'cb_firstpage
        '
        Me.cb_firstpage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_firstpage.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_firstpage.Location = New System.Drawing.Point(0, 0)
        Me.cb_firstpage.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_firstpage.Name = "cb_firstpage"
        Me.cb_firstpage.Size = New System.Drawing.Size(125, 51)
        Me.cb_firstpage.TabIndex = 1
        Me.cb_firstpage.Text = "先頭ページ"
        Me.cb_firstpage.UseVisualStyleBackColor = True
        '
        'Frm_task_print
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1023, 681)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm_task_print"
        Me.Text = " "
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.gb_hiduke.ResumeLayout(False)
        Me.gb_hiduke.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents CrystalReportViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents cb_search As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents gb_hiduke As System.Windows.Forms.GroupBox
    Friend WithEvents cb_calendar_e As System.Windows.Forms.Button
    Friend WithEvents txt_dte As ExTextBoxs.ExTextBox
    Friend WithEvents cb_calendar_s As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_dts As ExTextBoxs.ExTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents rb_dt2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_dt1 As System.Windows.Forms.RadioButton
    Friend WithEvents txt_ms As ExTextBoxs.ExTextBox
    Friend WithEvents txt_me As ExTextBoxs.ExTextBox
    Friend WithEvents txt_y As ExTextBoxs.ExTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_tanto As ExTextBoxs.ExTextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents cb_print As System.Windows.Forms.Button
    Friend WithEvents cb_zoom As System.Windows.Forms.Button
    Friend WithEvents cb_lastpage As System.Windows.Forms.Button
    Friend WithEvents cb_nextpage As System.Windows.Forms.Button
    Friend WithEvents cb_previouspage As System.Windows.Forms.Button
    Friend WithEvents cb_firstpage As System.Windows.Forms.Button
    Friend WithEvents chk_taiou As System.Windows.Forms.CheckBox
    Friend WithEvents cbo_print_kbn As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
