''' <summary>
''' Holds one shared settings object that Main fills and hands to each form it opens.
''' </summary>
Module GlovalValiable
    '引渡用値
    Public ClsGloval As New cls.Cls_GlovalValiable

End Module
