Partial Class uc_company
    Inherits System.Windows.Forms.UserControl

End Class
