''' <summary>
''' One shared instance, handed to each screen through SetValue.
''' </summary>
Module Mod_variable
    '引渡用値
    Public ClsGloval As New cls.Cls_GlovalValiable
End Module
