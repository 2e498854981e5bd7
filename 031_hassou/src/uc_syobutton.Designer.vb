<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Uc_syobutton
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lbl_suryo = New System.Windows.Forms.Label()
        Me.lbl_no = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl_setname = New System.Windows.Forms.Label()
        Me.chk_syohin = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 101.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lbl_suryo, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lbl_no, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(899, 55)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'lbl_suryo
        '
        Me.lbl_suryo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_suryo.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_suryo.Location = New System.Drawing.Point(798, 0)
        Me.lbl_suryo.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_suryo.Name = "lbl_suryo"
        Me.lbl_suryo.Size = New System.Drawing.Size(101, 55)
        Me.lbl_suryo.TabIndex = 1
        Me.lbl_suryo.Text = "123"
        Me.lbl_suryo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_suryo.Visible = False
        '
        'lbl_no
        '
        Me.lbl_no.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_no.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_no.Location = New System.Drawing.Point(0, 0)
        Me.lbl_no.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_no.Name = "lbl_no"
        Me.lbl_no.Size = New System.Drawing.Size(22, 55)
        Me.lbl_no.TabIndex = 2
        Me.lbl_no.Text = "1"
        Me.lbl_no.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lbl_setname)
        Me.Panel1.Controls.Add(Me.chk_syohin)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(22, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(776, 55)
        Me.Panel1.TabIndex = 3
        '
        'lbl_setname
        '
        Me.lbl_setname.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_setname.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_setname.Location = New System.Drawing.Point(0, 0)
        Me.lbl_setname.Name = "lbl_setname"
        Me.lbl_setname.Size = New System.Drawing.Size(776, 55)
        Me.lbl_setname.TabIndex = 1
        Me.lbl_setname.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_setname.Visible = False
        '
        'chk_syohin
        '
        Me.chk_syohin.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_syohin.Checked = True
        Me.chk_syohin.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_syohin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chk_syohin.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.chk_syohin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk_syohin.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chk_syohin.Location = New System.Drawing.Point(0, 0)
        Me.chk_syohin.Margin = New System.Windows.Forms.Padding(0)
        Me.chk_syohin.Name = "chk_syohin"
        Me.chk_syohin.Size = New System.Drawing.Size(776, 55)
        Me.chk_syohin.TabIndex = 0
        Me.chk_syohin.UseVisualStyleBackColor = True
        '
        'Uc_syobutton
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "Uc_syobutton"
        Me.Size = New System.Drawing.Size(899, 55)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents chk_syohin As CheckBox
    Friend WithEvents lbl_suryo As Label
    Friend WithEvents lbl_no As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lbl_setname As Label
End Class
