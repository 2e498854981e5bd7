Module Mod_tyosei

    ''' <summary>
    ''' Adds the fixdenprint.xml adjustments whose syurui is key: x, y, wid, heig, and mojisize
    ''' replacing the base size when it is set.
    ''' </summary>
    Public Sub Tyosei(ByVal fixprintdata As List(Of String()), ByVal key As String, ByRef x As Decimal, ByRef y As Decimal,
                      ByRef xsize As Decimal, ByRef ysize As Decimal, ByRef mojisize As Decimal)
        For Each ss As String() In fixprintdata
            If ss(7).ToUpper() <> key Then Continue For
            x += Val(ss(1))
            y += Val(ss(2))
            xsize += Val(ss(5))
            ysize += Val(ss(6))
            If Val(ss(9)) > 0 Then mojisize = Val(ss(9))
        Next
    End Sub
End Module
