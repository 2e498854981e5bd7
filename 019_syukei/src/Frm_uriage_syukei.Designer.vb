<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_uriage_syukei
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtp_sdt = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtp_edt = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbo_syukei = New System.Windows.Forms.ComboBox()
        Me.gb_kijun = New System.Windows.Forms.GroupBox()
        Me.rb_uketuke = New System.Windows.Forms.RadioButton()
        Me.rb_hassou = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cbo_joken = New System.Windows.Forms.ComboBox()
        Me.cb_search = New System.Windows.Forms.Button()
        Me.cb_print = New System.Windows.Forms.Button()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.dgv_list = New System.Windows.Forms.DataGridView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbl_suryo = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lbl_amount = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.gb_kijun.SuspendLayout()
        CType(Me.dgv_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.dtp_sdt)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.dtp_edt)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.cbo_syukei)
        Me.Panel1.Controls.Add(Me.gb_kijun)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.cbo_joken)
        Me.Panel1.Controls.Add(Me.cb_search)
        Me.Panel1.Controls.Add(Me.cb_print)
        Me.Panel1.Controls.Add(Me.cb_close)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(984, 100)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "期間"
        '
        'dtp_sdt
        '
        Me.dtp_sdt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_sdt.CustomFormat = "yyyy/MM/dd"
        Me.dtp_sdt.Location = New System.Drawing.Point(70, 12)
        Me.dtp_sdt.Name = "dtp_sdt"
        Me.dtp_sdt.Size = New System.Drawing.Size(130, 23)
        Me.dtp_sdt.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(206, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "～"
        '
        'dtp_edt
        '
        Me.dtp_edt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_edt.CustomFormat = "yyyy/MM/dd"
        Me.dtp_edt.Location = New System.Drawing.Point(232, 12)
        Me.dtp_edt.Name = "dtp_edt"
        Me.dtp_edt.Size = New System.Drawing.Size(130, 23)
        Me.dtp_edt.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "集計区分"
        '
        'cbo_syukei
        '
        Me.cbo_syukei.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_syukei.Location = New System.Drawing.Point(90, 52)
        Me.cbo_syukei.Name = "cbo_syukei"
        Me.cbo_syukei.Size = New System.Drawing.Size(210, 23)
        Me.cbo_syukei.TabIndex = 2
        '
        'gb_kijun
        '
        Me.gb_kijun.Controls.Add(Me.rb_uketuke)
        Me.gb_kijun.Controls.Add(Me.rb_hassou)
        Me.gb_kijun.Location = New System.Drawing.Point(380, 5)
        Me.gb_kijun.Name = "gb_kijun"
        Me.gb_kijun.Size = New System.Drawing.Size(200, 45)
        Me.gb_kijun.Text = "日付"
        '
        'rb_uketuke
        '
        Me.rb_uketuke.AutoSize = True
        Me.rb_uketuke.Checked = True
        Me.rb_uketuke.Location = New System.Drawing.Point(10, 18)
        Me.rb_uketuke.Name = "rb_uketuke"
        Me.rb_uketuke.Text = "受付日"
        '
        'rb_hassou
        '
        Me.rb_hassou.AutoSize = True
        Me.rb_hassou.Location = New System.Drawing.Point(100, 18)
        Me.rb_hassou.Name = "rb_hassou"
        Me.rb_hassou.Text = "発送日"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(320, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "条件"
        '
        'cbo_joken
        '
        Me.cbo_joken.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_joken.Location = New System.Drawing.Point(370, 52)
        Me.cbo_joken.Name = "cbo_joken"
        Me.cbo_joken.Size = New System.Drawing.Size(120, 23)
        Me.cbo_joken.TabIndex = 3
        '
        'cb_search
        '
        Me.cb_search.Location = New System.Drawing.Point(620, 10)
        Me.cb_search.Name = "cb_search"
        Me.cb_search.Size = New System.Drawing.Size(110, 45)
        Me.cb_search.TabIndex = 4
        Me.cb_search.Text = "検索"
        '
        'cb_print
        '
        Me.cb_print.Location = New System.Drawing.Point(740, 10)
        Me.cb_print.Name = "cb_print"
        Me.cb_print.Size = New System.Drawing.Size(110, 45)
        Me.cb_print.TabIndex = 5
        Me.cb_print.Text = "印刷"
        '
        'cb_close
        '
        Me.cb_close.Location = New System.Drawing.Point(860, 10)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(110, 45)
        Me.cb_close.TabIndex = 6
        Me.cb_close.Text = "戻る"
        '
        'dgv_list
        '
        Me.dgv_list.AllowUserToAddRows = False
        Me.dgv_list.AllowUserToDeleteRows = False
        Me.dgv_list.ReadOnly = True
        Me.dgv_list.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv_list.Name = "dgv_list"
        Me.dgv_list.TabIndex = 7
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.lbl_suryo)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.lbl_amount)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(984, 40)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "数量計"
        '
        'lbl_suryo
        '
        Me.lbl_suryo.Location = New System.Drawing.Point(80, 12)
        Me.lbl_suryo.Name = "lbl_suryo"
        Me.lbl_suryo.Size = New System.Drawing.Size(120, 20)
        Me.lbl_suryo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(220, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "金額計"
        '
        'lbl_amount
        '
        Me.lbl_amount.Location = New System.Drawing.Point(290, 12)
        Me.lbl_amount.Name = "lbl_amount"
        Me.lbl_amount.Size = New System.Drawing.Size(140, 20)
        Me.lbl_amount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Frm_uriage_syukei
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 561)
        Me.Controls.Add(Me.dgv_list)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "Frm_uriage_syukei"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "売上集計表"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.gb_kijun.ResumeLayout(False)
        Me.gb_kijun.PerformLayout()
        CType(Me.dgv_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtp_sdt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtp_edt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbo_syukei As System.Windows.Forms.ComboBox
    Friend WithEvents gb_kijun As System.Windows.Forms.GroupBox
    Friend WithEvents rb_uketuke As System.Windows.Forms.RadioButton
    Friend WithEvents rb_hassou As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbo_joken As System.Windows.Forms.ComboBox
    Friend WithEvents cb_search As System.Windows.Forms.Button
    Friend WithEvents cb_print As System.Windows.Forms.Button
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents dgv_list As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbl_suryo As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbl_amount As System.Windows.Forms.Label
End Class
