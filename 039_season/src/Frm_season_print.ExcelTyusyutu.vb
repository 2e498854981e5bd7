' Drives order-form output from the ticked rows of the list grid. ExcelTyusyutu rejects an empty
' or unticked grid, opens an options dialog, and copies its choices into form fields that the data
' builders read, so those copies must happen before either builder runs. It then passes a dataset
' holding one empty table shaped like tyumonsyo_syolist to CreateTyumonsyoDataSetai or
' CreateTyumonsyoData, chosen by ClsGloval.gs_falmily. A separate handler calls SetSelectKensu
' whenever the fp_list grid's auto-filter changes.
Imports FarPoint.Win.Spread
Imports GrapeCity.Win.BarCodeEx


Partial Public Class Frm_season_print
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    Private Function ExcelTyusyutu() As Boolean

        Dim i As Integer
        Dim ichkBln As Boolean
        Dim isuBln As Boolean
        Dim frm As Object
        Dim is_file As String
        Dim ds As DataSet = New DataSet()
        Dim ds_out As DataSet = New DataSet()
        Dim dt_in As Ds_season.tyumonsyo_syolistDataTable
        Dim dt_out As DataTable
        'チェックが未選択の場合終了

        If fps_list.RowCount <= 0 Then
            MessageBox.Show("対象データがありません。")
            Return False
        End If
        i = 0
        ' Only the count of rows whose column index 3 is true matters. An empty cell converts to
        ' False, and zero ticked rows ends with the same message as an empty grid.
        For r As Long = 0 To fps_list.RowCount - 1
            If CBool(fps_list.Cells(r, 3).Value) Then
                i = i + 1
            End If
        Next

        If i = 0 Then
            MessageBox.Show("対象データがありません。")
            Return False
        End If
        '' -------------------------------------
        '商品情報出力ダイアログの表示（EnumSyoKbn）

        '' -------------------------------------
        is_file = ""

        autoid = 1
        ' frm is typed Object, so every property read below is late-bound and fails only at run
        ' time if a dialog type lacks that member.
        If freeexcel = True Then
            frm = New Frm_con_tyumonsyo2Free()
        Else
            frm = New Frm_con_tyumonsyo2()
        End If
        ' The slip type passed to the dialog depends only on whether prilato.dll sits in the
        ' application folder.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\prilato.dll") Then
            frm.is_dentype = "983"
        Else
            frm.is_dentype = "998"
        End If


        '無料Excelのみ伝票区分を渡す
        If freeexcel = True Then
            ' This runs after the prilato.dll check, so in free-Excel mode "981" always replaces
            ' the value set there.
            frm.is_dentype = "981"
        End If

        frm.ShowDialog()
        ' Exit Function returns the Boolean default False, and none of the form fields are
        ' overwritten on cancel.
        If frm.DialogResult = DialogResult.Cancel Then
            frm.Dispose()
            Exit Function
        Else
            ichkBln = frm.bln_syohin '出力データ種類 　商品の印字チェック
            isuBln = frm.bln_suryo   '数量印字チェック
            SyoKbn = frm.SyoKbn
            is_syo_addwhere = frm.is_addwhere '商品キー検索文字
            is_syo_addwhereVer2 = frm.is_addwhereVer2 '商品キー検索文字

            is_syohin1 = frm.is_syohin1
            is_syohin2 = frm.is_syohin2
            is_syohin3 = frm.is_syohin3
            biko1 = frm.biko1
            biko2 = frm.biko2
            dbiko1 = frm.dbiko1
            dbiko2 = frm.dbiko2
            dbiko3 = frm.dbiko3
            dbiko4 = frm.dbiko4
            dbiko5 = frm.dbiko5
            dbiko6 = frm.dbiko6
            is_addwhere_t = frm.is_addwhere_t
            ' Outside free-Excel mode, ib_previewFlg keeps whatever value it held before.
            If freeexcel = True Then
                ib_previewFlg = frm.ib_preview
            End If
        End If
        frm.Dispose()

        ds.Clear()
        ds.Tables.Clear()
        ds_out.Clear()
        ds_out.Tables.Clear()
        dt_in = New Ds_season.tyumonsyo_syolistDataTable()
        dt_out = New DataTable()

        ' dt_out copies only the column names and types, giving an untyped, empty table with the
        ' same layout. dt_in itself is never added to a dataset.
        For Each col As DataColumn In dt_in.Columns
            dt_out.Columns.Add(col.ColumnName, col.DataType)
        Next

        ds.Tables.Add(dt_out)

        '注文書データの作成（チェック判定で作る対象を切り替える）//家族も対応

        If ClsGloval.gs_falmily Then

            is_file = is_file & "Setai"

            ' A False result from either builder returns at once, skipping the disposals and the
            ' saved notice.
            If CreateTyumonsyoDataSetai(ichkBln, isuBln, ds_out, ds) = False Then Return False

        Else
            If CreateTyumonsyoData(ichkBln, isuBln, is_file, ds, False) = False Then Return False

        End If
        ds_out.Dispose()
        ds.Dispose()
        ' The timed "saved" notice appears only when prilato.dll is absent.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\prilato.dll") Then
        Else
            cmn.cmnModule.sWaitTime(1000, "保存しました")

        End If
        Return True
    End Function

    Private Sub fp_list_AutoFilteredColumn(sender As Object, e As AutoFilteredColumnEventArgs) Handles fp_list.AutoFilteredColumn
        SetSelectKensu()
    End Sub
End Class
