''' <summary>
''' One shared instance, handed to each screen through SetValue.
''' </summary>
Module Mod_variable
    '引渡用値
    Public ClsGloval As New cls.Cls_GlovalValiable
    '自動取込実行中
    Public ImportMailFlg As Boolean = False
    'メールフィルタ一覧
    Public Plugins As PluginServices.AvailablePlugin()
End Module
