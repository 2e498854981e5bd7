<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_memo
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
        Me.chk_memo1 = New System.Windows.Forms.CheckBox()
        Me.chk_memo2 = New System.Windows.Forms.CheckBox()
        Me.chk_juyo = New System.Windows.Forms.CheckBox()
        Me.cb_ok = New System.Windows.Forms.Button()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'chk_memo1
        '
        Me.chk_memo1.Checked = True
        Me.chk_memo1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_memo1.Location = New System.Drawing.Point(32, 34)
        Me.chk_memo1.Margin = New System.Windows.Forms.Padding(4)
        Me.chk_memo1.Name = "chk_memo1"
        Me.chk_memo1.Size = New System.Drawing.Size(245, 21)
        Me.chk_memo1.TabIndex = 0
        Me.chk_memo1.Text = "結合対象のメモ1を統合する"
        Me.chk_memo1.UseVisualStyleBackColor = True
        '
        'chk_memo2
        '
        Me.chk_memo2.Checked = True
        Me.chk_memo2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_memo2.Location = New System.Drawing.Point(32, 63)
        Me.chk_memo2.Margin = New System.Windows.Forms.Padding(4)
        Me.chk_memo2.Name = "chk_memo2"
        Me.chk_memo2.Size = New System.Drawing.Size(245, 21)
        Me.chk_memo2.TabIndex = 1
        Me.chk_memo2.Text = "結合対象のメモ2を統合する"
        Me.chk_memo2.UseVisualStyleBackColor = True
        '
        'chk_juyo
        '
        Me.chk_juyo.Checked = True
        Me.chk_juyo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_juyo.Location = New System.Drawing.Point(32, 92)
        Me.chk_juyo.Margin = New System.Windows.Forms.Padding(4)
        Me.chk_juyo.Name = "chk_juyo"
        Me.chk_juyo.Size = New System.Drawing.Size(245, 21)
        Me.chk_juyo.TabIndex = 2
        Me.chk_juyo.Text = "結合対象の重要度メモを統合する"
        Me.chk_juyo.UseVisualStyleBackColor = True
        '
        'cb_ok
        '
        Me.cb_ok.Location = New System.Drawing.Point(32, 145)
        Me.cb_ok.Name = "cb_ok"
        Me.cb_ok.Size = New System.Drawing.Size(106, 43)
        Me.cb_ok.TabIndex = 3
        Me.cb_ok.Text = "OK"
        Me.cb_ok.UseVisualStyleBackColor = True
        '
        'cb_close
        '
        Me.cb_close.Location = New System.Drawing.Point(161, 145)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(106, 43)
        Me.cb_close.TabIndex = 4
        Me.cb_close.Text = "閉じる"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'Frm_memo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(299, 206)
        Me.Controls.Add(Me.cb_close)
        Me.Controls.Add(Me.cb_ok)
        Me.Controls.Add(Me.chk_juyo)
        Me.Controls.Add(Me.chk_memo2)
        Me.Controls.Add(Me.chk_memo1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_memo"
        Me.Text = "統合対象"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents chk_memo1 As CheckBox
    Friend WithEvents chk_memo2 As CheckBox
    Friend WithEvents chk_juyo As CheckBox
    Friend WithEvents cb_ok As Button
    Friend WithEvents cb_close As Button
End Class
