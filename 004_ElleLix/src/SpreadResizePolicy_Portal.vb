' The grid's resize policy of the portal screens: cmn's.
Public Class SpreadResizePolicy_Portal
    Inherits Global.cmn.SpreadResizePolicy
End Class
