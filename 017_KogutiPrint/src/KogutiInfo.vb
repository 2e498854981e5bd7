''' <summary>
''' Plain holder for one label sheet's layout: label size, sheet margins, gaps between labels, and
''' column and row counts.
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
    Public XMARGIN As Decimal
End Class
