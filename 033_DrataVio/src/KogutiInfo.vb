''' <summary>
''' Plain data record for a named label grid: label size, margins, column and row spacing and
''' counts.
''' </summary>
Public Class KogutiInfo
    Public LabelName As String
    Public Width As Decimal
    Public Height As Decimal
    Public LeftMargin As Decimal
    Public TopMargin As Decimal
    Public ColumnSpace As Decimal
    Public RowSpace As Decimal
    Public ColumnCount As Integer
    Public RowCount As Integer
End Class
