''' <summary>
''' A plain field holder describing a label layout: its name, size, margins, gaps, and column and
''' row counts.
''' </summary>
Public Class LabelInfo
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
