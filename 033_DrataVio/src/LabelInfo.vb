''' <summary>
''' Public fields with no checks, so zero or negative values are accepted here.
''' </summary>
Public Class LabelInfo
    Public LabelName As String  'ラベル名称
    Public Width As Decimal    '区切り線幅
    Public Height As Decimal    '区切り線高さ
    Public LeftMargin As Decimal  '左マージン
    Public TopMargin As Decimal   '上マージン
    Public ColumnSpace As Decimal '横間隔
    Public RowSpace As Decimal '列間隔
    Public ColumnCount As Integer '横個数
    Public RowCount As Integer '列個数
    Public XMARGIN As Decimal
End Class
