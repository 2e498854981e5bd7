Partial Class cls_takuhai

    ''' <summary>
    ''' Fetches the shop's orders (getOrder.php, kbn "order") and saves the new ones into t_weborder_h/_d.
    ''' Reply: &lt;order&gt; elements holding orderno, orderdate, the header columns and &lt;item&gt; lines.
    ''' </summary>
    Public Function ImportOrder() As Boolean
        Dim doc As New System.Xml.XmlDocument
        doc.LoadXml(ElleLix.Cls_upload.SignOn("order", "", "getOrder", ""))
        list_order.Clear()
        For Each node As System.Xml.XmlNode In doc.SelectNodes("//order")
            Dim o As New Cls_Order
            o.orderno = CDec(node("orderno").InnerText)
            o.orderdate = CDate(node("orderdate").InnerText)
            For Each c As String In Cls_Order.HeaderColumns
                If node(c) IsNot Nothing Then o.header(c) = node(c).InnerText
            Next
            For Each item As System.Xml.XmlNode In node.SelectNodes("item")
                Dim ln As New Dictionary(Of String, String)
                For Each c As String In Cls_Order.LineColumns
                    If item(c) IsNot Nothing Then ln(c) = item(c).InnerText
                Next
                o.lines.Add(ln)
            Next
            list_order.Add(o)
        Next
        Return Insert()
    End Function

End Class
