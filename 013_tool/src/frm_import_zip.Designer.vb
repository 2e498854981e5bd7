<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_import_zip
    Inherits System.Windows.Forms.Form

    'Form は Dispose をオーバーライドして、コンポーネント一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cb_fileopen As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cb_exec As System.Windows.Forms.Button
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents ofd_fileopen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txt_filename As System.Windows.Forms.TextBox
    Friend WithEvents lbl_SYORI As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txt_filename = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cb_fileopen = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.cb_exec = New System.Windows.Forms.Button
        Me.cb_close = New System.Windows.Forms.Button
        Me.ofd_fileopen = New System.Windows.Forms.OpenFileDialog
        Me.lbl_SYORI = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'txt_filename
        '
        Me.txt_filename.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_filename.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt_filename.Location = New System.Drawing.Point(16, 32)
        Me.txt_filename.Name = "txt_filename"
        Me.txt_filename.Size = New System.Drawing.Size(320, 23)
        Me.txt_filename.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(328, 23)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "郵便番号データ(KEN_ALL.CSV)の場所"
        '
        'cb_fileopen
        '
        Me.cb_fileopen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_fileopen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cb_fileopen.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_fileopen.Location = New System.Drawing.Point(340, 8)
        Me.cb_fileopen.Name = "cb_fileopen"
        Me.cb_fileopen.Size = New System.Drawing.Size(84, 47)
        Me.cb_fileopen.TabIndex = 2
        Me.cb_fileopen.Text = "参照..."
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 136)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 23)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "進行状況..."
        '
        'cb_exec
        '
        Me.cb_exec.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_exec.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cb_exec.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_exec.Location = New System.Drawing.Point(16, 192)
        Me.cb_exec.Name = "cb_exec"
        Me.cb_exec.Size = New System.Drawing.Size(136, 48)
        Me.cb_exec.TabIndex = 5
        Me.cb_exec.Text = "実行"
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cb_close.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_close.Location = New System.Drawing.Point(280, 192)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(136, 48)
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
        Me.lbl_SYORI.Location = New System.Drawing.Point(24, 160)
        Me.lbl_SYORI.Name = "lbl_SYORI"
        Me.lbl_SYORI.Size = New System.Drawing.Size(392, 23)
        Me.lbl_SYORI.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(16, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(408, 32)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "※場所を指定しないで実行ボタンをおすとファイルの自動取得も行います。"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(16, 99)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(408, 32)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "自動取得も行う場合は、インターネットへ事前に接続されている必要があります。"
        '
        'frm_import_zip
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(8, 16)
        Me.ClientSize = New System.Drawing.Size(432, 246)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbl_SYORI)
        Me.Controls.Add(Me.cb_close)
        Me.Controls.Add(Me.cb_exec)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cb_fileopen)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_filename)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_import_zip"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "郵便番号更新"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
