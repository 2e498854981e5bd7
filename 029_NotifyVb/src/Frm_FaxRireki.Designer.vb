<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_FaxRireki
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
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread
        Me.FpSpread1_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cb_refresh = New System.Windows.Forms.Button
        Me.cb_close = New System.Windows.Forms.Button
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FpSpread1
        '
        Me.FpSpread1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FpSpread1.Name = "FpSpread1"
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpSpread1_Sheet1})
        Me.FpSpread1.TabIndex = 0
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Reset()
        Me.FpSpread1_Sheet1.SheetName = "Sheet1"
        Me.FpSpread1_Sheet1.ColumnCount = 7
        Me.FpSpread1_Sheet1.RowCount = 0
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "実行日時"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "完了日時"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "状況"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "顧客番号"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "送付先"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "FAX番号"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "ファイル"
        Me.FpSpread1_Sheet1.Columns.Get(0).Width = 150.0!
        Me.FpSpread1_Sheet1.Columns.Get(1).Width = 150.0!
        Me.FpSpread1_Sheet1.Columns.Get(2).Width = 180.0!
        Me.FpSpread1_Sheet1.Columns.Get(4).Width = 180.0!
        Me.FpSpread1_Sheet1.Columns.Get(5).Width = 120.0!
        Me.FpSpread1_Sheet1.Columns.Get(6).Width = 300.0!
        Me.FpSpread1_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_refresh)
        Me.Panel1.Controls.Add(Me.cb_close)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(984, 51)
        Me.Panel1.TabIndex = 1
        '
        'cb_refresh
        '
        Me.cb_refresh.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_refresh.Name = "cb_refresh"
        Me.cb_refresh.Size = New System.Drawing.Size(125, 51)
        Me.cb_refresh.TabIndex = 0
        Me.cb_refresh.Text = "最新の情報"
        Me.cb_refresh.UseVisualStyleBackColor = True
        '
        'cb_close
        '
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 51)
        Me.cb_close.TabIndex = 1
        Me.cb_close.Text = "閉じる"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'Frm_FaxRireki
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 561)
        Me.Controls.Add(Me.FpSpread1)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "Frm_FaxRireki"
        Me.Text = "FAX送信状況"
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpSpread1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cb_refresh As System.Windows.Forms.Button
    Friend WithEvents cb_close As System.Windows.Forms.Button
End Class
