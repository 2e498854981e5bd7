<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_header_row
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
        Dim ButtonSetting2 As cls.str_buydetail = New cls.str_buydetail()
        Me.Uc_irai1 = New hassou.uc_irai()
        Me.Uc_seikyu1 = New hassou.uc_seikyu()
        Me.SuspendLayout()
        '
        'Uc_irai1
        '
        Me.Uc_irai1.BackColor = System.Drawing.Color.White
        Me.Uc_irai1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Uc_irai1.Location = New System.Drawing.Point(0, 0)
        Me.Uc_irai1.Name = "Uc_irai1"
        Me.Uc_irai1.Size = New System.Drawing.Size(462, 157)
        Me.Uc_irai1.TabIndex = 1
        '
        'Uc_seikyu1
        '
        Me.Uc_seikyu1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Uc_seikyu1.Location = New System.Drawing.Point(462, 0)
        Me.Uc_seikyu1.Name = "Uc_seikyu1"
        Me.Uc_seikyu1.Size = New System.Drawing.Size(419, 157)
        Me.Uc_seikyu1.TabIndex = 2
        '
        'uc_header
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Uc_seikyu1)
        Me.Controls.Add(Me.Uc_irai1)
        Me.Name = "uc_header"
        Me.Size = New System.Drawing.Size(982, 157)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Uc_irai1 As uc_irai
    Friend WithEvents Uc_seikyu1 As uc_seikyu
End Class
