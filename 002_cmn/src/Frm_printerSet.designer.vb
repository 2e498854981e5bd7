<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_printerSet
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmb_printer = New System.Windows.Forms.ComboBox()
        Me.cmb_paper = New System.Windows.Forms.ComboBox()
        Me.lbl_paperno = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'cmb_printer
        '
        Me.cmb_printer.FormattingEnabled = True
        Me.cmb_printer.Location = New System.Drawing.Point(15, 36)
        Me.cmb_printer.Name = "cmb_printer"
        Me.cmb_printer.Size = New System.Drawing.Size(335, 24)
        Me.cmb_printer.TabIndex = 0
        '
        'cmb_paper
        '
        Me.cmb_paper.FormattingEnabled = True
        Me.cmb_paper.Location = New System.Drawing.Point(15, 106)
        Me.cmb_paper.Name = "cmb_paper"
        Me.cmb_paper.Size = New System.Drawing.Size(235, 24)
        Me.cmb_paper.TabIndex = 1
        '
        'lbl_paperno
        '
        Me.lbl_paperno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_paperno.Location = New System.Drawing.Point(256, 106)
        Me.lbl_paperno.Name = "lbl_paperno"
        Me.lbl_paperno.Size = New System.Drawing.Size(64, 24)
        Me.lbl_paperno.TabIndex = 2
        Me.lbl_paperno.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(161, 24)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "使用プリンタ"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(161, 24)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "用紙サイズ"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(19, 157)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(154, 35)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "設定"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(196, 157)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(154, 35)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "閉じる"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Frm_printerSet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(364, 204)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl_paperno)
        Me.Controls.Add(Me.cmb_paper)
        Me.Controls.Add(Me.cmb_printer)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_printerSet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "用紙設定"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmb_printer As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_paper As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_paperno As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
