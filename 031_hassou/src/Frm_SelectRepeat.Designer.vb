<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm_SelectRepeat
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lbl_tel = New System.Windows.Forms.Label()
        Me.txt_tel = New System.Windows.Forms.TextBox()
        Me.cb_search = New System.Windows.Forms.Button()
        Me.fp_list = New FarPoint.Win.Spread.FpSpread()
        Me.fps_list = New FarPoint.Win.Spread.SheetView()
        Me.cb_repeat = New System.Windows.Forms.Button()
        Me.cb_close = New System.Windows.Forms.Button()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_tel
        '
        Me.lbl_tel.Location = New System.Drawing.Point(12, 15)
        Me.lbl_tel.Name = "lbl_tel"
        Me.lbl_tel.Size = New System.Drawing.Size(80, 20)
        Me.lbl_tel.Text = "電話番号"
        '
        'txt_tel
        '
        Me.txt_tel.Location = New System.Drawing.Point(95, 12)
        Me.txt_tel.Name = "txt_tel"
        Me.txt_tel.Size = New System.Drawing.Size(160, 23)
        Me.txt_tel.TabIndex = 0
        '
        'cb_search
        '
        Me.cb_search.Location = New System.Drawing.Point(265, 10)
        Me.cb_search.Name = "cb_search"
        Me.cb_search.Size = New System.Drawing.Size(90, 27)
        Me.cb_search.TabIndex = 1
        Me.cb_search.Text = "検索"
        '
        'fp_list
        '
        Me.fp_list.Location = New System.Drawing.Point(12, 45)
        Me.fp_list.Name = "fp_list"
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(760, 360)
        Me.fp_list.TabIndex = 2
        '
        'fps_list
        '
        Me.fps_list.SheetName = "Sheet1"
        Me.fps_list.RowCount = 0
        Me.fps_list.ColumnCount = 11
        '
        'cb_repeat
        '
        Me.cb_repeat.Location = New System.Drawing.Point(560, 415)
        Me.cb_repeat.Name = "cb_repeat"
        Me.cb_repeat.Size = New System.Drawing.Size(100, 30)
        Me.cb_repeat.TabIndex = 3
        Me.cb_repeat.Text = "リピート入力"
        '
        'cb_close
        '
        Me.cb_close.Location = New System.Drawing.Point(672, 415)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(100, 30)
        Me.cb_close.TabIndex = 4
        Me.cb_close.Text = "閉じる"
        '
        'Frm_SelectRepeat
        '
        Me.ClientSize = New System.Drawing.Size(784, 456)
        Me.Controls.Add(Me.lbl_tel)
        Me.Controls.Add(Me.txt_tel)
        Me.Controls.Add(Me.cb_search)
        Me.Controls.Add(Me.fp_list)
        Me.Controls.Add(Me.cb_repeat)
        Me.Controls.Add(Me.cb_close)
        Me.KeyPreview = True
        Me.Name = "Frm_SelectRepeat"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "リピーター選択"
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lbl_tel As System.Windows.Forms.Label
    Friend WithEvents txt_tel As System.Windows.Forms.TextBox
    Friend WithEvents cb_search As System.Windows.Forms.Button
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents cb_repeat As System.Windows.Forms.Button
    Friend WithEvents cb_close As System.Windows.Forms.Button
End Class
