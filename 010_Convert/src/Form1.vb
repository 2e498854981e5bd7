''' <summary>
''' Converts a backup chosen by the user into a new database, one table at a time, and shows
''' progress in a spreadsheet list and a progress bar. When the form loads it reads settings, calls
''' DropDataBase, and writes the label for each of rows 0 to 30 of fps_list. Button1_Click checks
''' the chosen file and then calls the steps in a fixed order. First it creates and restores the
''' temporary database. Then, for most tables, a Delete function empties the target and a Pipe
''' function copies rows into it. Next come SQL updates that fill in defaults and build billing rows
''' from the copied orders, and the last step drops the temporary database. Each step shares its row
''' number in fps_list with SpreadSet: column 0 takes a done flag and column 2 takes the progress
''' value. The fields newds, lb_ken_soryo and is_backupfile carry state from one step to the next.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Path of the backup file, set by Button1_Click from the trimmed text box just before the run
    ''' starts and read only by RestoreDB; it stays empty until the first run.
    ''' </summary>
    Dim is_backupfile As String = ""
    ''' <summary>
    ''' Typed dataset that lives as long as the form. Its tables are handed to DataPipe as copy
    ''' targets. PipeKen_soryo and PipeBuy add rows to it directly and then save them with a
    ''' TableAdapter Update call.
    ''' </summary>
    Dim newds As New Takuhai2008DataSet
    ''' <summary>
    ''' Set to True by PipeKen_soryo once it has added at least one row, then read and reset by
    ''' PipeSyohin, which fills null product shipping groups only when the flag is True.
    ''' Button1_Click also clears it at the start of each run. If the backup has no m_ken_soryo rows
    ''' it stays False.
    ''' </summary>
    Dim lb_ken_soryo As Boolean = False

    ''' <summary>
    ''' Settings are read before any database call is made. The Boolean from DropDataBase is not
    ''' checked here, so loading continues whatever it returns.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetIniFile()

        '新データベースを削除します。
        DropDataBase()

        SpreadSet()
    End Sub

    ''' <summary>
    ''' Writes the step labels into column 1. The row index is the contract with every step
    ''' function, which writes its done flag to column 0 and its progress to column 2 of that same
    ''' row; renumbering a label means changing the matching step as well.
    ''' </summary>
    Private Sub SpreadSet()


        fps_list.Cells(0, 1).Value = "一時データ領域の作成"

        fps_list.Cells(1, 1).Value = "指定されたバックアップの復元"

        fps_list.Cells(2, 1).Value = "宅配管理者データ削除"
        fps_list.Cells(3, 1).Value = "宅配管理者データの移行"

        fps_list.Cells(4, 1).Value = "採番管理データ削除"
        fps_list.Cells(5, 1).Value = "採番管理データ移行"

        fps_list.Cells(6, 1).Value = "入金方法の削除"
        fps_list.Cells(7, 1).Value = "入金方法の移行"

        fps_list.Cells(8, 1).Value = "使用送り状設定のデータ移行"

        fps_list.Cells(9, 1).Value = "のしデータの削除"
        fps_list.Cells(10, 1).Value = "のしデータ移行"

        fps_list.Cells(11, 1).Value = "お客様分類のデータ移行"

        fps_list.Cells(12, 1).Value = "商品分類のデータ移行"

        fps_list.Cells(13, 1).Value = "商品内部（階級）のデータ移行"

        fps_list.Cells(14, 1).Value = "商品内部（形態）のデータ移行"

        fps_list.Cells(15, 1).Value = "送料のデータ移行"

        fps_list.Cells(16, 1).Value = "商品内部（玉数）のデータ移行"

        fps_list.Cells(17, 1).Value = "適用のデータ移行"
        fps_list.Cells(18, 1).Value = "対応内容のデータ移行"

        fps_list.Cells(19, 1).Value = "タスクのデータ移行"

        fps_list.Cells(20, 1).Value = "県別送料のデータ移行"
        fps_list.Cells(21, 1).Value = "内部県別送料のデータ移行"

        fps_list.Cells(22, 1).Value = "商品のデータ移行"

        fps_list.Cells(23, 1).Value = "お客様のデータ移行"

        fps_list.Cells(24, 1).Value = "注文受付（依頼主）のデータ移行"
        fps_list.Cells(25, 1).Value = "注文受付（届け先）のデータ移行"

        fps_list.Cells(26, 1).Value = "印刷状況のデータ移行"
        fps_list.Cells(27, 1).Value = "注文受付印刷日のデータ更新"

        fps_list.Cells(28, 1).Value = "依頼主/届け先の組み合わせのデータ移行"

        fps_list.Cells(29, 1).Value = "請求のデータ移行"

        fps_list.Cells(30, 1).Value = "一時データ領域の削除"

        ' Scrolls the view so row 0 of the first sheet is at the top before any step runs.
        FpSpread1.ShowRow(0, 0, FarPoint.Win.Spread.VerticalPosition.Top)

        ' The steps that report progress row by row call sps.Update to repaint between rows, so
        ' this assignment has to happen on load, before Button1_Click can start a run.
        sps = FpSpread1
    End Sub

    ''' <summary>
    ''' Marks row 0 only when CreateDataBase succeeds. The progress is set to a fixed 100 because no
    ''' rows are counted for this step.
    ''' </summary>
    Private Function CreateDB() As Boolean
        If CreateDataBase() = False Then Return False

        fps_list.Cells(0, 0).Value = True
        fps_list.Cells(0, 2).Value = 100


        Return True
    End Function

    ''' <summary>
    ''' Hands is_backupfile to RestoreDataBase, so it only works after Button1_Click has stored the
    ''' path. Its result is the only one that Button1_Click checks.
    ''' </summary>
    Private Function RestoreDB() As Boolean
        If RestoreDataBase(is_backupfile) = False Then Return False

        fps_list.Cells(1, 0).Value = True
        fps_list.Cells(1, 2).Value = 100


        Return True
    End Function

    ''' <summary>
    ''' Empties m_company so that PipeCompany inserts into an empty table; row 2 is marked only if
    ''' the delete returns True.
    ''' </summary>
    Private Function DeleteCompany() As Boolean

        If NewDBExec("Delete From m_company;") = False Then Return False

        fps_list.Cells(2, 0).Value = True
        fps_list.Cells(2, 2).Value = 100


        Return True
    End Function

    Private Function PipeCompany() As Boolean
        ' The progress cell type of row 3, column 2. It goes to DataPipe together with the cell,
        ' and after a successful copy its Maximum becomes the final value so the bar shows as
        ' full.
        Dim cell_ As FarPoint.Win.Spread.CellType.ProgressCellType = fps_list.Cells(3, 2).CellType

        ' The adapter is tied to connection_new and disposed on both the failure path and the
        ' success path of the copy below.
        Dim new_ds As New Takuhai2008DataSetTableAdapters.m_companyTableAdapter

        new_ds.Connection = connection_new

        ' DataPipe takes the select text, the matching newds table, the adapter and the progress
        ' cell. A False result stops this step before any update or done flag is written.
        If DataPipe("Select * From m_company;", newds.m_company, new_ds, cell_, fps_list.Cells(3, 2)) = False Then
            new_ds.Dispose()
            Return False
        Else
            new_ds.Dispose()
        End If

        ' Every copied company row gets the fixed season_dt string, replacing whatever value was
        ' copied. If this fails, row 3 is left without its done flag.
        If NewDBExec("Update m_company Set season_dt = '2005/4/1'") = False Then Return False

        fps_list.Cells(3, 0).Value = True
        ' Writing the Maximum fills the bar no matter which position DataPipe last reached.
        fps_list.Cells(3, 2).Value = cell_.Maximum


        Return True
    End Function


    ''' <summary>
    ''' Empties m_ctrl before PipeCtrl. PipePrint_status later rewrites the counter rows with
    ''' ctrl_id 'ka' in this table, so the copy has to happen first, which is the order
    ''' Button1_Click uses.
    ''' </summary>
    Private Function DeleteCtrl() As Boolean
        If NewDBExec("Delete From m_ctrl;") = False Then Return False

        fps_list.Cells(4, 0).Value = True
        fps_list.Cells(4, 2).Value = 100


        Return True
    End Function

    ''' <summary>
    ''' Plain copy of m_ctrl through DataPipe with no follow-up updates; row 5 is marked only after
    ''' the copy succeeds.
    ''' </summary>
    Private Function PipeCtrl() As Boolean
        Dim cell_ As FarPoint.Win.Spread.CellType.ProgressCellType = fps_list.Cells(5, 2).CellType

        Dim new_ds As New Takuhai2008DataSetTableAdapters.m_ctrlTableAdapter

        new_ds.Connection = connection_new

        If DataPipe("Select * From m_ctrl;", newds.m_ctrl, new_ds, cell_, fps_list.Cells(5, 2)) = False Then
            new_ds.Dispose()
            Return False
        Else
            new_ds.Dispose()
        End If

        fps_list.Cells(5, 0).Value = True
        fps_list.Cells(5, 2).Value = cell_.Maximum


        Return True
    End Function

    ''' <summary>
    ''' Empties Nyukin so that PipeNyukin starts from an empty table.
    ''' </summary>
    Private Function DeleteNyukin() As Boolean
        If NewDBExec("Delete From Nyukin;") = False Then Return False

        fps_list.Cells(6, 0).Value = True
        fps_list.Cells(6, 2).Value = 100


        Return True
    End Function

    Private Function PipeNyukin() As Boolean
        Dim cell_ As FarPoint.Win.Spread.CellType.ProgressCellType = fps_list.Cells(7, 2).CellType

        Dim new_ds As New Takuhai2008DataSetTableAdapters.NyukinTableAdapter

        new_ds.Connection = connection_new

        ' The select has no join condition, so every nyukin row is paired with every company_cd.
        ' For example, 3 payment methods and 2 companies yield 6 rows, one set of methods per
        ' company.
        If DataPipe("Select nyukin.*, m_company.company_cd From nyukin, m_company;", newds.Nyukin, new_ds, cell_, fps_list.Cells(7, 2)) = False Then
            new_ds.Dispose()
            Return False
        Else
            new_ds.Dispose()
        End If

        ' Resets both flags to '0' on every copied row first. The next statement then sets
        ' nyukin_syoki to '1' only where nyukin_cd is '001'. Swapping the two statements would
        ' clear that flag again. With two companies, both copies of '001' end up with '1'.
        If NewDBExec("Update Nyukin Set nyukin_jotai = '0', nyukin_syoki = '0'") = False Then Return False

        If NewDBExec("Update Nyukin Set nyukin_syoki = '1' Where nyukin_cd = '001'") = False Then Return False

        fps_list.Cells(7, 0).Value = True
        fps_list.Cells(7, 2).Value = cell_.Maximum


        Return True
    End Function

    ''' <summary>
    ''' Unlike the other steps, this one has no delete and no insert. Each source DenType row
    ''' becomes an UPDATE of the dentype row with the same company_cd and dentype, so only rows
    ''' already present in the target are changed; the statement changes nothing when no row
    ''' matches.
    ''' </summary>
    Private Function PipeDentype() As Boolean
        Dim new_ds As New System.Data.DataSet

        Dim cell_ As FarPoint.Win.Spread.CellType.ProgressCellType = fps_list.Cells(8, 2).CellType

        Dim ds_ As System.Data.OleDb.OleDbDataAdapter

        Try
            ' The source is read over connection_kyu into a plain DataSet. On failure the
            ' connection is closed if still open, the user is told, and the step returns False.
            connection_kyu.Open()

            ds_ = New System.Data.OleDb.OleDbDataAdapter("Select * From DenType", connection_kyu)
            ds_.Fill(new_ds)

            connection_kyu.Close()
        Catch ex As Exception
            If connection_kyu.State = ConnectionState.Open Then
                connection_kyu.Close()
            End If

            MessageBox.Show("バックアップデータのデータ抽出に失敗しました。" & vbCrLf & _
                ex.Message)

            new_ds.Dispose()

            Return False
        End Try

        ' The bar's maximum is the number of source rows; with zero rows the loop below does not
        ' run and the row is still marked done.
        cell_.Maximum = new_ds.Tables(0).Rows.Count

        Try
            Dim i_ As Integer = 1

            For Each c_ As DataRow In new_ds.Tables(0).Rows
                ' Nine parameter names and values, at indexes 0 to 8, in the same order as the
                ' nine ? placeholders in the UPDATE. The names such as "comp" or "sizeno" differ
                ' from the column names, so the order of the entries is what must match the
                ' statement.
                Dim p_(8) As String
                Dim v_(8) As String

                ' Each value is assigned to a String. A DBNull value cannot convert, so it lands
                ' in the Catch below, which shows a message and ends the step.
                p_(0) = "hyoji_flg" : v_(0) = c_("hyoji_flg")
                p_(1) = "leftmargin" : v_(1) = c_("left_margin")
                p_(2) = "topmargin" : v_(2) = c_("top_margin")
                p_(3) = "defaltprint" : v_(3) = c_("default_printer")
                p_(4) = "sizeno" : v_(4) = c_("papersizeno")
                p_(5) = "prtname" : v_(5) = c_("prtname")
                p_(6) = "prtport" : v_(6) = c_("prnport")
                p_(7) = "comp" : v_(7) = c_("company_cd")
                p_(8) = "dentype" : v_(8) = c_("dentype")

                If ParmExecute("Update dentype Set hyoji_flg = ?, left_margin = ?, top_margin = ?, default_printer = ? , papersizeno = ?, prtname = ?, prnport = ? Where company_cd = ? and dentype = ?", p_, v_) = False Then
                    new_ds.Dispose()
                    Return False
                End If

                ' Progress is counted from 1 for each updated row. sps.Update repaints the sheet
                ' so the count is visible while this loop holds the UI thread.
                fps_list.Cells(8, 2).Value = i_
                sps.Update()

                i_ += 1
            Next
        Catch ex As Exception
            MessageBox.Show("バックアップデータのデータ抽出に失敗しました。" & vbCrLf & _
                ex.Message)

            new_ds.Dispose()

            Return False
        End Try

        new_ds.Dispose()

        ' Row 8 is marked only after every source row has been updated without a False from
        ' ParmExecute.
        fps_list.Cells(8, 0).Value = True
        fps_list.Cells(8, 2).Value = cell_.Maximum

        Return True
    End Function

    Private Function DeleteNoshi() As Boolean
        If NewDBExec("Delete From m_noshi;") = False Then Return False

        fps_list.Cells(9, 0).Value = True
        fps_list.Cells(9, 2).Value = 100


        Return True
    End Function

    Private Function PipeNoshi() As Boolean
        Dim cell_ As FarPoint.Win.Spread.CellType.ProgressCellType = fps_list.Cells(10, 2).CellType

        Dim new_ds As New Takuhai2008DataSetTableAdapters.m_noshiTableAdapter

        new_ds.Connection = connection_new

        If DataPipe("Select * From m_noshi;", newds.m_noshi, new_ds, cell_, fps_list.Cells(10, 2)) = False Then
            new_ds.Dispose()
            Return False
        Else
            new_ds.Dispose()
        End If

        fps_list.Cells(10, 0).Value = True
        fps_list.Cells(10, 2).Value = cell_.Maximum


        Return True
    End Function

    ''' <summary>
    ''' From this table on, the Delete functions do not mark any row; the row shared with the
    ''' following Pipe function is marked only when the copy finishes.
    ''' </summary>
    Private Function DeleteCust_bunrui() As Boolean
        If NewDBExec("Delete From m_cust_bunrui;") = False Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Copies m_cust_bunrui through DataPipe into the table that DeleteCust_bunrui emptied, using
    ''' row 11 for progress.
    ''' </summary>
    Private Function PipeCust_Bun() As Boolean
        Dim cell_ As FarPoint.Win.Spread.CellType.ProgressCellType = fps_list.Cells(11, 2).CellType

        Dim new_ds As New Takuhai2008DataSetTableAdapters.m_cust_bunruiTableAdapter

        new_ds.Connection = connection_new

        If DataPipe("Select * From m_cust_bunrui;", newds.m_cust_bunrui, new_ds, cell_, fps_list.Cells(11, 2)) = False Then
            new_ds.Dispose()
            Return False
        Else
            new_ds.Dispose()
        End If

        fps_list.Cells(11, 0).Value = True
        fps_list.Cells(11, 2).Value = cell_.Maximum

        ' Scrolls so row 12 is at the top, keeping the steps that come next in view. Me.Update
        ' repaints the form right away.
        FpSpread1.ShowRow(0, 12, FarPoint.Win.Spread.VerticalPosition.Top)
        Me.Update()
        Return True
    End Function

    Private Function Deletehinsyu() As Boolean
        If NewDBExec("Delete From m_hinsyu;") = False Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Same copy pattern as the other master tables, for m_hinsyu, with progress in row 12.
    ''' </summary>
    Private Function PipeHinsyu() As Boolean
        Dim cell_ As FarPoint.Win.Spread.CellType.ProgressCellType = fps_list.Cells(12, 2).CellType

        Dim new_ds As New Takuhai2008DataSetTableAdapters.m_hinsyuTableAdapter

        new_ds.Connection = connection_new

        If DataPipe("Select * From m_hinsyu;", newds.m_hinsyu, new_ds, cell_, fps_list.Cells(12, 2)) = False Then
            new_ds.Dispose()
            Return False
        Else
            new_ds.Dispose()
        End If

        fps_list.Cells(12, 0).Value = True
        fps_list.Cells(12, 2).Value = cell_.Maximum


        Return True
    End Function

    Private Function DeleteKaikyu() As Boolean
        If NewDBExec("Delete From m_kaikyu;") = False Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Copies m_kaikyu through DataPipe, with progress in row 13.
    ''' </summary>
    Private Function PipeKaikyu() As Boolean
        Dim cell_ As FarPoint.Win.Spread.CellType.ProgressCellType = fps_list.Cells(13, 2).CellType

        Dim new_ds As New Takuhai2008DataSetTableAdapters.m_kaikyuTableAdapter

        new_ds.Connection = connection_new

        If DataPipe("Select * From m_kaikyu;", newds.m_kaikyu, new_ds, cell_, fps_list.Cells(13, 2)) = False Then
            new_ds.Dispose()
            Return False
        Else
            new_ds.Dispose()
        End If

        fps_list.Cells(13, 0).Value = True
        fps_list.Cells(13, 2).Value = cell_.Maximum


        Return True
    End Function

    Private Function DeleteKeitai() As Boolean
        If NewDBExec("Delete From m_keitai;") = False Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Copies m_keitai through DataPipe, with progress in row 14.
    ''' </summary>
    Private Function PipeKeitai() As Boolean
        Dim cell_ As FarPoint.Win.Spread.CellType.ProgressCellType = fps_list.Cells(14, 2).CellType

        Dim new_ds As New Takuhai2008DataSetTableAdapters.m_keitaiTableAdapter

        new_ds.Connection = connection_new

        If DataPipe("Select * From m_keitai;", newds.m_keitai, new_ds, cell_, fps_list.Cells(14, 2)) = False Then
            new_ds.Dispose()
            Return False
        Else
            new_ds.Dispose()
        End If

        fps_list.Cells(14, 0).Value = True
        fps_list.Cells(14, 2).Value = cell_.Maximum


        Return True
    End Function

    Private Function DeleteSoryo() As Boolean
        If NewDBExec("Delete From m_soryo;") = False Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Copies m_soryo through DataPipe, with progress in row 15.
    ''' </summary>
    Private Function PipeSoryo() As Boolean
        Dim cell_ As FarPoint.Win.Spread.CellType.ProgressCellType = fps_list.Cells(15, 2).CellType

        Dim new_ds As New Takuhai2008DataSetTableAdapters.m_soryoTableAdapter

        new_ds.Connection = connection_new

        If DataPipe("Select * From m_soryo;", newds.m_soryo, new_ds, cell_, fps_list.Cells(15, 2)) = False Then
            new_ds.Dispose()
            Return False
        Else
            new_ds.Dispose()
        End If

        fps_list.Cells(15, 0).Value = True
        fps_list.Cells(15, 2).Value = cell_.Maximum

        Return True
    End Function

    Private Function DeleteTamasu() As Boolean
        If NewDBExec("Delete From m_tamasu;") = False Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Copies m_tamasu through DataPipe, with progress in row 16.
    ''' </summary>
    Private Function PipeTamasu() As Boolean
        Dim cell_ As FarPoint.Win.Spread.CellType.ProgressCellType = fps_list.Cells(16, 2).CellType

        Dim new_ds As New Takuhai2008DataSetTableAdapters.m_tamasuTableAdapter

        new_ds.Connection = connection_new

        If DataPipe("Select * From m_tamasu;", newds.m_tamasu, new_ds, cell_, fps_list.Cells(16, 2)) = False Then
            new_ds.Dispose()
            Return False
        Else
            new_ds.Dispose()
        End If

        fps_list.Cells(16, 0).Value = True
        fps_list.Cells(16, 2).Value = cell_.Maximum

        Return True
    End Function

    Private Function DeleteTekiyo() As Boolean
        If NewDBExec("Delete From m_tekiyo;") = False Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Copies m_tekiyo through DataPipe, with progress in row 17.
    ''' </summary>
    Private Function PipeTekiyo() As Boolean
        Dim cell_ As FarPoint.Win.Spread.CellType.ProgressCellType = fps_list.Cells(17, 2).CellType

        Dim new_ds As New Takuhai2008DataSetTableAdapters.m_tekiyoTableAdapter

        new_ds.Connection = connection_new

        If DataPipe("Select * From m_tekiyo;", newds.m_tekiyo, new_ds, cell_, fps_list.Cells(17, 2)) = False Then
            new_ds.Dispose()
            Return False
        Else
            new_ds.Dispose()
        End If

        fps_list.Cells(17, 0).Value = True
        fps_list.Cells(17, 2).Value = cell_.Maximum


        Return True
    End Function

    Private Function DeleteTaiou_naiyo() As Boolean
        If NewDBExec("Delete From t_taiou_naiyo;") = False Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Copies t_taiou_naiyo through DataPipe, with progress in row 18.
    ''' </summary>
    Private Function PipeTaiou_naiyo() As Boolean
        Dim cell_ As FarPoint.Win.Spread.CellType.ProgressCellType = fps_list.Cells(18, 2).CellType

        Dim new_ds As New Takuhai2008DataSetTableAdapters.t_taiou_naiyoTableAdapter

        new_ds.Connection = connection_new

        If DataPipe("Select * From t_taiou_naiyo;", newds.t_taiou_naiyo, new_ds, cell_, fps_list.Cells(18, 2)) = False Then
            new_ds.Dispose()
            Return False
        Else
            new_ds.Dispose()
        End If

        fps_list.Cells(18, 0).Value = True
        fps_list.Cells(18, 2).Value = cell_.Maximum

        Return True
    End Function

    Private Function DeleteTask() As Boolean
        If NewDBExec("Delete From t_task;") = False Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Copies t_task through DataPipe, with progress in row 19.
    ''' </summary>
    Private Function PipeTask() As Boolean
        Dim cell_ As FarPoint.Win.Spread.CellType.ProgressCellType = fps_list.Cells(19, 2).CellType

        Dim new_ds As New Takuhai2008DataSetTableAdapters.t_taskTableAdapter

        new_ds.Connection = connection_new

        If DataPipe("Select * From t_task;", newds.t_task, new_ds, cell_, fps_list.Cells(19, 2)) = False Then
            new_ds.Dispose()
            Return False
        Else
            new_ds.Dispose()
        End If

        fps_list.Cells(19, 0).Value = True
        fps_list.Cells(19, 2).Value = cell_.Maximum


        Return True
    End Function

    ''' <summary>
    ''' Empties m_ken_soryo before both PipeKen_soryo and PipeKen_Soryo_temp add rows to it.
    ''' </summary>
    Private Function DeleteKen_soryo() As Boolean
        If NewDBExec("Delete From m_ken_soryo;") = False Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Reads m_ken_soryo over connection_kyu, copies each row into a new row of newds.m_ken_soryo,
    ''' and saves them with one TableAdapter Update. This differs from DataPipe so that soryo_group
    ''' can be overwritten on the way through.
    ''' </summary>
    Private Function PipeKen_soryo() As Boolean
        Dim new_ds As New System.Data.DataSet

        Dim cell_ As FarPoint.Win.Spread.CellType.ProgressCellType = fps_list.Cells(20, 2).CellType

        Dim ds_ As System.Data.OleDb.OleDbDataAdapter

        Try
            connection_kyu.Open()

            ds_ = New System.Data.OleDb.OleDbDataAdapter("Select * From m_ken_soryo", connection_kyu)
            ds_.Fill(new_ds)

            connection_kyu.Close()
        Catch ex As Exception
            If connection_kyu.State = ConnectionState.Open Then
                connection_kyu.Close()
            End If

            new_ds.Dispose()

            MessageBox.Show("バックアップデータのデータ抽出に失敗しました。" & vbCrLf & _
                ex.Message)

            Return False
        End Try

        cell_.Maximum = new_ds.Tables(0).Rows.Count

        Try
            Dim i_ As Integer = 1

            For Each c_ As DataRow In new_ds.Tables(0).Rows
                ' Columns are copied by name. Every source column must also exist in the typed
                ' table, or the assignment throws and the Catch below ends the step.
                Dim r_ As DataRow = newds.m_ken_soryo.NewRow

                For Each col_ As DataColumn In new_ds.Tables(0).Columns
                    r_(col_.ColumnName) = c_(col_.ColumnName)
                Next

                ' Every copied row gets the same group value. This replaces any soryo_group from
                ' the source, and PipeSyohin later gives the same value to products whose group is
                ' null.
                r_("soryo_group") = "共通"

                newds.m_ken_soryo.Rows.Add(r_)

                ' Set inside the loop, so it only becomes True when at least one row was copied.
                lb_ken_soryo = True

                fps_list.Cells(20, 2).Value = i_
                i_ += 1

                sps.Update()
            Next
        Catch ex As Exception
            If connection_new.State = ConnectionState.Open Then
                connection_new.Close()
            End If

            new_ds.Dispose()

            MessageBox.Show("2008のデータ操作に失敗しました。" & vbCrLf & _
                ex.Message)

            Return False
        End Try

        Try
            Dim new__ds As New Takuhai2008DataSetTableAdapters.m_ken_soryoTableAdapter

            connection_new.Open()

            new__ds.Connection = connection_new
            ' Update sends the rows added to newds above as inserts over connection_new, which is
            ' opened just before and closed afterwards.
            new__ds.Update(newds)

            connection_new.Close()
        Catch ex As Exception
            If connection_new.State = ConnectionState.Open Then
                connection_new.Close()
            End If

            new_ds.Dispose()

            MessageBox.Show("2008のデータ操作に失敗しました。" & vbCrLf & _
                ex.Message)

            Return False
        End Try

        new_ds.Dispose()

        ' Row 20 is marked only after both the copy and the save succeed.
        fps_list.Cells(20, 0).Value = True
        fps_list.Cells(20, 2).Value = cell_.Maximum
        Return True
    End Function

    ''' <summary>
    ''' Builds further m_ken_soryo rows from m_ken_soryo_temp. Each template row is paired with
    ''' every dentype its company has in m_ken_soryo, and template_name becomes soryo_group. A
    ''' company with 2 template rows and 3 dentypes yields 6 rows. Button1_Click calls it right
    ''' after PipeKen_soryo and does not clear the table in between.
    ''' </summary>
    Private Function PipeKen_Soryo_temp() As Boolean
        Dim cell_ As FarPoint.Win.Spread.CellType.ProgressCellType = fps_list.Cells(21, 2).CellType

        Dim new_ds As New Takuhai2008DataSetTableAdapters.m_ken_soryoTableAdapter

        new_ds.Connection = connection_new

        Dim strSQL As String = ""
        strSQL = " select t.company_cd, t.template_name soryo_group, t.juryo, "
        strSQL += "t.ken_id, t.soryo, t.toroku_dt, t.koshin_dt, t.coolsoryo, v.dentype "
        strSQL += "from m_ken_soryo_temp t,"
        ' Distinct keeps each company and dentype pair once, so a dentype repeated across many
        ' shipping rows does not multiply the template rows.
        strSQL += " (SELECT distinct company_cd, dentype from m_ken_soryo) as v"
        strSQL += " Where t.company_cd = v.company_cd"


        If DataPipe(strSQL, newds.m_ken_soryo, new_ds, cell_, fps_list.Cells(21, 2)) = False Then
            new_ds.Dispose()
            Return False
        Else
            new_ds.Dispose()
        End If

        fps_list.Cells(21, 0).Value = True
        fps_list.Cells(21, 2).Value = cell_.Maximum

        Return True
    End Function

    Private Function DeleteSyohin() As Boolean
        If NewDBExec("Delete From m_syohin;") = False Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Copies m_syohin and then fills nulls with defaults. Each update only touches null values, so
    ''' copied values are kept.
    ''' </summary>
    Private Function PipeSyohin() As Boolean
        Dim cell_ As FarPoint.Win.Spread.CellType.ProgressCellType = fps_list.Cells(22, 2).CellType

        Dim new_ds As New Takuhai2008DataSetTableAdapters.m_syohinTableAdapter

        new_ds.Connection = connection_new

        If DataPipe("Select * From m_syohin;", newds.m_syohin, new_ds, cell_, fps_list.Cells(22, 2)) = False Then
            new_ds.Dispose()
            Return False
        Else
            new_ds.Dispose()
        End If

        If NewDBExec("Update m_syohin Set syo_flg = '0' Where syo_flg is null;") = False Then Return False

        If NewDBExec("Update m_syohin Set serchcd = '' Where serchcd is null;") = False Then Return False

        If NewDBExec("Update m_syohin Set juryo = '0' Where juryo is null;") = False Then Return False
        If NewDBExec("Update m_syohin Set yusen_flg = '1' Where yusen_flg is null;") = False Then Return False

        ' The group default is applied only when PipeKen_soryo copied rows. The flag is then
        ' cleared, so it does not carry over into a later step or run.
        If lb_ken_soryo = True Then
            If NewDBExec("Update m_syohin Set soryo_group = '共通' Where soryo_group is null;") = False Then Return False
        End If

        lb_ken_soryo = False


        fps_list.Cells(22, 0).Value = True
        fps_list.Cells(22, 2).Value = cell_.Maximum

        ' Scrolls so row 23 is at the top for the order steps that follow.
        FpSpread1.ShowRow(0, 23, FarPoint.Win.Spread.VerticalPosition.Top)

        Return True
    End Function

    Private Function DeleteCustomer() As Boolean
        If NewDBExec("Delete From Customer;") = False Then Return False

        Return True
    End Function

    Private Function PipeCustomer() As Boolean
        Dim cell_ As FarPoint.Win.Spread.CellType.ProgressCellType = fps_list.Cells(23, 2).CellType

        Dim new_ds As New Takuhai2008DataSetTableAdapters.CustomerTableAdapter

        new_ds.Connection = connection_new

        If DataPipe("Select * From Customer;", newds.Customer, new_ds, cell_, fps_list.Cells(23, 2)) = False Then
            new_ds.Dispose()
            Return False
        Else
            new_ds.Dispose()
        End If

        ' Copied customers with a null non_search_flg get 0; rows that already have a value keep
        ' it.
        If NewDBExec("Update Customer Set non_search_flg = 0 where non_search_flg is null ;") = False Then Return False

        fps_list.Cells(23, 0).Value = True
        fps_list.Cells(23, 2).Value = cell_.Maximum


        Return True
    End Function

    Private Function DeleteBuy() As Boolean
        If NewDBExec("Delete From buy;") = False Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Reads buy over connection_kyu and copies each row into newds.Buy, deciding the billing
    ''' fields on the way, then saves everything with one BuyTableAdapter Update. UpdateSeikyu later
    ''' depends on the flags and numbers set here.
    ''' </summary>
    Private Function PipeBuy() As Boolean
        Dim new_ds As New System.Data.DataSet

        Dim cell_ As FarPoint.Win.Spread.CellType.ProgressCellType = fps_list.Cells(24, 2).CellType

        Dim ds_ As System.Data.OleDb.OleDbDataAdapter

        Try
            connection_kyu.Open()

            ds_ = New System.Data.OleDb.OleDbDataAdapter("Select * From buy", connection_kyu)
            ds_.Fill(new_ds)

            connection_kyu.Close()
        Catch ex As Exception
            If connection_kyu.State = ConnectionState.Open Then
                connection_kyu.Close()
            End If

            new_ds.Dispose()

            MessageBox.Show("バックアップデータのデータ抽出に失敗しました。" & vbCrLf & _
                ex.Message)

            Return False
        End Try

        cell_.Maximum = new_ds.Tables(0).Rows.Count

        Try
            Dim i_ As Integer = 1

            For Each c_ As DataRow In new_ds.Tables(0).Rows
                Dim r_ As DataRow = newds.Buy.NewRow

                For Each col_ As DataColumn In new_ds.Tables(0).Columns
                    r_(col_.ColumnName) = c_(col_.ColumnName)
                Next

                ' Every copied order is marked as a billing target.
                r_("seikyu_taisyo_flg") = "1"

                Dim send_flg_ As String = "0"
                Dim bil_flg_ As String = "0"

                ' A blank or missing print flag counts as "0"; otherwise the trimmed copied value
                ' is kept in bil_flg_.
                If r_("seikyu_print_flg").ToString.Trim = "" Or r_("seikyu_print_flg").ToString Is Nothing Then
                    bil_flg_ = "0"
                Else
                    bil_flg_ = r_("seikyu_print_flg").ToString.Trim
                End If

                ' Decides whether the order is billed. A payment status of "2" is billed only if
                ' its print flag was "1"; any other status is always billed. For example, status
                ' "2" with a blank flag gives "0", status "2" with flag "1" gives "1", and status
                ' "0" gives "1".
                If r_("Nyukin_Status").ToString.Trim = "2" Then
                    send_flg_ = "0"

                    If bil_flg_ = "1" Then
                        send_flg_ = "1"
                    End If
                Else
                    send_flg_ = "1"
                End If

                If send_flg_ = "1" Then
                    ' An order with no invoice number gets one: no_ is passed to bmf_CtrldtUpd
                    ' with the company code and then stored. Its registration date becomes today
                    ' and its print flag "1".
                    If r_("seikyu_no").ToString = "" Or r_("seikyu_no").ToString Is Nothing Then
                        Dim no_ As Long = 0
                        If bmf_CtrldtUpd(no_, r_("company_cd").ToString) = False Then
                            ' Returns False at once. The rows already added to newds.Buy are not
                            ' sent, because the Update below is never reached.
                            Return False
                        End If

                        r_("seikyu_no") = no_
                        r_("seikyu_reg_dt") = Date.Today.Date
                        r_("seikyu_print_flg") = "1"
                    Else
                        ' An existing invoice number is kept, but its registration date is reset
                        ' to today.
                        r_("seikyu_reg_dt") = Date.Today.Date
                        r_("seikyu_print_flg") = "1"
                    End If

                    If r_("seikyu_reg_dt").ToString = "" Or r_("seikyu_reg_dt").ToString Is Nothing Then
                        r_("seikyu_reg_dt") = Date.Today.Date
                        r_("seikyu_print_flg") = "1"
                    End If
                Else
                    ' Unbilled orders keep their copied invoice number and date but get print flag
                    ' "0", so UpdateSeikyu leaves them out.
                    r_("seikyu_print_flg") = "0"
                End If

                ' The remark field is cleared on every copied order.
                r_("biko") = ""

                newds.Buy.Rows.Add(r_)

                fps_list.Cells(24, 2).Value = i_
                i_ += 1

                sps.Update()
            Next
        Catch ex As Exception
            If connection_new.State = ConnectionState.Open Then
                connection_new.Close()
            End If

            new_ds.Dispose()

            MessageBox.Show("2008のデータ操作に失敗しました。" & vbCrLf & _
                ex.Message)

            Return False
        End Try

        Try
            Dim new__ds As New Takuhai2008DataSetTableAdapters.BuyTableAdapter

            connection_new.Open()

            new__ds.Connection = connection_new
            ' Sends all the rows added to newds.Buy above as inserts over connection_new.
            new__ds.Update(newds)

            connection_new.Close()
        Catch ex As Exception
            If connection_new.State = ConnectionState.Open Then
                connection_new.Close()
            End If

            new_ds.Dispose()

            MessageBox.Show("2008のデータ操作に失敗しました。" & vbCrLf & _
                ex.Message)

            Return False
        End Try

        new_ds.Dispose()

        ' Row 24 is marked only after both the per-row loop and the save have succeeded.
        fps_list.Cells(24, 0).Value = True
        fps_list.Cells(24, 2).Value = cell_.Maximum

        Return True
    End Function

    Private Function DeleteBuy_Detail() As Boolean
        If NewDBExec("Delete From Buy_detail;") = False Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Plain copy of Buy_detail through DataPipe. UpdateBuy_Detail, UpdateSeikyu and
    ''' UpdateBuyDetail all read this table afterwards.
    ''' </summary>
    Private Function PipeBuy_detail() As Boolean
        Dim cell_ As FarPoint.Win.Spread.CellType.ProgressCellType = fps_list.Cells(25, 2).CellType

        Dim new_ds As New Takuhai2008DataSetTableAdapters.Buy_detailTableAdapter

        new_ds.Connection = connection_new

        If DataPipe("Select * From Buy_detail;", newds.Buy_detail, new_ds, cell_, fps_list.Cells(25, 2)) = False Then
            new_ds.Dispose()
            Return False
        Else
            new_ds.Dispose()
        End If

        fps_list.Cells(25, 0).Value = True
        fps_list.Cells(25, 2).Value = cell_.Maximum


        Return True
    End Function

    Private Function DeletePrint_status() As Boolean
        If NewDBExec("Delete From Print_status;") = False Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Copies print_status through DataPipe. It then reads the highest kanri_no for each company
    ''' from connection_kyu and writes it into that company's m_ctrl counter row, where ctrl_id and
    ''' ctrl_kbn are both 'ka'. If company A's highest kanri_no is 57, its counter row gets 57.
    ''' </summary>
    Private Function PipePrint_status() As Boolean
        Dim cell_ As FarPoint.Win.Spread.CellType.ProgressCellType = fps_list.Cells(26, 2).CellType

        Dim new_ds As New Takuhai2008DataSetTableAdapters.Print_statusTableAdapter

        new_ds.Connection = connection_new

        If DataPipe("Select * From Print_status;", newds.Print_status, new_ds, cell_, fps_list.Cells(26, 2)) = False Then
            new_ds.Dispose()
            Return False
        Else
            new_ds.Dispose()
        End If

        '---注文受付管理番号
        Dim ds_ As New System.Data.DataSet

        ' Reads row 26's cell type again. Its Maximum is reset to the number of companies, so the
        ' second loop's progress is counted in companies rather than in copied rows.
        Dim cell2_ As FarPoint.Win.Spread.CellType.ProgressCellType = fps_list.Cells(26, 2).CellType

        Dim table_ As System.Data.OleDb.OleDbDataAdapter

        Try
            connection_kyu.Open()

            table_ = New System.Data.OleDb.OleDbDataAdapter _
                    ("select max(kanri_no) kanri , company_cd from print_status Group By company_cd", connection_kyu)


            table_.Fill(ds_)

            connection_kyu.Close()
        Catch ex As Exception
            If connection_kyu.State = ConnectionState.Open Then
                connection_kyu.Close()
            End If

            MessageBox.Show("バックアップデータのデータ抽出に失敗しました。" & vbCrLf & _
                ex.Message)

            ds_.Dispose()

            Return False
        End Try

        cell2_.Maximum = ds_.Tables(0).Rows.Count

        Try
            Dim i_ As Integer = 1

            For Each c_ As DataRow In ds_.Tables(0).Rows
                Dim no_ As Long = 1
                If c_("kanri").ToString Is Nothing Then
                    no_ = 1
                Else
                    ' The maximum is read as a Long and written into the SQL as digits, so it
                    ' needs no quoting.
                    no_ = c_("kanri")
                End If

                Dim strC As String = ""
                strC = "UPDATE m_ctrl  " & vbCrLf
                strC += "			  SET ctrl_number = " & no_.ToString & ",   " & vbCrLf
                ' getdate() stamps koshin_dt with the database server's time, not the client's.
                strC += "					koshin_dt = getdate()  " & vbCrLf
                strC += "			WHERE ( m_ctrl.ctrl_id = 'ka' ) AND  " & vbCrLf
                strC += "				( m_ctrl.ctrl_kbn = 'ka' ) and" & vbCrLf
                ' Single quotes in the company code are doubled before it is placed in the string
                ' literal. A code ab'c becomes 'ab''c'.
                strC += "				 (m_ctrl.company_cd = '" & Replace(c_("company_cd").ToString, "'", "''") & "' )"

                ' A failed update stops the loop and the step with False, leaving row 26 without
                ' its done flag.
                If NewDBExec(strC) = False Then
                    ds_.Dispose()

                    Return False
                End If

                fps_list.Cells(26, 2).Value = i_
                sps.Update()

                i_ += 1
            Next
        Catch ex As Exception
            MessageBox.Show("バックアップデータのデータ抽出に失敗しました。" & vbCrLf & _
                ex.Message)

            ds_.Dispose()

            Return False
        End Try

        ds_.Dispose()

        fps_list.Cells(26, 0).Value = True
        fps_list.Cells(26, 2).Value = cell_.Maximum

        Return True
    End Function

    ''' <summary>
    ''' Sets a null print_su_koguti to 0. It then sets every buy_detail print_dt to the latest
    ''' print_dt in print_status with the same denno, den_toroku_dt and company. A detail row with
    ''' no match gets null, since the subquery returns nothing. Both copies must already be done.
    ''' </summary>
    Private Function UpdateBuy_Detail() As Boolean
        If NewDBExec("Update buy_detail Set print_su_koguti = 0 where print_su_koguti is null ;") = False Then Return False

        Dim sql_ As String = ""
        sql_ = "Update buy_detail "
        sql_ += "Set print_dt = (select max(print_dt) from print_status p "
        sql_ += " where p.denno = buy_detail.denno And "
        sql_ += " p.den_toroku_dt = buy_detail.den_toroku_dt And "
        sql_ += "  p.company_cd = buy_detail.company_cd ) "

        If NewDBExec(sql_) = False Then Return False

        ' Row 27 is marked only after both updates succeed.
        fps_list.Cells(27, 0).Value = True
        fps_list.Cells(27, 2).Value = 1
        fps_list.Cells(27, 2).Value = 100

        Return True
    End Function

    ''' <summary>
    ''' Empties Combination before PipeCombination copies it.
    ''' </summary>
    Private Function DeleteCombination() As Boolean
        If NewDBExec("Delete From Combination;") = False Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Plain copy of Combination through DataPipe, with progress in row 28.
    ''' </summary>
    Private Function PipeCombination() As Boolean
        Dim cell_ As FarPoint.Win.Spread.CellType.ProgressCellType = fps_list.Cells(28, 2).CellType

        Dim new_ds As New Takuhai2008DataSetTableAdapters.CombinationTableAdapter

        new_ds.Connection = connection_new

        If DataPipe("Select * From Combination;", newds.Combination, new_ds, cell_, fps_list.Cells(28, 2)) = False Then
            new_ds.Dispose()
            Return False
        Else
            new_ds.Dispose()
        End If

        fps_list.Cells(28, 0).Value = True
        fps_list.Cells(28, 2).Value = cell_.Maximum

        Return True
    End Function

    ''' <summary>
    ''' Empties t_seikyu so that UpdateSeikyu's insert does not add to earlier invoice rows.
    ''' </summary>
    Private Function DeleteSeikyu() As Boolean
        If NewDBExec("Delete From t_seikyu;") = False Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Inserts one t_seikyu row for each company_cd, seikyu_no and seikyu_reg_dt among the buy rows
    ''' that PipeBuy left with print flag 1 and a number. hanbai_amount sums the three product
    ''' amounts, counting null as 0. nyukin_amount sums the same amounts but counts 0 for orders
    ''' whose nyukin_status is '2'. Details of 1000+500 and 800 give 2300 for both, or 2300 and 0
    ''' when the status is '2'.
    ''' </summary>
    Private Function UpdateSeikyu() As Boolean
        Dim strSQL As String = ""

        strSQL = "INSERT INTO [t_seikyu]" & vbCrLf
        strSQL += "           ([company_cd] ,[seikyu_no] ,[seikyu_reg_dt]" & vbCrLf
        strSQL += "           ,[seikyu_cd] ,[seikyu_dt]  ,[seikyu_print_dt]" & vbCrLf
        strSQL += "           ,[seikyu_print_flg] ,[nyukin_cd] ,[hanbai_amount]" & vbCrLf
        strSQL += "           ,[nebiki_amount] ,[tyosei_amount] ,[seikyu_amount]" & vbCrLf
        strSQL += "           ,[seikyu_str_dt] ,[seikyu_end_dt] ,[biko1]" & vbCrLf
        strSQL += "           ,[biko2] ,[biko3] ,[nyukin_dt] ,[nyukin_amount]" & vbCrLf
        strSQL += "           ,[nyukin_kakutei_flg]  ,[toroku_dt],[koshin_dt])" & vbCrLf
        strSQL += "Select buy.company_cd, buy.seikyu_no, buy.seikyu_reg_dt," & vbCrLf
        strSQL += "	   max(seikyu_cd), null, getdate()," & vbCrLf
        strSQL += "	   '1', max(customer_nyukin), " & vbCrLf
        strSQL += "		sum( isnull(syohin_amount1, 0) + " & vbCrLf
        strSQL += "		isnull(syohin_amount2, 0) + " & vbCrLf
        strSQL += "		isnull(syohin_amount3, 0)), 0,0,0,null,null,'','','', max(nyukin_dt)," & vbCrLf
        strSQL += "		sum(case nyukin_status when '2' then 0 else isnull(syohin_amount1, 0) + " & vbCrLf
        strSQL += "		isnull(syohin_amount2, 0) + " & vbCrLf
        strSQL += "		isnull(syohin_amount3, 0) end) , 0, getdate(),getdate()" & vbCrLf
        ' A left outer join keeps orders that have no detail rows; their null amounts add 0 to
        ' both sums.
        strSQL += "From buy left outer join buy_detail on" & vbCrLf
        strSQL += "buy.company_cd = buy_detail.company_cd and" & vbCrLf
        strSQL += "buy.denno = buy_detail.denno and" & vbCrLf
        strSQL += "buy.den_toroku_dt = buy_detail.den_toroku_dt" & vbCrLf
        strSQL += " Where buy.seikyu_print_flg = 1 And buy.seikyu_no is Not Null " & vbCrLf
        strSQL += "Group By buy.company_cd, buy.seikyu_no, seikyu_reg_dt"

        If NewDBExec(strSQL) = False Then Return False

        Return True
    End Function


    Private Function UpdateSeikyu2() As Boolean
        ' Marks payment as settled where the two sums match. With the example above, 2300 against
        ' 2300 gets '1', while 2300 against 0 keeps the inserted 0.
        If NewDBExec("Update t_seikyu SET nyukin_kakutei_flg = '1' Where hanbai_amount = nyukin_amount ;") = False Then Return False
        ' Row 29 is marked here, after the second update, not after UpdateSeikyu's insert.
        fps_list.Cells(29, 0).Value = True
        fps_list.Cells(29, 2).Value = 1
        fps_list.Cells(29, 2).Value = 100

        Return True
    End Function

    ''' <summary>
    ''' Fills each null product name on buy_detail from m_syohin, matching company_cd and syohin_cd
    ''' with the corresponding syohin_id. When no product matches, the subquery gives null and the
    ''' name stays null. This has no progress row of its own.
    ''' </summary>
    Private Function UpdateBuyDetail() As Boolean
        Dim strSQL As String = ""

        strSQL = "update buy_detail" & vbCrLf
        strSQL += "set syohin_name3 = (Select syohin_name from m_syohin " & vbCrLf
        strSQL += "							Where m_syohin.company_cd = buy_detail.company_cd and" & vbCrLf
        strSQL += "							m_syohin.syohin_cd = buy_detail.syohin_id3)" & vbCrLf
        strSQL += "Where syohin_name3 is null"

        If NewDBExec(strSQL) = False Then Return False

        strSQL = ""
        strSQL = "update buy_detail" & vbCrLf
        strSQL += "set syohin_name2 = (Select syohin_name from m_syohin " & vbCrLf
        strSQL += "							Where m_syohin.company_cd = buy_detail.company_cd and" & vbCrLf
        strSQL += "							m_syohin.syohin_cd = buy_detail.syohin_id2)" & vbCrLf
        strSQL += "Where syohin_name2 is null"

        If NewDBExec(strSQL) = False Then Return False


        strSQL = ""
        strSQL = "update buy_detail" & vbCrLf
        strSQL += "set syohin_name1 = (Select syohin_name from m_syohin " & vbCrLf
        strSQL += "							Where m_syohin.company_cd = buy_detail.company_cd and" & vbCrLf
        strSQL += "							m_syohin.syohin_cd = buy_detail.syohin_id1)" & vbCrLf
        strSQL += "Where syohin_name1 is null"

        If NewDBExec(strSQL) = False Then Return False

        Return True
    End Function

    Private Function DropDB() As Boolean

        ' Row 30 is marked only when DropDataBase returns True.
        If DropDataBase() = False Then Return False

        'すべて完了となる。
        fps_list.Cells(30, 0).Value = True
        fps_list.Cells(30, 2).Value = 1
        fps_list.Cells(30, 2).Value = 100

        Return True
    End Function

    ''' <summary>
    ''' Checks the chosen file in three ways before asking for confirmation. The name must not be
    ''' empty, the extension must not be exactly ".2008", and the file must exist. Each failed check
    ''' shows a message and returns before anything changes.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TextBox1.Text.Trim = "" Then
            MessageBox.Show("宅配管理プレミアムのバックアップファイルが指定されていません。")

            Return
        End If

        If System.IO.Path.GetExtension(TextBox1.Text.Trim) = ".2008" Then
            MessageBox.Show("宅配管理プレミアムの2008形式のバックアップは指定できません。")

            Return
        End If

        If System.IO.File.Exists((TextBox1.Text.Trim)) = False Then
            MessageBox.Show("指定されたバックアップファイルが見つかりません。")

            Return
        End If

        ' The confirmation defaults to the second button, No, so pressing Enter does not start a
        ' conversion.
        If MessageBox.Show("コンバートを開始しますがよろしいですか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
            Return
        End If

        is_backupfile = TextBox1.Text.Trim
        ' Cleared for each run, so a flag left by an earlier run does not affect PipeSyohin.
        lb_ken_soryo = False

        ' CreateDB's result is ignored; of all the steps, only RestoreDB's failure stops the run.
        CreateDB()   '一時データベースの作成
        ' The bar advances once after each step call, whether or not that step succeeded.
        prg_bar.PerformStep()

        If RestoreDB() = False Then
            MessageBox.Show("コンバージョンに失敗しました。")
            Return
        End If

        prg_bar.PerformStep()

        '会社マスタ
        DeleteCompany()
        prg_bar.PerformStep()
        ' Each Delete call runs before its Pipe call, so the copies go into emptied tables.
        PipeCompany()
        prg_bar.PerformStep()

        '管理マスタ
        DeleteCtrl()
        prg_bar.PerformStep()
        PipeCtrl()
        prg_bar.PerformStep()

        '入金マスタ
        DeleteNyukin()
        prg_bar.PerformStep()
        ' PipeNyukin runs after PipeCompany because its select pairs every payment row with every
        ' company_cd.
        PipeNyukin()
        prg_bar.PerformStep()

        '使用送り状
        PipeDentype()
        prg_bar.PerformStep()

        'のし
        DeleteNoshi()
        prg_bar.PerformStep()
        PipeNoshi()
        prg_bar.PerformStep()

        'お客様分類
        DeleteCust_bunrui()
        prg_bar.PerformStep()
        PipeCust_Bun()
        prg_bar.PerformStep()

        '商品分類
        Deletehinsyu()
        prg_bar.PerformStep()
        PipeHinsyu()
        prg_bar.PerformStep()

        '商品内部（階級）
        DeleteKaikyu()
        prg_bar.PerformStep()
        PipeKaikyu()
        prg_bar.PerformStep()

        '商品内部（形態）
        DeleteKeitai()
        prg_bar.PerformStep()
        PipeKeitai()
        prg_bar.PerformStep()

        '送料
        DeleteSoryo()
        prg_bar.PerformStep()
        PipeSoryo()
        prg_bar.PerformStep()

        '玉数
        DeleteTamasu()
        prg_bar.PerformStep()
        PipeTamasu()
        prg_bar.PerformStep()

        '適用
        DeleteTekiyo()
        prg_bar.PerformStep()
        PipeTekiyo()
        prg_bar.PerformStep()

        '対応内容
        DeleteTaiou_naiyo()
        prg_bar.PerformStep()
        PipeTaiou_naiyo()
        prg_bar.PerformStep()

        'タスク
        DeleteTask()
        prg_bar.PerformStep()
        PipeTask()
        prg_bar.PerformStep()

        '県別送料
        DeleteKen_soryo()
        prg_bar.PerformStep()
        ' PipeKen_soryo has to run before PipeSyohin, since it sets lb_ken_soryo, which PipeSyohin
        ' reads.
        PipeKen_soryo()
        prg_bar.PerformStep()

        ' PipeKen_Soryo_temp runs right after PipeKen_soryo, with no delete between them, so both
        ' add rows to the same table.
        PipeKen_Soryo_temp()
        prg_bar.PerformStep()

        '商品マスタ

        DeleteSyohin()
        prg_bar.PerformStep()
        PipeSyohin()
        prg_bar.PerformStep()

        'お客様マスタ
        DeleteCustomer()
        prg_bar.PerformStep()
        PipeCustomer()
        prg_bar.PerformStep()

        '依頼主
        DeleteBuy()
        prg_bar.PerformStep()
        ' PipeBuy has to run before UpdateSeikyu, which only picks up the orders it left with
        ' print flag 1 and an invoice number.
        PipeBuy()
        prg_bar.PerformStep()

        '届け先
        DeleteBuy_Detail()
        prg_bar.PerformStep()
        PipeBuy_detail()
        prg_bar.PerformStep()

        '印刷状況
        DeletePrint_status()
        prg_bar.PerformStep()
        ' PipePrint_status runs after PipeCtrl, so its counter values are not replaced by the
        ' m_ctrl copy.
        PipePrint_status()
        prg_bar.PerformStep()

        '印刷状況（依頼主に保持されている)
        UpdateBuy_Detail()
        ' UpdateBuy_Detail's result is ignored like the other steps, and the bar still advances.
        prg_bar.PerformStep()

        '組み合わせ
        DeleteCombination()
        prg_bar.PerformStep()
        PipeCombination()
        prg_bar.PerformStep()

        ' 請求データ削除
        DeleteSeikyu()
        prg_bar.PerformStep()

        ' 請求データ登録
        UpdateSeikyu()
        ' The insert needs both the emptied t_seikyu and the copied buy and buy_detail rows, hence
        ' this position after all the copies.
        prg_bar.PerformStep()

        ' 請求データ修正
        UpdateSeikyu2()
        prg_bar.PerformStep()
        ' Product names are filled only after m_syohin and buy_detail have both been copied.
        UpdateBuyDetail()

        ' Both connections are closed if still open, and connection_new is disposed before the
        ' loop below.
        If connection_kyu.State = ConnectionState.Open Then connection_kyu.Close()
        If connection_new.State = ConnectionState.Open Then connection_new.Close()
        connection_new.Dispose()

        ' Pumps window messages until connection_kyu reports Closed, then disposes it. Because
        ' this is a Do...Loop While, DoEvents runs at least once even when the connection is
        ' already closed.
        Do
            Application.DoEvents()
        Loop While connection_kyu.State <> ConnectionState.Closed

        connection_kyu.Dispose()

        'データベースの削除
        DropDB()
        prg_bar.PerformStep()

        ' The completion message appears after every run that gets past the restore, whatever the
        ' later steps returned.
        MessageBox.Show("完了しました。")
    End Sub

    ''' <summary>
    ''' Closes the form.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Cancelling the dialog leaves the text box as it was; otherwise the chosen file's full
        ' name goes into it.
        If ofd_file.ShowDialog = Windows.Forms.DialogResult.Cancel Then Return

        TextBox1.Text = ofd_file.FileName
    End Sub
End Class
