Imports GrapeCity.Win.MultiRow

Partial Class buy_detail_todoke
    Inherits GrapeCity.Win.MultiRow.Template

End Class
