<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_nebiki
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
        Me.txt_nebiki = New ExTextBoxs.ExTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cb_nebiki = New System.Windows.Forms.Button()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txt_nebiki
        '
        Me.txt_nebiki.AvailableType = CType(16, ExTextBoxs.ExTextBox.EnumAvailableType)
        Me.txt_nebiki.Format = "#,##0"
        Me.txt_nebiki.GetNonFormatText = ""
        Me.txt_nebiki.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_nebiki.Location = New System.Drawing.Point(166, 69)
        Me.txt_nebiki.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_nebiki.MaxLength = 9
        Me.txt_nebiki.Name = "txt_nebiki"
        Me.txt_nebiki.OriginalText = "0"
        Me.txt_nebiki.Size = New System.Drawing.Size(127, 23)
        Me.txt_nebiki.TabIndex = 7
        Me.txt_nebiki.Text = "0"
        Me.txt_nebiki.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(29, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(264, 38)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "値引後請求金額になるように、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "値引額の計算を行います。"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(29, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 16)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "値引後請求金額:"
        '
        'cb_nebiki
        '
        Me.cb_nebiki.Location = New System.Drawing.Point(43, 116)
        Me.cb_nebiki.Name = "cb_nebiki"
        Me.cb_nebiki.Size = New System.Drawing.Size(109, 44)
        Me.cb_nebiki.TabIndex = 10
        Me.cb_nebiki.Text = "計算"
        Me.cb_nebiki.UseVisualStyleBackColor = True
        '
        'cb_close
        '
        Me.cb_close.Location = New System.Drawing.Point(177, 116)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(109, 44)
        Me.cb_close.TabIndex = 11
        Me.cb_close.Text = "閉じる"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'Frm_nebiki
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(318, 175)
        Me.Controls.Add(Me.cb_close)
        Me.Controls.Add(Me.cb_nebiki)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_nebiki)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_nebiki"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "値引額計算"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txt_nebiki As ExTextBoxs.ExTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cb_nebiki As System.Windows.Forms.Button
    Friend WithEvents cb_close As System.Windows.Forms.Button
End Class
