''' <summary>
''' 依頼主一覧表: the list preview of the senders (Ds_hassou.IraiList).
''' </summary>
Public Class Frm_irai_list
    Inherits FrmListPreview

    Public Sub New()
        MyBase.New()
        w_title = "依頼主一覧表"
        list_name = "IraiList"
    End Sub

End Class
