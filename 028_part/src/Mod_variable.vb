''' <summary>
''' Holds program-wide shared state: one Cls_GlovalValiable instance and a client flag.
''' </summary>
Module Mod_variable

    ''' <summary>
    ''' A single instance, created with the module, shared by every caller.
    ''' </summary>
    Public ClsGloval As cls.Cls_GlovalValiable = New cls.Cls_GlovalValiable

    ''' <summary>
    ''' クライアントKIND
    ''' </summary>
    Public CTIPACK As Boolean = False
End Module
