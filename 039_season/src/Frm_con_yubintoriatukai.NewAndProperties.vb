''' <summary>
''' The options under the names 040_seikyu's invoice detail reads: the account (the same option as bln_hassou) and the invoice number.
''' </summary>
Partial Class Frm_con_yubintoriatukai

    Friend WithEvents chk_seikyuno As System.Windows.Forms.CheckBox

    Public Sub New()
        InitializeComponent()
        chk_seikyuno = New System.Windows.Forms.CheckBox With {.Name = "chk_seikyuno", .Text = "請求番号を表示", .Location = New Point(250, 39),
                                                               .Size = New Size(180, 23), .TabIndex = 2, .UseVisualStyleBackColor = True}
        Panel1.Controls.Add(chk_seikyuno)
    End Sub

    ''' <summary>口座名・口座番号を表示</summary>
    Public Property bln_koza As Boolean
        Get
            Return bln_hassou
        End Get
        Set(ByVal value As Boolean)
            bln_hassou = value
        End Set
    End Property

    ''' <summary>請求番号を表示</summary>
    Public Property bln_seikyuno As Boolean
        Get
            Return chk_seikyuno.Checked
        End Get
        Set(ByVal value As Boolean)
            chk_seikyuno.Checked = value
        End Set
    End Property

End Class
