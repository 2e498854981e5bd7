' A customer list form that loads customers for the current company into a spreadsheet grid, lets
' the user set three tag checkboxes and a mail template per row, and saves the tags back.
' GetBunrui must run before ue_query: it fills ListhinaCd and ListhinaName and installs the
' template combo on column 5, and ue_query falls back to the first entry from those lists when a
' customer has no template. ue_tagupdate writes every grid row back in one transaction, using the
' customer id that ue_query stored in column 24. ue_preupdate checks that each row checked in
' column 3 has a template in column 5.
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Data.OleDb
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType


Partial Public Class Frm_orenraku
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    Friend WithEvents fp_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps_list As FarPoint.Win.Spread.SheetView
    Friend WithEvents dm_eject As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Extra SQL condition appended as-is after the fixed WHERE conditions. It is joined straight
    ''' onto ORDER BY with no separator, so a non-empty value must start with its own "and" and end
    ''' with a space.
    ''' </summary>
    Dim is_addwhere As String
    ''' <summary>
    ''' Template ids, kept in step with ListhinaName: index i of one list matches index i of the
    ''' other, and index 0 is the blank choice added by GetBunrui.
    ''' </summary>
    Dim ListhinaCd As List(Of String)
    Dim ListhinaName As List(Of String)
    Private Sub ue_query()
        '***************************************************************************
        '機能      :一覧表示するデータを取得する
        '
        '返り値    :なし
        '
        '機能説明  :
        '
        '備考      :
        '
        '***************************************************************************
        Dim strsql As String = ""
        Dim cn As OleDbConnection
        Dim cm As OleDbCommand
        Dim ds As New DataSet
        Dim dr As OleDbDataReader
        Dim intCnt As Integer
        Dim i As Integer
        Dim dm As FarPoint.Win.Spread.Model.DefaultSheetDataModel
        Dim CellType As FarPoint.Win.Spread.CellType.ButtonCellType
        Dim strcolor As String


        ' The LEFT OUTER JOIN keeps customers with no matching priority row; their colorcd is then
        ' null and the row keeps its default colour.
        strsql += "SELECT Customer.Customer_id, Customer.Customer_name, Customer.Customer_name2, Customer.Customer_zip, Customer.Customer_add1,Customer_email,"
        strsql += vbCrLf & "oconnect_type, ohina_id,ocomment1,ocomment2,ocomment3, omaildata, orenraku_date, "
        strsql += "Customer.Customer_add2, Customer.Customer_add3, Customer.Customer_tel, Customer.Customer_fax, Customer.Customer_kana, Customer.send_flg, "
        strsql += vbCrLf & "Customer.receive_flg, Customer.seikyu_flg, Customer.cust_memo, Customer.cust_bunrui, Customer.tag1, Customer.tag2, Customer.tag3, Customer.keisyo, m_priority.colorcd, Customer.priority_comment, Customer.priority_cd  "
        strsql += vbCrLf & "FROM Customer LEFT OUTER JOIN m_priority ON Customer.company_cd = m_priority.company_cd and "
        strsql += vbCrLf & "Customer.priority_cd = m_priority.priority_cd "
        ' OleDb binds "?" by position, so the name given at the single AddWithValue call is only a
        ' label; the company value fills this one placeholder.
        strsql += vbCrLf & " WHERE ( Customer.company_cd = ? ) "
        strsql += vbCrLf & "and ( Customer.non_search_flg = '0' ) "

        '休会者削除
        If dm_eject.Checked = True Then
        Else
            ' When the checkbox is checked, no dmejectflg filter is added and customers with any
            ' flag value are listed.
            strsql += " and (customer.dmejectflg = '0' ) "
        End If

        If is_addwhere <> "" Then
            strsql += is_addwhere
        End If

        strsql += "ORDER BY Customer_kana, Customer.Customer_name, Customer_id"

        ' If the connection cannot be set up, the method returns before the grid is cleared, so
        ' the previous contents stay on screen.
        cn = New OleDbConnection
        'データベースへ接続 true=最後のデータソースへ接続する
        If MSSSqlConnect(cn, True) = False Then Exit Sub
        cm = New OleDbCommand

        Try
            cm.Connection = cn
            cn.Open()

            cm.CommandText = strsql
            cm.Parameters.AddWithValue("@company_cd", GlovalValiable.ClsGloval.gs_company)
            fps_list.ActiveRowIndex = 0
            fps_list.ActiveColumnIndex = 0
            ' Setting RowCount to 0 empties the grid before reading, so rows are rebuilt from
            ' scratch on every query.
            fps_list.RowCount = 0

            Cursor = Cursors.WaitCursor

            dr = cm.ExecuteReader
            Try

                intCnt = 0

                ' With no rows the grid stays empty; the Finally blocks still restore the cursor.
                If dr.HasRows Then
                    Call fp_list.SuspendLayout()

                    ' Sort arrows are cleared because the new rows arrive in the SQL ORDER BY
                    ' order, not in any earlier column sort.
                    For i = 0 To fps_list.ColumnCount - 1
                        fps_list.Columns(i).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
                    Next

                    dm = fp_list.ActiveSheet.Models.Data

                    Do While dr.Read

                        ' intCnt always equals the current row count here, so each new row is
                        ' appended at the end.
                        dm.AddRows(intCnt, 1)

                        ' Tag columns 0 to 2 become checkboxes: only the stored text "1" gives
                        ' True; "0", any other value or null gives False.
                        If dr("tag1").ToString = "1" Then
                            dm.SetValue(intCnt, 0, True)
                        Else
                            dm.SetValue(intCnt, 0, False)
                        End If

                        If dr("tag2").ToString = "1" Then
                            dm.SetValue(intCnt, 1, True)
                        Else
                            dm.SetValue(intCnt, 1, False)
                        End If

                        If dr("tag3").ToString = "1" Then
                            dm.SetValue(intCnt, 2, True)
                        Else
                            dm.SetValue(intCnt, 2, False)
                        End If

                        If BlankCheckValue(dr("oconnect_type"), TypeS.Str) <> "" Then
                            dm.SetValue(intCnt, 4, BlankCheckValue(dr("oconnect_type"), TypeS.Str))
                            ' The contact type selects which address goes in column 8: "0" fax,
                            ' "1" email, "2" phone. Any other non-empty type is still written to
                            ' column 4, but column 8 is left empty.
                            Select Case BlankCheckValue(dr("oconnect_type"), TypeS.Str)
                                Case "0"
                                    dm.SetValue(intCnt, 8, BlankCheckValue(dr("Customer_fax"), TypeS.Str))
                                Case "1"
                                    dm.SetValue(intCnt, 8, BlankCheckValue(dr("Customer_email"), TypeS.Str))
                                Case "2"
                                    dm.SetValue(intCnt, 8, BlankCheckValue(dr("Customer_tel"), TypeS.Str))
                            End Select
                        Else
                            '未設定はメール
                            dm.SetValue(intCnt, 4, "1")
                            dm.SetValue(intCnt, 8, BlankCheckValue(dr("Customer_email"), TypeS.Str))
                        End If

                        ' A customer with no stored template gets the first real template from
                        ' ListhinaCd.
                        If dr("ohina_id").ToString <> "" Then
                            dm.SetValue(intCnt, 5, BlankCheckValue(dr("ohina_id"), TypeS.Str))
                        Else

                            ' Index 1 is used because index 0 is the blank entry; with only the
                            ' blank present the cell is set to "".
                            If ListhinaCd.Count > 1 Then
                                dm.SetValue(intCnt, 5, ListhinaCd(1))
                            Else
                                dm.SetValue(intCnt, 5, "")
                            End If
                        End If


                        If BlankCheckValue(dr("ocomment1"), TypeS.Str) <> "" Then
                            dm.SetValue(intCnt, 27, BlankCheckValue(dr("ocomment1"), TypeS.Str))
                        Else
                            dm.SetValue(intCnt, 27, "")
                        End If

                        If BlankCheckValue(dr("ocomment2"), TypeS.Str) <> "" Then
                            dm.SetValue(intCnt, 28, BlankCheckValue(dr("ocomment2"), TypeS.Str))
                        Else
                            dm.SetValue(intCnt, 28, "")
                        End If

                        If BlankCheckValue(dr("ocomment3"), TypeS.Str) <> "" Then
                            dm.SetValue(intCnt, 29, BlankCheckValue(dr("ocomment3"), TypeS.Str))
                        Else
                            dm.SetValue(intCnt, 29, "")
                        End If

                        If BlankCheckValue(dr("Customer_email"), TypeS.Str) <> "" Then
                            dm.SetValue(intCnt, 30, BlankCheckValue(dr("Customer_email"), TypeS.Str))
                        Else
                            dm.SetValue(intCnt, 30, "")
                        End If

                        ' Columns 9 to 17 are written only for non-blank values, so blank fields
                        ' leave the new cell empty.
                        If BlankCheckValue(dr("Customer_name"), TypeS.Str) <> "" Then
                            dm.SetValue(intCnt, 9, BlankCheckValue(dr("Customer_name"), TypeS.Str))
                        End If

                        If BlankCheckValue(dr("Customer_name2"), TypeS.Str) <> "" Then
                            dm.SetValue(intCnt, 10, BlankCheckValue(dr("Customer_name2"), TypeS.Str))
                        End If

                        If BlankCheckValue(dr("Customer_kana"), TypeS.Str) <> "" Then
                            dm.SetValue(intCnt, 11, BlankCheckValue(dr("Customer_kana"), TypeS.Str))
                        End If

                        If BlankCheckValue(dr("Customer_zip"), TypeS.Str) <> "" Then
                            dm.SetValue(intCnt, 12, dr("Customer_zip"))
                        End If

                        If BlankCheckValue(dr("Customer_add1"), TypeS.Str) <> "" Then
                            dm.SetValue(intCnt, 13, BlankCheckValue(dr("Customer_add1"), TypeS.Str))
                        End If

                        If BlankCheckValue(dr("Customer_add2"), TypeS.Str) <> "" Then
                            dm.SetValue(intCnt, 14, BlankCheckValue(dr("Customer_add2"), TypeS.Str))
                        End If

                        If BlankCheckValue(dr("Customer_add3"), TypeS.Str) <> "" Then
                            dm.SetValue(intCnt, 15, BlankCheckValue(dr("Customer_add3"), TypeS.Str))
                        End If

                        If BlankCheckValue(dr("Customer_tel"), TypeS.Str) <> "" Then
                            dm.SetValue(intCnt, 16, BlankCheckValue(dr("Customer_tel"), TypeS.Str))
                        End If

                        If BlankCheckValue(dr("Customer_fax"), TypeS.Str) <> "" Then
                            dm.SetValue(intCnt, 17, BlankCheckValue(dr("Customer_fax"), TypeS.Str))
                        End If

                        ' Flags in columns 18 to 20 follow the same rule as the tags: only "1" is
                        ' True.
                        If dr("send_flg").ToString = "1" Then
                            dm.SetValue(intCnt, 18, True)
                        Else
                            dm.SetValue(intCnt, 18, False)
                        End If

                        If dr("receive_flg").ToString = "1" Then
                            dm.SetValue(intCnt, 19, True)
                        Else
                            dm.SetValue(intCnt, 19, False)
                        End If

                        If dr("seikyu_flg").ToString = "1" Then
                            dm.SetValue(intCnt, 20, True)
                        Else
                            dm.SetValue(intCnt, 20, False)
                        End If

                        ' VB compares a string with Nothing as an empty string, so this only tests
                        ' for non-empty text; a null field gives "" from ToString and is skipped.
                        If dr("cust_bunrui").ToString <> Nothing Then
                            dm.SetValue(intCnt, 21, dr("cust_bunrui").ToString)
                        End If

                        If BlankCheckValue(dr("cust_memo"), TypeS.Str) <> "" Then
                            dm.SetValue(intCnt, 22, BlankCheckValue(dr("cust_memo"), TypeS.Str))
                        End If

                        ' Column 23 shows the id padded to seven digits, for example 42 becomes
                        ' "0000042".
                        dm.SetValue(intCnt, 23, CLng(dr("Customer_id")).ToString("0000000"))
                        ' Column 24 holds the unpadded id, and ue_tagupdate reads it as the key
                        ' for each row it saves.
                        dm.SetValue(intCnt, 24, dr("Customer_id"))
                        ' Column 25 starts at 0 for every loaded row, and ue_tagupdate sets it
                        ' back to 0 after saving that row.
                        dm.SetValue(intCnt, 25, 0)
                        dm.SetValue(intCnt, 26, BlankCheckValue(dr("keisyo"), TypeS.Str))

                        If dr("orenraku_date").ToString <> Nothing Then
                            dm.SetValue(intCnt, 32, dr("orenraku_date"))
                        End If

                        dm.SetValue(intCnt, 31, BlankCheckValue(dr("omaildata"), TypeS.Str).ToString)

                        ' Rows with stored mail data get a yellow-ish button cell in column 7;
                        ' other rows keep the column's default cell type.
                        If BlankCheckValue(dr("omaildata"), TypeS.Str).ToString <> "" Then

                            CellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
                            CellType.ShadowSize = 3

                            CellType.ButtonColor = System.Drawing.Color.FromArgb(255, 255, 128)
                            'セルにCellTypeを設定
                            fps_list.Cells(intCnt, 7).CellType = CellType
                        End If

                        If BlankCheckValue(dr("colorcd"), TypeS.Str) <> "" Then
                            strcolor = ""
                            strcolor = dr("colorcd").ToString

                            Try
                                ' FromHtml takes values such as "#FF0000"; a value it cannot parse
                                ' throws, the catch ignores it, and that row keeps its default
                                ' colour.
                                fps_list.Rows(intCnt).BackColor = System.Drawing.ColorTranslator.FromHtml(strcolor)
                            Catch ex As Exception

                            End Try

                        End If

                        intCnt += 1
                    Loop
                    fps_list.ActiveRowIndex = 0
                    Call fp_list.ResumeLayout(True)
                End If
            Finally
                ' The reader is closed inside the inner Finally, before the connection is closed
                ' in the outer one.
                If dr IsNot Nothing Then dr.Dispose()
            End Try

        Finally
            If cm IsNot Nothing Then cm.Dispose()
            If cn.State = ConnectionState.Open Then cn.Close()
            ' Layout is resumed here as well, so the grid does not stay suspended if reading fails
            ' partway through the loop.
            fp_list.ResumeLayout(True)
            Cursor = Cursors.Default
        End Try

        ' This call runs only when the query finishes without an exception, because the Try has no
        ' Catch and an error leaves the method at the Finally.
        SetSelectKensu()

        If cn.State = ConnectionState.Open Then cn.Close()

        Cursor = Cursors.Default


    End Sub

    Private Function ue_tagpreupdate() As Boolean
        '***************************************************************************
        '機能      : WF表示前のチェック処理を実装
        '
        '返り値    : True   → 更新OK  False  → 更新NG
        '
        '機能説明  : 
        '
        '備考      :
        '
        '***************************************************************************

        ue_tagpreupdate = True

        ' An empty grid has nothing to save, so the update is refused with a message.
        If fps_list.RowCount <= 0 Then
            MessageBox.Show("登録の対象となるデータはありません。")
            ue_tagpreupdate = False
            Exit Function
        End If

    End Function

    Private Sub ue_tagupdate()
        '***************************************************************************
        '機能      :データを更新する
        '
        '返り値    :なし
        '
        '機能説明  :
        '           1.メッセージを表示する
        '           2.DBへの登録処理を行う
        '
        '備考      :
        '
        '***************************************************************************

        Dim rtn As Boolean
        Dim intLp As Integer
        Dim cn As OleDbConnection
        Dim strSql As String
        Dim tran As OleDbTransaction

        Dim customer_id As String
        Dim tag1 As String
        Dim tag2 As String
        Dim tag3 As String

        '更新前のチェック
        rtn = ue_tagpreupdate()
        ' Saving stops at the check, before any connection is made.
        If rtn = False Then Exit Sub
        intLp = 0

        cn = New OleDbConnection
        'データベースへ接続 true=最後のデータソースへ接続する
        If MSSSqlConnect(cn, True) = False Then Exit Sub

        Try
            cn.Open()


        Catch ex As System.Exception
            ' If the open fails, the cursor is reset and a message is shown; no transaction has
            ' been started yet.
            If cn.State = ConnectionState.Open Then cn.Close()
            Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Exit Sub


        End Try

        ' All row updates share this transaction, so either every row is saved or none is.
        tran = cn.BeginTransaction


        Try
            Dim strParmaName() As String
            Dim strParmaValue() As String


            ' Every row is written, whether or not its tags changed.
            Do While intLp < fps_list.RowCount
                customer_id = fps_list.Cells(intLp, 24).Value

                ' A cell value of Nothing converts to False here, so an unset checkbox is saved as
                ' "0".
                If fps_list.Cells(intLp, 0).Value Then
                    tag1 = "1"
                Else
                    tag1 = "0"
                End If

                If fps_list.Cells(intLp, 1).Value Then
                    tag2 = "1"
                Else
                    tag2 = "0"
                End If

                If fps_list.Cells(intLp, 2).Value Then
                    tag3 = "1"
                Else
                    tag3 = "0"
                End If

                ' The arrays are rebuilt for each row, and their order must match the "?"
                ' placeholders in the SQL: three tags, then company, then customer id.
                strParmaName = {"", "", "", "", ""}
                strParmaValue = {"", "", "", "", ""}

                strSql = " Update Customer Set tag1 = ?, tag2 = ?, tag3 = ? " _
                       & " Where company_cd = ? and Customer_id = ?"

                strParmaName(0) = "@tag1"
                strParmaValue(0) = tag1
                strParmaName(1) = "@tag2"
                strParmaValue(1) = tag2
                strParmaName(2) = "@tag3"
                strParmaValue(2) = tag3
                strParmaName(3) = "@company_cd"
                strParmaValue(3) = GlovalValiable.ClsGloval.gs_company
                strParmaName(4) = "@Customer_id"
                strParmaValue(4) = customer_id

                ' When one row fails, the whole transaction is rolled back and no row is saved;
                ' the Finally below still runs on this Exit Sub.
                If ParmExecuteTranSaction(strSql, strParmaName, strParmaValue, cn, tran, True) = False Then
                    tran.Rollback()
                    If cn.State = ConnectionState.Open Then cn.Close()
                    Exit Sub
                End If

                ' Column 25 is set back to 0 only after the row has been written in the
                ' transaction.
                fps_list.Cells(intLp, 25).Value = 0

                intLp += 1

            Loop

            ' The commit runs only after every row has been written without a failure.
            tran.Commit()
        Catch ex As Exception
            ' Any exception rolls back all rows written so far and shows its message.
            tran.Rollback()
            MessageBox.Show(ex.Message)
            Exit Sub
        Finally
            If cn.State = ConnectionState.Open Then cn.Close()
        End Try

        cn.Dispose()

        ' The save-complete step is reached only after a commit, because every failure path leaves
        ' the method earlier.
        sWaitTime(1000, "保存しました")

    End Sub

    Private Function GetBunrui() As String

        Dim ds As New DataSet
        Dim strSQL As String = ""
        Dim i As Integer

        ' The query reads mail templates of kbn 5 ordered by id, so index 1 in the lists is the
        ' template with the lowest id.
        strSQL = "SELECT [kbn]"
        strSQL += ",[id]"
        strSQL += " ,[nyukin_cd]"
        strSQL += " ,[kenmei]"
        strSQL += " ,[honbun], hinagata_name, isnull(emailadd,'') mailadd"
        strSQL += " FROM [t_mail_hinagata]"
        strSQL += " Where kbn = '5' ORDER BY ID"

        ' On a failed select the lists and the column 5 combo are left untouched, and "" is
        ' returned.
        If MySqlSelect(strSQL, ds, True) = False Then
            GetBunrui = ""
            Exit Function
        Else

            ' The lists are appended to and never cleared, so each call adds another blank entry
            ' and another copy of every template.
            ListhinaCd.Add("")
            ListhinaName.Add("")

            i = 0
            If ds.Tables(0).Rows.Count > 0 Then

                For Each dr As DataRow In ds.Tables(0).Rows()
                    ListhinaCd.Add(BlankCheckValue(dr("id"), TypeS.Str).ToString)
                    ListhinaName.Add(BlankCheckValue(dr("hinagata_name"), TypeS.Str).ToString)
                Next

            End If

        End If

        Dim ct As New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        ' With ItemData as the editor value, the cell stores the template id while the list shows
        ' the template name at the same index.
        ct.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        ct.ItemData = ListhinaCd.ToArray
        ct.Items = ListhinaName.ToArray
        ct.ListWidth = 250


        ' The combo is set on the whole of column 5, so every row offers the same template
        ' choices.
        fps_list.Columns(5).CellType = ct


        ' The return value is the same default that ue_query uses for customers with no template.
        If ListhinaCd.Count > 1 Then
            Return ListhinaCd(1)
        Else
            Return ""
        End If

    End Function

    Private Function ue_preupdate() As Boolean
        '***************************************************************************
        '機能      :更新前の処理制御
        '返り値    :True   → 更新OK  False  → 更新NG
        '機能説明  :
        '
        '
        '備考      :
        '
        '***************************************************************************
        Dim ii As Integer

        ii = 0

        Do While ii <= fps_list.RowCount - 1

            ' Only rows checked in column 3 need a template; unchecked rows pass even when column
            ' 5 is empty.
            If fps_list.Cells(ii, 3).Value = True Then
                ' An empty value here is the blank choice at index 0 of the template lists.
                If fps_list.Cells(ii, 5).Value.ToString = "" Then
                    ' The message shows the row number counted from 1, so a failure at grid index
                    ' 0 reports "1行目".
                    MessageBox.Show((ii + 1).ToString & "行目のメールひな形が設定されていません。")
                    Return False
                End If
            End If

            ii = ii + 1
        Loop

        ' True is returned only when every checked row has a template; the first row that has none
        ' stops the check.
        Return True
    End Function

End Class
