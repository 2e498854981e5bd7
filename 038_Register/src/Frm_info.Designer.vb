<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_info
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_info))
        Me.lbl_message = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.GcBarCode1 = New GrapeCity.Win.BarCode.GcBarCode
        Me.SuspendLayout()
        '
        'lbl_message
        '
        Me.lbl_message.Location = New System.Drawing.Point(12, 9)
        Me.lbl_message.Name = "lbl_message"
        Me.lbl_message.Size = New System.Drawing.Size(663, 378)
        Me.lbl_message.TabIndex = 0
        Me.lbl_message.Text = "単価を設定してください"
        Me.lbl_message.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(164, 395)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(337, 137)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Ｏ　Ｋ"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Frm_info
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(26.0!, 48.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(687, 539)
        Me.Controls.Add(Me.GcBarCode1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lbl_message)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(13, 12, 13, 12)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_info"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "メッセージ"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_message As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GcBarCode1 As GrapeCity.Win.BarCode.GcBarCode
End Class
