''' <summary>
''' One shared instance, filled at startup and handed to each screen through SetValue.
''' </summary>
Module Mod_variable
    '引渡用値
    Public ClsGloval As New cls.Cls_GlovalValiable
    'LCD制御コード
    Public Const gcstrESC As String = ChrW(&H1B)

End Module
