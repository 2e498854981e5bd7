<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_cust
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
        Me.components = New System.ComponentModel.Container()
        Dim GcMultiRowResizePolicy1 As cmn.GcMultiRowResizePolicy = New cmn.GcMultiRowResizePolicy()
        Dim SpreadResizePolicy1 As cmn.SpreadResizePolicy = New cmn.SpreadResizePolicy()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.rb_taiou = New System.Windows.Forms.RadioButton()
        Me.rb_rireki = New System.Windows.Forms.RadioButton()
        Me.rb_tanka = New System.Windows.Forms.RadioButton()
        Me.rb_kazoku = New System.Windows.Forms.RadioButton()
        Me.rb_todoke = New System.Windows.Forms.RadioButton()
        Me.rb_irai = New System.Windows.Forms.RadioButton()
        Me.rb_copy = New System.Windows.Forms.RadioButton()
        Me.rb_main = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lbl_irai_name = New System.Windows.Forms.Label()
        Me.pnl_main = New System.Windows.Forms.Panel()
        Me.Uct_cust_main2 = New Uct_cust_main()
        Me.Uct_cust_kazoku1 = New kihon.Uct_cust_kazoku()
        Me.Uct_cust_todoke1 = New kihon.Uct_cust_todoke()
        Me.Uct_cust_rireki1 = New kihon.Uct_cust_rireki()
        Me.Uct_cust_irai1 = New kihon.Uct_cust_irai()
        Me.Uct_cust_taiou1 = New kihon.Uct_cust_taiou()
        Me.Uct_cust_main1 = New kihon.Uct_cust_main()
        Me.Uct_cust_tanka1 = New kihon.Uct_cust_tanka()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_print = New System.Windows.Forms.Button()
        Me.cb_update = New System.Windows.Forms.Button()
        Me.cb_new = New System.Windows.Forms.Button()
        Me.GcResize1 = New GrapeCity.Win.Components.GcResize(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnl_main.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 59.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1008, 729)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.rb_taiou)
        Me.Panel2.Controls.Add(Me.rb_rireki)
        Me.Panel2.Controls.Add(Me.rb_tanka)
        Me.Panel2.Controls.Add(Me.rb_kazoku)
        Me.Panel2.Controls.Add(Me.rb_todoke)
        Me.Panel2.Controls.Add(Me.rb_irai)
        Me.Panel2.Controls.Add(Me.rb_copy)
        Me.Panel2.Controls.Add(Me.rb_main)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel2.Location = New System.Drawing.Point(3, 62)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1002, 39)
        Me.Panel2.TabIndex = 2
        '
        'rb_taiou
        '
        Me.rb_taiou.Appearance = System.Windows.Forms.Appearance.Button
        Me.rb_taiou.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rb_taiou.Dock = System.Windows.Forms.DockStyle.Left
        Me.rb_taiou.Location = New System.Drawing.Point(903, 0)
        Me.rb_taiou.Name = "rb_taiou"
        Me.rb_taiou.Size = New System.Drawing.Size(130, 39)
        Me.rb_taiou.TabIndex = 6
        Me.rb_taiou.Text = "お客様対応"
        Me.rb_taiou.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rb_taiou.UseVisualStyleBackColor = True
        Me.rb_taiou.Visible = False
        '
        'rb_rireki
        '
        Me.rb_rireki.Appearance = System.Windows.Forms.Appearance.Button
        Me.rb_rireki.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rb_rireki.Dock = System.Windows.Forms.DockStyle.Left
        Me.rb_rireki.Location = New System.Drawing.Point(773, 0)
        Me.rb_rireki.Name = "rb_rireki"
        Me.rb_rireki.Size = New System.Drawing.Size(130, 39)
        Me.rb_rireki.TabIndex = 5
        Me.rb_rireki.Text = "購入履歴"
        Me.rb_rireki.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rb_rireki.UseVisualStyleBackColor = True
        Me.rb_rireki.Visible = False
        '
        'rb_tanka
        '
        Me.rb_tanka.Appearance = System.Windows.Forms.Appearance.Button
        Me.rb_tanka.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rb_tanka.Dock = System.Windows.Forms.DockStyle.Left
        Me.rb_tanka.Location = New System.Drawing.Point(650, 0)
        Me.rb_tanka.Name = "rb_tanka"
        Me.rb_tanka.Size = New System.Drawing.Size(123, 39)
        Me.rb_tanka.TabIndex = 7
        Me.rb_tanka.Text = "商品単価"
        Me.rb_tanka.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rb_tanka.UseVisualStyleBackColor = True
        Me.rb_tanka.Visible = False
        '
        'rb_kazoku
        '
        Me.rb_kazoku.Appearance = System.Windows.Forms.Appearance.Button
        Me.rb_kazoku.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rb_kazoku.Dock = System.Windows.Forms.DockStyle.Left
        Me.rb_kazoku.Location = New System.Drawing.Point(520, 0)
        Me.rb_kazoku.Name = "rb_kazoku"
        Me.rb_kazoku.Size = New System.Drawing.Size(130, 39)
        Me.rb_kazoku.TabIndex = 4
        Me.rb_kazoku.Text = "家族一覧"
        Me.rb_kazoku.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rb_kazoku.UseVisualStyleBackColor = True
        Me.rb_kazoku.Visible = False
        '
        'rb_todoke
        '
        Me.rb_todoke.Appearance = System.Windows.Forms.Appearance.Button
        Me.rb_todoke.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rb_todoke.Dock = System.Windows.Forms.DockStyle.Left
        Me.rb_todoke.Location = New System.Drawing.Point(390, 0)
        Me.rb_todoke.Name = "rb_todoke"
        Me.rb_todoke.Size = New System.Drawing.Size(130, 39)
        Me.rb_todoke.TabIndex = 3
        Me.rb_todoke.Text = "届け先一覧"
        Me.rb_todoke.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rb_todoke.UseVisualStyleBackColor = True
        Me.rb_todoke.Visible = False
        '
        'rb_irai
        '
        Me.rb_irai.Appearance = System.Windows.Forms.Appearance.Button
        Me.rb_irai.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rb_irai.Dock = System.Windows.Forms.DockStyle.Left
        Me.rb_irai.Location = New System.Drawing.Point(260, 0)
        Me.rb_irai.Name = "rb_irai"
        Me.rb_irai.Size = New System.Drawing.Size(130, 39)
        Me.rb_irai.TabIndex = 2
        Me.rb_irai.Text = "依頼主一覧"
        Me.rb_irai.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rb_irai.UseVisualStyleBackColor = True
        Me.rb_irai.Visible = False
        '
        'rb_copy
        '
        Me.rb_copy.Appearance = System.Windows.Forms.Appearance.Button
        Me.rb_copy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rb_copy.Dock = System.Windows.Forms.DockStyle.Left
        Me.rb_copy.Location = New System.Drawing.Point(130, 0)
        Me.rb_copy.Name = "rb_copy"
        Me.rb_copy.Size = New System.Drawing.Size(130, 39)
        Me.rb_copy.TabIndex = 1
        Me.rb_copy.Text = "お客様コピー"
        Me.rb_copy.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rb_copy.UseVisualStyleBackColor = True
        '
        'rb_main
        '
        Me.rb_main.Appearance = System.Windows.Forms.Appearance.Button
        Me.rb_main.Checked = True
        Me.rb_main.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rb_main.Dock = System.Windows.Forms.DockStyle.Left
        Me.rb_main.Location = New System.Drawing.Point(0, 0)
        Me.rb_main.Name = "rb_main"
        Me.rb_main.Size = New System.Drawing.Size(130, 39)
        Me.rb_main.TabIndex = 0
        Me.rb_main.TabStop = True
        Me.rb_main.Text = "お客様情報"
        Me.rb_main.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rb_main.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Panel3, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.pnl_main, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 107)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1002, 619)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lbl_irai_name)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(996, 24)
        Me.Panel3.TabIndex = 0
        '
        'lbl_irai_name
        '
        Me.lbl_irai_name.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_irai_name.Location = New System.Drawing.Point(0, 0)
        Me.lbl_irai_name.Name = "lbl_irai_name"
        Me.lbl_irai_name.Size = New System.Drawing.Size(996, 24)
        Me.lbl_irai_name.TabIndex = 1
        Me.lbl_irai_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnl_main
        '
        Me.pnl_main.Controls.Add(Me.Uct_cust_main2)
        Me.pnl_main.Controls.Add(Me.Uct_cust_kazoku1)
        Me.pnl_main.Controls.Add(Me.Uct_cust_todoke1)
        Me.pnl_main.Controls.Add(Me.Uct_cust_rireki1)
        Me.pnl_main.Controls.Add(Me.Uct_cust_irai1)
        Me.pnl_main.Controls.Add(Me.Uct_cust_taiou1)
        Me.pnl_main.Controls.Add(Me.Uct_cust_main1)
        Me.pnl_main.Controls.Add(Me.Uct_cust_tanka1)
        Me.pnl_main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_main.Location = New System.Drawing.Point(3, 33)
        Me.pnl_main.Name = "pnl_main"
        Me.pnl_main.Size = New System.Drawing.Size(996, 583)
        Me.pnl_main.TabIndex = 1
        '
        'Uct_cust_main2
        '
        Me.Uct_cust_main2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Uct_cust_main2.Location = New System.Drawing.Point(670, 15)
        Me.Uct_cust_main2.Margin = New System.Windows.Forms.Padding(4)
        Me.Uct_cust_main2.Name = "Uct_cust_main2"
        Me.Uct_cust_main2.Size = New System.Drawing.Size(233, 180)
        Me.Uct_cust_main2.TabIndex = 6
        '
        'Uct_cust_kazoku1
        '
        Me.Uct_cust_kazoku1.Location = New System.Drawing.Point(445, 231)
        Me.Uct_cust_kazoku1.Margin = New System.Windows.Forms.Padding(4)
        Me.Uct_cust_kazoku1.Name = "Uct_cust_kazoku1"
        Me.Uct_cust_kazoku1.Size = New System.Drawing.Size(200, 200)
        Me.Uct_cust_kazoku1.TabIndex = 5
        Me.Uct_cust_kazoku1.Visible = False
        '
        'Uct_cust_todoke1
        '
        Me.Uct_cust_todoke1.Location = New System.Drawing.Point(226, 231)
        Me.Uct_cust_todoke1.Margin = New System.Windows.Forms.Padding(4)
        Me.Uct_cust_todoke1.Name = "Uct_cust_todoke1"
        Me.Uct_cust_todoke1.Size = New System.Drawing.Size(200, 200)
        Me.Uct_cust_todoke1.TabIndex = 4
        Me.Uct_cust_todoke1.Visible = False
        '
        'Uct_cust_rireki1
        '
        Me.Uct_cust_rireki1.Location = New System.Drawing.Point(7, 231)
        Me.Uct_cust_rireki1.Margin = New System.Windows.Forms.Padding(4)
        Me.Uct_cust_rireki1.Name = "Uct_cust_rireki1"
        Me.Uct_cust_rireki1.Size = New System.Drawing.Size(200, 200)
        Me.Uct_cust_rireki1.TabIndex = 3
        Me.Uct_cust_rireki1.Visible = False
        '
        'Uct_cust_irai1
        '
        Me.Uct_cust_irai1.Location = New System.Drawing.Point(445, 4)
        Me.Uct_cust_irai1.Margin = New System.Windows.Forms.Padding(4)
        Me.Uct_cust_irai1.Name = "Uct_cust_irai1"
        Me.Uct_cust_irai1.Size = New System.Drawing.Size(200, 200)
        Me.Uct_cust_irai1.TabIndex = 2
        Me.Uct_cust_irai1.Visible = False
        '
        'Uct_cust_taiou1
        '
        Me.Uct_cust_taiou1.Location = New System.Drawing.Point(226, 4)
        Me.Uct_cust_taiou1.Margin = New System.Windows.Forms.Padding(4)
        Me.Uct_cust_taiou1.Name = "Uct_cust_taiou1"
        Me.Uct_cust_taiou1.Size = New System.Drawing.Size(200, 200)
        Me.Uct_cust_taiou1.TabIndex = 1
        Me.Uct_cust_taiou1.Visible = False
        '
        'Uct_cust_main1
        '
        Me.Uct_cust_main1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Uct_cust_main1.Location = New System.Drawing.Point(7, 4)
        Me.Uct_cust_main1.Margin = New System.Windows.Forms.Padding(4)
        Me.Uct_cust_main1.Name = "Uct_cust_main1"
        Me.Uct_cust_main1.Size = New System.Drawing.Size(200, 200)
        Me.Uct_cust_main1.TabIndex = 0
        Me.Uct_cust_main1.Visible = False
        '
        'Uct_cust_tanka1
        '
        Me.Uct_cust_tanka1.Location = New System.Drawing.Point(670, 231)
        Me.Uct_cust_tanka1.Margin = New System.Windows.Forms.Padding(4)
        Me.Uct_cust_tanka1.Name = "Uct_cust_tanka1"
        Me.Uct_cust_tanka1.Size = New System.Drawing.Size(200, 200)
        Me.Uct_cust_tanka1.TabIndex = 3
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_close)
        Me.Panel1.Controls.Add(Me.cb_print)
        Me.Panel1.Controls.Add(Me.cb_update)
        Me.Panel1.Controls.Add(Me.cb_new)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1002, 53)
        Me.Panel1.TabIndex = 1
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(375, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 53)
        Me.cb_close.TabIndex = 4
        Me.cb_close.TabStop = False
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_print
        '
        Me.cb_print.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_print.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_print.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_print.Location = New System.Drawing.Point(250, 0)
        Me.cb_print.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_print.Name = "cb_print"
        Me.cb_print.Size = New System.Drawing.Size(125, 53)
        Me.cb_print.TabIndex = 6
        Me.cb_print.TabStop = False
        Me.cb_print.Text = "バーコードラベル印刷"
        Me.cb_print.UseVisualStyleBackColor = True
        Me.cb_print.Visible = False
        '
        'cb_update
        '
        Me.cb_update.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_update.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_update.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_update.Location = New System.Drawing.Point(125, 0)
        Me.cb_update.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_update.Name = "cb_update"
        Me.cb_update.Size = New System.Drawing.Size(125, 53)
        Me.cb_update.TabIndex = 3
        Me.cb_update.TabStop = False
        Me.cb_update.Text = "保存(&S)"
        Me.cb_update.UseVisualStyleBackColor = True
        '
        'cb_new
        '
        Me.cb_new.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_new.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_new.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_new.Location = New System.Drawing.Point(0, 0)
        Me.cb_new.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_new.Name = "cb_new"
        Me.cb_new.Size = New System.Drawing.Size(125, 53)
        Me.cb_new.TabIndex = 5
        Me.cb_new.TabStop = False
        Me.cb_new.Text = "新規"
        Me.cb_new.UseVisualStyleBackColor = True
        '
        'GcResize1
        '
        Me.GcResize1.ResizePolicies.Add(GcMultiRowResizePolicy1)
        Me.GcResize1.ResizePolicies.Add(SpreadResizePolicy1)
        Me.GcResize1.Target = Me
        '
        'Frm_cust
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm_cust"
        Me.Text = "お客様登録"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.pnl_main.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents cb_close As Button
    Friend WithEvents cb_print As Button
    Friend WithEvents cb_update As Button
    Friend WithEvents cb_new As Button
    Friend WithEvents Panel2 As Panel
    Friend WithEvents rb_irai As RadioButton
    Friend WithEvents rb_copy As RadioButton
    Friend WithEvents rb_main As RadioButton
    Friend WithEvents rb_taiou As RadioButton
    Friend WithEvents rb_rireki As RadioButton
    Friend WithEvents rb_kazoku As RadioButton
    Friend WithEvents rb_todoke As RadioButton
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents lbl_irai_name As Label
    Friend WithEvents pnl_main As Panel
    Friend WithEvents Uct_cust_main1 As kihon.Uct_cust_main
    Friend WithEvents Uct_cust_taiou1 As kihon.Uct_cust_taiou
    Friend WithEvents Uct_cust_irai1 As kihon.Uct_cust_irai
    Friend WithEvents Uct_cust_rireki1 As kihon.Uct_cust_rireki
    Friend WithEvents Uct_cust_tanka1 As kihon.Uct_cust_tanka
    Friend WithEvents Uct_cust_todoke1 As kihon.Uct_cust_todoke
    Friend WithEvents Uct_cust_kazoku1 As kihon.Uct_cust_kazoku
    Friend WithEvents Uct_cust_main2 As Uct_cust_main
    Friend WithEvents GcResize1 As GrapeCity.Win.Components.GcResize
    Friend WithEvents rb_tanka As RadioButton
End Class
