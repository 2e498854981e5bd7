Partial Public Class frm_uketuke
    Inherits System.Windows.Forms.Form


End Class
