''' <summary>
''' The suite's shared settings, handed over by the host through If_plugin.SetValue.
''' </summary>
Module Mod_variable
    Public ClsGloval As cls.Cls_GlovalValiable = New cls.Cls_GlovalValiable
End Module
