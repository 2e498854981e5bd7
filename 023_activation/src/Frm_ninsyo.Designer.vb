<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ninsyo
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
        Me.cb_ninsyo = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_key = New System.Windows.Forms.TextBox()
        Me.txt_kaijo = New System.Windows.Forms.TextBox()
        Me.lb_text = New System.Windows.Forms.Label()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cmb_ninsyohoho = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cb_addninsyo = New System.Windows.Forms.Button()
        Me.pd_license = New System.Drawing.Printing.PrintDocument()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cb_ninsyo
        '
        Me.cb_ninsyo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_ninsyo.Location = New System.Drawing.Point(12, 325)
        Me.cb_ninsyo.Name = "cb_ninsyo"
        Me.cb_ninsyo.Size = New System.Drawing.Size(210, 41)
        Me.cb_ninsyo.TabIndex = 0
        Me.cb_ninsyo.Text = "認証"
        Me.cb_ninsyo.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(148, 34)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "認証キー"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_key
        '
        Me.txt_key.Font = New System.Drawing.Font("メイリオ", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_key.Location = New System.Drawing.Point(166, 11)
        Me.txt_key.Name = "txt_key"
        Me.txt_key.ReadOnly = True
        Me.txt_key.Size = New System.Drawing.Size(678, 48)
        Me.txt_key.TabIndex = 3
        '
        'txt_kaijo
        '
        Me.txt_kaijo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_kaijo.Font = New System.Drawing.Font("メイリオ", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_kaijo.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt_kaijo.Location = New System.Drawing.Point(166, 95)
        Me.txt_kaijo.MaxLength = 50
        Me.txt_kaijo.Name = "txt_kaijo"
        Me.txt_kaijo.Size = New System.Drawing.Size(678, 48)
        Me.txt_kaijo.TabIndex = 5
        '
        'lb_text
        '
        Me.lb_text.Font = New System.Drawing.Font("メイリオ", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lb_text.Location = New System.Drawing.Point(12, 101)
        Me.lb_text.Name = "lb_text"
        Me.lb_text.Size = New System.Drawing.Size(148, 34)
        Me.lb_text.TabIndex = 4
        Me.lb_text.Text = "解除キー"
        Me.lb_text.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Location = New System.Drawing.Point(639, 325)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(210, 41)
        Me.cb_close.TabIndex = 6
        Me.cb_close.Text = "閉じる"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cmb_ninsyohoho
        '
        Me.cmb_ninsyohoho.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_ninsyohoho.FormattingEnabled = True
        Me.cmb_ninsyohoho.Items.AddRange(New Object() {"ホームページ", "ＦＡＸ", "郵送"})
        Me.cmb_ninsyohoho.Location = New System.Drawing.Point(166, 169)
        Me.cmb_ninsyohoho.Name = "cmb_ninsyohoho"
        Me.cmb_ninsyohoho.Size = New System.Drawing.Size(271, 32)
        Me.cmb_ninsyohoho.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 163)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(148, 34)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "認証方法"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cb_addninsyo
        '
        Me.cb_addninsyo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_addninsyo.Location = New System.Drawing.Point(228, 325)
        Me.cb_addninsyo.Name = "cb_addninsyo"
        Me.cb_addninsyo.Size = New System.Drawing.Size(210, 41)
        Me.cb_addninsyo.TabIndex = 10
        Me.cb_addninsyo.Text = "追加認証"
        Me.cb_addninsyo.UseVisualStyleBackColor = True
        '
        'pd_license
        '
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(47, 254)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(486, 24)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "電話番号：012 ( 345 ) 6789　E-MAIL：info@vendor.example" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 224)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(298, 24)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "ご不明な点は下記までご連絡ください。"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(119, 283)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(202, 24)
        Me.LinkLabel1.TabIndex = 14
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "ホームページからの問合せ"
        Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(47, 283)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 24)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "その他："
        '
        'Frm_ninsyo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(885, 380)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cb_addninsyo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmb_ninsyohoho)
        Me.Controls.Add(Me.cb_close)
        Me.Controls.Add(Me.txt_kaijo)
        Me.Controls.Add(Me.lb_text)
        Me.Controls.Add(Me.txt_key)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cb_ninsyo)
        Me.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_ninsyo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "認証"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cb_ninsyo As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_key As System.Windows.Forms.TextBox
    Friend WithEvents txt_kaijo As System.Windows.Forms.TextBox
    Friend WithEvents lb_text As System.Windows.Forms.Label
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents cmb_ninsyohoho As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cb_addninsyo As System.Windows.Forms.Button
    Friend WithEvents pd_license As System.Drawing.Printing.PrintDocument
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
