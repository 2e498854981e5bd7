<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Uct_cust_rireki
    Inherits System.Windows.Forms.UserControl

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_dts = New ExTextBoxs.ExTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_dte = New ExTextBoxs.ExTextBox()
        Me.cb_search = New System.Windows.Forms.Button()
        Me.cb_print = New System.Windows.Forms.Button()
        Me.fp_list = New FarPoint.Win.Spread.FpSpread()
        Me.fps_list = New FarPoint.Win.Spread.SheetView()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "受付日"
        '
        'txt_dts
        '
        Me.txt_dts.Location = New System.Drawing.Point(70, 8)
        Me.txt_dts.Name = "txt_dts"
        Me.txt_dts.Size = New System.Drawing.Size(100, 23)
        Me.txt_dts.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(176, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "～"
        '
        'txt_dte
        '
        Me.txt_dte.Location = New System.Drawing.Point(200, 8)
        Me.txt_dte.Name = "txt_dte"
        Me.txt_dte.Size = New System.Drawing.Size(100, 23)
        Me.txt_dte.TabIndex = 1
        '
        'cb_search
        '
        Me.cb_search.Location = New System.Drawing.Point(310, 6)
        Me.cb_search.Name = "cb_search"
        Me.cb_search.Size = New System.Drawing.Size(80, 27)
        Me.cb_search.TabIndex = 2
        Me.cb_search.Text = "検索"
        '
        'cb_print
        '
        Me.cb_print.Location = New System.Drawing.Point(396, 6)
        Me.cb_print.Name = "cb_print"
        Me.cb_print.Size = New System.Drawing.Size(80, 27)
        Me.cb_print.TabIndex = 3
        Me.cb_print.Text = "履歴印刷"
        '
        'fp_list
        '
        Me.fp_list.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp_list.Location = New System.Drawing.Point(8, 40)
        Me.fp_list.Name = "fp_list"
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(640, 300)
        Me.fp_list.TabIndex = 4
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        Me.fps_list.RowCount = 0
        '
        'Uct_cust_rireki
        '
        Me.Controls.Add(Me.fp_list)
        Me.Controls.Add(Me.cb_print)
        Me.Controls.Add(Me.cb_search)
        Me.Controls.Add(Me.txt_dte)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_dts)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Uct_cust_rireki"
        Me.Size = New System.Drawing.Size(660, 350)
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_dts As ExTextBoxs.ExTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_dte As ExTextBoxs.ExTextBox
    Friend WithEvents cb_search As System.Windows.Forms.Button
    Friend WithEvents cb_print As System.Windows.Forms.Button
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
End Class
