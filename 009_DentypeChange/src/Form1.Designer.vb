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
        Me.cmb_kanrisya = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.cmb_denmoto = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmb_densaki = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cmb_kanrisya
        '
        Me.cmb_kanrisya.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_kanrisya.FormattingEnabled = True
        Me.cmb_kanrisya.Location = New System.Drawing.Point(151, 15)
        Me.cmb_kanrisya.Margin = New System.Windows.Forms.Padding(6)
        Me.cmb_kanrisya.Name = "cmb_kanrisya"
        Me.cmb_kanrisya.Size = New System.Drawing.Size(597, 32)
        Me.cmb_kanrisya.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 24)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "宅配管理者"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(16, 293)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(183, 67)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "変更実行"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(556, 293)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(183, 67)
        Me.Button2.TabIndex = 8
        Me.Button2.Text = "閉じる"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'cmb_denmoto
        '
        Me.cmb_denmoto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_denmoto.FormattingEnabled = True
        Me.cmb_denmoto.Location = New System.Drawing.Point(151, 136)
        Me.cmb_denmoto.Name = "cmb_denmoto"
        Me.cmb_denmoto.Size = New System.Drawing.Size(504, 32)
        Me.cmb_denmoto.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 109)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(226, 24)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "送り状種類(変更元)"
        '
        'cmb_densaki
        '
        Me.cmb_densaki.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_densaki.FormattingEnabled = True
        Me.cmb_densaki.Location = New System.Drawing.Point(151, 221)
        Me.cmb_densaki.Name = "cmb_densaki"
        Me.cmb_densaki.Size = New System.Drawing.Size(504, 32)
        Me.cmb_densaki.TabIndex = 11
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(260, 178)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 33)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "↓"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(400, 178)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 33)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "↓"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 194)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(226, 24)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "送り状種類(変更先)"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(754, 382)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmb_densaki)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmb_denmoto)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmb_kanrisya)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.Name = "Form1"
        Me.Text = "送り状種類一括変更ツール"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmb_kanrisya As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents cmb_denmoto As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents cmb_densaki As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
End Class
