Partial Class buy_detail
    Inherits GrapeCity.Win.MultiRow.Template

End Class
