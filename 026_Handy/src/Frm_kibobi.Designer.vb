<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_kibobi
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_kibobi))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.btn_next = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dm_cool = New GrapeCity.Win.Buttons.GcCheckBox()
        Me.cbo_dentype = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_kibo_jikan = New ExTextBoxs.ExTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_kibobi = New ExTextBoxs.ExTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GcCalendar1 = New GrapeCity.Win.Calendar.GcCalendar()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.GcCalendar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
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
        Me.Panel3.TabIndex = 1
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
        Me.btn_next.Text = "次へ"
        Me.btn_next.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dm_cool)
        Me.Panel1.Controls.Add(Me.cbo_dentype)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txt_kibo_jikan)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txt_kibobi)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.GcCalendar1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1002, 616)
        Me.Panel1.TabIndex = 0
        '
        'dm_cool
        '
        Me.dm_cool.CheckMark.CheckedHoverImage = CType(resources.GetObject("dm_cool.CheckMark.CheckedHoverImage"), System.Drawing.Image)
        Me.dm_cool.CheckMark.CheckedNormalImage = CType(resources.GetObject("dm_cool.CheckMark.CheckedNormalImage"), System.Drawing.Image)
        Me.dm_cool.CheckMark.CheckedPressedImage = CType(resources.GetObject("dm_cool.CheckMark.CheckedPressedImage"), System.Drawing.Image)
        Me.dm_cool.CheckMark.UncheckedHoverImage = CType(resources.GetObject("dm_cool.CheckMark.UncheckedHoverImage"), System.Drawing.Image)
        Me.dm_cool.CheckMark.UncheckedNormalImage = CType(resources.GetObject("dm_cool.CheckMark.UncheckedNormalImage"), System.Drawing.Image)
        Me.dm_cool.CheckMark.UncheckedPressedImage = CType(resources.GetObject("dm_cool.CheckMark.UncheckedPressedImage"), System.Drawing.Image)
        Me.dm_cool.CheckMarkSize = New System.Drawing.Size(30, 30)
        Me.dm_cool.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dm_cool.Location = New System.Drawing.Point(33, 341)
        Me.dm_cool.Name = "dm_cool"
        Me.dm_cool.Size = New System.Drawing.Size(315, 58)
        Me.dm_cool.TabIndex = 2
        Me.dm_cool.Text = "クール便"
        Me.dm_cool.UseVisualStyleBackColor = True
        '
        'cbo_dentype
        '
        Me.cbo_dentype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo_dentype.DropDownWidth = 639
        Me.cbo_dentype.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbo_dentype.FormattingEnabled = True
        Me.cbo_dentype.Location = New System.Drawing.Point(33, 508)
        Me.cbo_dentype.Name = "cbo_dentype"
        Me.cbo_dentype.Size = New System.Drawing.Size(918, 56)
        Me.cbo_dentype.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(31, 437)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(290, 55)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "送り状種類"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(116, 243)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 55)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "時"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_kibo_jikan
        '
        Me.txt_kibo_jikan.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Number
        Me.txt_kibo_jikan.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_kibo_jikan.GetNonFormatText = ""
        Me.txt_kibo_jikan.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_kibo_jikan.Location = New System.Drawing.Point(33, 243)
        Me.txt_kibo_jikan.MaxLength = 2
        Me.txt_kibo_jikan.Name = "txt_kibo_jikan"
        Me.txt_kibo_jikan.OriginalText = ""
        Me.txt_kibo_jikan.Size = New System.Drawing.Size(77, 55)
        Me.txt_kibo_jikan.TabIndex = 1
        Me.txt_kibo_jikan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(31, 174)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(329, 55)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "配達希望時間"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_kibobi
        '
        Me.txt_kibobi.AvailableType = ExTextBoxs.ExTextBox.EnumAvailableType.Date
        Me.txt_kibobi.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_kibobi.Format = "yyyy/MM/dd"
        Me.txt_kibobi.GetNonFormatText = ""
        Me.txt_kibobi.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt_kibobi.Location = New System.Drawing.Point(33, 80)
        Me.txt_kibobi.MaxLength = 8
        Me.txt_kibobi.Name = "txt_kibobi"
        Me.txt_kibobi.OriginalText = ""
        Me.txt_kibobi.Size = New System.Drawing.Size(272, 55)
        Me.txt_kibobi.TabIndex = 0
        Me.txt_kibobi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(33, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(296, 55)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "配達希望日"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GcCalendar1
        '
        Me.GcCalendar1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GcCalendar1.FirstDayOfWeek = GrapeCity.Win.Calendar.DayOfWeek.Monday
        Me.GcCalendar1.Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GcCalendar1.Location = New System.Drawing.Point(366, 12)
        Me.GcCalendar1.Name = "GcCalendar1"
        Me.GcCalendar1.RokuyouFontScale = 30
        Me.GcCalendar1.ShowRokuyou = CType((GrapeCity.Win.Calendar.Rokuyous.Butsumetsu Or GrapeCity.Win.Calendar.Rokuyous.Taian), GrapeCity.Win.Calendar.Rokuyous)
        Me.GcCalendar1.ShowZoomButton = True
        Me.GcCalendar1.Size = New System.Drawing.Size(585, 480)
        Me.GcCalendar1.TabIndex = 0
        '
        'Frm_kibobi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 712)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "Frm_kibobi"
        Me.Text = "　"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.GcCalendar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents btn_close As Button
    Friend WithEvents btn_next As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents GcCalendar1 As GrapeCity.Win.Calendar.GcCalendar
    Friend WithEvents Label2 As Label
    Friend WithEvents txt_kibobi As ExTextBoxs.ExTextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txt_kibo_jikan As ExTextBoxs.ExTextBox
    Friend WithEvents cbo_dentype As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents dm_cool As GrapeCity.Win.Buttons.GcCheckBox
End Class
