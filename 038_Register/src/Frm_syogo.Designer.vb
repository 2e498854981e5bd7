<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_syogo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_syogo))
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.cmdEnd = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.txtGenkin = New System.Windows.Forms.TextBox
        Me.lblKafusoku = New System.Windows.Forms.Label
        Me.lblZan = New System.Windows.Forms.Label
        Me.lblUriage = New System.Windows.Forms.Label
        Me.lblTonyu = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument
        Me.SuspendLayout()
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrintDocument1
        '
        '
        'cmdEnd
        '
        Me.cmdEnd.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdEnd.Location = New System.Drawing.Point(731, 605)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(285, 80)
        Me.cmdEnd.TabIndex = 167
        Me.cmdEnd.TabStop = False
        Me.cmdEnd.Text = "F12 閉じる"
        '
        'cmdOK
        '
        Me.cmdOK.Enabled = False
        Me.cmdOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdOK.Location = New System.Drawing.Point(440, 605)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(285, 80)
        Me.cmdOK.TabIndex = 166
        Me.cmdOK.TabStop = False
        Me.cmdOK.Text = "F9 登録"
        '
        'txtGenkin
        '
        Me.txtGenkin.Font = New System.Drawing.Font("ＭＳ ゴシック", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGenkin.Location = New System.Drawing.Point(390, 423)
        Me.txtGenkin.MaxLength = 9
        Me.txtGenkin.Name = "txtGenkin"
        Me.txtGenkin.Size = New System.Drawing.Size(386, 71)
        Me.txtGenkin.TabIndex = 155
        Me.txtGenkin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblKafusoku
        '
        Me.lblKafusoku.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblKafusoku.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKafusoku.Font = New System.Drawing.Font("ＭＳ ゴシック", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKafusoku.Location = New System.Drawing.Point(390, 522)
        Me.lblKafusoku.Name = "lblKafusoku"
        Me.lblKafusoku.Size = New System.Drawing.Size(386, 67)
        Me.lblKafusoku.TabIndex = 165
        Me.lblKafusoku.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblZan
        '
        Me.lblZan.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblZan.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblZan.Font = New System.Drawing.Font("ＭＳ ゴシック", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZan.Location = New System.Drawing.Point(390, 288)
        Me.lblZan.Name = "lblZan"
        Me.lblZan.Size = New System.Drawing.Size(386, 67)
        Me.lblZan.TabIndex = 164
        Me.lblZan.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUriage
        '
        Me.lblUriage.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblUriage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblUriage.Font = New System.Drawing.Font("ＭＳ ゴシック", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUriage.Location = New System.Drawing.Point(390, 190)
        Me.lblUriage.Name = "lblUriage"
        Me.lblUriage.Size = New System.Drawing.Size(386, 67)
        Me.lblUriage.TabIndex = 163
        Me.lblUriage.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTonyu
        '
        Me.lblTonyu.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTonyu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTonyu.Font = New System.Drawing.Font("ＭＳ ゴシック", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTonyu.Location = New System.Drawing.Point(390, 93)
        Me.lblTonyu.Name = "lblTonyu"
        Me.lblTonyu.Size = New System.Drawing.Size(386, 67)
        Me.lblTonyu.TabIndex = 162
        Me.lblTonyu.Text = "123,456,789"
        Me.lblTonyu.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 522)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(353, 68)
        Me.Label5.TabIndex = 160
        Me.Label5.Text = "現金過不足"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Aqua
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel1.Location = New System.Drawing.Point(27, 385)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(834, 8)
        Me.Panel1.TabIndex = 161
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 424)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(353, 68)
        Me.Label4.TabIndex = 159
        Me.Label4.Text = "現金残"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 288)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(353, 68)
        Me.Label3.TabIndex = 158
        Me.Label3.Text = "差引残高"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 190)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(353, 68)
        Me.Label2.TabIndex = 157
        Me.Label2.Text = "売上金額"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 92)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(353, 68)
        Me.Label1.TabIndex = 156
        Me.Label1.Text = "投入金額"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(1020, 59)
        Me.lblTitle.TabIndex = 154
        Me.lblTitle.Text = "現金照合処理"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PrintDocument2
        '
        '
        'Frm_syogo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1020, 743)
        Me.Controls.Add(Me.cmdEnd)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.txtGenkin)
        Me.Controls.Add(Me.lblKafusoku)
        Me.Controls.Add(Me.lblZan)
        Me.Controls.Add(Me.lblUriage)
        Me.Controls.Add(Me.lblTonyu)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblTitle)
        Me.KeyPreview = True
        Me.Name = "Frm_syogo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "現金照合処理"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents cmdEnd As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents txtGenkin As System.Windows.Forms.TextBox
    Friend WithEvents lblKafusoku As System.Windows.Forms.Label
    Friend WithEvents lblZan As System.Windows.Forms.Label
    Friend WithEvents lblUriage As System.Windows.Forms.Label
    Friend WithEvents lblTonyu As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents PrintDocument2 As System.Drawing.Printing.PrintDocument
End Class
