<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm_nyukin_meisai
    Inherits System.Windows.Forms.Form

    Friend WithEvents lbl_seikyu_no As System.Windows.Forms.Label
    Friend WithEvents dgv_nyukin As System.Windows.Forms.DataGridView
    Friend WithEvents col_nyukin_cd As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents col_nyukin_dt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_nyukin_amount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_biko As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cb_update As System.Windows.Forms.Button
    Friend WithEvents cb_close As System.Windows.Forms.Button

    Private Sub InitializeComponent()
        Me.lbl_seikyu_no = New System.Windows.Forms.Label()
        Me.dgv_nyukin = New System.Windows.Forms.DataGridView()
        Me.col_nyukin_cd = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.col_nyukin_dt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_nyukin_amount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_biko = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cb_update = New System.Windows.Forms.Button()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.lbl_seikyu_no.Name = "lbl_seikyu_no"
        Me.dgv_nyukin.Name = "dgv_nyukin"
        Me.col_nyukin_cd.Name = "col_nyukin_cd"
        Me.col_nyukin_dt.Name = "col_nyukin_dt"
        Me.col_nyukin_amount.Name = "col_nyukin_amount"
        Me.col_biko.Name = "col_biko"
        Me.cb_update.Name = "cb_update"
        Me.cb_close.Name = "cb_close"
        Me.lbl_seikyu_no.SetBounds(10, 10, 200, 20)
        Me.col_nyukin_cd.DataPropertyName = "nyukin_cd"
        Me.col_nyukin_cd.HeaderText = "入金方法"
        Me.col_nyukin_cd.Width = 150
        Me.col_nyukin_dt.DataPropertyName = "nyukin_dt"
        Me.col_nyukin_dt.HeaderText = "入金日"
        Me.col_nyukin_amount.DataPropertyName = "nyukin_amount"
        Me.col_nyukin_amount.HeaderText = "入金額"
        Me.col_biko.DataPropertyName = "biko"
        Me.col_biko.HeaderText = "備考"
        Me.col_biko.Width = 200
        Me.dgv_nyukin.AutoGenerateColumns = False
        Me.dgv_nyukin.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_nyukin_cd, Me.col_nyukin_dt, Me.col_nyukin_amount, Me.col_biko})
        Me.dgv_nyukin.SetBounds(10, 35, 620, 280)
        Me.dgv_nyukin.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cb_update.SetBounds(450, 325, 85, 28)
        Me.cb_update.Text = "登録"
        Me.cb_update.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.cb_close.SetBounds(545, 325, 85, 28)
        Me.cb_close.Text = "閉じる"
        Me.cb_close.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.ClientSize = New System.Drawing.Size(640, 362)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lbl_seikyu_no, Me.dgv_nyukin, Me.cb_update, Me.cb_close})
        Me.Name = "Frm_nyukin_meisai"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "入金明細"
        Me.ResumeLayout(False)
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
