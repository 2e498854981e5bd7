<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GcMultiRowResizePolicy1 As cmn.GcMultiRowResizePolicy = New cmn.GcMultiRowResizePolicy()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cb_list = New System.Windows.Forms.Button()
        Me.cmb_dentype = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_print = New System.Windows.Forms.Button()
        Me.cb_save = New System.Windows.Forms.Button()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.PrintPreviewControl1 = New System.Windows.Forms.PrintPreviewControl()
        Me.GcResize1 = New GrapeCity.Win.Components.GcResize(Me.components)
        Me.GcMultiRow1 = New GrapeCity.Win.MultiRow.GcMultiRow()
        Me.Mu_meisai1 = New FixDenPosition.mu_meisai()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GcMultiRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 61.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 72.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(575, 790)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.GcMultiRow1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 133)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(575, 657)
        Me.Panel3.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb_list)
        Me.Panel2.Controls.Add(Me.cmb_dentype)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 61)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(575, 72)
        Me.Panel2.TabIndex = 1
        '
        'cb_list
        '
        Me.cb_list.Location = New System.Drawing.Point(437, 13)
        Me.cb_list.Name = "cb_list"
        Me.cb_list.Size = New System.Drawing.Size(119, 45)
        Me.cb_list.TabIndex = 1
        Me.cb_list.Text = "表示"
        Me.cb_list.UseVisualStyleBackColor = True
        '
        'cmb_dentype
        '
        Me.cmb_dentype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_dentype.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_dentype.FormattingEnabled = True
        Me.cmb_dentype.Location = New System.Drawing.Point(12, 19)
        Me.cmb_dentype.Name = "cmb_dentype"
        Me.cmb_dentype.Size = New System.Drawing.Size(419, 29)
        Me.cmb_dentype.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_close)
        Me.Panel1.Controls.Add(Me.cb_print)
        Me.Panel1.Controls.Add(Me.cb_save)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(575, 61)
        Me.Panel1.TabIndex = 0
        '
        'cb_close
        '
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Location = New System.Drawing.Point(242, 0)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(121, 61)
        Me.cb_close.TabIndex = 2
        Me.cb_close.Text = "閉じる"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_print
        '
        Me.cb_print.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_print.Location = New System.Drawing.Point(121, 0)
        Me.cb_print.Name = "cb_print"
        Me.cb_print.Size = New System.Drawing.Size(121, 61)
        Me.cb_print.TabIndex = 1
        Me.cb_print.Text = "テスト印字"
        Me.cb_print.UseVisualStyleBackColor = True
        '
        'cb_save
        '
        Me.cb_save.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_save.Location = New System.Drawing.Point(0, 0)
        Me.cb_save.Name = "cb_save"
        Me.cb_save.Size = New System.Drawing.Size(121, 61)
        Me.cb_save.TabIndex = 0
        Me.cb_save.Text = "保存"
        Me.cb_save.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 575.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.PrintPreviewControl1, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 790.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1015, 788)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'PrintPreviewControl1
        '
        Me.PrintPreviewControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PrintPreviewControl1.Location = New System.Drawing.Point(578, 3)
        Me.PrintPreviewControl1.Name = "PrintPreviewControl1"
        Me.PrintPreviewControl1.Size = New System.Drawing.Size(434, 784)
        Me.PrintPreviewControl1.TabIndex = 1
        '
        'GcResize1
        '
        Me.GcResize1.ResizePolicies.Add(GcMultiRowResizePolicy1)
        Me.GcResize1.Target = Me
        '
        'GcMultiRow1
        '
        Me.GcMultiRow1.BackColor = System.Drawing.Color.White
        Me.GcMultiRow1.CurrentCellBackColor = System.Drawing.Color.White
        Me.GcMultiRow1.CurrentCellBorderLine = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Dot, System.Drawing.Color.Black)
        Me.GcMultiRow1.CurrentCellForeColor = System.Drawing.Color.Black
        Me.GcMultiRow1.DefaultCellNoteStyle.BackColor = System.Drawing.Color.LightYellow
        Me.GcMultiRow1.DefaultCellNoteStyle.BackgroundGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(CType(Nothing, System.Drawing.Color()), GrapeCity.Win.MultiRow.GradientStyle.Horizontal, GrapeCity.Win.MultiRow.GradientDirection.Default)
        Me.GcMultiRow1.DefaultCellNoteStyle.BackgroundImageLayout = GrapeCity.Win.MultiRow.MultiRowImageLayout.Zoom
        Me.GcMultiRow1.DefaultCellNoteStyle.BackgroundImageOpacity = 1.0R
        Me.GcMultiRow1.DefaultCellNoteStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GcMultiRow1.DefaultCellNoteStyle.ForeColor = System.Drawing.Color.Black
        Me.GcMultiRow1.DefaultCellNoteStyle.LineAdjustment = GrapeCity.Win.MultiRow.LineAdjustment.All
        Me.GcMultiRow1.DefaultCellNoteStyle.LineColor = System.Drawing.Color.Black
        Me.GcMultiRow1.DefaultCellNoteStyle.LineStyle = GrapeCity.Win.MultiRow.CellNoteLineStyle.Solid
        Me.GcMultiRow1.DefaultCellNoteStyle.LineWidth = 1.0!
        Me.GcMultiRow1.DefaultCellNoteStyle.Multiline = GrapeCity.Win.MultiRow.MultiRowTriState.True
        Me.GcMultiRow1.DefaultCellNoteStyle.Padding = New System.Windows.Forms.Padding(0)
        Me.GcMultiRow1.DefaultCellNoteStyle.PatternColor = System.Drawing.SystemColors.WindowText
        Me.GcMultiRow1.DefaultCellNoteStyle.PatternStyle = CType(-1, GrapeCity.Win.MultiRow.MultiRowHatchStyle)
        Me.GcMultiRow1.DefaultCellNoteStyle.ShowShadow = GrapeCity.Win.MultiRow.MultiRowTriState.True
        Me.GcMultiRow1.DefaultCellNoteStyle.TextAdjustment = GrapeCity.Win.MultiRow.TextAdjustment.Height
        Me.GcMultiRow1.DefaultCellNoteStyle.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.TopLeft
        Me.GcMultiRow1.DefaultCellNoteStyle.TextAngle = 0.0!
        Me.GcMultiRow1.DefaultCellNoteStyle.TextEffect = GrapeCity.Win.MultiRow.TextEffect.None
        Me.GcMultiRow1.DefaultCellNoteStyle.TextIndent = 0
        Me.GcMultiRow1.DefaultCellNoteStyle.TextVertical = GrapeCity.Win.MultiRow.MultiRowTriState.Default
        Me.GcMultiRow1.DefaultCellNoteStyle.TriangleSymbolColor = System.Drawing.Color.Red
        Me.GcMultiRow1.DefaultCellNoteStyle.UseCompatibleTextRendering = GrapeCity.Win.MultiRow.MultiRowTriState.Default
        Me.GcMultiRow1.DefaultCellNoteStyle.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.True
        Me.GcMultiRow1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GcMultiRow1.EditMode = GrapeCity.Win.MultiRow.EditMode.EditOnEnter
        Me.GcMultiRow1.HeaderCellHighlightMode = GrapeCity.Win.MultiRow.HighlightMode.Inherit
        Me.GcMultiRow1.HorizontalScrollBarMode = GrapeCity.Win.MultiRow.ScrollBarMode.Default
        Me.GcMultiRow1.Location = New System.Drawing.Point(0, 0)
        Me.GcMultiRow1.Name = "GcMultiRow1"
        Me.GcMultiRow1.Size = New System.Drawing.Size(575, 657)
        Me.GcMultiRow1.TabIndex = 0
        Me.GcMultiRow1.Template = Me.Mu_meisai1
        Me.GcMultiRow1.Text = "GcMultiRow1"
        Me.GcMultiRow1.TouchSelectionBorderLine = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Dot, System.Drawing.Color.Black)
        Me.GcMultiRow1.UseCurrentCellBorderReverseColor = False
        Me.GcMultiRow1.VerticalScrollBarMode = GrapeCity.Win.MultiRow.ScrollBarMode.Default
        '
        'Form1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1015, 788)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "Form1"
        Me.Text = "印字位置調整"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GcMultiRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents PrintPreviewControl1 As PrintPreviewControl
    Friend WithEvents GcMultiRow1 As GrapeCity.Win.MultiRow.GcMultiRow
    Friend WithEvents cb_list As Button
    Friend WithEvents cmb_dentype As ComboBox
    Friend WithEvents cb_close As Button
    Friend WithEvents cb_print As Button
    Friend WithEvents cb_save As Button
    Friend WithEvents Mu_meisai1 As mu_meisai
    Friend WithEvents GcResize1 As GrapeCity.Win.Components.GcResize
End Class
