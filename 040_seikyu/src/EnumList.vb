''' <summary>
''' Column numbers of Frm_entry_nyukin's payment list (fps_list).
''' </summary>
Public Class EnumList
    Public Enum IntElementNo
        select_flg = 0      '領収書印刷
        customer_name = 1   '請求先名
        view_list = 2       '請求№(請求書表示)
        seikyu_dt = 3       '請求日
        seikyu_amount = 4   '請求額
        kakutei = 5         '入金確定
        nyukin_cd = 6       '入金方法
        nyukin_dt = 7       '入金日
        cal_nyukin_date = 8 'カレンダー
        nyukin_amount = 9   '入金額
        view_nyukin_list = 10 '入金明細
        ukeukeno = 13       '受付番号
        seikyu_no = 14      'DBコード
        seikyu_reg_dt = 15  '請求登録日
        Flg = 16            '更新FLG
        nyukin_name = 17
        company_name = 18
        seikyu_type = 20    '明細数
    End Enum
End Class
