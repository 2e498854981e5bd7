''' <summary>
''' Holds one program-wide Cls_GlovalValiable instance, created when the module is first used and
''' shared by every caller.
''' </summary>
Module Mod_variable
    '======================================================================
    '探索・登録・編集用の変数
    '======================================================================
    Public ClsGloval As cls.Cls_GlovalValiable = New cls.Cls_GlovalValiable        ''クラス初期化
End Module
