' Sends a template-based email for one row of the fps_list grid and records it. ue_sendmail reads
' a template ID and a customer ID from the row. ue_mail_query loads the subject, body and sender
' address, getData loads the customer's values, and ue_replace puts those values into the body's
' bracketed placeholders, unless the row carries its own body text. The lists arr_repchar,
' arr_column and arr_testrep line up by index and are filled by gettestArr, which must run before
' any substitution can happen. Both queries reuse the caller's connection and transaction when
' given one, so InsertTaiou writes inside that same transaction.
Imports cmn.cls_format
Imports GrapeCity.Win.CalendarEditors
Imports FarPoint.Win
Imports FarPoint.Calculate
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports cmn
Imports cls
Imports VBReport8.Shared
Imports VBReport8.Cell.v10
Imports VBReport8.Document
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Text.RegularExpressions

Partial Public Class Frm_orenraku
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    Friend WithEvents chk_timer As GrapeCity.Win.Buttons.GcCheckBox
    Friend WithEvents txt_time As ExTextBoxs.ExTextBox
    ''' <summary>
    ''' Its inverse is passed as the last argument of Cls_mail.SendMail.
    ''' </summary>
    Friend WithEvents chk_noncc As GrapeCity.Win.Buttons.GcCheckBox

    ''' <summary>
    ''' Holds the current customer's value for each placeholder; entry i belongs to arr_repchar(i)
    ''' and arr_column(i).
    ''' </summary>
    Dim arr_testrep As List(Of String)
    Dim arr_repchar As List(Of String)
    Dim arr_column As List(Of String)

    Private Function ue_sendmail(ByVal row As Integer, ByVal con As OleDb.OleDbConnection, ByVal tx As OleDb.OleDbTransaction) As Boolean

        Dim Kenmei As String = ""
        Dim Honbun As String = ""
        Dim MailFrom As String = ""

        Dim honbun2 As String
        Dim obj As cls.Cls_mail

        ' Column 24 holds the customer ID and column 5 holds the mail template ID.
        getData(fps_list.Cells(row, 24).Value, con, tx)
        ue_mail_query(Kenmei, Honbun, MailFrom, fps_list.Cells(row, 5).Value.ToString, con, tx)

        obj = New cls.Cls_mail()

        honbun2 = ue_replace(Honbun)

        ' Non-blank text in column 31 replaces the template body completely.
        If BlankCheckValue(fps_list.Cells(row, 31).Value).ToString <> "" Then
            honbun2 = BlankCheckValue(fps_list.Cells(row, 31).Value).ToString
        Else
            honbun2 = ue_replace(Honbun)
        End If

        ' Column 30 supplies the recipient; on failure nothing is recorded and the caller gets
        ' False.
        If Not obj.SendMail(MailFrom, fps_list.Cells(row, 30).Value, Kenmei, honbun2, "", False, Not chk_noncc.Checked) Then
            MessageBox.Show("メール送信に失敗しました。")
            Return False
        End If

        ' Records the sent subject and body as a "mail" entry, using the same connection and
        ' transaction.
        InsertTaiou(fps_list.Cells(row, 24).Value.ToString, Kenmei, honbun2, "mail", con, tx)

        Return True
    End Function

    Private Sub getData(ByVal resno As String, Optional ByVal con As System.Data.OleDb.OleDbConnection = Nothing, Optional ByVal tx As System.Data.OleDb.OleDbTransaction = Nothing)

        ' Clearing first keeps values from the previous customer out of the next mail when the ID
        ' is invalid or no row is found.
        For i As Long = 0 To arr_testrep.Count - 1
            arr_testrep(i) = ""
        Next

        Dim sql As String = ""
        Dim ds As DataSet
        Dim iColumnCnt As Long
        Dim colname As String
        Dim customerId As Decimal

        ' A non-numeric ID exits with all values blank. Parsing to Decimal keeps the SQL literal
        ' numeric.
        If Not Decimal.TryParse(resno, Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, customerId) Then Exit Sub

        sql = ""
        sql = sql & "SELECT Customer.Customer_id, Customer.Customer_name irainusi_name, Customer.Customer_name2 irainusi_name2, Customer.Customer_zip irainusi_zip, Customer.Customer_add1 irainusi_add1,Customer_email," & vbCrLf
        sql = sql & "oconnect_type, ohina_id,ocomment1 comment1,ocomment2 comment2,ocomment3 comment3,"
        sql = sql & "Customer.Customer_add2 irainusi_add2, Customer.Customer_add3 irainusi_add3, Customer.Customer_tel irainusi_tel, Customer.Customer_fax, Customer.Customer_kana, Customer.send_flg, " & vbCrLf
        sql = sql & "Customer.receive_flg, Customer.seikyu_flg, Customer.cust_memo, Customer.cust_bunrui, Customer.tag1, Customer.tag2, Customer.tag3, Customer.keisyo " & vbCrLf
        sql = sql & "FROM Customer WHERE ( Customer.company_cd = '" & CStr(ClsGloval.gs_company).Replace("'", "''") & "' ) " & vbCrLf
        sql = sql & "and ( Customer.non_search_flg = '0' ) "

        sql &= " and customer_id = " & customerId.ToString(Globalization.CultureInfo.InvariantCulture)

        ds = New DataSet()

        If con Is Nothing Then

            If Not MySqlSelect(sql, ds, True) Then Exit Sub
        Else
            If Not MySqlSelectTransaction(sql, ds, con, tx, True) Then Exit Sub
        End If

        For Each dr As System.Data.DataRow In ds.Tables(0).Rows

            For iColumnCnt = 0 To arr_column.Count - 1 Step 1

                ' Decimal columns get thousands separators, so 1234567 becomes "1,234,567". The
                ' three number-like columns stay unformatted, e.g. "1234567". A DBNull value is
                ' not Decimal and becomes "".
                If dr(arr_column(iColumnCnt)).GetType().Name.ToString.ToLower = "decimal" Then
                    colname = arr_column(iColumnCnt)

                    If colname = "reserve_no" OrElse colname = "denno" OrElse colname = "seikyu_no" Then
                        arr_testrep(iColumnCnt) = (Convert.ToDecimal(dr(arr_column(iColumnCnt)))).ToString()
                    Else
                        arr_testrep(iColumnCnt) = (Convert.ToDecimal(dr(arr_column(iColumnCnt)))).ToString("#,##0")

                    End If
                Else
                    arr_testrep(iColumnCnt) = dr(arr_column(iColumnCnt)).ToString()
                End If
            Next

        Next

    End Sub

    Private Function ue_replace(ByVal bun As String) As String
        '定形文中の置き換え項目を指定した項目のデータに変換して結果を返す
        Dim strHonbun As String = bun
        Dim i As Integer = 0
        Dim iMatchFlg As Boolean

        Dim mc As MatchCollection
        Dim m As Match
        Dim strColName As String

        Dim r As Regex = Nothing


        While i <= arr_repchar.Count - 1


            ' For a token "【A】" the pattern becomes "【[^】]*A[^【]*】". This lets the template put
            ' extra text inside the brackets around the column name, such as "【TEL A】".
            r = New Regex(arr_repchar(i).Insert(arr_repchar(i).Length - 1, "[^【]*").Insert(1, "[^】]*"))
            mc = r.Matches(strHonbun)
            iMatchFlg = False


            For Each m In mc
                Do While m.Success = True

                    strColName = arr_repchar(i).Replace("【", "").Replace("】", "")
                    ' With value "0123", "【TEL A】" becomes "【TEL 0123】" and then "TEL 0123" once
                    ' the brackets are stripped.
                    Dim tst1 As String = m.Value.Replace(strColName, arr_testrep(i))
                    Dim tstr2 = tst1.Replace("【", "").Replace("】", "")

                    ' An empty value removes the whole bracketed segment, so the surrounding text
                    ' inside the brackets disappears with it.
                    If arr_testrep(i) = "" Then
                        strHonbun = strHonbun.Replace(m.Value, "")
                    Else
                        strHonbun = strHonbun.Replace(m.Value, tstr2)
                    End If


                    m = m.NextMatch
                Loop
                iMatchFlg = True
            Next

            ' When the pattern finds nothing, a plain replacement of the bare token is done
            ' instead.
            If iMatchFlg = False Then
                strHonbun = strHonbun.Replace(arr_repchar(i), arr_testrep(i))
            End If

            i = i + 1
        End While

        '良くないかもしれないが、手っ取り早く日付伝票じゃない時にタブが任意のサイズのタブになっているものを、これから追加する文字列に変換
        strHonbun = strHonbun.Replace("【タブ】", vbTab)

        Return strHonbun

    End Function

    Private Sub gettestArr()



        Dim sql As String = ""
        Dim ds As DataSet

        ' Only kbn '9' placeholders in the two listed categories are loaded. Each column_name must
        ' exist in getData's query result.
        sql = "SELECT ID, button_name, replace_char, bunrui_name, test_replace, column_name FROM m_hinagata"
        sql += " where  ( kbn = '9' and bunrui_name = '依頼主' ) or ( kbn = '9' and bunrui_name = 'その他' )  "

        ds = New DataSet()


        If Not MySqlSelect(sql, ds, True) Then Exit Sub


        For Each dr As System.Data.DataRow In ds.Tables(0).Rows
            ' Appends rather than resets, so each call adds another set of entries.
            arr_testrep.Add("")
            arr_repchar.Add(dr("replace_char").ToString())
            arr_column.Add(dr("column_name").ToString)


        Next

    End Sub

    Private Sub ue_mail_query(ByRef kenmei As String, ByRef honbun As String, ByRef fromadd As String, ByVal id As String, _
                              Optional ByVal con As System.Data.OleDb.OleDbConnection = Nothing, Optional ByVal tx As System.Data.OleDb.OleDbTransaction = Nothing)


        Dim sql As String = ""
        Dim ds As DataSet
        Dim hinagataId As Decimal

        ' A non-numeric ID exits without touching the ByRef outputs, so the caller keeps its empty
        ' strings.
        If Not Decimal.TryParse(id, Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, hinagataId) Then Exit Sub

        sql = "SELECT [kbn]"
        ' isnull turns a missing sender address into an empty string rather than DBNull.
        sql = sql & ",[id] ,[nyukin_cd] ,[kenmei] ,[honbun], hinagata_name, isnull(emailadd,'') mailadd FROM [t_mail_hinagata]"
        sql = sql & " Where  id = " & hinagataId.ToString(Globalization.CultureInfo.InvariantCulture) & " ORDER BY ID"
        ds = New DataSet()

        If con Is Nothing Then

            If Not MySqlSelect(sql, ds, True) Then Exit Sub
        Else
            If Not MySqlSelectTransaction(sql, ds, con, tx, True) Then Exit Sub
        End If

        ' If several rows match, the last one wins; if none match, the outputs stay unchanged.
        For Each dr As System.Data.DataRow In ds.Tables(0).Rows

            kenmei = dr("kenmei").ToString
            honbun = dr("honbun").ToString
            fromadd = dr("mailadd").ToString

        Next


    End Sub
    Private Sub cb_close_Click(sender As Object, e As EventArgs)
        Close()
    End Sub

    Private Sub dm_eject_CheckedChanged(sender As Object, e As EventArgs)

        ue_query()

    End Sub


    Private Sub chk_timer_CheckedChanged(sender As Object, e As EventArgs)
        ' The time box can be edited only while the timer box is checked.
        If chk_timer.Checked Then
            txt_time.Enabled = True
        Else
            txt_time.Enabled = False

        End If
    End Sub

    Private Sub cb_print_taisyo_Click(sender As Object, e As EventArgs)
        '対応一覧

        Dim form As New season.Frm_search_print_taisyo
        form.SetValue(ClsGloval)
        form.ShowDialog()

        ' The form is disposed on both paths. PrintTaisyoQuery runs only on OK, using the il_id
        ' the dialog selected.
        If form.DialogResult = Windows.Forms.DialogResult.OK Then

            PrintTaisyoQuery(form.il_id)
            form.Dispose()

        Else

            form.Dispose()


        End If

    End Sub

End Class
