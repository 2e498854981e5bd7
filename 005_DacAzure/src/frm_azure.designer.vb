<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_azure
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
        Me.lbl_nowPlan = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmb_edition = New System.Windows.Forms.ComboBox()
        Me.cmb_searvice = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cb_change = New System.Windows.Forms.Button()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.lbl_dbsize = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(22, 16)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(213, 47)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "現在のプラン"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_nowPlan
        '
        Me.lbl_nowPlan.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_nowPlan.Location = New System.Drawing.Point(22, 63)
        Me.lbl_nowPlan.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lbl_nowPlan.Name = "lbl_nowPlan"
        Me.lbl_nowPlan.Size = New System.Drawing.Size(213, 51)
        Me.lbl_nowPlan.TabIndex = 1
        Me.lbl_nowPlan.Text = "Standard   S1"
        Me.lbl_nowPlan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(22, 151)
        Me.Label3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(213, 52)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "変更プラン"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmb_edition
        '
        Me.cmb_edition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_edition.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_edition.FormattingEnabled = True
        Me.cmb_edition.Items.AddRange(New Object() {"Basic", "Standard"})
        Me.cmb_edition.Location = New System.Drawing.Point(26, 216)
        Me.cmb_edition.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.cmb_edition.Name = "cmb_edition"
        Me.cmb_edition.Size = New System.Drawing.Size(283, 29)
        Me.cmb_edition.TabIndex = 3
        '
        'cmb_searvice
        '
        Me.cmb_searvice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_searvice.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_searvice.FormattingEnabled = True
        Me.cmb_searvice.Items.AddRange(New Object() {"Basic ( ¥576.75/月～ )", "S0      ( ¥1,730.25/月～ )", "S1      ( ¥3,460.49/月～ )", "S2      ( ¥8,666.41/月～ )", "S3      ( ¥17,317.64/月～ )"})
        Me.cmb_searvice.Location = New System.Drawing.Point(355, 216)
        Me.cmb_searvice.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.cmb_searvice.Name = "cmb_searvice"
        Me.cmb_searvice.Size = New System.Drawing.Size(402, 29)
        Me.cmb_searvice.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(352, 250)
        Me.Label4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(448, 42)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "※2016/8時点での価格となっております。"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(247, 148)
        Me.Label5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(627, 63)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "※料金プランを下げると、宅配管理の反応速度が悪くなります。"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cb_change
        '
        Me.cb_change.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_change.Location = New System.Drawing.Point(44, 379)
        Me.cb_change.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.cb_change.Name = "cb_change"
        Me.cb_change.Size = New System.Drawing.Size(291, 71)
        Me.cb_change.TabIndex = 7
        Me.cb_change.Text = "変更"
        Me.cb_change.UseVisualStyleBackColor = True
        '
        'cb_close
        '
        Me.cb_close.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(437, 379)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(291, 71)
        Me.cb_close.TabIndex = 8
        Me.cb_close.Text = "閉じる"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'lbl_dbsize
        '
        Me.lbl_dbsize.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_dbsize.Location = New System.Drawing.Point(247, 63)
        Me.lbl_dbsize.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lbl_dbsize.Name = "lbl_dbsize"
        Me.lbl_dbsize.Size = New System.Drawing.Size(243, 51)
        Me.lbl_dbsize.TabIndex = 9
        Me.lbl_dbsize.Text = "50000MB"
        Me.lbl_dbsize.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(246, 16)
        Me.Label2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(244, 47)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "データベースサイズ"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frm_azure
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(830, 481)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl_dbsize)
        Me.Controls.Add(Me.cb_close)
        Me.Controls.Add(Me.cb_change)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmb_searvice)
        Me.Controls.Add(Me.cmb_edition)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbl_nowPlan)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.Name = "frm_azure"
        Me.Text = "AZUREプラン変更"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_nowPlan As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmb_edition As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_searvice As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cb_change As System.Windows.Forms.Button
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents lbl_dbsize As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
