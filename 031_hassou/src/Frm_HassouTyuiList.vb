''' <summary>
''' 発送時リスト: the list preview of the orders marked 発送注意 (Buy.tyui_flg), list_name "HassouTyuiList".
''' </summary>
Public Class Frm_HassouTyuiList
    Inherits FrmListPreview
End Class
