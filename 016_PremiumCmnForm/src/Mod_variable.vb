''' <summary>
''' One shared instance, handed to each dialog through SetValue.
''' </summary>
Module Mod_variable
    '引渡用値
    Public ClsGloval As New cls.Cls_GlovalValiable
    '商品検索の前回の絞込み
    Public Siborikomi As String = ""
End Module
