Module Mod_variable
    Public gs_dentype As String

    Public ClsGloval As New cls.Cls_GlovalValiable

End Module
