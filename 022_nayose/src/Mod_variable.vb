''' <summary>
''' Exposes one project-wide Cls_GlovalValiable, ClsGloval, created once for all code.
''' </summary>
Module Mod_variable
    Public ClsGloval As New cls.Cls_GlovalValiable

End Module
