<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_serch_nissi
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cb_search = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt_search = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.dt_e = New System.Windows.Forms.DateTimePicker
        Me.dt_s = New System.Windows.Forms.DateTimePicker
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.dg_result = New System.Windows.Forms.DataGridView
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.cb_close = New System.Windows.Forms.Button
        Me.cb_select = New System.Windows.Forms.Button
        Me.nengetu = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tenki = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.kiji = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.memo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dg_result, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.84902!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 83.15099!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 57.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(752, 515)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cb_search)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txt_search)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.dt_e)
        Me.Panel1.Controls.Add(Me.dt_s)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(752, 77)
        Me.Panel1.TabIndex = 1
        '
        'cb_search
        '
        Me.cb_search.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_search.Location = New System.Drawing.Point(613, 9)
        Me.cb_search.Name = "cb_search"
        Me.cb_search.Size = New System.Drawing.Size(113, 53)
        Me.cb_search.TabIndex = 3
        Me.cb_search.Text = "検索"
        Me.cb_search.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(280, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "～"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(28, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "検索期間："
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_search
        '
        Me.txt_search.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt_search.Location = New System.Drawing.Point(122, 39)
        Me.txt_search.Name = "txt_search"
        Me.txt_search.Size = New System.Drawing.Size(470, 23)
        Me.txt_search.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "検索文字列："
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dt_e
        '
        Me.dt_e.Location = New System.Drawing.Point(310, 4)
        Me.dt_e.Name = "dt_e"
        Me.dt_e.Size = New System.Drawing.Size(152, 23)
        Me.dt_e.TabIndex = 1
        '
        'dt_s
        '
        Me.dt_s.Location = New System.Drawing.Point(122, 4)
        Me.dt_s.Name = "dt_s"
        Me.dt_s.Size = New System.Drawing.Size(152, 23)
        Me.dt_s.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.dg_result)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 77)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(752, 380)
        Me.Panel2.TabIndex = 2
        '
        'dg_result
        '
        Me.dg_result.AllowUserToAddRows = False
        Me.dg_result.AllowUserToDeleteRows = False
        Me.dg_result.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dg_result.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_result.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.nengetu, Me.tenki, Me.kiji, Me.memo})
        Me.dg_result.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dg_result.Location = New System.Drawing.Point(0, 0)
        Me.dg_result.MultiSelect = False
        Me.dg_result.Name = "dg_result"
        Me.dg_result.RowTemplate.Height = 21
        Me.dg_result.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dg_result.Size = New System.Drawing.Size(752, 380)
        Me.dg_result.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.cb_close)
        Me.Panel3.Controls.Add(Me.cb_select)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 457)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(752, 58)
        Me.Panel3.TabIndex = 3
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_close.Location = New System.Drawing.Point(639, 0)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(113, 58)
        Me.cb_close.TabIndex = 7
        Me.cb_close.Text = "閉じる"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_select
        '
        Me.cb_select.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_select.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_select.Location = New System.Drawing.Point(0, 0)
        Me.cb_select.Name = "cb_select"
        Me.cb_select.Size = New System.Drawing.Size(113, 58)
        Me.cb_select.TabIndex = 6
        Me.cb_select.Text = "選択"
        Me.cb_select.UseVisualStyleBackColor = True
        '
        'nengetu
        '
        Me.nengetu.HeaderText = "年月日"
        Me.nengetu.Name = "nengetu"
        Me.nengetu.ReadOnly = True
        Me.nengetu.Width = 81
        '
        'tenki
        '
        Me.tenki.HeaderText = "天候"
        Me.tenki.Name = "tenki"
        Me.tenki.ReadOnly = True
        Me.tenki.Width = 65
        '
        'kiji
        '
        Me.kiji.HeaderText = "タイトル"
        Me.kiji.Name = "kiji"
        Me.kiji.ReadOnly = True
        Me.kiji.Width = 97
        '
        'memo
        '
        Me.memo.HeaderText = "本文"
        Me.memo.Name = "memo"
        Me.memo.ReadOnly = True
        Me.memo.Width = 65
        '
        'Frm_serch_nissi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(752, 515)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_serch_nissi"
        Me.Text = "日誌検索"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.dg_result, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dt_s As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents dg_result As System.Windows.Forms.DataGridView
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_search As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dt_e As System.Windows.Forms.DateTimePicker
    Friend WithEvents cb_search As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cb_close As System.Windows.Forms.Button
    Friend WithEvents cb_select As System.Windows.Forms.Button
    Friend WithEvents nengetu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tenki As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents kiji As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents memo As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
