<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_detail_row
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
        Me.components = New System.ComponentModel.Container()
        Dim StrBb1 As cls.str_buydetail = New cls.str_buydetail()
        Dim StrBb2 As cls.str_buydetail = New cls.str_buydetail()
        Me.Uc_syohin1 = New hassou.uc_syohin()
        Me.Uc_todoke1 = New hassou.uc_todoke()
        Me.SuspendLayout()
        '
        'Uc_syohin1
        '
        Me.Uc_syohin1.CurrentRow = False
        Me.Uc_syohin1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Uc_syohin1.Ken = ""
        Me.Uc_syohin1.Location = New System.Drawing.Point(498, 0)
        Me.Uc_syohin1.Name = "Uc_syohin1"
        Me.Uc_syohin1.SetSortNo = 1
        Me.Uc_syohin1.Size = New System.Drawing.Size(539, 157)
        Me.Uc_syohin1.syoData = StrBb1
        Me.Uc_syohin1.TabIndex = 0
        '
        'Uc_todoke1
        '
        Me.Uc_todoke1.CurrentRow = False
        Me.Uc_todoke1.CustData = StrBb2
        Me.Uc_todoke1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Uc_todoke1.Location = New System.Drawing.Point(0, 0)
        Me.Uc_todoke1.Name = "Uc_todoke1"
        Me.Uc_todoke1.SetSortNo = 1
        Me.Uc_todoke1.Size = New System.Drawing.Size(498, 157)
        Me.Uc_todoke1.TabIndex = 1
        '
        'uc_detail_row
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Uc_syohin1)
        Me.Controls.Add(Me.Uc_todoke1)
        Me.Name = "uc_detail_row"
        Me.Size = New System.Drawing.Size(1036, 157)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Uc_syohin1 As hassou.uc_syohin
    Friend WithEvents Uc_todoke1 As hassou.uc_todoke
End Class
