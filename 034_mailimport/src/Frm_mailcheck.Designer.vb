<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm_mailcheck
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.cb_mae = New System.Windows.Forms.Button()
        Me.cb_tugi = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txt_to = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txt_from = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txt_mailfilter = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txt_sendtime = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.cb_print = New System.Windows.Forms.Button()
        Me.cb_import = New System.Windows.Forms.Button()
        Me.cb_toka = New System.Windows.Forms.Button()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.rt_body = New System.Windows.Forms.TextBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.txt_subject = New System.Windows.Forms.TextBox()
        Me.GcResize1 = New GrapeCity.Win.Components.GcResize(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 56.09467!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 43.90533!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel9, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel4, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel8, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 62.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1008, 118)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.cb_mae)
        Me.Panel9.Controls.Add(Me.cb_tugi)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(565, 0)
        Me.Panel9.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(443, 62)
        Me.Panel9.TabIndex = 7
        '
        'cb_mae
        '
        Me.cb_mae.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_mae.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_mae.Location = New System.Drawing.Point(143, 0)
        Me.cb_mae.Name = "cb_mae"
        Me.cb_mae.Size = New System.Drawing.Size(150, 62)
        Me.cb_mae.TabIndex = 6
        Me.cb_mae.Text = "<< 前へ"
        Me.cb_mae.UseVisualStyleBackColor = True
        Me.cb_mae.Visible = False
        '
        'cb_tugi
        '
        Me.cb_tugi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_tugi.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_tugi.Location = New System.Drawing.Point(293, 0)
        Me.cb_tugi.Name = "cb_tugi"
        Me.cb_tugi.Size = New System.Drawing.Size(150, 62)
        Me.cb_tugi.TabIndex = 7
        Me.cb_tugi.Text = "次へ >>"
        Me.cb_tugi.UseVisualStyleBackColor = True
        Me.cb_tugi.Visible = False
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.txt_to)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(565, 89)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(443, 29)
        Me.Panel4.TabIndex = 3
        '
        'txt_to
        '
        Me.txt_to.BackColor = System.Drawing.Color.White
        Me.txt_to.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_to.Location = New System.Drawing.Point(140, 0)
        Me.txt_to.Margin = New System.Windows.Forms.Padding(0)
        Me.txt_to.Multiline = True
        Me.txt_to.Name = "txt_to"
        Me.txt_to.ReadOnly = True
        Me.txt_to.Size = New System.Drawing.Size(303, 29)
        Me.txt_to.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(140, 29)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "宛先："
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.txt_from)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 89)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(565, 29)
        Me.Panel3.TabIndex = 2
        '
        'txt_from
        '
        Me.txt_from.BackColor = System.Drawing.Color.White
        Me.txt_from.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_from.Location = New System.Drawing.Point(111, 0)
        Me.txt_from.Margin = New System.Windows.Forms.Padding(0)
        Me.txt_from.Multiline = True
        Me.txt_from.Name = "txt_from"
        Me.txt_from.ReadOnly = True
        Me.txt_from.Size = New System.Drawing.Size(454, 29)
        Me.txt_from.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(111, 29)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "差出人："
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.txt_mailfilter)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(565, 62)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(443, 27)
        Me.Panel2.TabIndex = 1
        '
        'txt_mailfilter
        '
        Me.txt_mailfilter.BackColor = System.Drawing.Color.White
        Me.txt_mailfilter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_mailfilter.Location = New System.Drawing.Point(140, 0)
        Me.txt_mailfilter.Margin = New System.Windows.Forms.Padding(0)
        Me.txt_mailfilter.Multiline = True
        Me.txt_mailfilter.Name = "txt_mailfilter"
        Me.txt_mailfilter.ReadOnly = True
        Me.txt_mailfilter.Size = New System.Drawing.Size(303, 27)
        Me.txt_mailfilter.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label6.Location = New System.Drawing.Point(0, 0)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(140, 27)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "使用フィルタ："
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txt_sendtime)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 62)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(565, 27)
        Me.Panel1.TabIndex = 0
        '
        'txt_sendtime
        '
        Me.txt_sendtime.BackColor = System.Drawing.Color.White
        Me.txt_sendtime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_sendtime.Location = New System.Drawing.Point(111, 0)
        Me.txt_sendtime.Margin = New System.Windows.Forms.Padding(0)
        Me.txt_sendtime.Multiline = True
        Me.txt_sendtime.Name = "txt_sendtime"
        Me.txt_sendtime.ReadOnly = True
        Me.txt_sendtime.Size = New System.Drawing.Size(454, 27)
        Me.txt_sendtime.TabIndex = 7
        Me.txt_sendtime.Text = "sfsdsfdsafasdfa"
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 27)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "送信時間："
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.cb_print)
        Me.Panel8.Controls.Add(Me.cb_import)
        Me.Panel8.Controls.Add(Me.cb_toka)
        Me.Panel8.Controls.Add(Me.cb_close)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(565, 62)
        Me.Panel8.TabIndex = 6
        '
        'cb_print
        '
        Me.cb_print.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_print.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_print.Location = New System.Drawing.Point(420, 0)
        Me.cb_print.Name = "cb_print"
        Me.cb_print.Size = New System.Drawing.Size(140, 62)
        Me.cb_print.TabIndex = 9
        Me.cb_print.Text = "印刷"
        Me.cb_print.UseVisualStyleBackColor = True
        '
        'cb_import
        '
        Me.cb_import.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_import.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_import.Location = New System.Drawing.Point(280, 0)
        Me.cb_import.Name = "cb_import"
        Me.cb_import.Size = New System.Drawing.Size(140, 62)
        Me.cb_import.TabIndex = 8
        Me.cb_import.Text = "再取込"
        Me.cb_import.UseVisualStyleBackColor = True
        Me.cb_import.Visible = False
        '
        'cb_toka
        '
        Me.cb_toka.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_toka.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_toka.Location = New System.Drawing.Point(140, 0)
        Me.cb_toka.Name = "cb_toka"
        Me.cb_toka.Size = New System.Drawing.Size(140, 62)
        Me.cb_toka.TabIndex = 7
        Me.cb_toka.Text = "透過"
        Me.cb_toka.UseVisualStyleBackColor = True
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Location = New System.Drawing.Point(0, 0)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(140, 62)
        Me.cb_close.TabIndex = 6
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(111, 54)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "件名："
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label5.Location = New System.Drawing.Point(0, 0)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 37)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "本文："
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Panel7, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel6, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel5, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 118)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 37.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1008, 611)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.rt_body)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 91)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1008, 520)
        Me.Panel7.TabIndex = 2
        '
        'rt_body
        '
        Me.rt_body.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rt_body.Location = New System.Drawing.Point(0, 0)
        Me.rt_body.Multiline = True
        Me.rt_body.Name = "rt_body"
        Me.rt_body.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.rt_body.Size = New System.Drawing.Size(1008, 520)
        Me.rt_body.TabIndex = 0
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Label5)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 54)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1008, 37)
        Me.Panel6.TabIndex = 1
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.txt_subject)
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1008, 54)
        Me.Panel5.TabIndex = 0
        '
        'txt_subject
        '
        Me.txt_subject.BackColor = System.Drawing.Color.White
        Me.txt_subject.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txt_subject.Location = New System.Drawing.Point(111, 0)
        Me.txt_subject.Multiline = True
        Me.txt_subject.Name = "txt_subject"
        Me.txt_subject.ReadOnly = True
        Me.txt_subject.Size = New System.Drawing.Size(897, 54)
        Me.txt_subject.TabIndex = 6
        '
        'GcResize1
        '
        Me.GcResize1.Target = Me
        '
        'Frm_mailcheck
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Frm_mailcheck"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "メール受信内容"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents Panel6 As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Panel7 As Panel
    Friend WithEvents txt_subject As TextBox
    Friend WithEvents txt_to As TextBox
    Friend WithEvents txt_from As TextBox
    Friend WithEvents txt_mailfilter As TextBox
    Friend WithEvents txt_sendtime As TextBox
    Friend WithEvents cb_close As Button
    Friend WithEvents Panel8 As Panel
    Friend WithEvents cb_tugi As Button
    Friend WithEvents cb_mae As Button
    Friend WithEvents cb_toka As Button
    Friend WithEvents Panel9 As Panel
    Friend WithEvents cb_import As Button
    Friend WithEvents rt_body As TextBox
    Friend WithEvents cb_print As Button
    Friend WithEvents GcResize1 As GrapeCity.Win.Components.GcResize
End Class
