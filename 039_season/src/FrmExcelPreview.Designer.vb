<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmExcelPreview
    Inherits System.Windows.Forms.Form

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_lastpage = New System.Windows.Forms.Button()
        Me.cb_nextpage = New System.Windows.Forms.Button()
        Me.cb_previouspage = New System.Windows.Forms.Button()
        Me.cb_firstpage = New System.Windows.Forms.Button()
        Me.cb_zoom = New System.Windows.Forms.Button()
        Me.cb_print = New System.Windows.Forms.Button()
        Me.ViewerControl1 = New AdvanceSoftware.VBReport8.ViewerControl()
        Me.CellReport1 = New AdvanceSoftware.VBReport8.CellReport(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ViewerControl1, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 57.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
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
        Me.Panel1.TabIndex = 0
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_close.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(916, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(99, 49)
        Me.cb_close.TabIndex = 5
        Me.cb_close.Text = "閉じる"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_lastpage
        '
        Me.cb_lastpage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_lastpage.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_lastpage.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_lastpage.Location = New System.Drawing.Point(495, 0)
        Me.cb_lastpage.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_lastpage.Name = "cb_lastpage"
        Me.cb_lastpage.Size = New System.Drawing.Size(99, 49)
        Me.cb_lastpage.TabIndex = 4
        Me.cb_lastpage.Text = "最後"
        Me.cb_lastpage.UseVisualStyleBackColor = True
        '
        'cb_nextpage
        '
        Me.cb_nextpage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_nextpage.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_nextpage.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_nextpage.Location = New System.Drawing.Point(396, 0)
        Me.cb_nextpage.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_nextpage.Name = "cb_nextpage"
        Me.cb_nextpage.Size = New System.Drawing.Size(99, 49)
        Me.cb_nextpage.TabIndex = 3
        Me.cb_nextpage.Text = "次へ"
        Me.cb_nextpage.UseVisualStyleBackColor = True
        '
        'cb_previouspage
        '
        Me.cb_previouspage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_previouspage.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_previouspage.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_previouspage.Location = New System.Drawing.Point(297, 0)
        Me.cb_previouspage.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_previouspage.Name = "cb_previouspage"
        Me.cb_previouspage.Size = New System.Drawing.Size(99, 49)
        Me.cb_previouspage.TabIndex = 2
        Me.cb_previouspage.Text = "前へ"
        Me.cb_previouspage.UseVisualStyleBackColor = True
        '
        'cb_firstpage
        '
        Me.cb_firstpage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_firstpage.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_firstpage.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_firstpage.Location = New System.Drawing.Point(198, 0)
        Me.cb_firstpage.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_firstpage.Name = "cb_firstpage"
        Me.cb_firstpage.Size = New System.Drawing.Size(99, 49)
        Me.cb_firstpage.TabIndex = 1
        Me.cb_firstpage.Text = "最初"
        Me.cb_firstpage.UseVisualStyleBackColor = True
        '
        'cb_zoom
        '
        Me.cb_zoom.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_zoom.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_zoom.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_zoom.Location = New System.Drawing.Point(99, 0)
        Me.cb_zoom.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_zoom.Name = "cb_zoom"
        Me.cb_zoom.Size = New System.Drawing.Size(99, 49)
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
        Me.cb_print.Size = New System.Drawing.Size(99, 49)
        Me.cb_print.TabIndex = 0
        Me.cb_print.Text = "印刷"
        Me.cb_print.UseVisualStyleBackColor = True
        '
        'ViewerControl1
        '
        Me.ViewerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ViewerControl1.Enabled = False
        Me.ViewerControl1.Location = New System.Drawing.Point(4, 61)
        Me.ViewerControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.ViewerControl1.MinimumSize = New System.Drawing.Size(85, 85)
        Me.ViewerControl1.Name = "ViewerControl1"
        Me.ViewerControl1.ShowAllButton = False
        Me.ViewerControl1.ShowAsideButton = False
        Me.ViewerControl1.ShowFirstButton = False
        Me.ViewerControl1.ShowLastButton = False
        Me.ViewerControl1.ShowLengthwiseButton = False
        Me.ViewerControl1.ShowNextButton = False
        Me.ViewerControl1.ShowPrevButton = False
        Me.ViewerControl1.ShowPrintButton = False
        Me.ViewerControl1.ShowReportFrame = AdvanceSoftware.VBReport8.ReportFrame.None
        Me.ViewerControl1.ShowSaveButton = False
        Me.ViewerControl1.ShowToolBar = False
        Me.ViewerControl1.ShowZoomButton = False
        Me.ViewerControl1.Size = New System.Drawing.Size(1015, 616)
        Me.ViewerControl1.TabIndex = 3
        '
        'CellReport1
        '
        Me.CellReport1.TemporaryPath = Nothing
        '
        'BackgroundWorker1
        '
        '
        'FrmExcelPreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1023, 681)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmExcelPreview"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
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
    Friend WithEvents ViewerControl1 As AdvanceSoftware.VBReport8.ViewerControl
    Friend WithEvents CellReport1 As AdvanceSoftware.VBReport8.CellReport
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
End Class
