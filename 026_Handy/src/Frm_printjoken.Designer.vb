<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_printjoken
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_printjoken))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.btn_next = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chk_nosi_print = New GrapeCity.Win.Buttons.GcCheckBox()
        Me.chk_tekiyo_print = New GrapeCity.Win.Buttons.GcCheckBox()
        Me.rb_ukedt_sitei = New GrapeCity.Win.Buttons.GcRadioButton()
        Me.rb_ukedt = New GrapeCity.Win.Buttons.GcRadioButton()
        Me.chk_soryo_print = New GrapeCity.Win.Buttons.GcCheckBox()
        Me.chk_custno_print = New GrapeCity.Win.Buttons.GcCheckBox()
        Me.chk_denno_print = New GrapeCity.Win.Buttons.GcCheckBox()
        Me.chk_haitatu_print = New GrapeCity.Win.Buttons.GcCheckBox()
        Me.chk_uketuke_print = New GrapeCity.Win.Buttons.GcCheckBox()
        Me.chk_hassou_print = New GrapeCity.Win.Buttons.GcCheckBox()
        Me.txt_koguti_su = New ExTextBoxs.ExTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rb_irai_nonprint = New GrapeCity.Win.Buttons.GcRadioButton()
        Me.rb_takuhai_print = New GrapeCity.Win.Buttons.GcRadioButton()
        Me.rb_irai_print = New GrapeCity.Win.Buttons.GcRadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_print_su = New ExTextBoxs.ExTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_hi = New ExTextBoxs.ExTextBox()
        Me.txt_tuki = New ExTextBoxs.ExTextBox()
        Me.txt_n = New ExTextBoxs.ExTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cbo_koguti_print = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1008, 712)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btn_close)
        Me.Panel3.Controls.Add(Me.btn_next)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 625)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1002, 84)
        Me.Panel3.TabIndex = 4
        '
        'btn_close
        '
        Me.btn_close.BackColor = System.Drawing.SystemColors.Control
        Me.btn_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_close.Dock = System.Windows.Forms.DockStyle.Right
        Me.btn_close.Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_close.Location = New System.Drawing.Point(782, 0)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(220, 84)
        Me.btn_close.TabIndex = 1
        Me.btn_close.Text = "戻る"
        Me.btn_close.UseVisualStyleBackColor = False
        '
        'btn_next
        '
        Me.btn_next.BackColor = System.Drawing.SystemColors.Control
        Me.btn_next.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_next.Dock = System.Windows.Forms.DockStyle.Left
        Me.btn_next.Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_next.Location = New System.Drawing.Point(0, 0)
        Me.btn_next.Name = "btn_next"
        Me.btn_next.Size = New System.Drawing.Size(220, 84)
        Me.btn_next.TabIndex = 0
        Me.btn_next.Text = "印刷"
        Me.btn_next.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1002, 65)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "印刷条件を入力してください"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chk_nosi_print)
        Me.Panel1.Controls.Add(Me.chk_tekiyo_print)
        Me.Panel1.Controls.Add(Me.rb_ukedt_sitei)
        Me.Panel1.Controls.Add(Me.rb_ukedt)
        Me.Panel1.Controls.Add(Me.chk_soryo_print)
        Me.Panel1.Controls.Add(Me.chk_custno_print)
        Me.Panel1.Controls.Add(Me.chk_denno_print)
        Me.Panel1.Controls.Add(Me.chk_haitatu_print)
        Me.Panel1.Controls.Add(Me.chk_uketuke_print)
        Me.Panel1.Controls.Add(Me.chk_hassou_print)
        Me.Panel1.Controls.Add(Me.txt_koguti_su)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.txt_print_su)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txt_hi)
        Me.Panel1.Controls.Add(Me.txt_tuki)
        Me.Panel1.Controls.Add(Me.txt_n)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.cbo_koguti_print)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 68)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1002, 551)
        Me.Panel1.TabIndex = 0
        '
        'chk_nosi_print
        '
        Me.chk_nosi_print.AutoSize = True
        Me.chk_nosi_print.CheckMark.CheckedHoverImage = CType(resources.GetObject("chk_nosi_print.CheckMark.CheckedHoverImage"), System.Drawing.Image)
        Me.chk_nosi_print.CheckMark.CheckedNormalImage = CType(resources.GetObject("chk_nosi_print.CheckMark.CheckedNormalImage"), System.Drawing.Image)
        Me.chk_nosi_print.CheckMark.CheckedPressedImage = CType(resources.GetObject("chk_nosi_print.CheckMark.CheckedPressedImage"), System.Drawing.Image)
        Me.chk_nosi_print.CheckMark.UncheckedHoverImage = CType(resources.GetObject("chk_nosi_print.CheckMark.UncheckedHoverImage"), System.Drawing.Image)
        Me.chk_nosi_print.CheckMark.UncheckedNormalImage = CType(resources.GetObject("chk_nosi_print.CheckMark.UncheckedNormalImage"), System.Drawing.Image)
        Me.chk_nosi_print.CheckMark.UncheckedPressedImage = CType(resources.GetObject("chk_nosi_print.CheckMark.UncheckedPressedImage"), System.Drawing.Image)
        Me.chk_nosi_print.CheckMarkSize = New System.Drawing.Size(30, 30)
        Me.chk_nosi_print.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chk_nosi_print.Location = New System.Drawing.Point(448, 357)
        Me.chk_nosi_print.Name = "chk_nosi_print"
        Me.chk_nosi_print.Size = New System.Drawing.Size(247, 33)
        Me.chk_nosi_print.TabIndex = 13
        Me.chk_nosi_print.Text = "のしを印字する"
        Me.chk_nosi_print.UseVisualStyleBackColor = True
        '
        'chk_tekiyo_print
        '
        Me.chk_tekiyo_print.AutoSize = True
        Me.chk_tekiyo_print.CheckMark.CheckedHoverImage = CType(resources.GetObject("chk_tekiyo_print.CheckMark.CheckedHoverImage"), System.Drawing.Image)
        Me.chk_tekiyo_print.CheckMark.CheckedNormalImage = CType(resources.GetObject("chk_tekiyo_print.CheckMark.CheckedNormalImage"), System.Drawing.Image)
        Me.chk_tekiyo_print.CheckMark.CheckedPressedImage = CType(resources.GetObject("chk_tekiyo_print.CheckMark.CheckedPressedImage"), System.Drawing.Image)
        Me.chk_tekiyo_print.CheckMark.UncheckedHoverImage = CType(resources.GetObject("chk_tekiyo_print.CheckMark.UncheckedHoverImage"), System.Drawing.Image)
        Me.chk_tekiyo_print.CheckMark.UncheckedNormalImage = CType(resources.GetObject("chk_tekiyo_print.CheckMark.UncheckedNormalImage"), System.Drawing.Image)
        Me.chk_tekiyo_print.CheckMark.UncheckedPressedImage = CType(resources.GetObject("chk_tekiyo_print.CheckMark.UncheckedPressedImage"), System.Drawing.Image)
        Me.chk_tekiyo_print.CheckMarkSize = New System.Drawing.Size(30, 30)
        Me.chk_tekiyo_print.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chk_tekiyo_print.Location = New System.Drawing.Point(448, 309)
        Me.chk_tekiyo_print.Name = "chk_tekiyo_print"
        Me.chk_tekiyo_print.Size = New System.Drawing.Size(247, 33)
        Me.chk_tekiyo_print.TabIndex = 12
        Me.chk_tekiyo_print.Text = "摘要を印字する"
        Me.chk_tekiyo_print.UseVisualStyleBackColor = True
        '
        'rb_ukedt_sitei
        '
        Me.rb_ukedt_sitei.AutoSize = True
        Me.rb_ukedt_sitei.CheckMark.CheckedHoverImage = CType(resources.GetObject("rb_ukedt_sitei.CheckMark.CheckedHoverImage"), System.Drawing.Image)
        Me.rb_ukedt_sitei.CheckMark.CheckedNormalImage = CType(resources.GetObject("rb_ukedt_sitei.CheckMark.CheckedNormalImage"), System.Drawing.Image)
        Me.rb_ukedt_sitei.CheckMark.CheckedPressedImage = CType(resources.GetObject("rb_ukedt_sitei.CheckMark.CheckedPressedImage"), System.Drawing.Image)
        Me.rb_ukedt_sitei.CheckMark.UncheckedHoverImage = CType(resources.GetObject("rb_ukedt_sitei.CheckMark.UncheckedHoverImage"), System.Drawing.Image)
        Me.rb_ukedt_sitei.CheckMark.UncheckedNormalImage = CType(resources.GetObject("rb_ukedt_sitei.CheckMark.UncheckedNormalImage"), System.Drawing.Image)
        Me.rb_ukedt_sitei.CheckMark.UncheckedPressedImage = CType(resources.GetObject("rb_ukedt_sitei.CheckMark.UncheckedPressedImage"), System.Drawing.Image)
        Me.rb_ukedt_sitei.CheckMarkSize = New System.Drawing.Size(30, 30)
        Me.rb_ukedt_sitei.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb_ukedt_sitei.Location = New System.Drawing.Point(34, 213)
        Me.rb_ukedt_sitei.Name = "rb_ukedt_sitei"
        Me.rb_ukedt_sitei.Size = New System.Drawing.Size(415, 33)
        Me.rb_ukedt_sitei.TabIndex = 4
        Me.rb_ukedt_sitei.Text = "送り状用の受付日を指定する"
        Me.rb_ukedt_sitei.UseVisualStyleBackColor = True
        '
        'rb_ukedt
        '
        Me.rb_ukedt.AutoSize = True
        Me.rb_ukedt.Checked = True
        Me.rb_ukedt.CheckMark.CheckedHoverImage = CType(resources.GetObject("rb_ukedt.CheckMark.CheckedHoverImage"), System.Drawing.Image)
        Me.rb_ukedt.CheckMark.CheckedNormalImage = CType(resources.GetObject("rb_ukedt.CheckMark.CheckedNormalImage"), System.Drawing.Image)
        Me.rb_ukedt.CheckMark.CheckedPressedImage = CType(resources.GetObject("rb_ukedt.CheckMark.CheckedPressedImage"), System.Drawing.Image)
        Me.rb_ukedt.CheckMark.UncheckedHoverImage = CType(resources.GetObject("rb_ukedt.CheckMark.UncheckedHoverImage"), System.Drawing.Image)
        Me.rb_ukedt.CheckMark.UncheckedNormalImage = CType(resources.GetObject("rb_ukedt.CheckMark.UncheckedNormalImage"), System.Drawing.Image)
        Me.rb_ukedt.CheckMark.UncheckedPressedImage = CType(resources.GetObject("rb_ukedt.CheckMark.UncheckedPressedImage"), System.Drawing.Image)
        Me.rb_ukedt.CheckMarkSize = New System.Drawing.Size(30, 30)
        Me.rb_ukedt.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb_ukedt.Location = New System.Drawing.Point(34, 175)
        Me.rb_ukedt.Name = "rb_ukedt"
        Me.rb_ukedt.Size = New System.Drawing.Size(331, 33)
        Me.rb_ukedt.TabIndex = 3
        Me.rb_ukedt.TabStop = True
        Me.rb_ukedt.Text = "今日の日付を印字する"
        Me.rb_ukedt.UseVisualStyleBackColor = True
        '
        'chk_soryo_print
        '
        Me.chk_soryo_print.AutoSize = True
        Me.chk_soryo_print.CheckMark.CheckedHoverImage = CType(resources.GetObject("chk_soryo_print.CheckMark.CheckedHoverImage"), System.Drawing.Image)
        Me.chk_soryo_print.CheckMark.CheckedNormalImage = CType(resources.GetObject("chk_soryo_print.CheckMark.CheckedNormalImage"), System.Drawing.Image)
        Me.chk_soryo_print.CheckMark.CheckedPressedImage = CType(resources.GetObject("chk_soryo_print.CheckMark.CheckedPressedImage"), System.Drawing.Image)
        Me.chk_soryo_print.CheckMark.UncheckedHoverImage = CType(resources.GetObject("chk_soryo_print.CheckMark.UncheckedHoverImage"), System.Drawing.Image)
        Me.chk_soryo_print.CheckMark.UncheckedNormalImage = CType(resources.GetObject("chk_soryo_print.CheckMark.UncheckedNormalImage"), System.Drawing.Image)
        Me.chk_soryo_print.CheckMark.UncheckedPressedImage = CType(resources.GetObject("chk_soryo_print.CheckMark.UncheckedPressedImage"), System.Drawing.Image)
        Me.chk_soryo_print.CheckMarkSize = New System.Drawing.Size(30, 30)
        Me.chk_soryo_print.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chk_soryo_print.Location = New System.Drawing.Point(448, 261)
        Me.chk_soryo_print.Name = "chk_soryo_print"
        Me.chk_soryo_print.Size = New System.Drawing.Size(247, 33)
        Me.chk_soryo_print.TabIndex = 11
        Me.chk_soryo_print.Text = "送料を印字する"
        Me.chk_soryo_print.UseVisualStyleBackColor = True
        '
        'chk_custno_print
        '
        Me.chk_custno_print.AutoSize = True
        Me.chk_custno_print.CheckMark.CheckedHoverImage = CType(resources.GetObject("chk_custno_print.CheckMark.CheckedHoverImage"), System.Drawing.Image)
        Me.chk_custno_print.CheckMark.CheckedNormalImage = CType(resources.GetObject("chk_custno_print.CheckMark.CheckedNormalImage"), System.Drawing.Image)
        Me.chk_custno_print.CheckMark.CheckedPressedImage = CType(resources.GetObject("chk_custno_print.CheckMark.CheckedPressedImage"), System.Drawing.Image)
        Me.chk_custno_print.CheckMark.UncheckedHoverImage = CType(resources.GetObject("chk_custno_print.CheckMark.UncheckedHoverImage"), System.Drawing.Image)
        Me.chk_custno_print.CheckMark.UncheckedNormalImage = CType(resources.GetObject("chk_custno_print.CheckMark.UncheckedNormalImage"), System.Drawing.Image)
        Me.chk_custno_print.CheckMark.UncheckedPressedImage = CType(resources.GetObject("chk_custno_print.CheckMark.UncheckedPressedImage"), System.Drawing.Image)
        Me.chk_custno_print.CheckMarkSize = New System.Drawing.Size(30, 30)
        Me.chk_custno_print.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chk_custno_print.Location = New System.Drawing.Point(21, 357)
        Me.chk_custno_print.Name = "chk_custno_print"
        Me.chk_custno_print.Size = New System.Drawing.Size(331, 33)
        Me.chk_custno_print.TabIndex = 10
        Me.chk_custno_print.Text = "お客様番号を印字する"
        Me.chk_custno_print.UseVisualStyleBackColor = True
        '
        'chk_denno_print
        '
        Me.chk_denno_print.AutoSize = True
        Me.chk_denno_print.CheckMark.CheckedHoverImage = CType(resources.GetObject("chk_denno_print.CheckMark.CheckedHoverImage"), System.Drawing.Image)
        Me.chk_denno_print.CheckMark.CheckedNormalImage = CType(resources.GetObject("chk_denno_print.CheckMark.CheckedNormalImage"), System.Drawing.Image)
        Me.chk_denno_print.CheckMark.CheckedPressedImage = CType(resources.GetObject("chk_denno_print.CheckMark.CheckedPressedImage"), System.Drawing.Image)
        Me.chk_denno_print.CheckMark.UncheckedHoverImage = CType(resources.GetObject("chk_denno_print.CheckMark.UncheckedHoverImage"), System.Drawing.Image)
        Me.chk_denno_print.CheckMark.UncheckedNormalImage = CType(resources.GetObject("chk_denno_print.CheckMark.UncheckedNormalImage"), System.Drawing.Image)
        Me.chk_denno_print.CheckMark.UncheckedPressedImage = CType(resources.GetObject("chk_denno_print.CheckMark.UncheckedPressedImage"), System.Drawing.Image)
        Me.chk_denno_print.CheckMarkSize = New System.Drawing.Size(30, 30)
        Me.chk_denno_print.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chk_denno_print.Location = New System.Drawing.Point(21, 309)
        Me.chk_denno_print.Name = "chk_denno_print"
        Me.chk_denno_print.Size = New System.Drawing.Size(303, 33)
        Me.chk_denno_print.TabIndex = 9
        Me.chk_denno_print.Text = "受付番号を印字する"
        Me.chk_denno_print.UseVisualStyleBackColor = True
        '
        'chk_haitatu_print
        '
        Me.chk_haitatu_print.AutoSize = True
        Me.chk_haitatu_print.CheckMark.CheckedHoverImage = CType(resources.GetObject("chk_haitatu_print.CheckMark.CheckedHoverImage"), System.Drawing.Image)
        Me.chk_haitatu_print.CheckMark.CheckedNormalImage = CType(resources.GetObject("chk_haitatu_print.CheckMark.CheckedNormalImage"), System.Drawing.Image)
        Me.chk_haitatu_print.CheckMark.CheckedPressedImage = CType(resources.GetObject("chk_haitatu_print.CheckMark.CheckedPressedImage"), System.Drawing.Image)
        Me.chk_haitatu_print.CheckMark.UncheckedHoverImage = CType(resources.GetObject("chk_haitatu_print.CheckMark.UncheckedHoverImage"), System.Drawing.Image)
        Me.chk_haitatu_print.CheckMark.UncheckedNormalImage = CType(resources.GetObject("chk_haitatu_print.CheckMark.UncheckedNormalImage"), System.Drawing.Image)
        Me.chk_haitatu_print.CheckMark.UncheckedPressedImage = CType(resources.GetObject("chk_haitatu_print.CheckMark.UncheckedPressedImage"), System.Drawing.Image)
        Me.chk_haitatu_print.CheckMarkSize = New System.Drawing.Size(30, 30)
        Me.chk_haitatu_print.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chk_haitatu_print.Location = New System.Drawing.Point(21, 261)
        Me.chk_haitatu_print.Name = "chk_haitatu_print"
        Me.chk_haitatu_print.Size = New System.Drawing.Size(387, 33)
        Me.chk_haitatu_print.TabIndex = 8
        Me.chk_haitatu_print.Text = "送り状の配達日を印字する"
        Me.chk_haitatu_print.UseVisualStyleBackColor = True
        '
        'chk_uketuke_print
        '
        Me.chk_uketuke_print.AutoSize = True
        Me.chk_uketuke_print.CheckMark.CheckedHoverImage = CType(resources.GetObject("chk_uketuke_print.CheckMark.CheckedHoverImage"), System.Drawing.Image)
        Me.chk_uketuke_print.CheckMark.CheckedNormalImage = CType(resources.GetObject("chk_uketuke_print.CheckMark.CheckedNormalImage"), System.Drawing.Image)
        Me.chk_uketuke_print.CheckMark.CheckedPressedImage = CType(resources.GetObject("chk_uketuke_print.CheckMark.CheckedPressedImage"), System.Drawing.Image)
        Me.chk_uketuke_print.CheckMark.UncheckedHoverImage = CType(resources.GetObject("chk_uketuke_print.CheckMark.UncheckedHoverImage"), System.Drawing.Image)
        Me.chk_uketuke_print.CheckMark.UncheckedNormalImage = CType(resources.GetObject("chk_uketuke_print.CheckMark.UncheckedNormalImage"), System.Drawing.Image)
        Me.chk_uketuke_print.CheckMark.UncheckedPressedImage = CType(resources.GetObject("chk_uketuke_print.CheckMark.UncheckedPressedImage"), System.Drawing.Image)
        Me.chk_uketuke_print.CheckMarkSize = New System.Drawing.Size(30, 30)
        Me.chk_uketuke_print.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chk_uketuke_print.Location = New System.Drawing.Point(21, 137)
        Me.chk_uketuke_print.Name = "chk_uketuke_print"
        Me.chk_uketuke_print.Size = New System.Drawing.Size(387, 33)
        Me.chk_uketuke_print.TabIndex = 2
        Me.chk_uketuke_print.Text = "送り状の受付日を印字する"
        Me.chk_uketuke_print.UseVisualStyleBackColor = True
        '
        'chk_hassou_print
        '
        Me.chk_hassou_print.AutoSize = True
        Me.chk_hassou_print.CheckMark.CheckedHoverImage = CType(resources.GetObject("chk_hassou_print.CheckMark.CheckedHoverImage"), System.Drawing.Image)
        Me.chk_hassou_print.CheckMark.CheckedNormalImage = CType(resources.GetObject("chk_hassou_print.CheckMark.CheckedNormalImage"), System.Drawing.Image)
        Me.chk_hassou_print.CheckMark.CheckedPressedImage = CType(resources.GetObject("chk_hassou_print.CheckMark.CheckedPressedImage"), System.Drawing.Image)
        Me.chk_hassou_print.CheckMark.UncheckedHoverImage = CType(resources.GetObject("chk_hassou_print.CheckMark.UncheckedHoverImage"), System.Drawing.Image)
        Me.chk_hassou_print.CheckMark.UncheckedNormalImage = CType(resources.GetObject("chk_hassou_print.CheckMark.UncheckedNormalImage"), System.Drawing.Image)
        Me.chk_hassou_print.CheckMark.UncheckedPressedImage = CType(resources.GetObject("chk_hassou_print.CheckMark.UncheckedPressedImage"), System.Drawing.Image)
        Me.chk_hassou_print.CheckMarkSize = New System.Drawing.Size(30, 30)
        Me.chk_hassou_print.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chk_hassou_print.Location = New System.Drawing.Point(21, 4)
        Me.chk_hassou_print.Name = "chk_hassou_print"
        Me.chk_hassou_print.Size = New System.Drawing.Size(275, 33)
        Me.chk_hassou_print.TabIndex = 0
        Me.chk_hassou_print.Text = "発送元を印字する"
        Me.chk_hassou_print.UseVisualStyleBackColor = True
        '
        'txt_koguti_su
        '
        Me.txt_koguti_su.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txt_koguti_su.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_koguti_su.GetNonFormatText = ""
        Me.txt_koguti_su.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_koguti_su.Location = New System.Drawing.Point(354, 485)
        Me.txt_koguti_su.MaxLength = 3
        Me.txt_koguti_su.Name = "txt_koguti_su"
        Me.txt_koguti_su.OriginalText = ""
        Me.txt_koguti_su.Size = New System.Drawing.Size(57, 34)
        Me.txt_koguti_su.TabIndex = 16
        Me.txt_koguti_su.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(226, 488)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(124, 27)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "小口枚数"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rb_irai_nonprint)
        Me.GroupBox1.Controls.Add(Me.rb_takuhai_print)
        Me.GroupBox1.Controls.Add(Me.rb_irai_print)
        Me.GroupBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(19, 51)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(738, 72)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "依頼主と届け先が同じ場合"
        '
        'rb_irai_nonprint
        '
        Me.rb_irai_nonprint.AutoSize = True
        Me.rb_irai_nonprint.CheckMark.CheckedHoverImage = CType(resources.GetObject("rb_irai_nonprint.CheckMark.CheckedHoverImage"), System.Drawing.Image)
        Me.rb_irai_nonprint.CheckMark.CheckedNormalImage = CType(resources.GetObject("rb_irai_nonprint.CheckMark.CheckedNormalImage"), System.Drawing.Image)
        Me.rb_irai_nonprint.CheckMark.CheckedPressedImage = CType(resources.GetObject("rb_irai_nonprint.CheckMark.CheckedPressedImage"), System.Drawing.Image)
        Me.rb_irai_nonprint.CheckMark.UncheckedHoverImage = CType(resources.GetObject("rb_irai_nonprint.CheckMark.UncheckedHoverImage"), System.Drawing.Image)
        Me.rb_irai_nonprint.CheckMark.UncheckedNormalImage = CType(resources.GetObject("rb_irai_nonprint.CheckMark.UncheckedNormalImage"), System.Drawing.Image)
        Me.rb_irai_nonprint.CheckMark.UncheckedPressedImage = CType(resources.GetObject("rb_irai_nonprint.CheckMark.UncheckedPressedImage"), System.Drawing.Image)
        Me.rb_irai_nonprint.CheckMarkSize = New System.Drawing.Size(30, 30)
        Me.rb_irai_nonprint.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb_irai_nonprint.Location = New System.Drawing.Point(539, 31)
        Me.rb_irai_nonprint.Name = "rb_irai_nonprint"
        Me.rb_irai_nonprint.Size = New System.Drawing.Size(191, 33)
        Me.rb_irai_nonprint.TabIndex = 2
        Me.rb_irai_nonprint.Text = "印字しない"
        Me.rb_irai_nonprint.UseVisualStyleBackColor = True
        '
        'rb_takuhai_print
        '
        Me.rb_takuhai_print.AutoSize = True
        Me.rb_takuhai_print.CheckMark.CheckedHoverImage = CType(resources.GetObject("rb_takuhai_print.CheckMark.CheckedHoverImage"), System.Drawing.Image)
        Me.rb_takuhai_print.CheckMark.CheckedNormalImage = CType(resources.GetObject("rb_takuhai_print.CheckMark.CheckedNormalImage"), System.Drawing.Image)
        Me.rb_takuhai_print.CheckMark.CheckedPressedImage = CType(resources.GetObject("rb_takuhai_print.CheckMark.CheckedPressedImage"), System.Drawing.Image)
        Me.rb_takuhai_print.CheckMark.UncheckedHoverImage = CType(resources.GetObject("rb_takuhai_print.CheckMark.UncheckedHoverImage"), System.Drawing.Image)
        Me.rb_takuhai_print.CheckMark.UncheckedNormalImage = CType(resources.GetObject("rb_takuhai_print.CheckMark.UncheckedNormalImage"), System.Drawing.Image)
        Me.rb_takuhai_print.CheckMark.UncheckedPressedImage = CType(resources.GetObject("rb_takuhai_print.CheckMark.UncheckedPressedImage"), System.Drawing.Image)
        Me.rb_takuhai_print.CheckMarkSize = New System.Drawing.Size(30, 30)
        Me.rb_takuhai_print.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb_takuhai_print.Location = New System.Drawing.Point(249, 31)
        Me.rb_takuhai_print.Name = "rb_takuhai_print"
        Me.rb_takuhai_print.Size = New System.Drawing.Size(275, 33)
        Me.rb_takuhai_print.TabIndex = 1
        Me.rb_takuhai_print.Text = "宅配管理者を印字"
        Me.rb_takuhai_print.UseVisualStyleBackColor = True
        '
        'rb_irai_print
        '
        Me.rb_irai_print.AutoSize = True
        Me.rb_irai_print.Checked = True
        Me.rb_irai_print.CheckMark.CheckedHoverImage = CType(resources.GetObject("rb_irai_print.CheckMark.CheckedHoverImage"), System.Drawing.Image)
        Me.rb_irai_print.CheckMark.CheckedNormalImage = CType(resources.GetObject("rb_irai_print.CheckMark.CheckedNormalImage"), System.Drawing.Image)
        Me.rb_irai_print.CheckMark.CheckedPressedImage = CType(resources.GetObject("rb_irai_print.CheckMark.CheckedPressedImage"), System.Drawing.Image)
        Me.rb_irai_print.CheckMark.UncheckedHoverImage = CType(resources.GetObject("rb_irai_print.CheckMark.UncheckedHoverImage"), System.Drawing.Image)
        Me.rb_irai_print.CheckMark.UncheckedNormalImage = CType(resources.GetObject("rb_irai_print.CheckMark.UncheckedNormalImage"), System.Drawing.Image)
        Me.rb_irai_print.CheckMark.UncheckedPressedImage = CType(resources.GetObject("rb_irai_print.CheckMark.UncheckedPressedImage"), System.Drawing.Image)
        Me.rb_irai_print.CheckMarkSize = New System.Drawing.Size(30, 30)
        Me.rb_irai_print.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rb_irai_print.Location = New System.Drawing.Point(15, 31)
        Me.rb_irai_print.Name = "rb_irai_print"
        Me.rb_irai_print.Size = New System.Drawing.Size(219, 33)
        Me.rb_irai_print.TabIndex = 0
        Me.rb_irai_print.TabStop = True
        Me.rb_irai_print.Text = "依頼主を印字"
        Me.rb_irai_print.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(17, 488)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(124, 27)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "印刷枚数"
        '
        'txt_print_su
        '
        Me.txt_print_su.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txt_print_su.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_print_su.GetNonFormatText = ""
        Me.txt_print_su.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_print_su.Location = New System.Drawing.Point(145, 485)
        Me.txt_print_su.MaxLength = 3
        Me.txt_print_su.Name = "txt_print_su"
        Me.txt_print_su.OriginalText = ""
        Me.txt_print_su.Size = New System.Drawing.Size(57, 34)
        Me.txt_print_su.TabIndex = 15
        Me.txt_print_su.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(699, 216)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 27)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "日"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(609, 216)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 27)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "月"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(519, 216)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 27)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "年"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_hi
        '
        Me.txt_hi.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txt_hi.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_hi.GetNonFormatText = ""
        Me.txt_hi.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_hi.Location = New System.Drawing.Point(653, 213)
        Me.txt_hi.MaxLength = 2
        Me.txt_hi.Name = "txt_hi"
        Me.txt_hi.OriginalText = ""
        Me.txt_hi.Size = New System.Drawing.Size(42, 34)
        Me.txt_hi.TabIndex = 7
        Me.txt_hi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_tuki
        '
        Me.txt_tuki.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txt_tuki.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_tuki.GetNonFormatText = ""
        Me.txt_tuki.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_tuki.Location = New System.Drawing.Point(563, 213)
        Me.txt_tuki.MaxLength = 2
        Me.txt_tuki.Name = "txt_tuki"
        Me.txt_tuki.OriginalText = ""
        Me.txt_tuki.Size = New System.Drawing.Size(42, 34)
        Me.txt_tuki.TabIndex = 6
        Me.txt_tuki.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_n
        '
        Me.txt_n.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txt_n.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_n.GetNonFormatText = ""
        Me.txt_n.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_n.Location = New System.Drawing.Point(446, 213)
        Me.txt_n.MaxLength = 4
        Me.txt_n.Name = "txt_n"
        Me.txt_n.OriginalText = ""
        Me.txt_n.Size = New System.Drawing.Size(69, 34)
        Me.txt_n.TabIndex = 5
        Me.txt_n.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(21, 405)
        Me.Label10.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(124, 27)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "小口伝票"
        '
        'cbo_koguti_print
        '
        Me.cbo_koguti_print.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_koguti_print.DropDownWidth = 508
        Me.cbo_koguti_print.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbo_koguti_print.FormattingEnabled = True
        Me.cbo_koguti_print.Location = New System.Drawing.Point(21, 440)
        Me.cbo_koguti_print.Margin = New System.Windows.Forms.Padding(5)
        Me.cbo_koguti_print.Name = "cbo_koguti_print"
        Me.cbo_koguti_print.Size = New System.Drawing.Size(791, 35)
        Me.cbo_koguti_print.TabIndex = 14
        '
        'Frm_printjoken
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 712)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "Frm_printjoken"
        Me.Text = "　"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents btn_close As Button
    Friend WithEvents btn_next As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txt_hi As ExTextBoxs.ExTextBox
    Friend WithEvents txt_tuki As ExTextBoxs.ExTextBox
    Friend WithEvents txt_n As ExTextBoxs.ExTextBox
    Friend WithEvents cbo_koguti_print As ComboBox
    Friend WithEvents txt_koguti_su As ExTextBoxs.ExTextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents txt_print_su As ExTextBoxs.ExTextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents chk_hassou_print As GrapeCity.Win.Buttons.GcCheckBox
    Friend WithEvents chk_denno_print As GrapeCity.Win.Buttons.GcCheckBox
    Friend WithEvents chk_haitatu_print As GrapeCity.Win.Buttons.GcCheckBox
    Friend WithEvents chk_uketuke_print As GrapeCity.Win.Buttons.GcCheckBox
    Friend WithEvents chk_soryo_print As GrapeCity.Win.Buttons.GcCheckBox
    Friend WithEvents chk_custno_print As GrapeCity.Win.Buttons.GcCheckBox
    Friend WithEvents rb_takuhai_print As GrapeCity.Win.Buttons.GcRadioButton
    Friend WithEvents rb_irai_nonprint As GrapeCity.Win.Buttons.GcRadioButton
    Friend WithEvents rb_irai_print As GrapeCity.Win.Buttons.GcRadioButton
    Friend WithEvents rb_ukedt_sitei As GrapeCity.Win.Buttons.GcRadioButton
    Friend WithEvents rb_ukedt As GrapeCity.Win.Buttons.GcRadioButton
    Friend WithEvents chk_nosi_print As GrapeCity.Win.Buttons.GcCheckBox
    Friend WithEvents chk_tekiyo_print As GrapeCity.Win.Buttons.GcCheckBox
End Class
