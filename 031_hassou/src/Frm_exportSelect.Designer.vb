<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm_exportSelect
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_exportSelect))
        Me.rb_def = New System.Windows.Forms.RadioButton()
        Me.rb_b2 = New System.Windows.Forms.RadioButton()
        Me.cb_ok = New System.Windows.Forms.Button()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.chk_auto = New GrapeCity.Win.Buttons.GcCheckBox()
        Me.SuspendLayout()
        '
        'rb_def
        '
        Me.rb_def.AutoSize = True
        Me.rb_def.Checked = True
        Me.rb_def.Location = New System.Drawing.Point(39, 29)
        Me.rb_def.Margin = New System.Windows.Forms.Padding(5)
        Me.rb_def.Name = "rb_def"
        Me.rb_def.Size = New System.Drawing.Size(107, 23)
        Me.rb_def.TabIndex = 0
        Me.rb_def.TabStop = True
        Me.rb_def.Text = "通常形式"
        Me.rb_def.UseVisualStyleBackColor = True
        '
        'rb_b2
        '
        Me.rb_b2.AutoSize = True
        Me.rb_b2.Location = New System.Drawing.Point(181, 29)
        Me.rb_b2.Margin = New System.Windows.Forms.Padding(5)
        Me.rb_b2.Name = "rb_b2"
        Me.rb_b2.Size = New System.Drawing.Size(147, 23)
        Me.rb_b2.TabIndex = 1
        Me.rb_b2.Text = "ヤマトB2形式"
        Me.rb_b2.UseVisualStyleBackColor = True
        '
        'cb_ok
        '
        Me.cb_ok.Location = New System.Drawing.Point(23, 142)
        Me.cb_ok.Name = "cb_ok"
        Me.cb_ok.Size = New System.Drawing.Size(146, 52)
        Me.cb_ok.TabIndex = 2
        Me.cb_ok.Text = "OK"
        Me.cb_ok.UseVisualStyleBackColor = True
        '
        'cb_close
        '
        Me.cb_close.Location = New System.Drawing.Point(184, 142)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(146, 52)
        Me.cb_close.TabIndex = 3
        Me.cb_close.Text = "閉じる"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'chk_auto
        '
        Me.chk_auto.Checked = True
        Me.chk_auto.CheckMark.CheckedHoverImage = CType(resources.GetObject("chk_auto.CheckMark.CheckedHoverImage"), System.Drawing.Image)
        Me.chk_auto.CheckMark.CheckedNormalImage = CType(resources.GetObject("chk_auto.CheckMark.CheckedNormalImage"), System.Drawing.Image)
        Me.chk_auto.CheckMark.CheckedPressedImage = CType(resources.GetObject("chk_auto.CheckMark.CheckedPressedImage"), System.Drawing.Image)
        Me.chk_auto.CheckMark.UncheckedHoverImage = CType(resources.GetObject("chk_auto.CheckMark.UncheckedHoverImage"), System.Drawing.Image)
        Me.chk_auto.CheckMark.UncheckedNormalImage = CType(resources.GetObject("chk_auto.CheckMark.UncheckedNormalImage"), System.Drawing.Image)
        Me.chk_auto.CheckMark.UncheckedPressedImage = CType(resources.GetObject("chk_auto.CheckMark.UncheckedPressedImage"), System.Drawing.Image)
        Me.chk_auto.CheckMarkSize = New System.Drawing.Size(30, 30)
        Me.chk_auto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_auto.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chk_auto.Location = New System.Drawing.Point(39, 72)
        Me.chk_auto.Name = "chk_auto"
        Me.chk_auto.Size = New System.Drawing.Size(250, 32)
        Me.chk_auto.TabIndex = 25
        Me.chk_auto.Text = "1行目に見出しを付ける"
        Me.chk_auto.UseVisualStyleBackColor = True
        '
        'Frm_exportSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(364, 206)
        Me.Controls.Add(Me.chk_auto)
        Me.Controls.Add(Me.cb_close)
        Me.Controls.Add(Me.cb_ok)
        Me.Controls.Add(Me.rb_b2)
        Me.Controls.Add(Me.rb_def)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_exportSelect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "出力形式"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents rb_def As RadioButton
    Friend WithEvents rb_b2 As RadioButton
    Friend WithEvents cb_ok As Button
    Friend WithEvents cb_close As Button
    Friend WithEvents chk_auto As GrapeCity.Win.Buttons.GcCheckBox
End Class
