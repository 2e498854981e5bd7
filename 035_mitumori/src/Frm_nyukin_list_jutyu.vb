''' <summary>未入金一覧表: the report viewer on the list of orders not yet paid.</summary>
Public Class Frm_nyukin_list_jutyu
    Inherits Frm_Preview
End Class
