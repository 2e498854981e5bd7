<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_takuhai
    Inherits System.Windows.Forms.UserControl

    'UserControl は Dispose をオーバーライドしてコンポーネント一覧をクリーンアップします。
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cb_haiso = New System.Windows.Forms.Button()
        Me.cb_siharai = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cb_syohin = New System.Windows.Forms.Button()
        Me.cb_soryo = New System.Windows.Forms.Button()
        Me.cb_export = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cb_yotei_s = New System.Windows.Forms.Button()
        Me.cb_osirase_s = New System.Windows.Forms.Button()
        Me.cb_nyukin_s = New System.Windows.Forms.Button()
        Me.cb_hassou_s = New System.Windows.Forms.Button()
        Me.cb_mail_setup = New System.Windows.Forms.Button()
        Me.cb_uketuke_s = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cb_yotei = New System.Windows.Forms.Button()
        Me.cb_osirase = New System.Windows.Forms.Button()
        Me.cb_nyukin = New System.Windows.Forms.Button()
        Me.cb_hassou = New System.Windows.Forms.Button()
        Me.cb_uketuke = New System.Windows.Forms.Button()
        Me.cb_mail_syokai = New System.Windows.Forms.Button()
        Me.cb_torikomi = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.cb_export)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.cb_mail_syokai)
        Me.Panel1.Controls.Add(Me.cb_torikomi)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(785, 677)
        Me.Panel1.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cb_haiso)
        Me.GroupBox4.Controls.Add(Me.cb_siharai)
        Me.GroupBox4.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(259, 453)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(240, 169)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "初期設定"
        '
        'cb_haiso
        '
        Me.cb_haiso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_haiso.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_haiso.Location = New System.Drawing.Point(10, 32)
        Me.cb_haiso.Name = "cb_haiso"
        Me.cb_haiso.Size = New System.Drawing.Size(220, 50)
        Me.cb_haiso.TabIndex = 0
        Me.cb_haiso.Text = "配送設定"
        Me.cb_haiso.UseVisualStyleBackColor = True
        '
        'cb_siharai
        '
        Me.cb_siharai.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_siharai.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_siharai.Location = New System.Drawing.Point(10, 100)
        Me.cb_siharai.Name = "cb_siharai"
        Me.cb_siharai.Size = New System.Drawing.Size(220, 50)
        Me.cb_siharai.TabIndex = 1
        Me.cb_siharai.Text = "支払設定"
        Me.cb_siharai.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cb_syohin)
        Me.GroupBox3.Controls.Add(Me.cb_soryo)
        Me.GroupBox3.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(0, 453)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(240, 169)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "web公開"
        '
        'cb_syohin
        '
        Me.cb_syohin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_syohin.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_syohin.Location = New System.Drawing.Point(10, 32)
        Me.cb_syohin.Name = "cb_syohin"
        Me.cb_syohin.Size = New System.Drawing.Size(220, 50)
        Me.cb_syohin.TabIndex = 0
        Me.cb_syohin.Text = "商品公開"
        Me.cb_syohin.UseVisualStyleBackColor = True
        '
        'cb_soryo
        '
        Me.cb_soryo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_soryo.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_soryo.Location = New System.Drawing.Point(10, 100)
        Me.cb_soryo.Name = "cb_soryo"
        Me.cb_soryo.Size = New System.Drawing.Size(220, 50)
        Me.cb_soryo.TabIndex = 1
        Me.cb_soryo.Text = "送料公開"
        Me.cb_soryo.UseVisualStyleBackColor = True
        '
        'cb_export
        '
        Me.cb_export.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_export.Enabled = False
        Me.cb_export.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_export.Location = New System.Drawing.Point(11, 190)
        Me.cb_export.Name = "cb_export"
        Me.cb_export.Size = New System.Drawing.Size(220, 50)
        Me.cb_export.TabIndex = 2
        Me.cb_export.Text = "注文データ出力"
        Me.cb_export.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cb_yotei_s)
        Me.GroupBox2.Controls.Add(Me.cb_osirase_s)
        Me.GroupBox2.Controls.Add(Me.cb_nyukin_s)
        Me.GroupBox2.Controls.Add(Me.cb_hassou_s)
        Me.GroupBox2.Controls.Add(Me.cb_mail_setup)
        Me.GroupBox2.Controls.Add(Me.cb_uketuke_s)
        Me.GroupBox2.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(517, 20)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(240, 446)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "メール送信設定"
        '
        'cb_yotei_s
        '
        Me.cb_yotei_s.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_yotei_s.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_yotei_s.Location = New System.Drawing.Point(10, 170)
        Me.cb_yotei_s.Name = "cb_yotei_s"
        Me.cb_yotei_s.Size = New System.Drawing.Size(220, 50)
        Me.cb_yotei_s.TabIndex = 2
        Me.cb_yotei_s.Text = "発送予定設定"
        Me.cb_yotei_s.UseVisualStyleBackColor = True
        '
        'cb_osirase_s
        '
        Me.cb_osirase_s.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_osirase_s.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_osirase_s.Location = New System.Drawing.Point(10, 377)
        Me.cb_osirase_s.Name = "cb_osirase_s"
        Me.cb_osirase_s.Size = New System.Drawing.Size(220, 50)
        Me.cb_osirase_s.TabIndex = 5
        Me.cb_osirase_s.Text = "お知らせ連絡設定"
        Me.cb_osirase_s.UseVisualStyleBackColor = True
        '
        'cb_nyukin_s
        '
        Me.cb_nyukin_s.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_nyukin_s.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_nyukin_s.Location = New System.Drawing.Point(10, 308)
        Me.cb_nyukin_s.Name = "cb_nyukin_s"
        Me.cb_nyukin_s.Size = New System.Drawing.Size(220, 50)
        Me.cb_nyukin_s.TabIndex = 4
        Me.cb_nyukin_s.Text = "入金確認設定"
        Me.cb_nyukin_s.UseVisualStyleBackColor = True
        '
        'cb_hassou_s
        '
        Me.cb_hassou_s.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_hassou_s.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_hassou_s.Location = New System.Drawing.Point(10, 239)
        Me.cb_hassou_s.Name = "cb_hassou_s"
        Me.cb_hassou_s.Size = New System.Drawing.Size(220, 50)
        Me.cb_hassou_s.TabIndex = 3
        Me.cb_hassou_s.Text = "発送完了設定"
        Me.cb_hassou_s.UseVisualStyleBackColor = True
        '
        'cb_mail_setup
        '
        Me.cb_mail_setup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_mail_setup.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_mail_setup.Location = New System.Drawing.Point(10, 32)
        Me.cb_mail_setup.Name = "cb_mail_setup"
        Me.cb_mail_setup.Size = New System.Drawing.Size(220, 50)
        Me.cb_mail_setup.TabIndex = 0
        Me.cb_mail_setup.Text = "メール送信設定"
        Me.cb_mail_setup.UseVisualStyleBackColor = True
        '
        'cb_uketuke_s
        '
        Me.cb_uketuke_s.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_uketuke_s.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_uketuke_s.Location = New System.Drawing.Point(10, 101)
        Me.cb_uketuke_s.Name = "cb_uketuke_s"
        Me.cb_uketuke_s.Size = New System.Drawing.Size(220, 50)
        Me.cb_uketuke_s.TabIndex = 1
        Me.cb_uketuke_s.Text = "受付確認設定"
        Me.cb_uketuke_s.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cb_yotei)
        Me.GroupBox1.Controls.Add(Me.cb_osirase)
        Me.GroupBox1.Controls.Add(Me.cb_nyukin)
        Me.GroupBox1.Controls.Add(Me.cb_hassou)
        Me.GroupBox1.Controls.Add(Me.cb_uketuke)
        Me.GroupBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(259, 20)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(240, 377)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "メール送信"
        '
        'cb_yotei
        '
        Me.cb_yotei.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_yotei.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_yotei.Location = New System.Drawing.Point(10, 101)
        Me.cb_yotei.Name = "cb_yotei"
        Me.cb_yotei.Size = New System.Drawing.Size(220, 50)
        Me.cb_yotei.TabIndex = 1
        Me.cb_yotei.Text = "発送予定連絡"
        Me.cb_yotei.UseVisualStyleBackColor = True
        '
        'cb_osirase
        '
        Me.cb_osirase.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_osirase.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_osirase.Location = New System.Drawing.Point(10, 308)
        Me.cb_osirase.Name = "cb_osirase"
        Me.cb_osirase.Size = New System.Drawing.Size(220, 50)
        Me.cb_osirase.TabIndex = 4
        Me.cb_osirase.Text = "お知らせ連絡"
        Me.cb_osirase.UseVisualStyleBackColor = True
        '
        'cb_nyukin
        '
        Me.cb_nyukin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_nyukin.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_nyukin.Location = New System.Drawing.Point(10, 239)
        Me.cb_nyukin.Name = "cb_nyukin"
        Me.cb_nyukin.Size = New System.Drawing.Size(220, 50)
        Me.cb_nyukin.TabIndex = 3
        Me.cb_nyukin.Text = "入金確認連絡"
        Me.cb_nyukin.UseVisualStyleBackColor = True
        '
        'cb_hassou
        '
        Me.cb_hassou.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_hassou.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_hassou.Location = New System.Drawing.Point(10, 170)
        Me.cb_hassou.Name = "cb_hassou"
        Me.cb_hassou.Size = New System.Drawing.Size(220, 50)
        Me.cb_hassou.TabIndex = 2
        Me.cb_hassou.Text = "発送完了連絡"
        Me.cb_hassou.UseVisualStyleBackColor = True
        '
        'cb_uketuke
        '
        Me.cb_uketuke.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_uketuke.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_uketuke.Location = New System.Drawing.Point(10, 32)
        Me.cb_uketuke.Name = "cb_uketuke"
        Me.cb_uketuke.Size = New System.Drawing.Size(220, 50)
        Me.cb_uketuke.TabIndex = 0
        Me.cb_uketuke.Text = "受付確認連絡"
        Me.cb_uketuke.UseVisualStyleBackColor = True
        '
        'cb_mail_syokai
        '
        Me.cb_mail_syokai.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_mail_syokai.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_mail_syokai.Location = New System.Drawing.Point(11, 121)
        Me.cb_mail_syokai.Name = "cb_mail_syokai"
        Me.cb_mail_syokai.Size = New System.Drawing.Size(220, 50)
        Me.cb_mail_syokai.TabIndex = 1
        Me.cb_mail_syokai.Text = "メール状況照会"
        Me.cb_mail_syokai.UseVisualStyleBackColor = True
        '
        'cb_torikomi
        '
        Me.cb_torikomi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_torikomi.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_torikomi.Location = New System.Drawing.Point(11, 52)
        Me.cb_torikomi.Name = "cb_torikomi"
        Me.cb_torikomi.Size = New System.Drawing.Size(220, 50)
        Me.cb_torikomi.TabIndex = 0
        Me.cb_torikomi.Text = "注文データ取込"
        Me.cb_torikomi.UseVisualStyleBackColor = True
        '
        'uc_takuhai
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "uc_takuhai"
        Me.Size = New System.Drawing.Size(785, 677)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents cb_uketuke As Button
    Friend WithEvents cb_mail_syokai As Button
    Friend WithEvents cb_torikomi As Button
    Friend WithEvents cb_soryo As Button
    Friend WithEvents cb_syohin As Button
    Friend WithEvents cb_hassou As Button
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents cb_nyukin_s As Button
    Friend WithEvents cb_hassou_s As Button
    Friend WithEvents cb_mail_setup As Button
    Friend WithEvents cb_uketuke_s As Button
    Friend WithEvents cb_nyukin As Button
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents cb_export As Button
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents cb_haiso As Button
    Friend WithEvents cb_siharai As Button
    Friend WithEvents cb_osirase_s As Button
    Friend WithEvents cb_osirase As Button
    Friend WithEvents cb_yotei_s As Button
    Friend WithEvents cb_yotei As Button
End Class
