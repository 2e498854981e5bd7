<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_comment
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
        Me.txt_com1 = New ExTextBoxs.ExTextBox()
        Me.txt_com2 = New ExTextBoxs.ExTextBox()
        Me.txt_com3 = New ExTextBoxs.ExTextBox()
        Me.cb_setei = New System.Windows.Forms.Button()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txt_com1
        '
        Me.txt_com1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_com1.Location = New System.Drawing.Point(13, 13)
        Me.txt_com1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txt_com1.MaxLength = 30
        Me.txt_com1.Name = "txt_com1"
        Me.txt_com1.Size = New System.Drawing.Size(494, 23)
        Me.txt_com1.TabIndex = 0
        '
        'txt_com2
        '
        Me.txt_com2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_com2.Location = New System.Drawing.Point(13, 44)
        Me.txt_com2.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_com2.MaxLength = 30
        Me.txt_com2.Name = "txt_com2"
        Me.txt_com2.Size = New System.Drawing.Size(494, 23)
        Me.txt_com2.TabIndex = 1
        '
        'txt_com3
        '
        Me.txt_com3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_com3.Location = New System.Drawing.Point(13, 75)
        Me.txt_com3.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_com3.MaxLength = 30
        Me.txt_com3.Name = "txt_com3"
        Me.txt_com3.Size = New System.Drawing.Size(494, 23)
        Me.txt_com3.TabIndex = 2
        '
        'cb_setei
        '
        Me.cb_setei.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_setei.Location = New System.Drawing.Point(0, 0)
        Me.cb_setei.Name = "cb_setei"
        Me.cb_setei.Size = New System.Drawing.Size(116, 62)
        Me.cb_setei.TabIndex = 3
        Me.cb_setei.Text = "設定"
        Me.cb_setei.UseVisualStyleBackColor = True
        '
        'cb_close
        '
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_close.Location = New System.Drawing.Point(400, 0)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(121, 62)
        Me.cb_close.TabIndex = 4
        Me.cb_close.Text = "閉じる"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_setei)
        Me.Panel1.Controls.Add(Me.cb_close)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 105)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(521, 62)
        Me.Panel1.TabIndex = 5
        '
        'Frm_comment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(521, 167)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txt_com3)
        Me.Controls.Add(Me.txt_com2)
        Me.Controls.Add(Me.txt_com1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_comment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "コメント設定"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_com1 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_com2 As ExTextBoxs.ExTextBox
    Friend WithEvents txt_com3 As ExTextBoxs.ExTextBox
    Friend WithEvents cb_setei As System.Windows.Forms.Button
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
