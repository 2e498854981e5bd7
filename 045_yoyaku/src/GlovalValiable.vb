''' <summary>
''' One shared instance, filled by the host and handed to each screen through SetValue.
''' </summary>
Module GlovalValiable
    '引渡用値
    Public ClsGloval As New cls.Cls_GlovalValiable

    Public ReadOnly Property gs_company As String
        Get
            Return ClsGloval.gs_company
        End Get
    End Property

    Public ReadOnly Property gs_nyukin As String
        Get
            Return ClsGloval.gs_nyukin
        End Get
    End Property

    Public ReadOnly Property gs_inidenpyo As String
        Get
            Return ClsGloval.gs_inidenpyo
        End Get
    End Property

End Module
