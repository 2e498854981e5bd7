<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_b2size
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgv_size As System.Windows.Forms.DataGridView
    Friend WithEvents col_juryo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_size As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmb_default As System.Windows.Forms.ComboBox
    Friend WithEvents cb_update As System.Windows.Forms.Button
    Friend WithEvents cb_close As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgv_size = New System.Windows.Forms.DataGridView()
        Me.col_juryo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_size = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmb_default = New System.Windows.Forms.ComboBox()
        Me.cb_update = New System.Windows.Forms.Button()
        Me.cb_close = New System.Windows.Forms.Button()
        CType(Me.dgv_size, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(400, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "商品重量の合計がこの重量以下のときのサイズ"
        '
        'dgv_size
        '
        Me.dgv_size.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_juryo, Me.col_size})
        Me.dgv_size.Location = New System.Drawing.Point(12, 36)
        Me.dgv_size.Name = "dgv_size"
        Me.dgv_size.RowHeadersWidth = 30
        Me.dgv_size.Size = New System.Drawing.Size(400, 300)
        Me.dgv_size.TabIndex = 1
        '
        'col_juryo
        '
        Me.col_juryo.HeaderText = "重量(kg)"
        Me.col_juryo.Name = "col_juryo"
        Me.col_juryo.Width = 150
        '
        'col_size
        '
        Me.col_size.HeaderText = "サイズ"
        Me.col_size.Items.AddRange(New Object() {"60", "80", "100", "120", "140", "160"})
        Me.col_size.Name = "col_size"
        Me.col_size.Width = 150
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 352)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(300, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "どの重量より重いときのサイズ"
        '
        'cmb_default
        '
        Me.cmb_default.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_default.Items.AddRange(New Object() {"", "60", "80", "100", "120", "140", "160"})
        Me.cmb_default.Location = New System.Drawing.Point(290, 348)
        Me.cmb_default.Name = "cmb_default"
        Me.cmb_default.Size = New System.Drawing.Size(122, 24)
        Me.cmb_default.TabIndex = 3
        '
        'cb_update
        '
        Me.cb_update.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_update.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cb_update.Location = New System.Drawing.Point(12, 390)
        Me.cb_update.Name = "cb_update"
        Me.cb_update.Size = New System.Drawing.Size(136, 49)
        Me.cb_update.TabIndex = 4
        Me.cb_update.Text = "保存"
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cb_close.Location = New System.Drawing.Point(276, 390)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(136, 49)
        Me.cb_close.TabIndex = 5
        Me.cb_close.Text = "閉じる"
        '
        'Frm_b2size
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(8, 16)
        Me.ClientSize = New System.Drawing.Size(426, 452)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgv_size)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmb_default)
        Me.Controls.Add(Me.cb_update)
        Me.Controls.Add(Me.cb_close)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_b2size"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "サイズ設定"
        CType(Me.dgv_size, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
