'摘要登録
Public Class Frm_tekiyo
    Inherits Frm_master
    Public Sub New()
        w_title = "摘要登録" : table_name = "m_tekiyo" : cd_column = "tekiyo_cd" : name_column = "tekiyo_name" : flg_column = "use_flg" : name_length = 30
    End Sub
End Class

'のし登録
Public Class Frm_nosi
    Inherits Frm_master
    Public Sub New()
        w_title = "のし登録" : table_name = "m_noshi" : cd_column = "noshi_cd" : name_column = "noshi_name" : flg_column = "use_flg" : name_length = 20
    End Sub
End Class

'入金方法登録
Public Class Frm_nyukin
    Inherits Frm_master
    Public Sub New()
        w_title = "入金方法登録" : table_name = "Nyukin" : cd_column = "nyukin_cd" : name_column = "nyukin_name" : flg_column = "" : name_length = 50
    End Sub
End Class
