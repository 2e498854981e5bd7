<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_b2members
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
        Dim TableLayoutPanelResizePolicy1 As GrapeCity.Win.Components.TableLayoutPanelResizePolicy = New GrapeCity.Win.Components.TableLayoutPanelResizePolicy()
        Dim SpreadResizePolicy1 As cmn.SpreadResizePolicy = New cmn.SpreadResizePolicy()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.pnl_main = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.rb_reizo = New System.Windows.Forms.RadioButton()
        Me.rb_reito = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txt_cust_eda = New ExTextBoxs.ExTextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txt_custid = New ExTextBoxs.ExTextBox()
        Me.txt_pass = New ExTextBoxs.ExTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_update = New System.Windows.Forms.Button()
        Me.GcResize1 = New GrapeCity.Win.Components.GcResize(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.pnl_main.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.pnl_main, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 57.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 284.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1008, 729)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'pnl_main
        '
        Me.pnl_main.Controls.Add(Me.Label4)
        Me.pnl_main.Controls.Add(Me.rb_reizo)
        Me.pnl_main.Controls.Add(Me.rb_reito)
        Me.pnl_main.Controls.Add(Me.Label1)
        Me.pnl_main.Controls.Add(Me.Button1)
        Me.pnl_main.Controls.Add(Me.txt_cust_eda)
        Me.pnl_main.Controls.Add(Me.Label20)
        Me.pnl_main.Controls.Add(Me.txt_custid)
        Me.pnl_main.Controls.Add(Me.txt_pass)
        Me.pnl_main.Controls.Add(Me.Label3)
        Me.pnl_main.Controls.Add(Me.Label2)
        Me.pnl_main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_main.Location = New System.Drawing.Point(3, 60)
        Me.pnl_main.Name = "pnl_main"
        Me.pnl_main.Size = New System.Drawing.Size(1002, 666)
        Me.pnl_main.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(358, 131)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(375, 37)
        Me.Label4.TabIndex = 51
        Me.Label4.Text = "※注文受付登録でクールにチェックを入れた際、冷凍にするか冷蔵にするかを選択します"
        Me.Label4.Visible = False
        '
        'rb_reizo
        '
        Me.rb_reizo.AutoSize = True
        Me.rb_reizo.Location = New System.Drawing.Point(278, 131)
        Me.rb_reizo.Name = "rb_reizo"
        Me.rb_reizo.Size = New System.Drawing.Size(58, 20)
        Me.rb_reizo.TabIndex = 50
        Me.rb_reizo.TabStop = True
        Me.rb_reizo.Text = "冷蔵"
        Me.rb_reizo.UseVisualStyleBackColor = True
        Me.rb_reizo.Visible = False
        '
        'rb_reito
        '
        Me.rb_reito.AutoSize = True
        Me.rb_reito.Location = New System.Drawing.Point(213, 131)
        Me.rb_reito.Name = "rb_reito"
        Me.rb_reito.Size = New System.Drawing.Size(58, 20)
        Me.rb_reito.TabIndex = 49
        Me.rb_reito.TabStop = True
        Me.rb_reito.Text = "冷凍"
        Me.rb_reito.UseVisualStyleBackColor = True
        Me.rb_reito.Visible = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(73, 131)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(134, 21)
        Me.Label1.TabIndex = 48
        Me.Label1.Text = "クール区分:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Visible = False
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Location = New System.Drawing.Point(605, 11)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(212, 55)
        Me.Button1.TabIndex = 3
        Me.Button1.TabStop = False
        Me.Button1.Text = "ヤマトビジネスメンバーズログイン確認"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txt_cust_eda
        '
        Me.txt_cust_eda.GetNonFormatText = ""
        Me.txt_cust_eda.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt_cust_eda.Location = New System.Drawing.Point(493, 11)
        Me.txt_cust_eda.MaxLength = 7
        Me.txt_cust_eda.Name = "txt_cust_eda"
        Me.txt_cust_eda.OriginalBackColor = System.Drawing.Color.White
        Me.txt_cust_eda.OriginalText = ""
        Me.txt_cust_eda.Size = New System.Drawing.Size(65, 23)
        Me.txt_cust_eda.TabIndex = 1
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(73, 11)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(134, 21)
        Me.Label20.TabIndex = 47
        Me.Label20.Text = "お客様コード:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_custid
        '
        Me.txt_custid.GetNonFormatText = ""
        Me.txt_custid.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt_custid.Location = New System.Drawing.Point(213, 10)
        Me.txt_custid.MaxLength = 30
        Me.txt_custid.Name = "txt_custid"
        Me.txt_custid.OriginalBackColor = System.Drawing.Color.White
        Me.txt_custid.OriginalText = ""
        Me.txt_custid.Size = New System.Drawing.Size(248, 23)
        Me.txt_custid.TabIndex = 0
        '
        'txt_pass
        '
        Me.txt_pass.GetNonFormatText = ""
        Me.txt_pass.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt_pass.Location = New System.Drawing.Point(213, 64)
        Me.txt_pass.MaxLength = 30
        Me.txt_pass.Name = "txt_pass"
        Me.txt_pass.OriginalBackColor = System.Drawing.Color.White
        Me.txt_pass.OriginalText = ""
        Me.txt_pass.Size = New System.Drawing.Size(248, 23)
        Me.txt_pass.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(3, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(204, 45)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "ヤマトビジネスメンバーズパスワード:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(467, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 21)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "-"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_close)
        Me.Panel1.Controls.Add(Me.cb_update)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1002, 51)
        Me.Panel1.TabIndex = 2
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Location = New System.Drawing.Point(125, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 51)
        Me.cb_close.TabIndex = 4
        Me.cb_close.TabStop = False
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_update
        '
        Me.cb_update.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_update.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_update.Location = New System.Drawing.Point(0, 0)
        Me.cb_update.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_update.Name = "cb_update"
        Me.cb_update.Size = New System.Drawing.Size(125, 51)
        Me.cb_update.TabIndex = 1
        Me.cb_update.TabStop = False
        Me.cb_update.Text = "保存(&S)"
        Me.cb_update.UseVisualStyleBackColor = True
        '
        'GcResize1
        '
        TableLayoutPanelResizePolicy1.Enabled = False
        Me.GcResize1.ResizePolicies.Add(TableLayoutPanelResizePolicy1)
        Me.GcResize1.ResizePolicies.Add(SpreadResizePolicy1)
        Me.GcResize1.Target = Me
        '
        'Frm_b2members
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm_b2members"
        Me.Text = "基本項目設定"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.pnl_main.ResumeLayout(False)
        Me.pnl_main.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents pnl_main As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_pass As ExTextBoxs.ExTextBox
    Friend WithEvents txt_custid As ExTextBoxs.ExTextBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents cb_close As Button
    Friend WithEvents cb_update As Button
    Friend WithEvents Label20 As Label
    Friend WithEvents txt_cust_eda As ExTextBoxs.ExTextBox
    Friend WithEvents Button1 As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents rb_reizo As RadioButton
    Friend WithEvents rb_reito As RadioButton
    Friend WithEvents Label1 As Label
    Friend WithEvents GcResize1 As GrapeCity.Win.Components.GcResize
End Class
