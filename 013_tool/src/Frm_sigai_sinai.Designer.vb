<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_sigai_sinai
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
        Me.CmdEnd = New System.Windows.Forms.Button
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me._cmd_All2 = New System.Windows.Forms.Button
        Me._cmd_All1 = New System.Windows.Forms.Button
        Me._cmd_All = New System.Windows.Forms.Button
        Me._List4 = New System.Windows.Forms.ListBox
        Me._List3 = New System.Windows.Forms.ListBox
        Me._List2 = New System.Windows.Forms.ListBox
        Me._List1 = New System.Windows.Forms.ListBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.lbl_bill = New System.Windows.Forms.Label
        Me.lbl_town = New System.Windows.Forms.Label
        Me.lbl_city = New System.Windows.Forms.Label
        Me.lbl_ken = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.lblzip = New System.Windows.Forms.Label
        Me.Cb_kakutei = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblJIS5 = New System.Windows.Forms.Label
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.txt_tel = New ExTextBoxs.ExTextBox
        Me.cb_search = New System.Windows.Forms.Button
        Me.cb_close = New System.Windows.Forms.Button
        Me.Frame2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdEnd
        '
        Me.CmdEnd.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CmdEnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdEnd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdEnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdEnd.Location = New System.Drawing.Point(1012, 67)
        Me.CmdEnd.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdEnd.Name = "CmdEnd"
        Me.CmdEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdEnd.Size = New System.Drawing.Size(103, 44)
        Me.CmdEnd.TabIndex = 18
        Me.CmdEnd.Text = "戻　る"
        Me.CmdEnd.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me._cmd_All2)
        Me.Frame2.Controls.Add(Me._cmd_All1)
        Me.Frame2.Controls.Add(Me._cmd_All)
        Me.Frame2.Controls.Add(Me._List4)
        Me.Frame2.Controls.Add(Me._List3)
        Me.Frame2.Controls.Add(Me._List2)
        Me.Frame2.Controls.Add(Me._List1)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me.GroupBox1)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(9, 83)
        Me.Frame2.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(4)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(983, 633)
        Me.Frame2.TabIndex = 17
        Me.Frame2.TabStop = False
        '
        '_cmd_All2
        '
        Me._cmd_All2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._cmd_All2.Cursor = System.Windows.Forms.Cursors.Hand
        Me._cmd_All2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._cmd_All2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmd_All2.Location = New System.Drawing.Point(536, 265)
        Me._cmd_All2.Margin = New System.Windows.Forms.Padding(4)
        Me._cmd_All2.Name = "_cmd_All2"
        Me._cmd_All2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmd_All2.Size = New System.Drawing.Size(42, 167)
        Me._cmd_All2.TabIndex = 18
        Me._cmd_All2.Text = "全て"
        Me._cmd_All2.UseVisualStyleBackColor = False
        '
        '_cmd_All1
        '
        Me._cmd_All1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._cmd_All1.Cursor = System.Windows.Forms.Cursors.Hand
        Me._cmd_All1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._cmd_All1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmd_All1.Location = New System.Drawing.Point(536, 131)
        Me._cmd_All1.Margin = New System.Windows.Forms.Padding(4)
        Me._cmd_All1.Name = "_cmd_All1"
        Me._cmd_All1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmd_All1.Size = New System.Drawing.Size(42, 135)
        Me._cmd_All1.TabIndex = 17
        Me._cmd_All1.Text = "全て"
        Me._cmd_All1.UseVisualStyleBackColor = False
        '
        '_cmd_All
        '
        Me._cmd_All.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._cmd_All.Cursor = System.Windows.Forms.Cursors.Hand
        Me._cmd_All.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._cmd_All.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmd_All.Location = New System.Drawing.Point(536, 44)
        Me._cmd_All.Margin = New System.Windows.Forms.Padding(4)
        Me._cmd_All.Name = "_cmd_All"
        Me._cmd_All.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmd_All.Size = New System.Drawing.Size(42, 87)
        Me._cmd_All.TabIndex = 16
        Me._cmd_All.Text = "全て"
        Me._cmd_All.UseVisualStyleBackColor = False
        '
        '_List4
        '
        Me._List4.BackColor = System.Drawing.SystemColors.Window
        Me._List4.Cursor = System.Windows.Forms.Cursors.Default
        Me._List4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._List4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._List4.ItemHeight = 16
        Me._List4.Location = New System.Drawing.Point(11, 433)
        Me._List4.Margin = New System.Windows.Forms.Padding(4)
        Me._List4.Name = "_List4"
        Me._List4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._List4.Size = New System.Drawing.Size(566, 196)
        Me._List4.TabIndex = 7
        '
        '_List3
        '
        Me._List3.BackColor = System.Drawing.SystemColors.Window
        Me._List3.Cursor = System.Windows.Forms.Cursors.Default
        Me._List3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._List3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._List3.ItemHeight = 16
        Me._List3.Location = New System.Drawing.Point(11, 267)
        Me._List3.Margin = New System.Windows.Forms.Padding(4)
        Me._List3.Name = "_List3"
        Me._List3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._List3.Size = New System.Drawing.Size(525, 164)
        Me._List3.TabIndex = 6
        '
        '_List2
        '
        Me._List2.BackColor = System.Drawing.SystemColors.Window
        Me._List2.Cursor = System.Windows.Forms.Cursors.Default
        Me._List2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._List2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._List2.ItemHeight = 16
        Me._List2.Location = New System.Drawing.Point(11, 133)
        Me._List2.Margin = New System.Windows.Forms.Padding(4)
        Me._List2.Name = "_List2"
        Me._List2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._List2.Size = New System.Drawing.Size(525, 132)
        Me._List2.TabIndex = 5
        '
        '_List1
        '
        Me._List1.BackColor = System.Drawing.SystemColors.Window
        Me._List1.Cursor = System.Windows.Forms.Cursors.Default
        Me._List1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._List1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._List1.ItemHeight = 16
        Me._List1.Location = New System.Drawing.Point(11, 47)
        Me._List1.Margin = New System.Windows.Forms.Padding(4)
        Me._List1.Name = "_List1"
        Me._List1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._List1.Size = New System.Drawing.Size(525, 84)
        Me._List1.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 20)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(129, 23)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "住所選択"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.lbl_bill)
        Me.GroupBox1.Controls.Add(Me.lbl_town)
        Me.GroupBox1.Controls.Add(Me.lbl_city)
        Me.GroupBox1.Controls.Add(Me.lbl_ken)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.lblzip)
        Me.GroupBox1.Controls.Add(Me.Cb_kakutei)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.lblJIS5)
        Me.GroupBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Location = New System.Drawing.Point(585, 24)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(390, 361)
        Me.GroupBox1.TabIndex = 23
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "＜選択住所＞"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(5, 94)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(54, 21)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "住所"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_bill
        '
        Me.lbl_bill.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_bill.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_bill.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_bill.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_bill.Location = New System.Drawing.Point(9, 241)
        Me.lbl_bill.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_bill.Name = "lbl_bill"
        Me.lbl_bill.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_bill.Size = New System.Drawing.Size(361, 28)
        Me.lbl_bill.TabIndex = 14
        Me.lbl_bill.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_town
        '
        Me.lbl_town.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_town.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_town.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_town.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_town.Location = New System.Drawing.Point(9, 202)
        Me.lbl_town.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_town.Name = "lbl_town"
        Me.lbl_town.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_town.Size = New System.Drawing.Size(361, 28)
        Me.lbl_town.TabIndex = 13
        Me.lbl_town.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_city
        '
        Me.lbl_city.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_city.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_city.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_city.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_city.Location = New System.Drawing.Point(9, 163)
        Me.lbl_city.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_city.Name = "lbl_city"
        Me.lbl_city.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_city.Size = New System.Drawing.Size(252, 28)
        Me.lbl_city.TabIndex = 12
        Me.lbl_city.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ken
        '
        Me.lbl_ken.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_ken.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_ken.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_ken.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_ken.Location = New System.Drawing.Point(9, 124)
        Me.lbl_ken.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_ken.Name = "lbl_ken"
        Me.lbl_ken.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_ken.Size = New System.Drawing.Size(252, 28)
        Me.lbl_ken.TabIndex = 11
        Me.lbl_ken.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(5, 26)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(98, 21)
        Me.Label15.TabIndex = 10
        Me.Label15.Text = "郵便番号"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblzip
        '
        Me.lblzip.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblzip.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblzip.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblzip.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblzip.Location = New System.Drawing.Point(9, 57)
        Me.lblzip.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblzip.Name = "lblzip"
        Me.lblzip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblzip.Size = New System.Drawing.Size(119, 28)
        Me.lblzip.TabIndex = 9
        Me.lblzip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cb_kakutei
        '
        Me.Cb_kakutei.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Cb_kakutei.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cb_kakutei.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cb_kakutei.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cb_kakutei.Location = New System.Drawing.Point(136, 51)
        Me.Cb_kakutei.Margin = New System.Windows.Forms.Padding(4)
        Me.Cb_kakutei.Name = "Cb_kakutei"
        Me.Cb_kakutei.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cb_kakutei.Size = New System.Drawing.Size(140, 39)
        Me.Cb_kakutei.TabIndex = 20
        Me.Cb_kakutei.Text = "転　記"
        Me.Cb_kakutei.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 285)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(98, 21)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "住所５桁"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblJIS5
        '
        Me.lblJIS5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblJIS5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblJIS5.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJIS5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblJIS5.Location = New System.Drawing.Point(12, 319)
        Me.lblJIS5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblJIS5.Name = "lblJIS5"
        Me.lblJIS5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblJIS5.Size = New System.Drawing.Size(100, 28)
        Me.lblJIS5.TabIndex = 24
        Me.lblJIS5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.txt_tel)
        Me.Frame1.Controls.Add(Me.cb_search)
        Me.Frame1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(9, 9)
        Me.Frame1.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(4)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(383, 74)
        Me.Frame1.TabIndex = 16
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "市外市内局番を入力"
        '
        'txt_tel
        '
        Me.txt_tel.AcceptsReturn = True
        Me.txt_tel.BackColor = System.Drawing.SystemColors.Window
        Me.txt_tel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_tel.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_tel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_tel.GetNonFormatText = ""
        Me.txt_tel.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_tel.Location = New System.Drawing.Point(8, 27)
        Me.txt_tel.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_tel.MaxLength = 12
        Me.txt_tel.Name = "txt_tel"
        Me.txt_tel.OriginalText = ""
        Me.txt_tel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_tel.Size = New System.Drawing.Size(248, 28)
        Me.txt_tel.TabIndex = 0
        '
        'cb_search
        '
        Me.cb_search.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cb_search.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_search.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_search.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cb_search.Location = New System.Drawing.Point(264, 23)
        Me.cb_search.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_search.Name = "cb_search"
        Me.cb_search.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cb_search.Size = New System.Drawing.Size(103, 39)
        Me.cb_search.TabIndex = 2
        Me.cb_search.Text = "検  索"
        Me.cb_search.UseVisualStyleBackColor = False
        '
        'cb_close
        '
        Me.cb_close.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cb_close.Location = New System.Drawing.Point(474, 32)
        Me.cb_close.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cb_close.Size = New System.Drawing.Size(140, 39)
        Me.cb_close.TabIndex = 26
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = False
        '
        'Frm_sigai_sinai
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 731)
        Me.Controls.Add(Me.cb_close)
        Me.Controls.Add(Me.CmdEnd)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm_sigai_sinai"
        Me.Text = "市外市内検索"
        Me.Frame2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents CmdEnd As System.Windows.Forms.Button
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents _cmd_All2 As System.Windows.Forms.Button
    Public WithEvents _cmd_All1 As System.Windows.Forms.Button
    Public WithEvents _cmd_All As System.Windows.Forms.Button
    Public WithEvents _List4 As System.Windows.Forms.ListBox
    Public WithEvents _List3 As System.Windows.Forms.ListBox
    Public WithEvents _List2 As System.Windows.Forms.ListBox
    Public WithEvents _List1 As System.Windows.Forms.ListBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents lbl_bill As System.Windows.Forms.Label
    Public WithEvents lbl_town As System.Windows.Forms.Label
    Public WithEvents lbl_city As System.Windows.Forms.Label
    Public WithEvents lbl_ken As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents lblzip As System.Windows.Forms.Label
    Public WithEvents Cb_kakutei As System.Windows.Forms.Button
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents lblJIS5 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents txt_tel As ExTextBoxs.ExTextBox
    Public WithEvents cb_search As System.Windows.Forms.Button
    Public WithEvents cb_close As System.Windows.Forms.Button
End Class
