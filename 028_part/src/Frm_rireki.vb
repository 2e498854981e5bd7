' Shows the call history in a grid and labels each number with a name. RirekiGet reads TelRireki
' rows dated on or after the picked date, newest id first. For each row, ue_query, ue_CtiCustQuery
' and TelDB are tried in turn until one finds a name, and all of them share one connection and
' transaction that RirekiGet opens. Load sets the date, opens the phone dictionary and fills the
' grid, and only then hooks up the date-change refresh. Button1 deletes history older than the
' date, and the grid's button column opens a detail form for that number.
Imports System.Data.OleDb

Public Class Frm_rireki


    '電話機辞書
    Dim m_TelDB As New GallaNo.TalsaNex.TelDB

    Private Sub Frm_rireki_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        dtp_hiduke.Value = DateTime.Today.Date

        Me.FpSpread1_Sheet1.RowCount = 0

        '電話機辞書OPEN
        Dim st As GallaNo.TalsaNex.TdbOpenStatus
        st = Me.m_TelDB.Open()
        If st = GallaNo.TalsaNex.TdbOpenStatus.TOS_NOLICENCE Then
            MsgBox("シリアルNoまたはライセンスキーが正しくありません", MsgBoxStyle.Critical)
        ElseIf st = GallaNo.TalsaNex.TdbOpenStatus.TOS_OPENERROR Then
            MsgBox("電話番号辞書がオープンできませんでした", MsgBoxStyle.Critical)
        End If

        Call RirekiGet()

        AddHandler dtp_hiduke.ValueChanged, AddressOf Me.dtp_hiduke_ValueChanged

    End Sub

    Public Sub RirekiGet()
        Dim SQL As String

        SQL = "select dt, num  from TelRireki"
        ' The date is formatted as yyyy/MM/dd text and compared with dt as a string.
        SQL = SQL & " WHere dt >= '" & dtp_hiduke.Value.ToString("yyyy/MM/dd") & "'"
        SQL = SQL & " Order By id Desc"

        Dim DATASET As New DataSet
        If cmn.modMSSSql.MySqlSelect(SQL, DATASET, True) = False Then
            Exit Sub
        End If

        ' Returning here happens before the grid is cleared, so rows from the previously picked
        ' date stay on screen.
        If DATASET.Tables(0).Rows.Count <= 0 Then
            MessageBox.Show("履歴データがありません。")
            Exit Sub
        End If
        Me.FpSpread1_Sheet1.RowCount = 0

        Dim con As New OleDbConnection
        If cmn.modMSSSql.MSSSqlConnect(con, True) = False Then
            Exit Sub
        End If

        Try
            con.Open()
        Catch ex As Exception
            If con.State = ConnectionState.Open Then con.Close()
            Me.Cursor = Cursors.Default
            MessageBox.Show("接続に失敗しました。")
            Exit Sub
        End Try

        ' One transaction covers every per-row lookup; any exception rolls it back, shows the
        ' message and leaves the grid filled only up to the failing row.
        Dim tx As OleDbTransaction = con.BeginTransaction

        Try
            Dim i As Integer = 0
            For Each ROW As DataRow In DATASET.Tables(0).Rows
                ' The row count is grown before writing, so i always indexes the row just added.
                Me.FpSpread1_Sheet1.RowCount += 1
                Me.FpSpread1_Sheet1.Cells(i, 0).Value = ROW("dt").ToString()
                Me.FpSpread1_Sheet1.Cells(i, 1).Value = ROW("num").ToString()

                ' Fills columns 2 (name) and 3 (source label) of row i, or leaves them empty when
                ' no source matches.
                ue_query(ROW("num").ToString(), i, con, tx)

                i = i + 1
            Next
            tx.Commit()
        Catch ex As Exception
            'DB接続をクローズ
            tx.Rollback()
            MessageBox.Show(ex.Message)
            Exit Sub
        Finally
            If con.State = ConnectionState.Open Then con.Close()
        End Try

        ' Runs only on success; the error path exits after Finally has closed the connection.
        con.Dispose()


    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Matches the number against customer_tel2, customer_tel and customer_keitai with hyphens
    ''' stripped on both sides, so "03-1234-5678" and "0312345678" match; single quotes are doubled.
    ''' With several matches, TOP 1 by customer_id picks the lowest id.
    ''' </summary>
    Private Sub ue_query(ByVal NUM As String, ByVal row As Long, ByVal con As OleDbConnection, ByVal tx As OleDbTransaction)

        Dim SQL As String
        SQL = ""

        SQL = "Select TOP 1 customer_name  From customer "
        SQL = SQL & " Where company_cd = '" & My.Settings.comcd & "' "
        SQL = SQL & " and ( replace(customer_tel2, '-','') = '" & NUM.Replace("-", "").Replace("'", "''") & "' or replace(customer_tel, '-','') = '" & NUM.Replace("-", "").Replace("'", "''") & "' or "
        SQL = SQL & " replace(customer_keitai, '-','') = '" & NUM.Replace("-", "").Replace("'", "''") & "' ) "
        SQL = SQL & " ORDER BY customer_id "

        Dim dataset As New DataSet
        ' The result flag is ignored; the code relies on Tables(0) existing even when the select
        ' fails.
        cmn.modMSSSql.MySqlSelectTransaction(SQL, dataset, con, tx, True)

        If dataset.Tables(0).Rows.Count <= 0 Then
            ' Fallback order is the customer table, then cticustomer, then the phone dictionary.
            If ue_CtiCustQuery(NUM, row, con, tx) <= 0 Then
                Call TelDB(NUM, row)
            End If
        Else
            For Each itmROW As DataRow In dataset.Tables(0).Rows
                Me.FpSpread1_Sheet1.Cells(row, 2).Value = itmROW("customer_name").ToString()
                Me.FpSpread1_Sheet1.Cells(row, 3).Value = "宅配"
            Next
        End If


    End Sub

    ''' <summary>
    ''' Uses the same match rules against cticustomer. It returns 1 and writes the label "CTI" when
    ''' found, and returns 0 without touching the row otherwise.
    ''' </summary>
    Private Function ue_CtiCustQuery(ByVal NUM As String, ByVal row As Long, ByVal con As OleDbConnection, ByVal tx As OleDbTransaction) As Long

        Dim SQL As String
        SQL = ""

        SQL = "Select TOP 1 customer_name From cticustomer "
        SQL = SQL & " Where company_cd = '" & My.Settings.comcd & "' "
        SQL = SQL & " and ( replace(customer_tel2, '-','') = '" & NUM.Replace("-", "").Replace("'", "''") & "' or replace(customer_tel, '-','') = '" & NUM.Replace("-", "").Replace("'", "''") & "' or "
        SQL = SQL & " replace(customer_keitai, '-','') = '" & NUM.Replace("-", "").Replace("'", "''") & "' ) "
        SQL = SQL & " ORDER BY customer_id "

        Dim dataset As New DataSet
        cmn.modMSSSql.MySqlSelectTransaction(SQL, dataset, con, tx, True)

        If dataset.Tables(0).Rows.Count <= 0 Then
            ue_CtiCustQuery = 0
        Else
            For Each itmROW As DataRow In dataset.Tables(0).Rows
                Me.FpSpread1_Sheet1.Cells(row, 2).Value = itmROW("customer_name").ToString()
                Me.FpSpread1_Sheet1.Cells(row, 3).Value = "CTI"
            Next
            ue_CtiCustQuery = 1
        End If

    End Function

    Private Sub TelDB(ByVal num As String, ByVal row As Integer)

        Dim JigThis As String = ""
        Dim TelNo As String = ""
        Dim CompNam As String = ""
        Dim Kyoku As String = ""
        Dim Sime As String = ""
        Dim ZipNo As String = ""
        Dim jyusyo1 As String = ""
        Dim jyusyo2 As String = ""
        Dim Daihyosya As String = ""
        Dim rid As String = ""
        Dim gno As String = ""
        Dim i As Integer
        Dim CNT As Integer

        ' Gives the hit count; 0 leaves the row blank.
        CNT = Me.m_TelDB.FindTelNo2(num)

        For i = 0 To CNT - 1
            Me.m_TelDB.GetInfo2(i, JigThis, TelNo, CompNam, Kyoku, Sime, ZipNo, jyusyo1, jyusyo2, Daihyosya, rid, gno)

            If CNT >= 1 Then
                ' Each hit overwrites the name, so the last entry's company name remains, while
                ' the "辞書" label is written once, on the first hit.
                Me.FpSpread1_Sheet1.Cells(row, 2).Value = CompNam
                If i = 0 Then
                    Me.FpSpread1_Sheet1.Cells(row, 3).Value = "辞書"
                End If
            End If
        Next

    End Sub

    Private Sub dtp_hiduke_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call RirekiGet()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim ret As DialogResult

        ' Two Yes answers are needed; answering No at either prompt aborts.
        ret = MessageBox.Show(dtp_hiduke.Value.ToString("yyyy/MM/dd") & "より前のデータを削除します。" & vbNewLine & "よろしいですか？", "", MessageBoxButtons.YesNo)
        If ret = Windows.Forms.DialogResult.Yes Then
            ret = MessageBox.Show("本当によろしいですか？", "", MessageBoxButtons.YesNo)
            If ret = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        Else
            Exit Sub
        End If

        Dim SQL As String
        SQL = "Delete from TelRireki"
        ' Strictly earlier than the picked date, so that date's rows are kept; the grid is not
        ' reloaded afterwards.
        SQL = SQL & " WHere dt < '" & dtp_hiduke.Value.ToString("yyyy/MM/dd") & "' "
        If cmn.modMSSSql.MySqlDelete(SQL, True) = False Then
            Exit Sub
        End If
        MessageBox.Show("削除しました。")

    End Sub

    Private Sub FpSpread1_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpSpread1.ButtonClicked

        Select Case e.Column

            ' Only the button in column 4 reacts; clicks in other columns do nothing.
            Case 4 '表示ボタン

                ' CTIPACK chooses the form. Either form gets the row's number from column 1 as
                ' is_num and caption, opens at the top-left corner and is owned by this form.
                If CTIPACK = True Then
                    Dim Frm_Mading As New Frm_Cti
                    Frm_Mading.SetValue(ClsGloval)
                    Frm_Mading.Location = New System.Drawing.Point(0, 0)
                    Frm_Mading.is_num = Me.FpSpread1_Sheet1.Cells(e.Row, 1).Value.ToString
                    Frm_Mading.Text = Me.FpSpread1_Sheet1.Cells(e.Row, 1).Value.ToString
                    Frm_Mading.Show(Me)

                Else

                    Dim Frm_Mading As New hassou.Frm_SelectRepeat
                    Frm_Mading.SetValue(ClsGloval)
                    Frm_Mading.CtiFlg = True
                    Frm_Mading.Location = New System.Drawing.Point(0, 0)
                    Frm_Mading.is_num = Me.FpSpread1_Sheet1.Cells(e.Row, 1).Value.ToString
                    Frm_Mading.Text = Me.FpSpread1_Sheet1.Cells(e.Row, 1).Value.ToString
                    Frm_Mading.Show(Me)

                End If

        End Select


    End Sub

End Class
