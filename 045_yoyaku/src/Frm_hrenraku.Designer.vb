<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_hrenraku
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
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType2 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_hrenraku))
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ButtonCellType2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_uketuke = New System.Windows.Forms.TextBox()
        Me.cb_off = New System.Windows.Forms.Button()
        Me.cb_on = New System.Windows.Forms.Button()
        Me.cb_search = New System.Windows.Forms.Button()
        Me.rb_all = New System.Windows.Forms.RadioButton()
        Me.cb_exec = New System.Windows.Forms.Button()
        Me.rb_sousin = New System.Windows.Forms.RadioButton()
        Me.rb_misousin = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtp_ukee = New System.Windows.Forms.DateTimePicker()
        Me.dtp_ukes = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.fp_list = New FarPoint.Win.Spread.FpSpread()
        Me.fps_list = New FarPoint.Win.Spread.SheetView()
        Me.cb_back = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lbl_kensu = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.cb_back, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 58.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 118.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(939, 458)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.txt_uketuke)
        Me.Panel1.Controls.Add(Me.cb_off)
        Me.Panel1.Controls.Add(Me.cb_on)
        Me.Panel1.Controls.Add(Me.cb_search)
        Me.Panel1.Controls.Add(Me.rb_all)
        Me.Panel1.Controls.Add(Me.cb_exec)
        Me.Panel1.Controls.Add(Me.rb_sousin)
        Me.Panel1.Controls.Add(Me.rb_misousin)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.dtp_ukee)
        Me.Panel1.Controls.Add(Me.dtp_ukes)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 61)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(933, 112)
        Me.Panel1.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(234, 54)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 23)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "受付番号："
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_uketuke
        '
        Me.txt_uketuke.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_uketuke.Location = New System.Drawing.Point(330, 54)
        Me.txt_uketuke.MaxLength = 9
        Me.txt_uketuke.Name = "txt_uketuke"
        Me.txt_uketuke.Size = New System.Drawing.Size(85, 23)
        Me.txt_uketuke.TabIndex = 5
        '
        'cb_off
        '
        Me.cb_off.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_off.Location = New System.Drawing.Point(87, 83)
        Me.cb_off.Name = "cb_off"
        Me.cb_off.Size = New System.Drawing.Size(76, 25)
        Me.cb_off.TabIndex = 10
        Me.cb_off.Text = "全てOFF"
        Me.cb_off.UseVisualStyleBackColor = True
        '
        'cb_on
        '
        Me.cb_on.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_on.Location = New System.Drawing.Point(9, 83)
        Me.cb_on.Name = "cb_on"
        Me.cb_on.Size = New System.Drawing.Size(76, 25)
        Me.cb_on.TabIndex = 9
        Me.cb_on.Text = "全てON"
        Me.cb_on.UseVisualStyleBackColor = True
        '
        'cb_search
        '
        Me.cb_search.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_search.Location = New System.Drawing.Point(428, 15)
        Me.cb_search.Name = "cb_search"
        Me.cb_search.Size = New System.Drawing.Size(147, 60)
        Me.cb_search.TabIndex = 6
        Me.cb_search.Text = "検索"
        Me.cb_search.UseVisualStyleBackColor = True
        '
        'rb_all
        '
        Me.rb_all.AutoSize = True
        Me.rb_all.Location = New System.Drawing.Point(228, 53)
        Me.rb_all.Name = "rb_all"
        Me.rb_all.Size = New System.Drawing.Size(74, 20)
        Me.rb_all.TabIndex = 4
        Me.rb_all.Text = "すべて"
        Me.rb_all.UseVisualStyleBackColor = True
        Me.rb_all.Visible = False
        '
        'cb_exec
        '
        Me.cb_exec.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_exec.Location = New System.Drawing.Point(609, 15)
        Me.cb_exec.Name = "cb_exec"
        Me.cb_exec.Size = New System.Drawing.Size(147, 60)
        Me.cb_exec.TabIndex = 7
        Me.cb_exec.Text = "連絡送信"
        Me.cb_exec.UseVisualStyleBackColor = True
        '
        'rb_sousin
        '
        Me.rb_sousin.AutoSize = True
        Me.rb_sousin.Location = New System.Drawing.Point(119, 53)
        Me.rb_sousin.Name = "rb_sousin"
        Me.rb_sousin.Size = New System.Drawing.Size(74, 20)
        Me.rb_sousin.TabIndex = 3
        Me.rb_sousin.Text = "送信済"
        Me.rb_sousin.UseVisualStyleBackColor = True
        '
        'rb_misousin
        '
        Me.rb_misousin.AutoSize = True
        Me.rb_misousin.Checked = True
        Me.rb_misousin.Location = New System.Drawing.Point(12, 53)
        Me.rb_misousin.Name = "rb_misousin"
        Me.rb_misousin.Size = New System.Drawing.Size(74, 20)
        Me.rb_misousin.TabIndex = 2
        Me.rb_misousin.TabStop = True
        Me.rb_misousin.Text = "未送信"
        Me.rb_misousin.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(235, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "～"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtp_ukee
        '
        Me.dtp_ukee.Location = New System.Drawing.Point(265, 15)
        Me.dtp_ukee.Name = "dtp_ukee"
        Me.dtp_ukee.Size = New System.Drawing.Size(150, 23)
        Me.dtp_ukee.TabIndex = 1
        '
        'dtp_ukes
        '
        Me.dtp_ukes.Location = New System.Drawing.Point(79, 15)
        Me.dtp_ukes.Name = "dtp_ukes"
        Me.dtp_ukes.Size = New System.Drawing.Size(150, 23)
        Me.dtp_ukes.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "発送日:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.fp_list)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 179)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(933, 246)
        Me.Panel2.TabIndex = 1
        '
        'fp_list
        '
        Me.fp_list.AccessibleDescription = "fp_list, Sheet1, Row 0, Column 0, False"
        Me.fp_list.BackColor = System.Drawing.SystemColors.Control
        Me.fp_list.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fp_list.EditModePermanent = True
        Me.fp_list.EditModeReplace = True
        Me.fp_list.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp_list.Location = New System.Drawing.Point(0, 0)
        Me.fp_list.Name = "fp_list"
        Me.fp_list.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fp_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps_list})
        Me.fp_list.Size = New System.Drawing.Size(933, 246)
        Me.fp_list.TabIndex = 0
        Me.fp_list.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fps_list
        '
        Me.fps_list.Reset()
        Me.fps_list.SheetName = "Sheet1"
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps_list.ColumnCount = 23
        Me.fps_list.ColumnHeader.RowCount = 2
        Me.fps_list.RowCount = 1
        Me.fps_list.RowHeader.ColumnCount = 0
        Me.fps_list.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Professional1
        Me.fps_list.AllowNoteEdit = True
        Me.fps_list.Cells.Get(0, 0).Value = False
        Me.fps_list.Cells.Get(0, 1).Value = "FAX"
        Me.fps_list.Cells.Get(0, 2).Value = "サンプル商店"
        Me.fps_list.Cells.Get(0, 4).Value = "090-0000-0000"
        Me.fps_list.Cells.Get(0, 5).Value = New Date(2008, 12, 31, 0, 0, 0, 0)
        Me.fps_list.Cells.Get(0, 19).Value = "123456789"
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.fps_list.ColumnHeader.Cells.Get(0, 0).Value = "対象"
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).RowSpan = 2
        Me.fps_list.ColumnHeader.Cells.Get(0, 1).Value = "連絡方法"
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).RowSpan = 2
        Me.fps_list.ColumnHeader.Cells.Get(0, 2).Value = "依頼主"
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).RowSpan = 2
        Me.fps_list.ColumnHeader.Cells.Get(0, 3).Value = "届け先"
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).RowSpan = 2
        Me.fps_list.ColumnHeader.Cells.Get(0, 4).Value = "連絡先"
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).RowSpan = 2
        Me.fps_list.ColumnHeader.Cells.Get(0, 5).Value = "発送日"
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).RowSpan = 2
        Me.fps_list.ColumnHeader.Cells.Get(0, 6).Value = "コメント設定"
        Me.fps_list.ColumnHeader.Cells.Get(0, 17).RowSpan = 2
        Me.fps_list.ColumnHeader.Cells.Get(0, 17).Value = "メール雛形"
        Me.fps_list.ColumnHeader.Cells.Get(0, 18).RowSpan = 2
        Me.fps_list.ColumnHeader.Cells.Get(0, 18).Value = "送信内容確認"
        Me.fps_list.ColumnHeader.Cells.Get(0, 19).RowSpan = 2
        Me.fps_list.ColumnHeader.Cells.Get(0, 19).Value = "受付番号"
        Me.fps_list.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(0, 0, 132)
        Me.fps_list.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.fps_list.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.Columns.Get(0).CellType = CheckBoxCellType1
        Me.fps_list.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(0).Width = 34.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ComboBoxCellType1.ItemData = New String() {"0", "1", "2"}
        ComboBoxCellType1.Items = New String() {"FAX", "メール", "TEL"}
        Me.fps_list.Columns.Get(1).CellType = ComboBoxCellType1
        Me.fps_list.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(1).Locked = False
        Me.fps_list.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(1).Width = 79.0!
        Me.fps_list.Columns.Get(2).BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.fps_list.Columns.Get(2).CellType = TextCellType1
        Me.fps_list.Columns.Get(2).Locked = True
        Me.fps_list.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(2).Width = 166.0!
        Me.fps_list.Columns.Get(3).BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.fps_list.Columns.Get(3).CellType = TextCellType2
        Me.fps_list.Columns.Get(3).Locked = True
        Me.fps_list.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(3).Width = 166.0!
        Me.fps_list.Columns.Get(4).BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.fps_list.Columns.Get(4).CellType = TextCellType3
        Me.fps_list.Columns.Get(4).Locked = True
        Me.fps_list.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(4).Width = 116.0!
        Me.fps_list.Columns.Get(5).BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        DateTimeCellType2.Calendar = CType(resources.GetObject("DateTimeCellType2.Calendar"), System.Globalization.Calendar)
        DateTimeCellType2.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType2.DateDefault = New Date(2008, 8, 20, 15, 14, 46, 0)
        DateTimeCellType2.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType2.TimeDefault = New Date(2008, 8, 20, 15, 14, 46, 0)
        Me.fps_list.Columns.Get(5).CellType = DateTimeCellType2
        Me.fps_list.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(5).Locked = True
        Me.fps_list.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(5).Width = 100.0!
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.ShadowSize = 3
        Me.fps_list.Columns.Get(6).CellType = ButtonCellType1
        Me.fps_list.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(6).Width = 87.0!
        Me.fps_list.Columns.Get(7).CellType = TextCellType4
        Me.fps_list.Columns.Get(7).Visible = False
        Me.fps_list.Columns.Get(8).CellType = TextCellType5
        Me.fps_list.Columns.Get(8).Visible = False
        Me.fps_list.Columns.Get(9).CellType = TextCellType6
        Me.fps_list.Columns.Get(9).Visible = False
        Me.fps_list.Columns.Get(10).CellType = TextCellType7
        Me.fps_list.Columns.Get(10).Visible = False
        Me.fps_list.Columns.Get(11).CellType = TextCellType8
        Me.fps_list.Columns.Get(11).Visible = False
        Me.fps_list.Columns.Get(12).CellType = TextCellType9
        Me.fps_list.Columns.Get(12).Visible = False
        Me.fps_list.Columns.Get(13).CellType = TextCellType10
        Me.fps_list.Columns.Get(13).Visible = False
        Me.fps_list.Columns.Get(14).CellType = TextCellType11
        Me.fps_list.Columns.Get(14).Visible = False
        Me.fps_list.Columns.Get(15).CellType = TextCellType12
        Me.fps_list.Columns.Get(15).Visible = False
        Me.fps_list.Columns.Get(16).Visible = False
        Me.fps_list.Columns.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps_list.Columns.Get(17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(17).Width = 216.0!
        ButtonCellType2.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        Me.fps_list.Columns.Get(18).CellType = ButtonCellType2
        Me.fps_list.Columns.Get(18).Width = 89.0!
        Me.fps_list.Columns.Get(19).CellType = TextCellType13
        Me.fps_list.Columns.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fps_list.Columns.Get(19).Locked = True
        Me.fps_list.Columns.Get(19).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps_list.Columns.Get(19).Width = 89.0!
        Me.fps_list.Columns.Get(20).CellType = TextCellType14
        Me.fps_list.Columns.Get(20).Visible = False
        Me.fps_list.Columns.Get(21).CellType = TextCellType15
        Me.fps_list.Columns.Get(21).Visible = False
        Me.fps_list.Columns.Get(22).CellType = TextCellType16
        Me.fps_list.Columns.Get(22).Visible = False
        Me.fps_list.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.fps_list.DefaultStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fps_list.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.fps_list.DefaultStyle.Parent = "DataAreaDefault"
        Me.fps_list.FrozenColumnCount = 2
        Me.fps_list.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.fps_list.RowHeader.Columns.Default.Resizable = False
        Me.fps_list.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(0, 0, 132)
        Me.fps_list.RowHeader.DefaultStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.fps_list.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.fps_list.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.Rows.Default.Height = 38.0!
        Me.fps_list.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(0, 0, 132)
        Me.fps_list.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.fps_list.SheetCornerStyle.Parent = "CornerDefault"
        Me.fps_list.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.fps_list.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.fp_list.SetViewportLeftColumn(0, 0, 2)
        Me.fp_list.SetActiveViewport(0, 0, -1)
        '
        'cb_back
        '
        Me.cb_back.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_back.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_back.Location = New System.Drawing.Point(3, 3)
        Me.cb_back.Name = "cb_back"
        Me.cb_back.Size = New System.Drawing.Size(135, 52)
        Me.cb_back.TabIndex = 2
        Me.cb_back.Text = "戻る"
        Me.cb_back.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lbl_kensu)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 431)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(933, 24)
        Me.Panel3.TabIndex = 5
        '
        'lbl_kensu
        '
        Me.lbl_kensu.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_kensu.Location = New System.Drawing.Point(119, 1)
        Me.lbl_kensu.Name = "lbl_kensu"
        Me.lbl_kensu.Size = New System.Drawing.Size(176, 24)
        Me.lbl_kensu.TabIndex = 3
        Me.lbl_kensu.Text = "0/0"
        Me.lbl_kensu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(1, 1)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 24)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "対象選択件数:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Frm_hrenraku
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(939, 458)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm_hrenraku"
        Me.Text = "お客様連絡（発送完了連絡）"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.fp_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents dtp_ukee As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtp_ukes As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cb_exec As System.Windows.Forms.Button
    Friend WithEvents rb_sousin As System.Windows.Forms.RadioButton
    Friend WithEvents rb_misousin As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents cb_back As System.Windows.Forms.Button
    Friend WithEvents rb_all As System.Windows.Forms.RadioButton
    Friend WithEvents cb_search As System.Windows.Forms.Button
    Friend WithEvents cb_off As System.Windows.Forms.Button
    Friend WithEvents cb_on As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_uketuke As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lbl_kensu As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
