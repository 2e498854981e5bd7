<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_reg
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
        Me.components = New System.ComponentModel.Container
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim CurrencyCellType10 As FarPoint.Win.Spread.CellType.CurrencyCellType = New FarPoint.Win.Spread.CellType.CurrencyCellType
        Dim CurrencyCellType11 As FarPoint.Win.Spread.CellType.CurrencyCellType = New FarPoint.Win.Spread.CellType.CurrencyCellType
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtBarCode = New System.Windows.Forms.TextBox
        Me.lblGrandTotal = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdTotal = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.pnlBarCode = New System.Windows.Forms.Panel
        Me.pnlChange = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.txt_Syohin = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblDD = New System.Windows.Forms.Label
        Me.lblMM = New System.Windows.Forms.Label
        Me.lblYY = New System.Windows.Forms.Label
        Me.cmdEnd = New System.Windows.Forms.Button
        Me.cmdGenkin = New System.Windows.Forms.Button
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.lblDenban = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.lblmess = New System.Windows.Forms.Label
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread
        Me.fps_list = New FarPoint.Win.Spread.SheetView
        Me.cmdChange = New System.Windows.Forms.Button
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.pnlBarCode.SuspendLayout()
        Me.pnlChange.SuspendLayout()
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(238, -73)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 20)
        Me.Label8.TabIndex = 168
        Me.Label8.Text = "レシート番号："
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(26, -73)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(27, 20)
        Me.Label6.TabIndex = 167
        Me.Label6.Text = "日"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(-28, -73)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 20)
        Me.Label5.TabIndex = 165
        Me.Label5.Text = "月"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(-170, -73)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 20)
        Me.Label1.TabIndex = 161
        Me.Label1.Text = "日付："
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(-78, -73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(20, 20)
        Me.Label3.TabIndex = 163
        Me.Label3.Text = "年"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBarCode
        '
        Me.txtBarCode.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBarCode.Location = New System.Drawing.Point(16, 55)
        Me.txtBarCode.MaxLength = 15
        Me.txtBarCode.Name = "txtBarCode"
        Me.txtBarCode.Size = New System.Drawing.Size(387, 55)
        Me.txtBarCode.TabIndex = 0
        '
        'lblGrandTotal
        '
        Me.lblGrandTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblGrandTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGrandTotal.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGrandTotal.Location = New System.Drawing.Point(714, 3)
        Me.lblGrandTotal.Name = "lblGrandTotal"
        Me.lblGrandTotal.Size = New System.Drawing.Size(291, 52)
        Me.lblGrandTotal.TabIndex = 202
        Me.lblGrandTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.Location = New System.Drawing.Point(541, 5)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(176, 52)
        Me.Label24.TabIndex = 201
        Me.Label24.Text = "合　計"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(-1, 128)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(529, 24)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "数量変更：｢*ｎ｣　単価変更：｢/ｎ｣　空白でEnt→小計"
        '
        'cmdTotal
        '
        Me.cmdTotal.Enabled = False
        Me.cmdTotal.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdTotal.Location = New System.Drawing.Point(682, 3)
        Me.cmdTotal.Name = "cmdTotal"
        Me.cmdTotal.Size = New System.Drawing.Size(161, 55)
        Me.cmdTotal.TabIndex = 204
        Me.cmdTotal.TabStop = False
        Me.cmdTotal.Text = "F10 小計"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(11, 12)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(486, 32)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "バーコードを読み取らせて下さい。"
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(3, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(1007, 49)
        Me.lblTitle.TabIndex = 183
        Me.lblTitle.Text = "レジ売上処理"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlBarCode
        '
        Me.pnlBarCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlBarCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlBarCode.Controls.Add(Me.Label2)
        Me.pnlBarCode.Controls.Add(Me.txtBarCode)
        Me.pnlBarCode.Controls.Add(Me.Label16)
        Me.pnlBarCode.Font = New System.Drawing.Font("ＭＳ ゴシック", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnlBarCode.Location = New System.Drawing.Point(4, 3)
        Me.pnlBarCode.Name = "pnlBarCode"
        Me.pnlBarCode.Size = New System.Drawing.Size(533, 164)
        Me.pnlBarCode.TabIndex = 198
        '
        'pnlChange
        '
        Me.pnlChange.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlChange.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlChange.Controls.Add(Me.Label4)
        Me.pnlChange.Controls.Add(Me.Button1)
        Me.pnlChange.Controls.Add(Me.txt_Syohin)
        Me.pnlChange.Controls.Add(Me.Label7)
        Me.pnlChange.Font = New System.Drawing.Font("ＭＳ ゴシック", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnlChange.Location = New System.Drawing.Point(9, 4)
        Me.pnlChange.Name = "pnlChange"
        Me.pnlChange.Size = New System.Drawing.Size(529, 164)
        Me.pnlChange.TabIndex = 199
        Me.pnlChange.Visible = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(11, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(235, 32)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "商品変更モード"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.Location = New System.Drawing.Point(409, 103)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(113, 41)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "F9 取消"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'txt_Syohin
        '
        Me.txt_Syohin.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_Syohin.Location = New System.Drawing.Point(16, 97)
        Me.txt_Syohin.MaxLength = 15
        Me.txt_Syohin.Name = "txt_Syohin"
        Me.txt_Syohin.Size = New System.Drawing.Size(387, 55)
        Me.txt_Syohin.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(11, 52)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(486, 32)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "バーコードを読み取らせて下さい。"
        '
        'lblDD
        '
        Me.lblDD.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDD.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDD.Location = New System.Drawing.Point(348, 0)
        Me.lblDD.Name = "lblDD"
        Me.lblDD.Size = New System.Drawing.Size(57, 48)
        Me.lblDD.TabIndex = 189
        Me.lblDD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMM
        '
        Me.lblMM.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblMM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMM.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMM.Location = New System.Drawing.Point(248, 0)
        Me.lblMM.Name = "lblMM"
        Me.lblMM.Size = New System.Drawing.Size(57, 48)
        Me.lblMM.TabIndex = 187
        Me.lblMM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblYY
        '
        Me.lblYY.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblYY.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblYY.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYY.Location = New System.Drawing.Point(111, 0)
        Me.lblYY.Name = "lblYY"
        Me.lblYY.Size = New System.Drawing.Size(94, 48)
        Me.lblYY.TabIndex = 185
        Me.lblYY.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdEnd
        '
        Me.cmdEnd.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdEnd.Location = New System.Drawing.Point(849, 3)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(161, 55)
        Me.cmdEnd.TabIndex = 196
        Me.cmdEnd.TabStop = False
        Me.cmdEnd.Text = "F12 終了"
        '
        'cmdGenkin
        '
        Me.cmdGenkin.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdGenkin.Location = New System.Drawing.Point(515, 3)
        Me.cmdGenkin.Name = "cmdGenkin"
        Me.cmdGenkin.Size = New System.Drawing.Size(161, 55)
        Me.cmdGenkin.TabIndex = 195
        Me.cmdGenkin.TabStop = False
        Me.cmdGenkin.Text = "F8現金照合"
        '
        'cmdDelete
        '
        Me.cmdDelete.Enabled = False
        Me.cmdDelete.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdDelete.Location = New System.Drawing.Point(171, 3)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(161, 55)
        Me.cmdDelete.TabIndex = 193
        Me.cmdDelete.TabStop = False
        Me.cmdDelete.Text = "F3 取消"
        '
        'lblDenban
        '
        Me.lblDenban.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDenban.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDenban.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblDenban.Font = New System.Drawing.Font("ＭＳ ゴシック", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDenban.Location = New System.Drawing.Point(824, 0)
        Me.lblDenban.Name = "lblDenban"
        Me.lblDenban.Size = New System.Drawing.Size(189, 48)
        Me.lblDenban.TabIndex = 192
        Me.lblDenban.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label11.Font = New System.Drawing.Font("ＭＳ ゴシック", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(575, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(249, 48)
        Me.Label11.TabIndex = 191
        Me.Label11.Text = "レシート番号："
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label17.Font = New System.Drawing.Font("ＭＳ ゴシック", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.Location = New System.Drawing.Point(405, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(43, 48)
        Me.Label17.TabIndex = 190
        Me.Label17.Text = "日"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label18.Font = New System.Drawing.Font("ＭＳ ゴシック", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.Location = New System.Drawing.Point(305, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(43, 48)
        Me.Label18.TabIndex = 188
        Me.Label18.Text = "月"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label19.Font = New System.Drawing.Font("ＭＳ ゴシック", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.Location = New System.Drawing.Point(0, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(111, 48)
        Me.Label19.TabIndex = 184
        Me.Label19.Text = "日付："
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label20.Font = New System.Drawing.Font("ＭＳ ゴシック", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.Location = New System.Drawing.Point(205, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(43, 48)
        Me.Label20.TabIndex = 186
        Me.Label20.Text = "年"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 19200
        Me.SerialPort1.DtrEnable = True
        'Mono has no ParityReplace (only read data uses it; the display is written to)
        'Me.SerialPort1.ParityReplace = CType(0, Byte)
        Me.SerialPort1.ReadBufferSize = 1024
        Me.SerialPort1.ReadTimeout = 0
        Me.SerialPort1.WriteBufferSize = 512
        Me.SerialPort1.WriteTimeout = 5000
        '
        'lblmess
        '
        Me.lblmess.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblmess.ForeColor = System.Drawing.Color.Red
        Me.lblmess.Location = New System.Drawing.Point(548, 121)
        Me.lblmess.Name = "lblmess"
        Me.lblmess.Size = New System.Drawing.Size(449, 43)
        Me.lblmess.TabIndex = 205
        Me.lblmess.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FpSpread1
        '
        Me.FpSpread1.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0, "
        Me.FpSpread1.BackColor = System.Drawing.SystemColors.Control
        Me.FpSpread1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FpSpread1.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FpSpread1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.FpSpread1.Location = New System.Drawing.Point(3, 100)
        Me.FpSpread1.Name = "FpSpread1"
        Me.FpSpread1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.FpSpread1.Size = New System.Drawing.Size(1007, 409)
        Me.FpSpread1.TabIndex = 206
        Me.FpSpread1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_list.ColumnCount = 11
        Me.fps_list.RowCount = 20
        Me.fps_list.AllowNoteEdit = True
        Me.fps_list.Cells.Get(0, 0).Value = "1234567890"
        Me.fps_list.Cells.Get(0, 1).Value = "ｽｳｨｰﾄ光黄 5k 特秀 15"
        Me.fps_list.Cells.Get(0, 2).Value = 12345
        Me.fps_list.Cells.Get(0, 3).Value = CType(12345, Decimal)
        Me.fps_list.Cells.Get(0, 4).Value = CType(1234567, Decimal)
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Value = "CD"
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Value = "商品名"
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).Value = "数量"
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).Value = "単価"
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).Value = "金額"
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).Value = "バーコードコード"
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).Value = "当日後日"
        Me.fps_list.ColumnHeader.Cells.Get(0, 7).Value = "送料"
        Me.fps_list.ColumnHeader.Cells.Get(0, 8).Value = "送料FLG"
        Me.fps_list.ColumnHeader.Rows.Get(0).Height = 40.0!
        Me.fps_list.Columns.Get(0).BackColor = System.Drawing.Color.LemonChiffon
        TextCellType2.WordWrap = True
        Me.fps_list.Columns.Get(0).CellType = TextCellType2
        Me.fps_list.Columns.Get(0).Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(0).Label = "CD"
        Me.fps_list.Columns.Get(0).Locked = True
        Me.fps_list.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(0).Visible = False
        Me.fps_list.Columns.Get(0).Width = 86.0!
        Me.fps_list.Columns.Get(1).BackColor = System.Drawing.Color.LemonChiffon
        TextCellType3.WordWrap = True
        Me.fps_list.Columns.Get(1).CellType = TextCellType3
        Me.fps_list.Columns.Get(1).Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(1).Label = "商品名"
        Me.fps_list.Columns.Get(1).Locked = True
        Me.fps_list.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(1).Width = 566.0!
        Me.fps_list.Columns.Get(2).BackColor = System.Drawing.Color.LemonChiffon
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.FixedPoint = False
        NumberCellType1.MaximumValue = 9999999.0R
        NumberCellType1.MinimumValue = -9999999.0R
        NumberCellType1.Separator = ","
        NumberCellType1.ShowSeparator = True
        Me.fps_list.Columns.Get(2).CellType = NumberCellType1
        Me.fps_list.Columns.Get(2).Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(2).Label = "数量"
        Me.fps_list.Columns.Get(2).Locked = True
        Me.fps_list.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(2).Width = 95.0!
        Me.fps_list.Columns.Get(3).BackColor = System.Drawing.Color.LemonChiffon
        CurrencyCellType10.CurrencySymbol = "\"
        CurrencyCellType10.DecimalPlaces = 0
        CurrencyCellType10.FixedPoint = False
        CurrencyCellType10.MaximumValue = CType(9999999, Decimal)
        CurrencyCellType10.MinimumValue = CType(-9999999, Decimal)
        CurrencyCellType10.Separator = ","
        CurrencyCellType10.ShowSeparator = True
        Me.fps_list.Columns.Get(3).CellType = CurrencyCellType10
        Me.fps_list.Columns.Get(3).Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(3).Label = "単価"
        Me.fps_list.Columns.Get(3).Locked = True
        Me.fps_list.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(3).Width = 112.0!
        Me.fps_list.Columns.Get(4).BackColor = System.Drawing.Color.LemonChiffon
        CurrencyCellType11.CurrencySymbol = "\"
        CurrencyCellType11.DecimalPlaces = 0
        CurrencyCellType11.FixedPoint = False
        CurrencyCellType11.MaximumValue = CType(999999999, Decimal)
        CurrencyCellType11.MinimumValue = CType(-999999999, Decimal)
        CurrencyCellType11.Separator = ","
        CurrencyCellType11.ShowSeparator = True
        Me.fps_list.Columns.Get(4).CellType = CurrencyCellType11
        Me.fps_list.Columns.Get(4).Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.fps_list.Columns.Get(4).Label = "金額"
        Me.fps_list.Columns.Get(4).Locked = True
        Me.fps_list.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(4).Width = 157.0!
        Me.fps_list.Columns.Get(5).BackColor = System.Drawing.Color.LemonChiffon
        Me.fps_list.Columns.Get(5).CellType = TextCellType1
        Me.fps_list.Columns.Get(5).Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.Columns.Get(5).Label = "バーコードコード"
        Me.fps_list.Columns.Get(5).Locked = True
        Me.fps_list.Columns.Get(5).Visible = False
        Me.fps_list.Columns.Get(6).BackColor = System.Drawing.Color.LemonChiffon
        Me.fps_list.Columns.Get(6).CellType = TextCellType4
        Me.fps_list.Columns.Get(6).Label = "当日後日"
        Me.fps_list.Columns.Get(6).Visible = False
        Me.fps_list.Columns.Get(7).BackColor = System.Drawing.Color.LemonChiffon
        Me.fps_list.Columns.Get(7).CellType = TextCellType5
        Me.fps_list.Columns.Get(7).Label = "送料"
        Me.fps_list.Columns.Get(7).Visible = False
        Me.fps_list.Columns.Get(8).BackColor = System.Drawing.Color.LemonChiffon
        Me.fps_list.Columns.Get(8).CellType = TextCellType6
        Me.fps_list.Columns.Get(8).Label = "送料FLG"
        Me.fps_list.Columns.Get(8).Visible = False
        Me.fps_list.Columns.Get(9).Visible = False
        Me.fps_list.Columns.Get(10).Visible = False
        Me.fps_list.GrayAreaBackColor = System.Drawing.Color.LemonChiffon
        Me.fps_list.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Raised)
        Me.fps_list.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.fps_list.RowHeader.Columns.Default.Resizable = False
        Me.fps_list.RowHeader.Columns.Get(0).Width = 46.0!
        Me.fps_list.Rows.Default.Height = 33.0!
        Me.fps_list.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fps_list.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fps_list.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Raised)
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'cmdChange
        '
        Me.cmdChange.Enabled = False
        Me.cmdChange.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdChange.Location = New System.Drawing.Point(4, 3)
        Me.cmdChange.Name = "cmdChange"
        Me.cmdChange.Size = New System.Drawing.Size(161, 55)
        Me.cmdChange.TabIndex = 207
        Me.cmdChange.TabStop = False
        Me.cmdChange.Text = "F1 商品変更"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lblTitle, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.FpSpread1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 4)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 49.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 48.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 171.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1013, 743)
        Me.TableLayoutPanel1.TabIndex = 208
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.lblDD)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.lblDenban)
        Me.Panel1.Controls.Add(Me.lblMM)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.lblYY)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 49)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1013, 48)
        Me.Panel1.TabIndex = 184
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.pnlBarCode)
        Me.Panel2.Controls.Add(Me.pnlChange)
        Me.Panel2.Controls.Add(Me.lblmess)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.lblGrandTotal)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 512)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1013, 171)
        Me.Panel2.TabIndex = 207
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.cmdChange)
        Me.Panel3.Controls.Add(Me.cmdDelete)
        Me.Panel3.Controls.Add(Me.cmdTotal)
        Me.Panel3.Controls.Add(Me.cmdGenkin)
        Me.Panel3.Controls.Add(Me.cmdEnd)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 683)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1013, 60)
        Me.Panel3.TabIndex = 208
        '
        'Frm_reg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1013, 743)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.KeyPreview = True
        Me.Name = "Frm_reg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "レジ売上処理"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlBarCode.ResumeLayout(False)
        Me.pnlBarCode.PerformLayout()
        Me.pnlChange.ResumeLayout(False)
        Me.pnlChange.PerformLayout()
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents txtBarCode As System.Windows.Forms.TextBox
    Private WithEvents lblGrandTotal As System.Windows.Forms.Label
    Private WithEvents Label24 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents cmdTotal As System.Windows.Forms.Button
    Private WithEvents Label16 As System.Windows.Forms.Label
    Private WithEvents lblTitle As System.Windows.Forms.Label
    Private WithEvents pnlBarCode As System.Windows.Forms.Panel
    Private WithEvents lblDD As System.Windows.Forms.Label
    Private WithEvents lblMM As System.Windows.Forms.Label
    Private WithEvents lblYY As System.Windows.Forms.Label
    Private WithEvents cmdEnd As System.Windows.Forms.Button
    Private WithEvents cmdGenkin As System.Windows.Forms.Button
    Private WithEvents cmdDelete As System.Windows.Forms.Button
    Private WithEvents lblDenban As System.Windows.Forms.Label
    Private WithEvents Label11 As System.Windows.Forms.Label
    Private WithEvents Label17 As System.Windows.Forms.Label
    Private WithEvents Label18 As System.Windows.Forms.Label
    Private WithEvents Label19 As System.Windows.Forms.Label
    Private WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents lblmess As System.Windows.Forms.Label
    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Private WithEvents cmdChange As System.Windows.Forms.Button
    Private WithEvents pnlChange As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Private WithEvents txt_Syohin As System.Windows.Forms.TextBox
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
End Class
