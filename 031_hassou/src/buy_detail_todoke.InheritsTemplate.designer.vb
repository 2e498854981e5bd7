Partial Public Class buy_detail_todoke
    Inherits GrapeCity.Win.MultiRow.Template

End Class
