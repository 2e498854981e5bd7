<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Margin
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chk_barcode = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.cb_18_18 = New System.Windows.Forms.Button()
        Me.cb_18_17 = New System.Windows.Forms.Button()
        Me.cb_18_16 = New System.Windows.Forms.Button()
        Me.cb_18_15 = New System.Windows.Forms.Button()
        Me.cb_18_14 = New System.Windows.Forms.Button()
        Me.cb_18_13 = New System.Windows.Forms.Button()
        Me.cb_18_12 = New System.Windows.Forms.Button()
        Me.cb_18_11 = New System.Windows.Forms.Button()
        Me.cb_18_10 = New System.Windows.Forms.Button()
        Me.cb_18_9 = New System.Windows.Forms.Button()
        Me.cb_18_8 = New System.Windows.Forms.Button()
        Me.cb_18_7 = New System.Windows.Forms.Button()
        Me.cb_18_6 = New System.Windows.Forms.Button()
        Me.cb_18_5 = New System.Windows.Forms.Button()
        Me.cb_18_4 = New System.Windows.Forms.Button()
        Me.cb_18_3 = New System.Windows.Forms.Button()
        Me.cb_18_2 = New System.Windows.Forms.Button()
        Me.cb_18_1 = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txt_no = New ExTextBoxs.ExTextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.cb_12_12 = New System.Windows.Forms.Button()
        Me.cb_12_10 = New System.Windows.Forms.Button()
        Me.cb_12_8 = New System.Windows.Forms.Button()
        Me.cb_12_6 = New System.Windows.Forms.Button()
        Me.cb_12_4 = New System.Windows.Forms.Button()
        Me.cb_12_11 = New System.Windows.Forms.Button()
        Me.cb_12_9 = New System.Windows.Forms.Button()
        Me.cb_12_7 = New System.Windows.Forms.Button()
        Me.cb_12_5 = New System.Windows.Forms.Button()
        Me.cb_12_3 = New System.Windows.Forms.Button()
        Me.cb_12_2 = New System.Windows.Forms.Button()
        Me.cb_12_1 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_top = New ExTextBoxs.ExTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_left = New ExTextBoxs.ExTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_ok = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 59.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(391, 424)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chk_barcode)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(385, 359)
        Me.Panel1.TabIndex = 0
        '
        'chk_barcode
        '
        Me.chk_barcode.Location = New System.Drawing.Point(34, 364)
        Me.chk_barcode.Name = "chk_barcode"
        Me.chk_barcode.Size = New System.Drawing.Size(274, 23)
        Me.chk_barcode.TabIndex = 2
        Me.chk_barcode.Text = "カスタマバーコードを表示"
        Me.chk_barcode.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel4)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.txt_no)
        Me.GroupBox2.Controls.Add(Me.Panel3)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(13, 9)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(358, 262)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "印刷開始位置"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.cb_18_18)
        Me.Panel4.Controls.Add(Me.cb_18_17)
        Me.Panel4.Controls.Add(Me.cb_18_16)
        Me.Panel4.Controls.Add(Me.cb_18_15)
        Me.Panel4.Controls.Add(Me.cb_18_14)
        Me.Panel4.Controls.Add(Me.cb_18_13)
        Me.Panel4.Controls.Add(Me.cb_18_12)
        Me.Panel4.Controls.Add(Me.cb_18_11)
        Me.Panel4.Controls.Add(Me.cb_18_10)
        Me.Panel4.Controls.Add(Me.cb_18_9)
        Me.Panel4.Controls.Add(Me.cb_18_8)
        Me.Panel4.Controls.Add(Me.cb_18_7)
        Me.Panel4.Controls.Add(Me.cb_18_6)
        Me.Panel4.Controls.Add(Me.cb_18_5)
        Me.Panel4.Controls.Add(Me.cb_18_4)
        Me.Panel4.Controls.Add(Me.cb_18_3)
        Me.Panel4.Controls.Add(Me.cb_18_2)
        Me.Panel4.Controls.Add(Me.cb_18_1)
        Me.Panel4.Location = New System.Drawing.Point(163, 72)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(115, 160)
        Me.Panel4.TabIndex = 40
        '
        'cb_18_18
        '
        Me.cb_18_18.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_18_18.Location = New System.Drawing.Point(75, 131)
        Me.cb_18_18.Name = "cb_18_18"
        Me.cb_18_18.Size = New System.Drawing.Size(37, 26)
        Me.cb_18_18.TabIndex = 63
        Me.cb_18_18.TabStop = False
        Me.cb_18_18.Text = "18"
        Me.cb_18_18.UseVisualStyleBackColor = False
        '
        'cb_18_17
        '
        Me.cb_18_17.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_18_17.Location = New System.Drawing.Point(38, 131)
        Me.cb_18_17.Name = "cb_18_17"
        Me.cb_18_17.Size = New System.Drawing.Size(37, 26)
        Me.cb_18_17.TabIndex = 62
        Me.cb_18_17.TabStop = False
        Me.cb_18_17.Text = "17"
        Me.cb_18_17.UseVisualStyleBackColor = False
        '
        'cb_18_16
        '
        Me.cb_18_16.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_18_16.Location = New System.Drawing.Point(1, 131)
        Me.cb_18_16.Name = "cb_18_16"
        Me.cb_18_16.Size = New System.Drawing.Size(37, 26)
        Me.cb_18_16.TabIndex = 61
        Me.cb_18_16.TabStop = False
        Me.cb_18_16.Text = "16"
        Me.cb_18_16.UseVisualStyleBackColor = False
        '
        'cb_18_15
        '
        Me.cb_18_15.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_18_15.Location = New System.Drawing.Point(75, 105)
        Me.cb_18_15.Name = "cb_18_15"
        Me.cb_18_15.Size = New System.Drawing.Size(37, 26)
        Me.cb_18_15.TabIndex = 60
        Me.cb_18_15.TabStop = False
        Me.cb_18_15.Text = "15"
        Me.cb_18_15.UseVisualStyleBackColor = False
        '
        'cb_18_14
        '
        Me.cb_18_14.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_18_14.Location = New System.Drawing.Point(38, 105)
        Me.cb_18_14.Name = "cb_18_14"
        Me.cb_18_14.Size = New System.Drawing.Size(37, 26)
        Me.cb_18_14.TabIndex = 59
        Me.cb_18_14.TabStop = False
        Me.cb_18_14.Text = "14"
        Me.cb_18_14.UseVisualStyleBackColor = False
        '
        'cb_18_13
        '
        Me.cb_18_13.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_18_13.Location = New System.Drawing.Point(1, 105)
        Me.cb_18_13.Name = "cb_18_13"
        Me.cb_18_13.Size = New System.Drawing.Size(37, 26)
        Me.cb_18_13.TabIndex = 58
        Me.cb_18_13.TabStop = False
        Me.cb_18_13.Text = "13"
        Me.cb_18_13.UseVisualStyleBackColor = False
        '
        'cb_18_12
        '
        Me.cb_18_12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_18_12.Location = New System.Drawing.Point(75, 79)
        Me.cb_18_12.Name = "cb_18_12"
        Me.cb_18_12.Size = New System.Drawing.Size(37, 26)
        Me.cb_18_12.TabIndex = 57
        Me.cb_18_12.TabStop = False
        Me.cb_18_12.Text = "12"
        Me.cb_18_12.UseVisualStyleBackColor = False
        '
        'cb_18_11
        '
        Me.cb_18_11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_18_11.Location = New System.Drawing.Point(38, 79)
        Me.cb_18_11.Name = "cb_18_11"
        Me.cb_18_11.Size = New System.Drawing.Size(37, 26)
        Me.cb_18_11.TabIndex = 56
        Me.cb_18_11.TabStop = False
        Me.cb_18_11.Text = "11"
        Me.cb_18_11.UseVisualStyleBackColor = False
        '
        'cb_18_10
        '
        Me.cb_18_10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_18_10.Location = New System.Drawing.Point(1, 79)
        Me.cb_18_10.Name = "cb_18_10"
        Me.cb_18_10.Size = New System.Drawing.Size(37, 26)
        Me.cb_18_10.TabIndex = 55
        Me.cb_18_10.TabStop = False
        Me.cb_18_10.Text = "10"
        Me.cb_18_10.UseVisualStyleBackColor = False
        '
        'cb_18_9
        '
        Me.cb_18_9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_18_9.Location = New System.Drawing.Point(75, 53)
        Me.cb_18_9.Name = "cb_18_9"
        Me.cb_18_9.Size = New System.Drawing.Size(37, 26)
        Me.cb_18_9.TabIndex = 54
        Me.cb_18_9.TabStop = False
        Me.cb_18_9.Text = "9"
        Me.cb_18_9.UseVisualStyleBackColor = False
        '
        'cb_18_8
        '
        Me.cb_18_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_18_8.Location = New System.Drawing.Point(38, 53)
        Me.cb_18_8.Name = "cb_18_8"
        Me.cb_18_8.Size = New System.Drawing.Size(37, 26)
        Me.cb_18_8.TabIndex = 53
        Me.cb_18_8.TabStop = False
        Me.cb_18_8.Text = "8"
        Me.cb_18_8.UseVisualStyleBackColor = False
        '
        'cb_18_7
        '
        Me.cb_18_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_18_7.Location = New System.Drawing.Point(1, 53)
        Me.cb_18_7.Name = "cb_18_7"
        Me.cb_18_7.Size = New System.Drawing.Size(37, 26)
        Me.cb_18_7.TabIndex = 52
        Me.cb_18_7.TabStop = False
        Me.cb_18_7.Text = "7"
        Me.cb_18_7.UseVisualStyleBackColor = False
        '
        'cb_18_6
        '
        Me.cb_18_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_18_6.Location = New System.Drawing.Point(75, 27)
        Me.cb_18_6.Name = "cb_18_6"
        Me.cb_18_6.Size = New System.Drawing.Size(37, 26)
        Me.cb_18_6.TabIndex = 51
        Me.cb_18_6.TabStop = False
        Me.cb_18_6.Text = "6"
        Me.cb_18_6.UseVisualStyleBackColor = False
        '
        'cb_18_5
        '
        Me.cb_18_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_18_5.Location = New System.Drawing.Point(38, 27)
        Me.cb_18_5.Name = "cb_18_5"
        Me.cb_18_5.Size = New System.Drawing.Size(37, 26)
        Me.cb_18_5.TabIndex = 50
        Me.cb_18_5.TabStop = False
        Me.cb_18_5.Text = "5"
        Me.cb_18_5.UseVisualStyleBackColor = False
        '
        'cb_18_4
        '
        Me.cb_18_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_18_4.Location = New System.Drawing.Point(1, 27)
        Me.cb_18_4.Name = "cb_18_4"
        Me.cb_18_4.Size = New System.Drawing.Size(37, 26)
        Me.cb_18_4.TabIndex = 49
        Me.cb_18_4.TabStop = False
        Me.cb_18_4.Text = "4"
        Me.cb_18_4.UseVisualStyleBackColor = False
        '
        'cb_18_3
        '
        Me.cb_18_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_18_3.Location = New System.Drawing.Point(75, 1)
        Me.cb_18_3.Name = "cb_18_3"
        Me.cb_18_3.Size = New System.Drawing.Size(37, 26)
        Me.cb_18_3.TabIndex = 48
        Me.cb_18_3.TabStop = False
        Me.cb_18_3.Text = "3"
        Me.cb_18_3.UseVisualStyleBackColor = False
        '
        'cb_18_2
        '
        Me.cb_18_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_18_2.Location = New System.Drawing.Point(38, 1)
        Me.cb_18_2.Name = "cb_18_2"
        Me.cb_18_2.Size = New System.Drawing.Size(37, 26)
        Me.cb_18_2.TabIndex = 47
        Me.cb_18_2.TabStop = False
        Me.cb_18_2.Text = "2"
        Me.cb_18_2.UseVisualStyleBackColor = False
        '
        'cb_18_1
        '
        Me.cb_18_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_18_1.Location = New System.Drawing.Point(1, 1)
        Me.cb_18_1.Name = "cb_18_1"
        Me.cb_18_1.Size = New System.Drawing.Size(37, 26)
        Me.cb_18_1.TabIndex = 46
        Me.cb_18_1.TabStop = False
        Me.cb_18_1.Text = "1"
        Me.cb_18_1.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.Location = New System.Drawing.Point(161, 57)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(125, 12)
        Me.Label21.TabIndex = 34
        Me.Label21.Text = "18面(3列×6段)の場合"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(19, 26)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(81, 23)
        Me.Label20.TabIndex = 12
        Me.Label20.Text = "開始位置:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(169, 26)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(57, 23)
        Me.Label18.TabIndex = 12
        Me.Label18.Text = "コマ目"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(21, 237)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(297, 13)
        Me.Label5.TabIndex = 33
        Me.Label5.Text = "※左→右、上→下の順に印刷されます。"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.Location = New System.Drawing.Point(19, 57)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(125, 12)
        Me.Label19.TabIndex = 31
        Me.Label19.Text = "12面(2列×6段)の場合"
        '
        'txt_no
        '
        Me.txt_no.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txt_no.Format = "###0"
        Me.txt_no.GetNonFormatText = "1"
        Me.txt_no.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_no.Location = New System.Drawing.Point(104, 26)
        Me.txt_no.MaxLength = 4
        Me.txt_no.Name = "txt_no"
        Me.txt_no.OriginalText = "1"
        Me.txt_no.Size = New System.Drawing.Size(61, 23)
        Me.txt_no.TabIndex = 0
        Me.txt_no.Text = "1"
        Me.txt_no.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.cb_12_12)
        Me.Panel3.Controls.Add(Me.cb_12_10)
        Me.Panel3.Controls.Add(Me.cb_12_8)
        Me.Panel3.Controls.Add(Me.cb_12_6)
        Me.Panel3.Controls.Add(Me.cb_12_4)
        Me.Panel3.Controls.Add(Me.cb_12_11)
        Me.Panel3.Controls.Add(Me.cb_12_9)
        Me.Panel3.Controls.Add(Me.cb_12_7)
        Me.Panel3.Controls.Add(Me.cb_12_5)
        Me.Panel3.Controls.Add(Me.cb_12_3)
        Me.Panel3.Controls.Add(Me.cb_12_2)
        Me.Panel3.Controls.Add(Me.cb_12_1)
        Me.Panel3.Location = New System.Drawing.Point(22, 72)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(114, 160)
        Me.Panel3.TabIndex = 28
        '
        'cb_12_12
        '
        Me.cb_12_12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_12_12.Location = New System.Drawing.Point(56, 131)
        Me.cb_12_12.Name = "cb_12_12"
        Me.cb_12_12.Size = New System.Drawing.Size(55, 26)
        Me.cb_12_12.TabIndex = 51
        Me.cb_12_12.TabStop = False
        Me.cb_12_12.Text = "12"
        Me.cb_12_12.UseVisualStyleBackColor = False
        '
        'cb_12_10
        '
        Me.cb_12_10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_12_10.Location = New System.Drawing.Point(56, 105)
        Me.cb_12_10.Name = "cb_12_10"
        Me.cb_12_10.Size = New System.Drawing.Size(55, 26)
        Me.cb_12_10.TabIndex = 50
        Me.cb_12_10.TabStop = False
        Me.cb_12_10.Text = "10"
        Me.cb_12_10.UseVisualStyleBackColor = False
        '
        'cb_12_8
        '
        Me.cb_12_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_12_8.Location = New System.Drawing.Point(56, 79)
        Me.cb_12_8.Name = "cb_12_8"
        Me.cb_12_8.Size = New System.Drawing.Size(55, 26)
        Me.cb_12_8.TabIndex = 49
        Me.cb_12_8.TabStop = False
        Me.cb_12_8.Text = "8"
        Me.cb_12_8.UseVisualStyleBackColor = False
        '
        'cb_12_6
        '
        Me.cb_12_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_12_6.Location = New System.Drawing.Point(56, 53)
        Me.cb_12_6.Name = "cb_12_6"
        Me.cb_12_6.Size = New System.Drawing.Size(55, 26)
        Me.cb_12_6.TabIndex = 48
        Me.cb_12_6.TabStop = False
        Me.cb_12_6.Text = "6"
        Me.cb_12_6.UseVisualStyleBackColor = False
        '
        'cb_12_4
        '
        Me.cb_12_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_12_4.Location = New System.Drawing.Point(56, 27)
        Me.cb_12_4.Name = "cb_12_4"
        Me.cb_12_4.Size = New System.Drawing.Size(55, 26)
        Me.cb_12_4.TabIndex = 47
        Me.cb_12_4.TabStop = False
        Me.cb_12_4.Text = "4"
        Me.cb_12_4.UseVisualStyleBackColor = False
        '
        'cb_12_11
        '
        Me.cb_12_11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_12_11.Location = New System.Drawing.Point(1, 131)
        Me.cb_12_11.Name = "cb_12_11"
        Me.cb_12_11.Size = New System.Drawing.Size(55, 26)
        Me.cb_12_11.TabIndex = 46
        Me.cb_12_11.TabStop = False
        Me.cb_12_11.Text = "11"
        Me.cb_12_11.UseVisualStyleBackColor = False
        '
        'cb_12_9
        '
        Me.cb_12_9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_12_9.Location = New System.Drawing.Point(1, 105)
        Me.cb_12_9.Name = "cb_12_9"
        Me.cb_12_9.Size = New System.Drawing.Size(55, 26)
        Me.cb_12_9.TabIndex = 46
        Me.cb_12_9.TabStop = False
        Me.cb_12_9.Text = "9"
        Me.cb_12_9.UseVisualStyleBackColor = False
        '
        'cb_12_7
        '
        Me.cb_12_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_12_7.Location = New System.Drawing.Point(1, 79)
        Me.cb_12_7.Name = "cb_12_7"
        Me.cb_12_7.Size = New System.Drawing.Size(55, 26)
        Me.cb_12_7.TabIndex = 45
        Me.cb_12_7.TabStop = False
        Me.cb_12_7.Text = "7"
        Me.cb_12_7.UseVisualStyleBackColor = False
        '
        'cb_12_5
        '
        Me.cb_12_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_12_5.Location = New System.Drawing.Point(1, 53)
        Me.cb_12_5.Name = "cb_12_5"
        Me.cb_12_5.Size = New System.Drawing.Size(55, 26)
        Me.cb_12_5.TabIndex = 44
        Me.cb_12_5.TabStop = False
        Me.cb_12_5.Text = "5"
        Me.cb_12_5.UseVisualStyleBackColor = False
        '
        'cb_12_3
        '
        Me.cb_12_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_12_3.Location = New System.Drawing.Point(1, 27)
        Me.cb_12_3.Name = "cb_12_3"
        Me.cb_12_3.Size = New System.Drawing.Size(55, 26)
        Me.cb_12_3.TabIndex = 43
        Me.cb_12_3.TabStop = False
        Me.cb_12_3.Text = "3"
        Me.cb_12_3.UseVisualStyleBackColor = False
        '
        'cb_12_2
        '
        Me.cb_12_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_12_2.Location = New System.Drawing.Point(56, 1)
        Me.cb_12_2.Name = "cb_12_2"
        Me.cb_12_2.Size = New System.Drawing.Size(55, 26)
        Me.cb_12_2.TabIndex = 42
        Me.cb_12_2.TabStop = False
        Me.cb_12_2.Text = "2"
        Me.cb_12_2.UseVisualStyleBackColor = False
        '
        'cb_12_1
        '
        Me.cb_12_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cb_12_1.Location = New System.Drawing.Point(1, 1)
        Me.cb_12_1.Name = "cb_12_1"
        Me.cb_12_1.Size = New System.Drawing.Size(55, 26)
        Me.cb_12_1.TabIndex = 41
        Me.cb_12_1.TabStop = False
        Me.cb_12_1.Text = "1"
        Me.cb_12_1.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txt_top)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txt_left)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(13, 286)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(358, 63)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "余白設定"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(19, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 23)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "左余白:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_top
        '
        Me.txt_top.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txt_top.Format = "###0"
        Me.txt_top.GetNonFormatText = ""
        Me.txt_top.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_top.Location = New System.Drawing.Point(257, 26)
        Me.txt_top.MaxLength = 4
        Me.txt_top.Name = "txt_top"
        Me.txt_top.OriginalText = ""
        Me.txt_top.Size = New System.Drawing.Size(61, 23)
        Me.txt_top.TabIndex = 1
        Me.txt_top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(190, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 23)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "上余白:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_left
        '
        Me.txt_left.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txt_left.Format = "###0"
        Me.txt_left.GetNonFormatText = ""
        Me.txt_left.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_left.Location = New System.Drawing.Point(86, 26)
        Me.txt_left.MaxLength = 4
        Me.txt_left.Name = "txt_left"
        Me.txt_left.OriginalText = ""
        Me.txt_left.Size = New System.Drawing.Size(61, 23)
        Me.txt_left.TabIndex = 0
        Me.txt_left.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(149, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 23)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "mm"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(320, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 23)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "mm"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb_close)
        Me.Panel2.Controls.Add(Me.cb_ok)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 368)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(385, 53)
        Me.Panel2.TabIndex = 1
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_close.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(260, 0)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(125, 53)
        Me.cb_close.TabIndex = 2
        Me.cb_close.TabStop = False
        Me.cb_close.Text = "キャンセル"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_ok
        '
        Me.cb_ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_ok.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_ok.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_ok.Location = New System.Drawing.Point(0, 0)
        Me.cb_ok.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_ok.Name = "cb_ok"
        Me.cb_ok.Size = New System.Drawing.Size(125, 53)
        Me.cb_ok.TabIndex = 1
        Me.cb_ok.TabStop = False
        Me.cb_ok.Text = "設定"
        Me.cb_ok.UseVisualStyleBackColor = True
        '
        'Frm_Margin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(391, 424)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Margin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "印刷設定"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents cb_ok As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_top As ExTextBoxs.ExTextBox
    Friend WithEvents txt_left As ExTextBoxs.ExTextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_no As ExTextBoxs.ExTextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cb_12_7 As System.Windows.Forms.Button
    Friend WithEvents cb_12_5 As System.Windows.Forms.Button
    Friend WithEvents cb_12_3 As System.Windows.Forms.Button
    Friend WithEvents cb_12_2 As System.Windows.Forms.Button
    Friend WithEvents cb_12_1 As System.Windows.Forms.Button
    Friend WithEvents cb_12_12 As System.Windows.Forms.Button
    Friend WithEvents cb_12_10 As System.Windows.Forms.Button
    Friend WithEvents cb_12_8 As System.Windows.Forms.Button
    Friend WithEvents cb_12_6 As System.Windows.Forms.Button
    Friend WithEvents cb_12_4 As System.Windows.Forms.Button
    Friend WithEvents cb_12_11 As System.Windows.Forms.Button
    Friend WithEvents cb_12_9 As System.Windows.Forms.Button
    Friend WithEvents cb_18_1 As System.Windows.Forms.Button
    Friend WithEvents cb_18_18 As System.Windows.Forms.Button
    Friend WithEvents cb_18_17 As System.Windows.Forms.Button
    Friend WithEvents cb_18_16 As System.Windows.Forms.Button
    Friend WithEvents cb_18_15 As System.Windows.Forms.Button
    Friend WithEvents cb_18_14 As System.Windows.Forms.Button
    Friend WithEvents cb_18_13 As System.Windows.Forms.Button
    Friend WithEvents cb_18_12 As System.Windows.Forms.Button
    Friend WithEvents cb_18_11 As System.Windows.Forms.Button
    Friend WithEvents cb_18_10 As System.Windows.Forms.Button
    Friend WithEvents cb_18_9 As System.Windows.Forms.Button
    Friend WithEvents cb_18_8 As System.Windows.Forms.Button
    Friend WithEvents cb_18_7 As System.Windows.Forms.Button
    Friend WithEvents cb_18_6 As System.Windows.Forms.Button
    Friend WithEvents cb_18_5 As System.Windows.Forms.Button
    Friend WithEvents cb_18_4 As System.Windows.Forms.Button
    Friend WithEvents cb_18_3 As System.Windows.Forms.Button
    Friend WithEvents cb_18_2 As System.Windows.Forms.Button
    Friend WithEvents chk_barcode As System.Windows.Forms.CheckBox
End Class
