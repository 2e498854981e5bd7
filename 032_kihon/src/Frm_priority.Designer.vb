<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_priority
    Inherits System.Windows.Forms.Form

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
        Me.fp_list = New FarPoint.Win.Spread.FpSpread()
        Me.fps_list = New FarPoint.Win.Spread.SheetView()
        Me.cb_detail_add = New System.Windows.Forms.Button()
        Me.cb_detail_delete = New System.Windows.Forms.Button()
        Me.cb_update = New System.Windows.Forms.Button()
        Me.cb_close = New System.Windows.Forms.Button()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fp_list
        '
        Me.fp_list.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp_list.Location = New System.Drawing.Point(12, 12)
        Me.fp_list.Name = "fp_list"
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(560, 380)
        Me.fp_list.TabIndex = 0
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        Me.fps_list.RowCount = 0
        '
        'cb_detail_add
        '
        Me.cb_detail_add.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb_detail_add.Location = New System.Drawing.Point(12, 402)
        Me.cb_detail_add.Name = "cb_detail_add"
        Me.cb_detail_add.Size = New System.Drawing.Size(100, 32)
        Me.cb_detail_add.TabIndex = 1
        Me.cb_detail_add.Text = "行追加"
        '
        'cb_detail_delete
        '
        Me.cb_detail_delete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb_detail_delete.Location = New System.Drawing.Point(118, 402)
        Me.cb_detail_delete.Name = "cb_detail_delete"
        Me.cb_detail_delete.Size = New System.Drawing.Size(100, 32)
        Me.cb_detail_delete.TabIndex = 2
        Me.cb_detail_delete.Text = "行削除"
        '
        'cb_update
        '
        Me.cb_update.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_update.Location = New System.Drawing.Point(366, 402)
        Me.cb_update.Name = "cb_update"
        Me.cb_update.Size = New System.Drawing.Size(100, 32)
        Me.cb_update.TabIndex = 3
        Me.cb_update.Text = "保存"
        '
        'cb_close
        '
        Me.cb_close.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_close.Location = New System.Drawing.Point(472, 402)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(100, 32)
        Me.cb_close.TabIndex = 4
        Me.cb_close.Text = "閉じる"
        '
        'Frm_priority
        '
        Me.ClientSize = New System.Drawing.Size(584, 446)
        Me.Controls.Add(Me.fp_list)
        Me.Controls.Add(Me.cb_detail_add)
        Me.Controls.Add(Me.cb_detail_delete)
        Me.Controls.Add(Me.cb_update)
        Me.Controls.Add(Me.cb_close)
        Me.Name = "Frm_priority"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "重要度登録"
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents cb_detail_add As System.Windows.Forms.Button
    Friend WithEvents cb_detail_delete As System.Windows.Forms.Button
    Friend WithEvents cb_update As System.Windows.Forms.Button
    Friend WithEvents cb_close As System.Windows.Forms.Button
End Class
