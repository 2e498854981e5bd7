' Keeps mutable settings shared across the assembly as module-level fields with starting defaults.
Imports Plugin


Module GlovalValiable

    Public gs_inipath As String = ""
    Public gs_company As String = "001"
    ''' <summary>無条件で強制的にTrue</summary>
    Public gs_zoom As Boolean = True    '横に赤線を引く機能で座標表示をするときTrueにしておく


End Module
