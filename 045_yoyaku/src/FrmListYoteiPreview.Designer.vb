<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmListYoteiPreview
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
    Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
    Me.Panel1 = New System.Windows.Forms.Panel
    Me.cb_close = New System.Windows.Forms.Button
    Me.cb_lastpage = New System.Windows.Forms.Button
    Me.cb_nextpage = New System.Windows.Forms.Button
    Me.cb_previouspage = New System.Windows.Forms.Button
    Me.cb_firstpage = New System.Windows.Forms.Button
    Me.cb_zoom = New System.Windows.Forms.Button
    Me.cb_print = New System.Windows.Forms.Button
    Me.CrystalReportViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer
    Me.Panel3 = New System.Windows.Forms.Panel
    Me.rb_list = New System.Windows.Forms.RadioButton
    Me.mtb_y = New ExTextBoxs.ExTextBox
    Me.cb_search = New System.Windows.Forms.Button
    Me.Label7 = New System.Windows.Forms.Label
    Me.rb_cal = New System.Windows.Forms.RadioButton
    Me.mtb_ms = New ExTextBoxs.ExTextBox
    Me.Label6 = New System.Windows.Forms.Label
    Me.TableLayoutPanel1.SuspendLayout()
    Me.Panel1.SuspendLayout()
    Me.Panel3.SuspendLayout()
    Me.SuspendLayout()
    '
    'TableLayoutPanel1
    '
    Me.TableLayoutPanel1.ColumnCount = 1
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
    Me.TableLayoutPanel1.Controls.Add(Me.CrystalReportViewer1, 0, 2)
    Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 1)
    Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
    Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
    Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
    Me.TableLayoutPanel1.RowCount = 3
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 57.0!))
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 71.0!))
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 77.0!))
    Me.TableLayoutPanel1.Size = New System.Drawing.Size(1023, 681)
    Me.TableLayoutPanel1.TabIndex = 0
    '
    'Panel1
    '
    Me.Panel1.Controls.Add(Me.cb_close)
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
    Me.Panel1.Size = New System.Drawing.Size(1015, 49)
    Me.Panel1.TabIndex = 3
    '
    'cb_close
    '
    Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
    Me.cb_close.Dock = System.Windows.Forms.DockStyle.Right
    Me.cb_close.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cb_close.Location = New System.Drawing.Point(890, 0)
    Me.cb_close.Margin = New System.Windows.Forms.Padding(4)
    Me.cb_close.Name = "cb_close"
    Me.cb_close.Size = New System.Drawing.Size(125, 49)
    Me.cb_close.TabIndex = 5
    Me.cb_close.Text = "閉じる"
    Me.cb_close.UseVisualStyleBackColor = True
    '
    'cb_lastpage
    '
    Me.cb_lastpage.Cursor = System.Windows.Forms.Cursors.Hand
    Me.cb_lastpage.Dock = System.Windows.Forms.DockStyle.Left
    Me.cb_lastpage.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cb_lastpage.Location = New System.Drawing.Point(625, 0)
    Me.cb_lastpage.Margin = New System.Windows.Forms.Padding(4)
    Me.cb_lastpage.Name = "cb_lastpage"
    Me.cb_lastpage.Size = New System.Drawing.Size(125, 49)
    Me.cb_lastpage.TabIndex = 4
    Me.cb_lastpage.Text = "最後"
    Me.cb_lastpage.UseVisualStyleBackColor = True
    '
    'cb_nextpage
    '
    Me.cb_nextpage.Cursor = System.Windows.Forms.Cursors.Hand
    Me.cb_nextpage.Dock = System.Windows.Forms.DockStyle.Left
    Me.cb_nextpage.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cb_nextpage.Location = New System.Drawing.Point(500, 0)
    Me.cb_nextpage.Margin = New System.Windows.Forms.Padding(4)
    Me.cb_nextpage.Name = "cb_nextpage"
    Me.cb_nextpage.Size = New System.Drawing.Size(125, 49)
    Me.cb_nextpage.TabIndex = 3
    Me.cb_nextpage.Text = "次へ"
    Me.cb_nextpage.UseVisualStyleBackColor = True
    '
    'cb_previouspage
    '
    Me.cb_previouspage.Cursor = System.Windows.Forms.Cursors.Hand
    Me.cb_previouspage.Dock = System.Windows.Forms.DockStyle.Left
    Me.cb_previouspage.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cb_previouspage.Location = New System.Drawing.Point(375, 0)
    Me.cb_previouspage.Margin = New System.Windows.Forms.Padding(4)
    Me.cb_previouspage.Name = "cb_previouspage"
    Me.cb_previouspage.Size = New System.Drawing.Size(125, 49)
    Me.cb_previouspage.TabIndex = 2
    Me.cb_previouspage.Text = "前へ"
    Me.cb_previouspage.UseVisualStyleBackColor = True
    '
    'cb_firstpage
    '
    Me.cb_firstpage.Cursor = System.Windows.Forms.Cursors.Hand
    Me.cb_firstpage.Dock = System.Windows.Forms.DockStyle.Left
    Me.cb_firstpage.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cb_firstpage.Location = New System.Drawing.Point(250, 0)
    Me.cb_firstpage.Margin = New System.Windows.Forms.Padding(4)
    Me.cb_firstpage.Name = "cb_firstpage"
    Me.cb_firstpage.Size = New System.Drawing.Size(125, 49)
    Me.cb_firstpage.TabIndex = 1
    Me.cb_firstpage.Text = "最初"
    Me.cb_firstpage.UseVisualStyleBackColor = True
    '
    'cb_zoom
    '
    Me.cb_zoom.Cursor = System.Windows.Forms.Cursors.Hand
    Me.cb_zoom.Dock = System.Windows.Forms.DockStyle.Left
    Me.cb_zoom.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.cb_zoom.Location = New System.Drawing.Point(125, 0)
    Me.cb_zoom.Margin = New System.Windows.Forms.Padding(4)
    Me.cb_zoom.Name = "cb_zoom"
    Me.cb_zoom.Size = New System.Drawing.Size(125, 49)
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
    Me.cb_print.Size = New System.Drawing.Size(125, 49)
    Me.cb_print.TabIndex = 0
    Me.cb_print.Text = "印刷"
    Me.cb_print.UseVisualStyleBackColor = True
    '
    'CrystalReportViewer1
    '
    Me.CrystalReportViewer1.ActiveViewIndex = -1
    Me.CrystalReportViewer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.CrystalReportViewer1.DisplayGroupTree = False
    Me.CrystalReportViewer1.DisplayToolbar = False
    Me.CrystalReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.CrystalReportViewer1.EnableDrillDown = False
    Me.CrystalReportViewer1.Location = New System.Drawing.Point(4, 132)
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
    Me.CrystalReportViewer1.Size = New System.Drawing.Size(1015, 545)
    Me.CrystalReportViewer1.TabIndex = 2
    Me.CrystalReportViewer1.ViewTimeSelectionFormula = ""
    '
    'Panel3
    '
    Me.Panel3.Controls.Add(Me.rb_list)
    Me.Panel3.Controls.Add(Me.mtb_y)
    Me.Panel3.Controls.Add(Me.cb_search)
    Me.Panel3.Controls.Add(Me.Label7)
    Me.Panel3.Controls.Add(Me.rb_cal)
    Me.Panel3.Controls.Add(Me.mtb_ms)
    Me.Panel3.Controls.Add(Me.Label6)
    Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel3.Location = New System.Drawing.Point(0, 57)
    Me.Panel3.Margin = New System.Windows.Forms.Padding(0)
    Me.Panel3.Name = "Panel3"
    Me.Panel3.Size = New System.Drawing.Size(1023, 71)
    Me.Panel3.TabIndex = 0
    '
    'rb_list
    '
    Me.rb_list.AutoSize = True
    Me.rb_list.Location = New System.Drawing.Point(179, 8)
    Me.rb_list.Name = "rb_list"
    Me.rb_list.Size = New System.Drawing.Size(90, 20)
    Me.rb_list.TabIndex = 1
    Me.rb_list.TabStop = True
    Me.rb_list.Text = "一覧形式"
    Me.rb_list.UseVisualStyleBackColor = True
    '
    'mtb_y
    '
    Me.mtb_y.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
    Me.mtb_y.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.mtb_y.Format = "0000"
    Me.mtb_y.GetNonFormatText = ""
    Me.mtb_y.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.mtb_y.Location = New System.Drawing.Point(35, 34)
    Me.mtb_y.MaxLength = 4
    Me.mtb_y.Name = "mtb_y"
    Me.mtb_y.OriginalText = ""
    Me.mtb_y.Size = New System.Drawing.Size(39, 23)
    Me.mtb_y.TabIndex = 2
    Me.mtb_y.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'cb_search
    '
    Me.cb_search.Cursor = System.Windows.Forms.Cursors.Hand
    Me.cb_search.Location = New System.Drawing.Point(306, 25)
    Me.cb_search.Margin = New System.Windows.Forms.Padding(4)
    Me.cb_search.Name = "cb_search"
    Me.cb_search.Size = New System.Drawing.Size(125, 30)
    Me.cb_search.TabIndex = 4
    Me.cb_search.Text = "検索"
    Me.cb_search.UseVisualStyleBackColor = True
    '
    'Label7
    '
    Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label7.Location = New System.Drawing.Point(78, 36)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(19, 19)
    Me.Label7.TabIndex = 41
    Me.Label7.Text = "年"
    Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
    '
    'rb_cal
    '
    Me.rb_cal.AutoSize = True
    Me.rb_cal.Checked = True
    Me.rb_cal.Location = New System.Drawing.Point(35, 8)
    Me.rb_cal.Name = "rb_cal"
    Me.rb_cal.Size = New System.Drawing.Size(138, 20)
    Me.rb_cal.TabIndex = 0
    Me.rb_cal.TabStop = True
    Me.rb_cal.Text = "カレンダー形式"
    Me.rb_cal.UseVisualStyleBackColor = True
    '
    'mtb_ms
    '
    Me.mtb_ms.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
    Me.mtb_ms.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.mtb_ms.Format = "00"
    Me.mtb_ms.GetNonFormatText = ""
    Me.mtb_ms.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.mtb_ms.Location = New System.Drawing.Point(104, 34)
    Me.mtb_ms.MaxLength = 2
    Me.mtb_ms.Name = "mtb_ms"
    Me.mtb_ms.OriginalText = ""
    Me.mtb_ms.Size = New System.Drawing.Size(24, 23)
    Me.mtb_ms.TabIndex = 3
    Me.mtb_ms.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'Label6
    '
    Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label6.Location = New System.Drawing.Point(132, 36)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(19, 19)
    Me.Label6.TabIndex = 3
    Me.Label6.Text = "月"
    Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
    '
    'FrmListYoteiPreview
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(1023, 681)
    Me.Controls.Add(Me.TableLayoutPanel1)
    Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Margin = New System.Windows.Forms.Padding(4)
    Me.Name = "FrmListYoteiPreview"
    Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
    Me.TableLayoutPanel1.ResumeLayout(False)
    Me.Panel1.ResumeLayout(False)
    Me.Panel3.ResumeLayout(False)
    Me.Panel3.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Friend WithEvents cb_print As System.Windows.Forms.Button
  Friend WithEvents cb_lastpage As System.Windows.Forms.Button
  Friend WithEvents cb_nextpage As System.Windows.Forms.Button
  Friend WithEvents cb_previouspage As System.Windows.Forms.Button
  Friend WithEvents cb_firstpage As System.Windows.Forms.Button
  Friend WithEvents cb_close As System.Windows.Forms.Button
  Friend WithEvents cb_zoom As System.Windows.Forms.Button
  Friend WithEvents cb_search As System.Windows.Forms.Button
  Friend WithEvents rb_list As System.Windows.Forms.RadioButton
  Friend WithEvents rb_cal As System.Windows.Forms.RadioButton
  Friend WithEvents CrystalReportViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer
  Friend WithEvents Panel3 As System.Windows.Forms.Panel
  Friend WithEvents mtb_y As ExTextBoxs.ExTextBox
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents mtb_ms As ExTextBoxs.ExTextBox
  Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
