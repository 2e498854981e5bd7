Imports cls
Imports cmn.cmnModule
Imports hassou.ClsGloval
Imports cmn.calcCommon
Imports cmn.modMSSSql
Imports ExControls.ExControl
Imports System.Data.OleDb
Imports cmn.ExDB

Partial Public Class frm_uketuke
    Private Function todokeprint(ByRef ds As DataSet) As Boolean
        Dim buydetail(0) As str_buydetail
        'データ取得

        '画面から取得
        ue_header_getdata()
        buydetail = gettotal()


        Dim buydetailtable As New DataTable
        Dim srctable As New DataTable
        Dim tablename As String = "todokeprintdatatable"
        ' Only the column names and types of srctable are used here, to shape buydetailtable.
        ClassExistsCheck(tablename, srctable, "peltavio.dll")

        '用紙ごとに作ればいいが、dataaddaptor用にここでデータテーブルを作っておく
        For Each dc As DataColumn In srctable.Columns
            buydetailtable.Columns.Add(dc.ColumnName, dc.DataType)
        Next

        ' The table is added to the DataSet before any rows are added. The function only ever
        ' returns True, so an empty detail array yields an empty table.
        ds.Tables.Add(buydetailtable)
        Dim intwork As Long = 1
        For Each buydetail_tmp In buydetail

            Dim newrow As DataRow = buydetailtable.NewRow

            ' sort_no numbers the rows 1, 2, 3 and onward in detail order.
            newrow("sort_no") = intwork

            newrow("todoke_name") = buydetail_tmp.Customer_name
            Dim strwork As String = ""
            ' Codes 001, 002 and 003 map to the suffixes shown. Any other code, including an empty
            ' one, gives an empty suffix.
            Select Case buydetail_tmp.keisyo
                Case "001"
                    strwork = "様"
                Case "002"
                    strwork = "御中"
                Case "003"
                    strwork = "先生"
                Case Else
                    strwork = ""
            End Select
            newrow("todoke_keisyo") = strwork

            ' Both the full-width and the half-width long-vowel marks are stripped from the zip,
            ' so "123ー4567" becomes "1234567".
            newrow("todoke_zip") = buydetail_tmp.Customer_zip.Replace("ー", "").Replace("ｰ", "")
            ' The three address parts are joined with no separator.
            newrow("todoke_add") = buydetail_tmp.Customer_add1 & buydetail_tmp.Customer_add2 & buydetail_tmp.Customer_add3
            newrow("todoke_tel") = buydetail_tmp.Customer_tel

            newrow("todoke_id") = buydetail_tmp.Customer_id

            ' The irai_ values come from the header, so they repeat on every row.
            newrow("irai_id") = buy_.Customer_id
            newrow("irai_name") = buy_.Customer_name

            strwork = ""
            Select Case buy_.keisyo
                Case "001"
                    strwork = "様"
                Case "002"
                    strwork = "御中"
                Case "003"
                    strwork = "先生"
                Case Else
                    strwork = ""
            End Select
            newrow("irai_keisyo") = strwork

            newrow("irai_zip") = buy_.Customer_zip.Replace("ー", "").Replace("ｰ", "")
            newrow("irai_add") = buy_.Customer_add1 & buy_.Customer_add2 & buy_.Customer_add3
            newrow("irai_tel") = buy_.Customer_tel

            buydetailtable.Rows.Add(newrow)
            intwork = intwork + 1
        Next

        Return True
    End Function
   
End Class
