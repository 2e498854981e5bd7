' Records shipment dates in Buy_detail for slips whose delivery company code is '10'. The button
' handler queries printed, unshipped detail rows that carry a tracking number. It hands each row
' to a ypri_autoHassou object whose TrackComplete event is wired to YpriHassou. YpriHassou reads
' the slip keys and a date from the event's array and writes that date to hasou_dt and kibo_hi in
' its own transaction. UpdHassouDt makes the same update for every tracking number in ht_sollatec,
' but inside the caller's connection and transaction, and leaves commit or rollback to the caller.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports cmn.modMSSSql
Imports cmn.ModShel
Imports cmn.commonosw
Imports cls.CmnVariable
Imports cmn.progressform
Imports cls.AddBTypeAutoprint
Imports cls.clsSagawaB2
Imports hassou.Mod_variable.ClsGloval

Partial Public Class frm_hassou
    Inherits System.Windows.Forms.Form

    '配送時に、クロネコへの連絡データを記録

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click

        Dim str_sql As String = ""
        ' This local ds is separate from the ds that UpdHassouDt filters.
        Dim ds As DataSet = New DataSet

        ' Cut-off for print_dt: only slips printed on or after the day three months before today
        ' are picked up.
        kijun_dt = DateTime.Today.AddMonths(-3)

        '条件に合う行を取得
        str_sql = "SELECT Print_status.Denno, Print_status.den_toroku_dt, Print_status.row_no, Print_status.Den_toiawase, Buy_detail.dentype " & vbCrLf
        str_sql = str_sql & "FROM Buy_detail, Print_status, DenType " & vbCrLf
        str_sql = str_sql & "WHERE Buy_detail.company_cd = Print_status.company_cd and " & vbCrLf
        str_sql = str_sql & "Buy_detail.Denno = Print_status.Denno and " & vbCrLf
        str_sql = str_sql & "Buy_detail.den_toroku_dt = Print_status.den_toroku_dt and " & vbCrLf
        str_sql = str_sql & "Buy_detail.row_no = Print_status.row_no and " & vbCrLf
        str_sql = str_sql & "Buy_detail.company_cd = DenType.company_cd and " & vbCrLf
        str_sql = str_sql & "Buy_detail.dentype = DenType.dentype and " & vbCrLf
        ' The company code and the cut-off date are concatenated into the SQL text. The remaining
        ' conditions keep only delivery company '10', rows whose hasou_dt is still empty, and rows
        ' with a non-empty tracking number.
        str_sql = str_sql & "Buy_detail.company_cd = '" & Mod_variable.ClsGloval.gs_company & "' and " & vbCrLf
        str_sql = str_sql & "DenType.gyosya_cd = '10' and " & vbCrLf
        str_sql = str_sql & "Buy_detail.hasou_dt IS NULL and " & vbCrLf
        str_sql = str_sql & "Print_status.print_dt >= '" & kijun_dt.ToString("yyyy/MM/dd") & "' and Print_status.Den_toiawase <> '' "

        ' If the query reports failure, the handler stops before any dialog is shown.
        If Not cmn.modMSSSql.MySqlSelect(str_sql, ds, True) Then
            Exit Sub
        End If

        If ds.Tables(0).Rows.Count <= 0 Then
            MessageBox.Show("更新対象となるデータがありません。")
            Exit Sub
        End If

        '進捗状況表示
        Dim prodlg As New cmn.progressform
        ' Maximum is the row count and kensuu starts at 1, so the bar is full after the last row;
        ' three rows give values 1, 2 and 3.
        prodlg.Pgbar.Maximum = ds.Tables(0).Rows.Count
        prodlg.Pgbar.Minimum = 0
        prodlg.Is_syori = "データを更新中..."
        prodlg.Show()
        prodlg.Refresh()
        ' DoEvents lets the dialog paint before the loop keeps the UI thread busy.
        System.Windows.Forms.Application.DoEvents()

        Dim kensuu As Long = 1

        For Each row As DataRow In ds.Tables(0).Rows
            '伝票情報取得
            Dim den_no As Long = Convert.ToInt64(row("Denno"))                        '伝票№
            Dim toroku_dt As DateTime = Convert.ToDateTime(row("den_toroku_dt"))
            Dim row_no As Long = Convert.ToInt64(row("row_no"))                       '行№

            '配送が必要な伝票だった場合に、新たに追加
            Dim autoHassou As New ypri_autoHassou

            ' The tracking number and the slip keys go to the object as strings, with the
            ' registration date formatted as yyyy/MM/dd.
            autoHassou.DENTOIAWASE = row("Den_toiawase")
            autoHassou.uketukeno = den_no.ToString
            autoHassou.uketukedt = toroku_dt.ToString("yyyy/MM/dd")
            autoHassou.uketukerow = row_no.ToString

            ' Each new object gets its own handler, so every one can report back to YpriHassou.
            ' Jiko receives the delivery company code '10' and the row's dentype.
            AddHandler autoHassou.TrackComplete, AddressOf YpriHassou
            autoHassou.Jiko("10", row("dentype"))

            prodlg.Pgbar.Value = kensuu
            prodlg.Refresh()
            System.Windows.Forms.Application.DoEvents()

            kensuu = kensuu + 1

        Next

        prodlg.Close()
        prodlg.Dispose()
        ds.Dispose()

    End Sub

    ''' <summary>
    ''' kekka is read as slip number, registration date, row number, then the date to record. An
    ''' array shorter than four items throws inside the Try below and is rolled back.
    ''' </summary>
    Private Sub YpriHassou(kekka As String())
        Dim Con As OleDbConnection = New OleDbConnection
        ' A failed connection setup returns silently, while a failed Open shows a message.
        If MSSSqlConnect(Con, True) = False Then Return

        Try
            Con.Open()
        Catch ex As Exception
            If Con.State = ConnectionState.Open Then Con.Close()
            MessageBox.Show("接続に失敗しました。")
            Return
        End Try

        Dim tx As OleDbTransaction
        ' The transaction covers the single UPDATE, so the row is either fully updated or left as
        ' it was.
        tx = Con.BeginTransaction
        Try
            Dim sstr As String = ""
            Dim editField() As String = {"", "", "", "", "", ""}                                                   '変更フィールド名
            Dim toValue() As String = {"", "", "", "", "", ""}                                                     '変更データ  
            Dim den_no As String                                        '伝票№
            Dim den_toroku_dt As String
            Dim row_no As String                                       '行№


            '明細を取得
            den_no = kekka(0)
            den_toroku_dt = kekka(1)
            row_no = kekka(2)

            ' OleDb binds ? markers by position, so the six values must follow the order hasou_dt,
            ' kibo_hi, Denno, den_toroku_dt, row_no, company_cd.
            sstr = " UPDATE Buy_detail SET hasou_dt = ?, kibo_hi = ? "
            sstr = sstr & "WHERE ( Buy_detail.Denno = ? ) AND ( Buy_detail.den_toroku_dt = ? ) AND  "
            sstr = sstr & " ( Buy_detail.row_no = ? ) AND ( Buy_detail.company_cd = ? ) "
            editField(0) = "@hasou_dt"                                        '変更フィールド名
            Try
                ' Both columns get the same date. If kekka(3) is not a valid date, both are set to
                ' Nothing.
                toValue(0) = Convert.ToDateTime(kekka(3)).ToString("yyyy/MM/dd")
                toValue(1) = Convert.ToDateTime(kekka(3)).ToString("yyyy/MM/dd")
            Catch ex As Exception
                toValue(0) = Nothing
                toValue(1) = Nothing
            End Try
            editField(1) = "@kibo_hi"                                        '変更フィールド名
            editField(2) = "@Denno"                                        '変更フィールド名
            toValue(2) = den_no
            editField(3) = "@den_toroku_dt"                                        '変更フィールド名
            toValue(3) = den_toroku_dt
            editField(4) = "@row_no"                                        '変更フィールド名
            toValue(4) = row_no
            editField(5) = "@company_cd"                                        '変更フィールド名
            toValue(5) = Mod_variable.ClsGloval.gs_company
            ' On failure the transaction is rolled back. Finally still runs after Return, so the
            ' connection is always closed and disposed.
            If cmn.modMSSSql.ParmExecuteTranSaction(sstr, editField, toValue, Con, tx, True) = False Then
                tx.Rollback()
                If Con.State = ConnectionState.Open Then Con.Close()
                Return
            End If


            tx.Commit()

        Catch ex As Exception
            ' Any exception, including a missing array item, rolls back and shows the exception
            ' text.
            tx.Rollback()
            MessageBox.Show(ex.Message)
            Return
        Finally
            If Con.State = ConnectionState.Open Then Con.Close()
            Con.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Writes the dates held in ht_sollatec, keyed by tracking number, to every matching row of the
    ''' class-level ds, all in the caller's transaction.
    ''' </summary>
    Private Function UpdHassouDt(ByVal con As OleDbConnection, tx As OleDbTransaction) As Boolean
        ' The current year completes the four-character month-day value.
        Dim m_nendo As String = DateTime.Today.Year.ToString
        Dim toiawaseno As String

        ' Each key is a tracking number, and item 1 of its array holds month and day as MMDD.
        For Each toiawaseno In ht_sollatec.Keys
            Dim datinf_h(1) As String

            datinf_h = ht_sollatec(toiawaseno)

            Dim kibohi As String
            Dim kibo_hi As DateTime
            kibohi = datinf_h(1)


            Try

                Dim strnen As String
                strnen = datinf_h(1)

                ' The first two characters are the month and the next two the day, so "0315"
                ' becomes March 15 of this year.
                kibo_hi = DateTime.Parse(m_nendo + "/" + kibohi.Substring(0, 2) + "/" + kibohi.Substring(2, 2))
                '年越え対応
                '比較
                If kibo_hi > Date.Today() Then
                    kibo_hi = kibo_hi.AddYears(-1)
                End If

                '明細を取得

                For Each row As DataRow In ds.Tables(0).Select("Den_toiawase = '" & toiawaseno.Replace("'", "''") & "'")
                    Dim den_no As String
                    Dim den_toroku_dt As String
                    Dim row_no As String
                    Dim sstr As String = ""
                    Dim editField() As String = {"", "", "", "", "", ""}                                           '変更フィールド名
                    Dim toValue() As String = {"", "", "", "", "", ""}                                             '変更データ  

                    den_no = row("Denno").ToString
                    ' The registration date is re-formatted to yyyy/MM/dd before it is used as a
                    ' key.
                    den_toroku_dt = Convert.ToDateTime(row("den_toroku_dt")).ToString("yyyy/MM/dd")
                    row_no = row("row_no").ToString

                    sstr = " UPDATE Buy_detail SET hasou_dt = ?, kibo_hi = ? "
                    sstr = sstr & "WHERE ( Buy_detail.Denno = ? ) AND ( Buy_detail.den_toroku_dt = ? ) AND  "
                    sstr = sstr & " ( Buy_detail.row_no = ? ) AND ( Buy_detail.company_cd = ? ) "
                    editField(0) = "@hasou_dt"                                        '変更フィールド名
                    toValue(0) = kibo_hi.ToString("yyyy/MM/dd")
                    editField(1) = "@kibo_hi"                                        '変更フィールド名
                    toValue(1) = kibo_hi.ToString("yyyy/MM/dd")
                    editField(2) = "@Denno"                                        '変更フィールド名
                    toValue(2) = den_no
                    editField(3) = "@den_toroku_dt"                                        '変更フィールド名
                    toValue(3) = den_toroku_dt
                    editField(4) = "@row_no"                                        '変更フィールド名
                    toValue(4) = row_no
                    editField(5) = "@company_cd"                                        '変更フィールド名
                    toValue(5) = Mod_variable.ClsGloval.gs_company
                    ' The first failed update returns False without rolling back, leaving the
                    ' transaction to the caller.
                    If ParmExecuteTranSaction(sstr, editField, toValue, con, tx, True) = False Then
                        Return (False)
                    End If

                Next
                Exit Try
            Catch en As Exception
                kibo_hi = Nothing
            End Try

        Next

        ' Returns True once every key has been visited, including skipped keys.
        Return (True)
    End Function

End Class
