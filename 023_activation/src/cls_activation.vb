' The licence-key keeper the restore menus call first; its work is cls_activation2's.
Public Class cls_activation
    Inherits cls_activation2
End Class
