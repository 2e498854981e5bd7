Imports GrapeCity.Win.MultiRow
Imports GrapeCity.Win.MultiRow.InputMan

''' <summary>
''' Cells and layout come from InitializeComponent; ButtonCell1 removes its own row.
''' </summary>
Partial Public Class mu_meisai

End Class
