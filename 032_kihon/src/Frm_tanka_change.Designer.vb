<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_tanka_change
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_num = New ExTextBoxs.ExTextBox()
        Me.rb_parcent = New System.Windows.Forms.RadioButton()
        Me.rb_yen = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cb_change = New System.Windows.Forms.Button()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmb_hasu = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(14, 23)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "単価から"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_num
        '
        Me.txt_num.AvailableType = CType(16, ExTextBoxs.ExTextBox.EnumAvailableType)
        Me.txt_num.Format = "###,##0.0"
        Me.txt_num.GetNonFormatText = ""
        Me.txt_num.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_num.Location = New System.Drawing.Point(102, 23)
        Me.txt_num.MaxLength = 10
        Me.txt_num.Name = "txt_num"
        Me.txt_num.OriginalBackColor = System.Drawing.Color.White
        Me.txt_num.OriginalText = "0"
        Me.txt_num.Size = New System.Drawing.Size(76, 23)
        Me.txt_num.TabIndex = 7
        Me.txt_num.Text = "0"
        Me.txt_num.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rb_parcent
        '
        Me.rb_parcent.AutoSize = True
        Me.rb_parcent.Checked = True
        Me.rb_parcent.Location = New System.Drawing.Point(184, 13)
        Me.rb_parcent.Name = "rb_parcent"
        Me.rb_parcent.Size = New System.Drawing.Size(42, 20)
        Me.rb_parcent.TabIndex = 8
        Me.rb_parcent.TabStop = True
        Me.rb_parcent.Text = "％"
        Me.rb_parcent.UseVisualStyleBackColor = True
        '
        'rb_yen
        '
        Me.rb_yen.AutoSize = True
        Me.rb_yen.Location = New System.Drawing.Point(184, 39)
        Me.rb_yen.Name = "rb_yen"
        Me.rb_yen.Size = New System.Drawing.Size(42, 20)
        Me.rb_yen.TabIndex = 9
        Me.rb_yen.Text = "円"
        Me.rb_yen.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(233, 23)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 23)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "値引き"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cb_change
        '
        Me.cb_change.Location = New System.Drawing.Point(17, 120)
        Me.cb_change.Name = "cb_change"
        Me.cb_change.Size = New System.Drawing.Size(104, 27)
        Me.cb_change.TabIndex = 11
        Me.cb_change.Text = "設定"
        Me.cb_change.UseVisualStyleBackColor = True
        '
        'cb_close
        '
        Me.cb_close.Location = New System.Drawing.Point(184, 120)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(104, 27)
        Me.cb_close.TabIndex = 12
        Me.cb_close.Text = "閉じる"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(25, 72)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 23)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "小数点以下"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmb_hasu
        '
        Me.cmb_hasu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_hasu.FormattingEnabled = True
        Me.cmb_hasu.Items.AddRange(New Object() {"四捨五入", "切り捨て", "切り上げ"})
        Me.cmb_hasu.Location = New System.Drawing.Point(128, 72)
        Me.cmb_hasu.Name = "cmb_hasu"
        Me.cmb_hasu.Size = New System.Drawing.Size(121, 24)
        Me.cmb_hasu.TabIndex = 14
        '
        'Frm_tanka_change
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(315, 159)
        Me.Controls.Add(Me.cmb_hasu)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cb_close)
        Me.Controls.Add(Me.cb_change)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.rb_yen)
        Me.Controls.Add(Me.rb_parcent)
        Me.Controls.Add(Me.txt_num)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_tanka_change"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "単価変更"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_num As ExTextBoxs.ExTextBox
    Friend WithEvents rb_parcent As Windows.Forms.RadioButton
    Friend WithEvents rb_yen As Windows.Forms.RadioButton
    Friend WithEvents Label2 As Windows.Forms.Label
    Friend WithEvents cb_change As Windows.Forms.Button
    Friend WithEvents cb_close As Windows.Forms.Button
    Friend WithEvents Label3 As Windows.Forms.Label
    Friend WithEvents cmb_hasu As Windows.Forms.ComboBox
End Class
