Imports cls

''' <summary>
''' Slip printing shared by 送り状印刷 (frm_denprint), the order entry's F12 (frm_uketuke) and the
''' 注文データ確認 tab of 034 (late-bound: hassou.moduleHassou.PrintSlips).
''' </summary>
Public Module moduleHassou

    ''' <summary>
    ''' Prints the slips of the given order lines (buys(i)/buydetails(i) as Cls_Tyumon.SearchKeyTyumonPrint
    ''' gives them) the way Frm_todoke's 印刷 does: clears this login's queued labels, prints each line through
    ''' Frm_todoke.PrintDenpyo (DENPRINT types print at once; laser, B2 and free slips are queued in KronekoB2,
    ''' small-parcel labels in PrintKoguti), marks the lines printed unless previewed, then prints the queue
    ''' through DrataVio, FreeOkurijo and KogutiPrint. cglobal (the caller's company settings) becomes hassou's
    ''' ClsGloval. Returns False when a line could not be printed; nothing is marked printed then.
    ''' </summary>
    Public Function PrintSlips(ByVal buys() As str_buy, ByVal buydetails() As str_buydetail, ByVal joken As Cls_PrintJoken, ByVal cglobal As Cls_GlovalValiable) As Boolean
        ClsGloval = cglobal
        If MySqlDelete("DELETE FROM PrintKoguti Where UserName = SYSTEM_USER", True) = False Then
            MessageBox.Show("小口データの初期化に失敗しました。")
            Return False
        End If
        If MySqlDelete("DELETE FROM KronekoB2 Where UserName = SYSTEM_USER", True) = False Then
            MessageBox.Show("B2データの初期化に失敗しました。")
            Return False
        End If

        For i As Integer = 0 To buydetails.Length - 1
            If Frm_todoke.PrintDenpyo(buys(i), buydetails(i), joken, Nothing, Nothing) = False Then Return False
        Next
        If joken.PreviewFlg = False Then
            For Each buydetail As str_buydetail In buydetails
                If frm_denprint.ue_update(buydetail, joken) = False Then Return False
            Next
        End If

        Dim b2module As New DrataVio.StartModule
        b2module.start("", ClsGloval, False, joken.PreviewFlg)
        b2module.Dispose()

        Dim freemodule As New FreeOkurijo.StartModule
        freemodule.start("", ClsGloval, False, joken.PreviewFlg)
        freemodule.Dispose()

        Dim koguticl As New KogutiPrint.StartModule
        koguticl.start("108", ClsGloval)
        koguticl.Dispose()
        Return True
    End Function

End Module
