''' <summary>
''' g_connect stays empty until SetGlobal is constructed.
''' </summary>
Module global_val
    ''' <summary>
    ''' 汎用データベース用の接続文字列
    ''' </summary>
    Public g_connect As String = ""

    ''' <summary>
    ''' 宅配便Webアドレス（クリップじゃないよ）
    ''' </summary>
    Public gs_webtakuhai As String = ""

    Public gs_inipath As String = ""
    Public gs_company As String = ""

End Module
