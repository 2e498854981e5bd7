' Holiday names: cmn's.
Public Class Cls_Holiday
    Inherits Global.cmn.Cls_Holiday
End Class
