''' <summary>
''' Holds the single shared global-values instance used across the program.
''' </summary>
Module Mod_variable
    Public ClsGloval As New cls.Cls_GlovalValiable

End Module
