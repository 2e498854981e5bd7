<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_import_siwake
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cb_zip As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cb_exec As System.Windows.Forms.Button
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents ofd_fileopen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txt_zip As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_gyosei As System.Windows.Forms.TextBox
    Friend WithEvents cb_gyosei As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rb_zip As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rb_zipeasy As System.Windows.Forms.RadioButton
    Friend WithEvents txt_zipeasy As System.Windows.Forms.TextBox
    Friend WithEvents cb_zipeasy As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl_SYORI As System.Windows.Forms.Label

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txt_zip = New System.Windows.Forms.TextBox()
        Me.cb_zip = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cb_exec = New System.Windows.Forms.Button()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.ofd_fileopen = New System.Windows.Forms.OpenFileDialog()
        Me.lbl_SYORI = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rb_zip = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txt_gyosei = New System.Windows.Forms.TextBox()
        Me.cb_gyosei = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rb_zipeasy = New System.Windows.Forms.RadioButton()
        Me.txt_zipeasy = New System.Windows.Forms.TextBox()
        Me.cb_zipeasy = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txt_zip
        '
        Me.txt_zip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_zip.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_zip.Location = New System.Drawing.Point(15, 27)
        Me.txt_zip.Name = "txt_zip"
        Me.txt_zip.Size = New System.Drawing.Size(543, 23)
        Me.txt_zip.TabIndex = 0
        '
        'cb_zip
        '
        Me.cb_zip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_zip.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cb_zip.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_zip.Location = New System.Drawing.Point(561, 23)
        Me.cb_zip.Name = "cb_zip"
        Me.cb_zip.Size = New System.Drawing.Size(83, 32)
        Me.cb_zip.TabIndex = 2
        Me.cb_zip.Text = "参照..."
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 321)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 23)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "進行状況..."
        '
        'cb_exec
        '
        Me.cb_exec.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_exec.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_exec.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cb_exec.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_exec.Location = New System.Drawing.Point(0, 0)
        Me.cb_exec.Name = "cb_exec"
        Me.cb_exec.Size = New System.Drawing.Size(136, 49)
        Me.cb_exec.TabIndex = 5
        Me.cb_exec.Text = "実行"
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_close.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cb_close.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(537, 0)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(136, 49)
        Me.cb_close.TabIndex = 6
        Me.cb_close.Text = "閉じる"
        '
        'ofd_fileopen
        '
        Me.ofd_fileopen.DefaultExt = "csv"
        Me.ofd_fileopen.FileName = "KEN_ALL.CSV"
        Me.ofd_fileopen.Filter = "CSVファイル|*.CSV|すべてのファイル|*.*"
        Me.ofd_fileopen.Title = "郵便番号(KEN_ALL.CSV)のファイルを選択"
        '
        'lbl_SYORI
        '
        Me.lbl_SYORI.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_SYORI.Location = New System.Drawing.Point(9, 345)
        Me.lbl_SYORI.Name = "lbl_SYORI"
        Me.lbl_SYORI.Size = New System.Drawing.Size(650, 23)
        Me.lbl_SYORI.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(280, 16)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "取り込むファイルを指定して下さい。"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.rb_zip)
        Me.GroupBox1.Controls.Add(Me.txt_zip)
        Me.GroupBox1.Controls.Add(Me.cb_zip)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 39)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(652, 88)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(632, 16)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "※ヤマトビジネスホームページよりダウンロードし解凍したフォルダーを指定します。"
        '
        'rb_zip
        '
        Me.rb_zip.AutoSize = True
        Me.rb_zip.Checked = True
        Me.rb_zip.Location = New System.Drawing.Point(15, 0)
        Me.rb_zip.Name = "rb_zip"
        Me.rb_zip.Size = New System.Drawing.Size(362, 20)
        Me.rb_zip.TabIndex = 10
        Me.rb_zip.TabStop = True
        Me.rb_zip.Text = "郵便番号対応仕分マスタ(YMSTPOST.DAT)の場所"
        Me.rb_zip.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txt_gyosei)
        Me.GroupBox2.Controls.Add(Me.cb_gyosei)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 224)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(652, 87)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "行政コードマスタ(YMSTJIS5.DAT)の場所"
        '
        'txt_gyosei
        '
        Me.txt_gyosei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_gyosei.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_gyosei.Location = New System.Drawing.Point(15, 27)
        Me.txt_gyosei.Name = "txt_gyosei"
        Me.txt_gyosei.Size = New System.Drawing.Size(543, 23)
        Me.txt_gyosei.TabIndex = 0
        '
        'cb_gyosei
        '
        Me.cb_gyosei.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_gyosei.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cb_gyosei.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_gyosei.Location = New System.Drawing.Point(561, 23)
        Me.cb_gyosei.Name = "cb_gyosei"
        Me.cb_gyosei.Size = New System.Drawing.Size(83, 32)
        Me.cb_gyosei.TabIndex = 2
        Me.cb_gyosei.Text = "参照..."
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
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(679, 444)
        Me.TableLayoutPanel1.TabIndex = 12
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.lbl_SYORI)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(673, 383)
        Me.Panel1.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rb_zipeasy)
        Me.GroupBox3.Controls.Add(Me.txt_zipeasy)
        Me.GroupBox3.Controls.Add(Me.cb_zipeasy)
        Me.GroupBox3.Location = New System.Drawing.Point(7, 138)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(652, 71)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        '
        'rb_zipeasy
        '
        Me.rb_zipeasy.AutoSize = True
        Me.rb_zipeasy.Location = New System.Drawing.Point(15, 0)
        Me.rb_zipeasy.Name = "rb_zipeasy"
        Me.rb_zipeasy.Size = New System.Drawing.Size(410, 20)
        Me.rb_zipeasy.TabIndex = 10
        Me.rb_zipeasy.TabStop = True
        Me.rb_zipeasy.Text = "郵便番号対応仕分マスタ(YMSTPOST(EASY).TXT)の場所"
        Me.rb_zipeasy.UseVisualStyleBackColor = True
        '
        'txt_zipeasy
        '
        Me.txt_zipeasy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_zipeasy.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_zipeasy.Location = New System.Drawing.Point(15, 27)
        Me.txt_zipeasy.Name = "txt_zipeasy"
        Me.txt_zipeasy.Size = New System.Drawing.Size(543, 23)
        Me.txt_zipeasy.TabIndex = 0
        '
        'cb_zipeasy
        '
        Me.cb_zipeasy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_zipeasy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cb_zipeasy.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_zipeasy.Location = New System.Drawing.Point(561, 23)
        Me.cb_zipeasy.Name = "cb_zipeasy"
        Me.cb_zipeasy.Size = New System.Drawing.Size(83, 32)
        Me.cb_zipeasy.TabIndex = 2
        Me.cb_zipeasy.Text = "参照..."
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cb_exec)
        Me.Panel2.Controls.Add(Me.cb_close)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 392)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(673, 49)
        Me.Panel2.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(632, 16)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "※ヤマトビジネスホームページよりダウンロードし解凍したフォルダーを指定します。"
        '
        'Frm_import_siwake
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(8, 16)
        Me.ClientSize = New System.Drawing.Size(679, 444)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_import_siwake"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "クロネコB2仕訳コード更新"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
