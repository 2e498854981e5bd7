<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_sakusei_kanryo
    Inherits System.Windows.Forms.Form

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.components = New System.ComponentModel.Container()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lbl_tyui = New System.Windows.Forms.Label()
        Me.cb_close = New System.Windows.Forms.Button()
        Me.cb_search = New System.Windows.Forms.Button()
        Me.cb_kanryo = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lbl_memo = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.lbl_irai = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.lbl_todoke = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnl_syolist = New System.Windows.Forms.FlowLayoutPanel()
        Me.Uc_syobutton1 = New hassou.Uc_syobutton()
        Me.GcResize1 = New GrapeCity.Win.Components.GcResize(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.pnl_syolist.SuspendLayout()
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel4, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel5, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel6, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 4)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 72.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1008, 729)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lbl_tyui)
        Me.Panel2.Controls.Add(Me.cb_close)
        Me.Panel2.Controls.Add(Me.cb_search)
        Me.Panel2.Controls.Add(Me.cb_kanryo)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1002, 66)
        Me.Panel2.TabIndex = 1
        '
        'lbl_tyui
        '
        Me.lbl_tyui.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_tyui.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_tyui.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_tyui.Font = New System.Drawing.Font("ＭＳ ゴシック", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_tyui.ForeColor = System.Drawing.Color.Red
        Me.lbl_tyui.Location = New System.Drawing.Point(450, 0)
        Me.lbl_tyui.Name = "lbl_tyui"
        Me.lbl_tyui.Size = New System.Drawing.Size(552, 66)
        Me.lbl_tyui.TabIndex = 0
        Me.lbl_tyui.Text = "注文の確認失敗"
        Me.lbl_tyui.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_tyui.Visible = False
        '
        'cb_close
        '
        Me.cb_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_close.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_close.Location = New System.Drawing.Point(300, 0)
        Me.cb_close.Name = "cb_close"
        Me.cb_close.Size = New System.Drawing.Size(150, 66)
        Me.cb_close.TabIndex = 1
        Me.cb_close.Text = "戻る"
        Me.cb_close.UseVisualStyleBackColor = True
        '
        'cb_search
        '
        Me.cb_search.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_search.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_search.Location = New System.Drawing.Point(150, 0)
        Me.cb_search.Name = "cb_search"
        Me.cb_search.Size = New System.Drawing.Size(150, 66)
        Me.cb_search.TabIndex = 2
        Me.cb_search.Text = "検索"
        Me.cb_search.UseVisualStyleBackColor = True
        '
        'cb_kanryo
        '
        Me.cb_kanryo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cb_kanryo.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb_kanryo.Location = New System.Drawing.Point(0, 0)
        Me.cb_kanryo.Name = "cb_kanryo"
        Me.cb_kanryo.Size = New System.Drawing.Size(150, 66)
        Me.cb_kanryo.TabIndex = 0
        Me.cb_kanryo.Text = "発送完了"
        Me.cb_kanryo.UseVisualStyleBackColor = True
        Me.cb_kanryo.Visible = False
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.lbl_memo)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 75)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1002, 54)
        Me.Panel4.TabIndex = 3
        '
        'lbl_memo
        '
        Me.lbl_memo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_memo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_memo.Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_memo.Location = New System.Drawing.Point(121, 0)
        Me.lbl_memo.Name = "lbl_memo"
        Me.lbl_memo.Size = New System.Drawing.Size(881, 54)
        Me.lbl_memo.TabIndex = 0
        Me.lbl_memo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(121, 54)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "注文メモ"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.lbl_irai)
        Me.Panel5.Controls.Add(Me.Label6)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(3, 135)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1002, 46)
        Me.Panel5.TabIndex = 4
        '
        'lbl_irai
        '
        Me.lbl_irai.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_irai.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_irai.Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_irai.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_irai.Location = New System.Drawing.Point(178, 0)
        Me.lbl_irai.Name = "lbl_irai"
        Me.lbl_irai.Size = New System.Drawing.Size(824, 46)
        Me.lbl_irai.TabIndex = 1
        Me.lbl_irai.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(0, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(178, 46)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "依頼主名"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.lbl_todoke)
        Me.Panel6.Controls.Add(Me.Label7)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(3, 187)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1002, 46)
        Me.Panel6.TabIndex = 5
        '
        'lbl_todoke
        '
        Me.lbl_todoke.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_todoke.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_todoke.Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_todoke.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_todoke.Location = New System.Drawing.Point(178, 0)
        Me.lbl_todoke.Name = "lbl_todoke"
        Me.lbl_todoke.Size = New System.Drawing.Size(824, 46)
        Me.lbl_todoke.TabIndex = 3
        Me.lbl_todoke.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(0, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(178, 46)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "届け先名"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.pnl_syolist, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 239)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 46.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1002, 487)
        Me.TableLayoutPanel2.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(996, 46)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "発　送　商　品"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnl_syolist
        '
        Me.pnl_syolist.AutoScroll = True
        Me.pnl_syolist.Controls.Add(Me.Uc_syobutton1)
        Me.pnl_syolist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_syolist.Location = New System.Drawing.Point(3, 49)
        Me.pnl_syolist.Name = "pnl_syolist"
        Me.pnl_syolist.Size = New System.Drawing.Size(996, 435)
        Me.pnl_syolist.TabIndex = 6
        '
        'Uc_syobutton1
        '
        Me.Uc_syobutton1.juryo = ""
        Me.Uc_syobutton1.Location = New System.Drawing.Point(0, 0)
        Me.Uc_syobutton1.Margin = New System.Windows.Forms.Padding(0)
        Me.Uc_syobutton1.Name = "Uc_syobutton1"
        Me.Uc_syobutton1.no = "1"
        Me.Uc_syobutton1.setflg = "0"
        Me.Uc_syobutton1.Size = New System.Drawing.Size(993, 68)
        Me.Uc_syobutton1.suryo = ""
        Me.Uc_syobutton1.syoname = ""
        Me.Uc_syobutton1.TabIndex = 0
        Me.Uc_syobutton1.tani = ""
        Me.Uc_syobutton1.utiwakeflg = "0"
        '
        'GcResize1
        '
        Me.GcResize1.Target = Me
        '
        'Frm_sakusei_kanryo
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.Name = "Frm_sakusei_kanryo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "商品作成・完了登録"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.pnl_syolist.ResumeLayout(False)
        CType(Me.GcResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents cb_close As Button
    Friend WithEvents cb_kanryo As Button
    Friend WithEvents lbl_memo As Label
    Friend WithEvents lbl_tyui As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Label3 As Label
    Friend WithEvents lbl_irai As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents lbl_todoke As Label
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Panel6 As Panel
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents Label2 As Label
    Friend WithEvents pnl_syolist As FlowLayoutPanel
    Friend WithEvents Uc_syobutton1 As Uc_syobutton
    Friend WithEvents cb_search As Button
    Friend WithEvents GcResize1 As GrapeCity.Win.Components.GcResize
End Class
