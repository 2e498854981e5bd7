Partial Public Class cls_update

    ' The bellerex.dll plug-in is handled like galvodor.dll elsewhere (picking button, 納品日), so it takes the same slip types.
    Private Sub bellerex()
        galvodor()
    End Sub

    ' The v8 table step: V8createtable2 holds the v8 tables, view, triggers and procedures.
    Private Sub v8createtable()
        V8createtable2()
    End Sub

End Class
