Imports cls
Imports cmn

''' <summary>
''' The Amazon order filter: the order named in the mail that mailimport makes from an order report (注文番号) is read
''' from w_amazon, and each order field takes the report column set for it in t_import_mail.
''' </summary>
Public Class Cls_amazonfilter
    Inherits Cls_mailfilter

    Private Const Title As String = "【Amazon】ご注文内容"

    Public Overrides ReadOnly Property Name As String
        Get
            Return "Amazon"
        End Get
    End Property

    Public Overrides ReadOnly Property Key As String
        Get
            Return "Amazon"
        End Get
    End Property

    ''' <summary>The settings screen takes the report's columns from its file.</summary>
    Public Overrides ReadOnly Property ItemName As String()
        Get
            Return {""}
        End Get
    End Property

    Public Overrides Function ExecTitleFilter(title As String, from As String) As IPlugin.FilterStatus
        If title = Cls_amazonfilter.Title Then Return IPlugin.FilterStatus.OK
        Return IPlugin.FilterStatus.ERROR
    End Function

    Protected Overrides Function ReadItems(title As String, body As String) As Dictionary(Of String, List(Of String))
        Dim found As New Dictionary(Of String, List(Of String))
        If title <> Cls_amazonfilter.Title Then Return found
        Dim orderid As String = ""
        For Each line As String In body.Replace(vbCr, "").Split(CChar(vbLf))
            If line.StartsWith("注文番号：") Then orderid = line.Substring(5).Trim
        Next
        Dim ds As New DataSet
        If orderid = "" OrElse modMSSSql.MySqlSelect("SELECT * FROM w_amazon WHERE [order-id] = '" & orderid.Replace("'", "''") & "' ORDER BY sort_no", ds, True) = False Then Return found
        For Each r As DataRow In ds.Tables(0).Rows
            For Each c As DataColumn In ds.Tables(0).Columns
                Add(found, c.ColumnName, r(c).ToString)
            Next
            Add(found, "bill-state + bill-city + bill-address-1", r("bill-state").ToString & r("bill-city").ToString & r("bill-address-1").ToString)
            Add(found, "ship-state + ship-city + ship-address-1", r("ship-state").ToString & r("ship-city").ToString & r("ship-address-1").ToString)
            Dim price As Decimal = CDec(cmnModule.BlankCheckValue(r("item-price"), cmnModule.TypeS.Num))
            Dim su As Decimal = CDec(cmnModule.BlankCheckValue(r("quantity-purchased"), cmnModule.TypeS.Num))
            Add(found, "item-price ÷ quantity-purchased", If(su = 0, "0", (price / su).ToString("0")))
        Next
        Return found
    End Function

    Private Shared Sub Add(found As Dictionary(Of String, List(Of String)), item As String, value As String)
        If Not found.ContainsKey(item) Then found(item) = New List(Of String)
        found(item).Add(value)
    End Sub
End Class
