Partial Public Class buy_detail_syohin
    Inherits GrapeCity.Win.MultiRow.Template

End Class
