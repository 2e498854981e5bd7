<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.cmb_moto = New System.Windows.Forms.ComboBox()
        Me.cmb_saki = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chk_nyukin = New System.Windows.Forms.CheckBox()
        Me.chk_syo_bun = New System.Windows.Forms.CheckBox()
        Me.chk_priority = New System.Windows.Forms.CheckBox()
        Me.chk_cust_bun = New System.Windows.Forms.CheckBox()
        Me.chk_tekiyo = New System.Windows.Forms.CheckBox()
        Me.chk_ken_soryo = New System.Windows.Forms.CheckBox()
        Me.chk_syohin = New System.Windows.Forms.CheckBox()
        Me.chk_cust = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.lbl_sintyoku = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmb_moto
        '
        Me.cmb_moto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_moto.FormattingEnabled = True
        Me.cmb_moto.Location = New System.Drawing.Point(142, 15)
        Me.cmb_moto.Margin = New System.Windows.Forms.Padding(6)
        Me.cmb_moto.Name = "cmb_moto"
        Me.cmb_moto.Size = New System.Drawing.Size(597, 32)
        Me.cmb_moto.TabIndex = 0
        '
        'cmb_saki
        '
        Me.cmb_saki.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_saki.FormattingEnabled = True
        Me.cmb_saki.Location = New System.Drawing.Point(142, 107)
        Me.cmb_saki.Margin = New System.Windows.Forms.Padding(6)
        Me.cmb_saki.Name = "cmb_saki"
        Me.cmb_saki.Size = New System.Drawing.Size(597, 32)
        Me.cmb_saki.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(106, 24)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "コピー元"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 110)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(106, 24)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "コピー先"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(205, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 48)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "↓"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(495, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 48)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "↓"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chk_nyukin)
        Me.GroupBox1.Controls.Add(Me.chk_syo_bun)
        Me.GroupBox1.Controls.Add(Me.chk_priority)
        Me.GroupBox1.Controls.Add(Me.chk_cust_bun)
        Me.GroupBox1.Controls.Add(Me.chk_tekiyo)
        Me.GroupBox1.Controls.Add(Me.chk_ken_soryo)
        Me.GroupBox1.Controls.Add(Me.chk_syohin)
        Me.GroupBox1.Controls.Add(Me.chk_cust)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 166)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(723, 199)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "コピー内容"
        '
        'chk_nyukin
        '
        Me.chk_nyukin.AutoSize = True
        Me.chk_nyukin.Location = New System.Drawing.Point(197, 152)
        Me.chk_nyukin.Name = "chk_nyukin"
        Me.chk_nyukin.Size = New System.Drawing.Size(125, 28)
        Me.chk_nyukin.TabIndex = 8
        Me.chk_nyukin.Text = "入金情報"
        Me.chk_nyukin.UseVisualStyleBackColor = True
        '
        'chk_syo_bun
        '
        Me.chk_syo_bun.AutoSize = True
        Me.chk_syo_bun.Location = New System.Drawing.Point(198, 95)
        Me.chk_syo_bun.Name = "chk_syo_bun"
        Me.chk_syo_bun.Size = New System.Drawing.Size(173, 28)
        Me.chk_syo_bun.TabIndex = 7
        Me.chk_syo_bun.Text = "商品分類情報"
        Me.chk_syo_bun.UseVisualStyleBackColor = True
        '
        'chk_priority
        '
        Me.chk_priority.AutoSize = True
        Me.chk_priority.Location = New System.Drawing.Point(409, 43)
        Me.chk_priority.Name = "chk_priority"
        Me.chk_priority.Size = New System.Drawing.Size(149, 28)
        Me.chk_priority.TabIndex = 6
        Me.chk_priority.Text = "重要度情報"
        Me.chk_priority.UseVisualStyleBackColor = True
        '
        'chk_cust_bun
        '
        Me.chk_cust_bun.AutoSize = True
        Me.chk_cust_bun.Location = New System.Drawing.Point(198, 43)
        Me.chk_cust_bun.Name = "chk_cust_bun"
        Me.chk_cust_bun.Size = New System.Drawing.Size(197, 28)
        Me.chk_cust_bun.TabIndex = 5
        Me.chk_cust_bun.Text = "お客様分類情報"
        Me.chk_cust_bun.UseVisualStyleBackColor = True
        '
        'chk_tekiyo
        '
        Me.chk_tekiyo.AutoSize = True
        Me.chk_tekiyo.Location = New System.Drawing.Point(35, 152)
        Me.chk_tekiyo.Name = "chk_tekiyo"
        Me.chk_tekiyo.Size = New System.Drawing.Size(125, 28)
        Me.chk_tekiyo.TabIndex = 4
        Me.chk_tekiyo.Text = "摘用情報"
        Me.chk_tekiyo.UseVisualStyleBackColor = True
        '
        'chk_ken_soryo
        '
        Me.chk_ken_soryo.AutoSize = True
        Me.chk_ken_soryo.Location = New System.Drawing.Point(409, 95)
        Me.chk_ken_soryo.Name = "chk_ken_soryo"
        Me.chk_ken_soryo.Size = New System.Drawing.Size(173, 28)
        Me.chk_ken_soryo.TabIndex = 3
        Me.chk_ken_soryo.Text = "県別送料情報"
        Me.chk_ken_soryo.UseVisualStyleBackColor = True
        '
        'chk_syohin
        '
        Me.chk_syohin.AutoSize = True
        Me.chk_syohin.Location = New System.Drawing.Point(35, 95)
        Me.chk_syohin.Name = "chk_syohin"
        Me.chk_syohin.Size = New System.Drawing.Size(125, 28)
        Me.chk_syohin.TabIndex = 1
        Me.chk_syohin.Text = "商品情報"
        Me.chk_syohin.UseVisualStyleBackColor = True
        '
        'chk_cust
        '
        Me.chk_cust.AutoSize = True
        Me.chk_cust.Location = New System.Drawing.Point(35, 43)
        Me.chk_cust.Name = "chk_cust"
        Me.chk_cust.Size = New System.Drawing.Size(149, 28)
        Me.chk_cust.TabIndex = 0
        Me.chk_cust.Text = "お客様情報"
        Me.chk_cust.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(16, 422)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(183, 67)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "コピー開始"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(556, 422)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(183, 67)
        Me.Button2.TabIndex = 8
        Me.Button2.Text = "閉じる"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'lbl_sintyoku
        '
        Me.lbl_sintyoku.Location = New System.Drawing.Point(12, 382)
        Me.lbl_sintyoku.Name = "lbl_sintyoku"
        Me.lbl_sintyoku.Size = New System.Drawing.Size(727, 30)
        Me.lbl_sintyoku.TabIndex = 9
        Me.lbl_sintyoku.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(754, 499)
        Me.Controls.Add(Me.lbl_sintyoku)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmb_saki)
        Me.Controls.Add(Me.cmb_moto)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.Name = "Form1"
        Me.Text = "宅配管理者間コピーツール"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmb_moto As ComboBox
    Friend WithEvents cmb_saki As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents chk_cust As CheckBox
    Friend WithEvents chk_tekiyo As CheckBox
    Friend WithEvents chk_ken_soryo As CheckBox
    Friend WithEvents chk_syohin As CheckBox
    Friend WithEvents chk_syo_bun As CheckBox
    Friend WithEvents chk_priority As CheckBox
    Friend WithEvents chk_cust_bun As CheckBox
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents lbl_sintyoku As Label
    Friend WithEvents chk_nyukin As CheckBox
End Class
