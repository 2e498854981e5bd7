' Copies one company's master data to another company in a SQL Server database. On load, one query
' fills two combo boxes with company names and two parallel lists with the matching company codes,
' so each combo index maps to a code. Button1 resolves the source and target codes, opens the
' shared connection and starts one transaction. It then runs each checked copy function in a fixed
' order. Each copy function builds INSERT…SELECT (and one DELETE) statements that Ue_Update runs
' inside that transaction, so one failing statement rolls back every earlier step and stops the
' rest; two checkbox handlers force dependent categories on when customers or products are chosen.
Imports System.Data.SqlClient

Public Class Form1
    ''' <summary>
    ''' Read from application settings when the form is constructed; sqlcon below is built from it,
    ''' and every query and update in this form runs on that one connection.
    ''' </summary>
    Dim constr As String = My.Settings.ConnectionString
    ''' <summary>
    ''' Shared by ue_query and Button1_Click, which each open it and must leave it closed again,
    ''' because opening an already open SqlConnection throws; Ue_Update assumes it is already open.
    ''' </summary>
    Dim sqlcon As New SqlConnection(constr)
    ''' <summary>
    ''' Assigned by Button1_Click before any copy function runs; Ue_Update attaches every command to
    ''' it and rolls it back on the first error.
    ''' </summary>
    Dim sqltx As SqlTransaction
    ''' <summary>
    ''' Parallel to the items of cmb_moto and cmb_saki: index i in each list holds the code of combo
    ''' item i. ue_query fills both lists with the same codes in the same order, so their contents
    ''' are identical.
    ''' </summary>
    Dim CompListMoto As New List(Of String)
    Dim CompListSaki As New List(Of String)

    ''' <summary>
    ''' Closes the form without touching the database.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs one non-query statement on the open shared connection inside sqltx. Both parameters are
    ''' always bound, so a statement may use either name or both. On success it returns True. On any
    ''' exception it shows the fixed failure prefix, the error text and the full SQL, rolls back
    ''' sqltx and returns False. After a False result the transaction is finished, so the caller
    ''' must stop issuing statements and just return, which every copy function and Button1_Click
    ''' do.
    ''' </summary>
    Private Function Ue_Update(sql As String, compmoto As String, compsaki As String) As Boolean
        Try
            Dim Sql_COM As SqlCommand
            Sql_COM = New SqlCommand(sql, sqlcon)
            Sql_COM.Transaction = sqltx
            ' Values travel as parameters rather than being spliced into the SQL text;
            ' AddWithValue infers the SQL type from the String value.
            Sql_COM.Parameters.AddWithValue("@compmoto", compmoto)
            Sql_COM.Parameters.AddWithValue("@compsaki", compsaki)
            Sql_COM.ExecuteNonQuery()

        Catch ex As Exception
            Const str1 As String = "処理に失敗しました。" & vbCr & vbLf
            MessageBox.Show(str1 & ex.Message & vbCr & vbLf & sql)
            ' This rollback is the only one in the form; Button1_Click relies on it and simply
            ' returns when a step reports False.
            sqltx.Rollback()
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Runs a select that must return company_cd and company_name columns, and appends each row to
    ''' both code lists and both combos. It returns True on success. On error it closes the
    ''' connection, shows the message with the SQL and returns False; rows read before the error
    ''' stay in the lists and combos. Calling it twice would append a second copy of every company.
    ''' </summary>
    Private Function ue_query(sql) As Boolean

        Try

            Using sqlcon1 As New SqlConnection(constr)
                ' Opens the shared connection; both the Catch block and the code after End Try
                ' close it, so Button1_Click can open it again later.
                sqlcon.Open()
                Using sqlCmd As New SqlCommand

                    sqlCmd.Connection = sqlcon
                    sqlCmd.CommandText = sql

                    Using SQLreader As SqlDataReader = sqlCmd.ExecuteReader

                        ' With zero rows nothing is added and no selection is set, so both combos
                        ' keep SelectedIndex -1 and Button1_Click exits at its first check.
                        If SQLreader.HasRows Then

                            Do Until SQLreader.Read() = False
                                ' Adding to the lists and the combos in the same iteration keeps
                                ' indexes aligned: the third row read becomes index 2 in
                                ' CompListMoto, CompListSaki, cmb_moto and cmb_saki.
                                CompListMoto.Add(SQLreader("company_cd"))
                                CompListSaki.Add(SQLreader("company_cd"))
                                cmb_moto.Items.Add(SQLreader("company_name"))
                                cmb_saki.Items.Add(SQLreader("company_name"))
                            Loop

                            ' Preselects the first company in both combos, so source and target
                            ' start out equal and Button1_Click refuses to copy until one of them
                            ' is changed.
                            cmb_moto.SelectedIndex = 0
                            cmb_saki.SelectedIndex = 0
                        End If


                    End Using
                End Using


            End Using
        Catch ex As Exception
            If sqlcon.State = ConnectionState.Open Then
                sqlcon.Close()
            End If
            Const str1 As String = "処理に失敗しました。" & vbCr & vbLf
            MessageBox.Show(str1 & ex.Message & vbCr & vbLf & sql)
            Return False
        End Try
        If sqlcon.State = ConnectionState.Open Then
            sqlcon.Close()
        End If

        Return True

    End Function

    ''' <summary>
    ''' Copies the checked categories from the company chosen in cmb_moto to the company chosen in
    ''' cmb_saki. The whole copy is one transaction, and the completion message appears only after a
    ''' successful commit.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim compmoto As String
        Dim compsaki As String

        ' A missing selection on either side, for example when the company list loaded empty, ends
        ' the click silently before the connection is opened.
        If cmb_moto.SelectedIndex < 0 OrElse cmb_saki.SelectedIndex < 0 Then
            Exit Sub
        End If
        compmoto = CompListMoto(cmb_moto.SelectedIndex)
        compsaki = CompListSaki(cmb_saki.SelectedIndex)

        ' Identical source and target codes stop here with a message, before any connection or
        ' transaction exists, so nothing is written.
        If compmoto = compsaki Then
            MessageBox.Show("コピー元とコピー先が同じです。")
            Return
        End If

        Using sqlcon1 As New SqlConnection(constr)
            sqlcon.Open()

            ' One transaction spans every checked step; each Ue_Update call joins it through the
            ' sqltx field.
            sqltx = sqlcon.BeginTransaction()

            ' The fixed order is customer categories, ken soryo, priorities, product categories,
            ' tekiyo, nyukin, products and then customers. Because chk_cust forces chk_cust_bun
            ' and chk_priority on, and chk_syohin forces chk_syo_bun and chk_ken_soryo on, those
            ' tables are always copied earlier in the same transaction whenever customers or
            ' products are copied.
            Try
                If chk_cust_bun.Checked Then
                    ' On False the transaction has already been rolled back inside Ue_Update. This
                    ' Return still runs the Finally block, which closes the connection, and it
                    ' skips the completion message. If Tekiyo_Copy fails, for example, the
                    ' customer category, ken soryo and priority inserts made earlier are undone as
                    ' well.
                    If Not Cust_Bun_Copy(compmoto, compsaki) Then Return
                End If
                If chk_ken_soryo.Checked Then
                    If Not Ken_Soryo_Copy(compmoto, compsaki) Then Return
                End If
                If chk_priority.Checked Then
                    If Not Cust_Priority_Copy(compmoto, compsaki) Then Return
                End If
                If chk_syo_bun.Checked Then
                    If Not Syohin_Bun_Copy(compmoto, compsaki) Then Return
                End If
                If chk_tekiyo.Checked Then
                    If Not Tekiyo_Copy(compmoto, compsaki) Then Return
                End If
                If chk_nyukin.Checked Then
                    If Not Nyukin_Copy(compmoto, compsaki) Then Return
                End If
                If chk_syohin.Checked Then
                    If Not Syohin_Copy(compmoto, compsaki) Then Return
                End If
                If chk_cust.Checked Then
                    If Not Cust_Copy(compmoto, compsaki) Then Return
                End If

                ' Reached only when every checked step returned True. With no box checked, an
                ' empty transaction is committed and the completion message still appears.
                sqltx.Commit()

            Catch ex As Exception
                If sqlcon.State = ConnectionState.Open Then
                    sqlcon.Close()
                End If
                Const str1 As String = "処理に失敗しました。" & vbCr & vbLf
                MessageBox.Show(str1 & ex.Message)
                Return
            Finally
                If sqlcon.State = ConnectionState.Open Then
                    sqlcon.Close()
                End If
            End Try
            If sqlcon.State = ConnectionState.Open Then
                sqlcon.Close()
            End If

        End Using

        ' Only the committed path gets here, because every failure path above returns first.
        MessageBox.Show("完了しました。")

    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The Boolean result is not checked; after a failure the combos hold only the companies
        ' read before the error, possibly none.
        ue_query("select company_cd , Company_name From m_company")

    End Sub

    ''' <summary>
    ''' Runs three statements in order. First it copies every source customer except Customer_id 0
    ''' into the target company. Then it deletes the target's m_ctrl row with ctrl_id 'ok' and
    ''' copies the source's 'ok' row in its place. Customer ids are copied unchanged, and there is
    ''' no filter for customers the target already has, so repeated runs insert the same ids again
    ''' unless a table constraint rejects them. Any False result returns immediately, leaving the
    ''' later statements unrun.
    ''' </summary>
    Private Function Cust_Copy(compmoto As String, compsaki As String) As Boolean
        Dim sql As String = ""


        sql = "INSERT INTO [dbo].[Customer]" & vbCrLf
        sql += "           ([Customer_id]" & vbCrLf
        sql += "           ,[Customer_name]" & vbCrLf
        sql += "           ,[Customer_kana]" & vbCrLf
        sql += "           ,[Customer_zip]" & vbCrLf
        sql += "           ,[Customer_add1]" & vbCrLf
        sql += "           ,[Customer_add2]" & vbCrLf
        sql += "           ,[Customer_add3]" & vbCrLf
        sql += "           ,[Customer_tel]" & vbCrLf
        sql += "           ,[Customer_fax]" & vbCrLf
        sql += "           ,[Customer_keitai]" & vbCrLf
        sql += "           ,[Customer_email]" & vbCrLf
        sql += "           ,[Customer_nyukin]" & vbCrLf
        sql += "           ,[Customer_hurikomi]" & vbCrLf
        sql += "           ,[Customer_tyukai]" & vbCrLf
        sql += "           ,[toroku_dt]" & vbCrLf
        sql += "           ,[koshin_dt]" & vbCrLf
        sql += "           ,[ini_dentype]" & vbCrLf
        sql += "           ,[syohin_id]" & vbCrLf
        sql += "           ,[Customer_name2]" & vbCrLf
        sql += "           ,[send_flg]" & vbCrLf
        sql += "           ,[receive_flg]" & vbCrLf
        sql += "           ,[hasusyori_kbn]" & vbCrLf
        sql += "           ,[seikyu_cd]" & vbCrLf
        sql += "           ,[seikyu_flg]" & vbCrLf
        sql += "           ,[keisyo]" & vbCrLf
        sql += "           ,[company_cd]" & vbCrLf
        sql += "           ,[seikyu_dts]" & vbCrLf
        sql += "           ,[seikyu_dte]" & vbCrLf
        sql += "           ,[syohin_su]" & vbCrLf
        sql += "           ,[soryo]" & vbCrLf
        sql += "           ,[nosi]" & vbCrLf
        sql += "           ,[nosiprn]" & vbCrLf
        sql += "           ,[cust_bunrui]" & vbCrLf
        sql += "           ,[syohin_id2]" & vbCrLf
        sql += "           ,[syohin_su2]" & vbCrLf
        sql += "           ,[syohin_id3]" & vbCrLf
        sql += "           ,[syohin_su3]" & vbCrLf
        sql += "           ,[cust_memo]" & vbCrLf
        sql += "           ,[non_search_flg]" & vbCrLf
        sql += "           ,[tyumonchk]" & vbCrLf
        sql += "           ,[labelchk]" & vbCrLf
        sql += "           ,[setai_cd]" & vbCrLf
        sql += "           ,[tag1]" & vbCrLf
        sql += "           ,[tag2]" & vbCrLf
        sql += "           ,[tag3]" & vbCrLf
        sql += "           ,[cust_memo2]" & vbCrLf
        sql += "           ,[orenraku_flg]" & vbCrLf
        sql += "           ,[ocomment1]" & vbCrLf
        sql += "           ,[ocomment2]" & vbCrLf
        sql += "           ,[ocomment3]" & vbCrLf
        sql += "           ,[oconnect_type]" & vbCrLf
        sql += "           ,[ohina_id]" & vbCrLf
        sql += "           ,[priority_cd]" & vbCrLf
        sql += "           ,[priority_comment]" & vbCrLf
        sql += "           ,[Customer_tel2]" & vbCrLf
        sql += "           ,[omaildata]" & vbCrLf
        sql += "           ,[dmejectflg]" & vbCrLf
        sql += "           ,[tax_kbn]) " & vbCrLf
        ' The SELECT list must match the INSERT column list in count and order, because columns
        ' are paired by position. Here the 12th value, for Customer_nyukin, is the literal '001'
        ' rather than the source value. koshin_dt gets the server's current time, and company_cd
        ' gets the target code.
        sql += "SELECT [Customer_id]" & vbCrLf
        sql += "           ,[Customer_name]" & vbCrLf
        sql += "           ,[Customer_kana]" & vbCrLf
        sql += "           ,[Customer_zip]" & vbCrLf
        sql += "           ,[Customer_add1]" & vbCrLf
        sql += "           ,[Customer_add2]" & vbCrLf
        sql += "           ,[Customer_add3]" & vbCrLf
        sql += "           ,[Customer_tel]" & vbCrLf
        sql += "           ,[Customer_fax]" & vbCrLf
        sql += "           ,[Customer_keitai]" & vbCrLf
        sql += "           ,[Customer_email]" & vbCrLf
        sql += "           ,'001'" & vbCrLf
        sql += "           ,[Customer_hurikomi]" & vbCrLf
        sql += "           ,[Customer_tyukai]" & vbCrLf
        sql += "           ,[toroku_dt]" & vbCrLf
        sql += "           ,GetDate()" & vbCrLf
        sql += "           ,[ini_dentype]" & vbCrLf
        sql += "           ,[syohin_id]" & vbCrLf
        sql += "           ,[Customer_name2]" & vbCrLf
        sql += "           ,[send_flg]" & vbCrLf
        sql += "           ,[receive_flg]" & vbCrLf
        sql += "           ,[hasusyori_kbn]" & vbCrLf
        sql += "           ,[seikyu_cd]" & vbCrLf
        sql += "           ,[seikyu_flg]" & vbCrLf
        sql += "           ,[keisyo]" & vbCrLf
        sql += "           ,@compsaki" & vbCrLf
        sql += "           ,[seikyu_dts]" & vbCrLf
        sql += "           ,[seikyu_dte]" & vbCrLf
        sql += "           ,[syohin_su]" & vbCrLf
        sql += "           ,[soryo]" & vbCrLf
        sql += "           ,[nosi]" & vbCrLf
        sql += "           ,[nosiprn]" & vbCrLf
        sql += "           ,[cust_bunrui]" & vbCrLf
        sql += "           ,[syohin_id2]" & vbCrLf
        sql += "           ,[syohin_su2]" & vbCrLf
        sql += "           ,[syohin_id3]" & vbCrLf
        sql += "           ,[syohin_su3]" & vbCrLf
        sql += "           ,[cust_memo]" & vbCrLf
        sql += "           ,[non_search_flg]" & vbCrLf
        sql += "           ,[tyumonchk]" & vbCrLf
        sql += "           ,[labelchk]" & vbCrLf
        sql += "           ,[setai_cd]" & vbCrLf
        sql += "           ,[tag1]" & vbCrLf
        sql += "           ,[tag2]" & vbCrLf
        sql += "           ,[tag3]" & vbCrLf
        sql += "           ,[cust_memo2]" & vbCrLf
        sql += "           ,[orenraku_flg]" & vbCrLf
        sql += "           ,[ocomment1]" & vbCrLf
        sql += "           ,[ocomment2]" & vbCrLf
        sql += "           ,[ocomment3]" & vbCrLf
        sql += "           ,[oconnect_type]" & vbCrLf
        sql += "           ,[ohina_id]" & vbCrLf
        sql += "           ,[priority_cd]" & vbCrLf
        sql += "           ,[priority_comment]" & vbCrLf
        sql += "           ,[Customer_tel2]" & vbCrLf
        sql += "           ,[omaildata]" & vbCrLf
        sql += "           ,[dmejectflg]" & vbCrLf
        sql += "           ,[tax_kbn] FROM Customer "
        ' Only rows belonging to the source company are read, and rows whose Customer_id is 0 are
        ' left out.
        sql += "Where company_cd = @compmoto and Customer_id <> 0"

        If Ue_Update(sql, compmoto, compsaki) = False Then
            Return False
        End If

        sql = ""

        ' Deleting first and then inserting makes the target's 'ok' row a copy of the source's; if
        ' the source has no 'ok' row, the target ends up with none.
        sql = "DELETE FROM m_ctrl Where ctrl_id = 'ok' and company_cd = @compsaki"

        If Ue_Update(sql, compmoto, compsaki) = False Then
            Return False
        End If

        sql = ""

        ' Copies the source's 'ok' control row with the target company code and a fresh koshin_dt,
        ' keeping the original toroku_dt.
        sql = "INSERT INTO [dbo].[m_ctrl]" & vbCrLf
        sql += "           ([ctrl_id]" & vbCrLf
        sql += "           ,[ctrl_number]" & vbCrLf
        sql += "           ,[ctrl_koshin_flg]" & vbCrLf
        sql += "           ,[ctrl_explanation]" & vbCrLf
        sql += "           ,[toroku_dt]" & vbCrLf
        sql += "           ,[koshin_dt]" & vbCrLf
        sql += "           ,[ctrl_kbn]" & vbCrLf
        sql += "           ,[ctrl_explanation2]" & vbCrLf
        sql += "           ,[company_cd])"
        sql += "SELECT [ctrl_id]" & vbCrLf
        sql += "           ,[ctrl_number]" & vbCrLf
        sql += "           ,[ctrl_koshin_flg]" & vbCrLf
        sql += "           ,[ctrl_explanation]" & vbCrLf
        sql += "           ,[toroku_dt]" & vbCrLf
        sql += "           ,GetDate()" & vbCrLf
        sql += "           ,[ctrl_kbn]" & vbCrLf
        sql += "           ,[ctrl_explanation2]" & vbCrLf
        sql += "           ,@compsaki From m_ctrl "
        sql += "Where ctrl_id = 'ok' and company_cd = @compmoto"

        If Ue_Update(sql, compmoto, compsaki) = False Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Copies every customer category row of the source company to the target, keeping toroku_dt
    ''' and stamping koshin_dt with the server time. Existing target rows are not filtered out, so a
    ''' second run inserts the same categories again unless a constraint rejects them.
    ''' </summary>
    Private Function Cust_Bun_Copy(compmoto As String, compsaki As String) As Boolean

        Dim sql As String = ""


        sql = "INSERT INTO [dbo].[m_cust_bunrui]" & vbCrLf
        sql += "           ([company_cd]" & vbCrLf
        sql += "           ,[cust_bunrui]" & vbCrLf
        sql += "           ,[toroku_dt]" & vbCrLf
        sql += "           ,[koshin_dt]" & vbCrLf
        sql += "           )" & vbCrLf
        sql += "select @compsaki" & vbCrLf
        sql += "           ,[cust_bunrui]" & vbCrLf
        sql += "           ,[toroku_dt]" & vbCrLf
        sql += "           ,GetDate()" & vbCrLf
        sql += "            from m_cust_bunrui WHere company_cd = @compmoto"

        If Ue_Update(sql, compmoto, compsaki) = False Then
            Return False
        End If

        Return True


    End Function
    ''' <summary>
    ''' Copies every priority row, with its names and colour codes, from the source company to the
    ''' target. It sets koshin_dt to the current time and applies no filter against priorities the
    ''' target already has.
    ''' </summary>
    Private Function Cust_Priority_Copy(compmoto As String, compsaki As String) As Boolean

        Dim sql As String = ""


        sql = "INSERT INTO [dbo].[m_priority]" & vbCrLf
        sql += "           ([company_cd]" & vbCrLf
        sql += "           ,[priority_cd]" & vbCrLf
        sql += "           ,[priority_name]" & vbCrLf
        sql += "           ,[colorcd]" & vbCrLf
        sql += "           ,[colorcd2]" & vbCrLf
        sql += "           ,[toroku_dt]" & vbCrLf
        sql += "           ,[koshin_dt])" & vbCrLf
        sql += "SELECT @compsaki" & vbCrLf
        sql += "           ,[priority_cd]" & vbCrLf
        sql += "           ,[priority_name]" & vbCrLf
        sql += "           ,[colorcd]" & vbCrLf
        sql += "           ,[colorcd2]" & vbCrLf
        sql += "           ,[toroku_dt]" & vbCrLf
        sql += "           ,GetDate() From m_priority WHere company_cd = @compmoto"

        If Ue_Update(sql, compmoto, compsaki) = False Then
            Return False
        End If

        Return True


    End Function
    ''' <summary>
    ''' Copies products, then product details, from the source to the target. Each statement skips
    ''' syohin_cd values the target already has in that same table, so a rerun adds only missing
    ''' codes. For example, with source codes A, B and C and target code B, only A and C are
    ''' inserted. The detail filter checks m_syohin_detail itself, so a code with any detail row in
    ''' the target gets no further detail rows.
    ''' </summary>
    Private Function Syohin_Copy(compmoto As String, compsaki As String) As Boolean

        Dim sql As String = ""


        sql = "INSERT INTO [dbo].[m_syohin]" & vbCrLf
        sql += "           ([syohin_cd]" & vbCrLf
        sql += "           ,[syohin_name]" & vbCrLf
        sql += "           ,[syohin_kana]" & vbCrLf
        sql += "           ,[hinsyu_cd]" & vbCrLf
        sql += "           ,[keitai_cd]" & vbCrLf
        sql += "           ,[kaikyu_cd]" & vbCrLf
        sql += "           ,[tamasu_cd]" & vbCrLf
        sql += "           ,[tanka]" & vbCrLf
        sql += "           ,[toroku_dt]" & vbCrLf
        sql += "           ,[koshin_dt]" & vbCrLf
        sql += "           ,[company_cd]" & vbCrLf
        sql += "           ,[serchcd]" & vbCrLf
        sql += "           ,[juryo]" & vbCrLf
        sql += "           ,[syo_flg]" & vbCrLf
        sql += "           ,[soryo_group]" & vbCrLf
        sql += "           ,[yusen_flg]" & vbCrLf
        sql += "           ,[print_flg]" & vbCrLf
        sql += "           ,[kumiawase_flg]" & vbCrLf
        sql += "           ,[public_flg]" & vbCrLf
        sql += "           ,[postid]" & vbCrLf
        sql += "           ,[gazou]" & vbCrLf
        sql += "           ,[Kiji]" & vbCrLf
        sql += "           ,[Kiji_Memo]" & vbCrLf
        sql += "           ,[Kiji_Memo_rtf]" & vbCrLf
        sql += "           ,[Kiji_Memo_html]" & vbCrLf
        sql += "           ,[web_soryo_id]" & vbCrLf
        sql += "           ,[hanbai_jokyo]" & vbCrLf
        sql += "           ,[itiosi_flg]" & vbCrLf
        sql += "           ,[tani])" & vbCrLf
        sql += "select [syohin_cd]" & vbCrLf
        sql += "           ,[syohin_name]" & vbCrLf
        sql += "           ,[syohin_kana]" & vbCrLf
        sql += "           ,[hinsyu_cd]" & vbCrLf
        sql += "           ,[keitai_cd]" & vbCrLf
        sql += "           ,[kaikyu_cd]" & vbCrLf
        sql += "           ,[tamasu_cd]" & vbCrLf
        sql += "           ,[tanka]" & vbCrLf
        sql += "           ,[toroku_dt]" & vbCrLf
        sql += "           ,GetDate()" & vbCrLf
        sql += "           ,@compsaki" & vbCrLf
        sql += "           ,[serchcd]" & vbCrLf
        sql += "           ,[juryo]" & vbCrLf
        sql += "           ,[syo_flg]" & vbCrLf
        sql += "           ,[soryo_group]" & vbCrLf
        sql += "           ,[yusen_flg]" & vbCrLf
        sql += "           ,[print_flg]" & vbCrLf
        sql += "           ,[kumiawase_flg]" & vbCrLf
        sql += "           ,[public_flg]" & vbCrLf
        sql += "           ,[postid]" & vbCrLf
        sql += "           ,[gazou]" & vbCrLf
        sql += "           ,[Kiji]" & vbCrLf
        sql += "           ,[Kiji_Memo]" & vbCrLf
        sql += "           ,[Kiji_Memo_rtf]" & vbCrLf
        sql += "           ,[Kiji_Memo_html]" & vbCrLf
        sql += "           ,[web_soryo_id]" & vbCrLf
        sql += "           ,[hanbai_jokyo]" & vbCrLf
        sql += "           ,[itiosi_flg]" & vbCrLf
        sql += "           ,[tani] From m_syohin WHere company_cd = @compmoto and "
        ' This NOT IN subquery is what makes the product copy repeatable; without it, each run
        ' would insert every source product again.
        sql += " syohin_cd not in (select syohin_cd From m_syohin Where company_cd = @compsaki)"

        If Ue_Update(sql, compmoto, compsaki) = False Then
            Return False
        End If

        sql = ""

        sql = "INSERT INTO [dbo].[m_syohin_detail]" & vbCrLf
        sql += "           ([company_cd]" & vbCrLf
        sql += "           ,[syohin_cd]" & vbCrLf
        sql += "           ,[tani]" & vbCrLf
        sql += "           ,[juryo]" & vbCrLf
        sql += "           ,[tanka]" & vbCrLf
        sql += "           ,[suryo]" & vbCrLf
        sql += "           ,[syohin_detail_cd])" & vbCrLf
        sql += "select @compsaki" & vbCrLf
        sql += "           ,[syohin_cd]" & vbCrLf
        sql += "           ,[tani]" & vbCrLf
        sql += "           ,[juryo]" & vbCrLf
        sql += "           ,[tanka]" & vbCrLf
        sql += "           ,[suryo]" & vbCrLf
        sql += "           ,[syohin_detail_cd]"
        sql += " From m_syohin_detail WHere company_cd = @compmoto and "
        ' Filtering on the target's detail codes means a source code with several detail rows is
        ' copied either completely or, if the target already has any detail row for it, not at
        ' all.
        sql += " syohin_cd not in (select syohin_cd From m_syohin_detail Where company_cd = @compsaki)"

        If Ue_Update(sql, compmoto, compsaki) = False Then
            Return False
        End If

        Return True

    End Function
    ''' <summary>
    ''' Copies all m_hinsyu rows of the source company to the target with a fresh koshin_dt. There
    ''' is no check for codes the target already has.
    ''' </summary>
    Private Function Syohin_Bun_Copy(compmoto As String, compsaki As String) As Boolean

        Dim sql As String = ""

        sql = "INSERT INTO [dbo].[m_hinsyu]" & vbCrLf
        sql += "           ([hinsyu_cd]" & vbCrLf
        sql += "           ,[hinsyu_name]" & vbCrLf
        sql += "           ,[toroku_dt]" & vbCrLf
        sql += "           ,[koshin_dt]" & vbCrLf
        sql += "           ,[company_cd])" & vbCrLf
        sql += "select [hinsyu_cd]" & vbCrLf
        sql += "           ,[hinsyu_name]" & vbCrLf
        sql += "           ,[toroku_dt]" & vbCrLf
        sql += "           ,GetDate()" & vbCrLf
        sql += "           ,@compsaki from m_hinsyu WHere company_cd = @compmoto"

        If Ue_Update(sql, compmoto, compsaki) = False Then
            Return False
        End If

        Return True

    End Function
    ''' <summary>
    ''' Copies all m_ken_soryo rows, with their weight, group and charge columns, from the source to
    ''' the target. Only company_cd and koshin_dt change; no filter against existing target rows is
    ''' applied.
    ''' </summary>
    Private Function Ken_Soryo_Copy(compmoto As String, compsaki As String) As Boolean

        Dim sql As String = ""

        sql = "INSERT INTO [dbo].[m_ken_soryo]" & vbCrLf
        sql += "           ([company_cd]" & vbCrLf
        sql += "           ,[dentype]" & vbCrLf
        sql += "           ,[juryo]" & vbCrLf
        sql += "           ,[ken_id]" & vbCrLf
        sql += "           ,[soryo_group]" & vbCrLf
        sql += "           ,[soryo]" & vbCrLf
        sql += "           ,[toroku_dt]" & vbCrLf
        sql += "           ,[koshin_dt]" & vbCrLf
        sql += "           ,[coolsoryo]" & vbCrLf
        sql += "           ,[nissu]" & vbCrLf
        sql += "           ,[morning_nissu])" & vbCrLf
        sql += "select @compsaki" & vbCrLf
        sql += "           ,[dentype]" & vbCrLf
        sql += "           ,[juryo]" & vbCrLf
        sql += "           ,[ken_id]" & vbCrLf
        sql += "           ,[soryo_group]" & vbCrLf
        sql += "           ,[soryo]" & vbCrLf
        sql += "           ,[toroku_dt]" & vbCrLf
        sql += "           ,GetDate()" & vbCrLf
        sql += "           ,[coolsoryo]" & vbCrLf
        sql += "           ,[nissu]" & vbCrLf
        sql += "           ,[morning_nissu] from m_ken_soryo WHere company_cd = @compmoto"

        If Ue_Update(sql, compmoto, compsaki) = False Then
            Return False
        End If

        Return True
    End Function
    ''' <summary>
    ''' Copies all m_tekiyo rows, including use_flg, from the source to the target with a fresh
    ''' koshin_dt and no filter against existing target rows.
    ''' </summary>
    Private Function Tekiyo_Copy(compmoto As String, compsaki As String) As Boolean

        Dim sql As String = ""

        sql = "INSERT INTO [dbo].[m_tekiyo]" & vbCrLf
        sql += "           ([tekiyo_cd]" & vbCrLf
        sql += "           ,[tekiyo_name]" & vbCrLf
        sql += "           ,[use_flg]" & vbCrLf
        sql += "           ,[toroku_dt]" & vbCrLf
        sql += "           ,[koshin_dt]" & vbCrLf
        sql += "           ,[company_cd])" & vbCrLf
        sql += "select [tekiyo_cd]" & vbCrLf
        sql += "           ,[tekiyo_name]" & vbCrLf
        sql += "           ,[use_flg]" & vbCrLf
        sql += "           ,[toroku_dt]" & vbCrLf
        sql += "           ,GetDate()" & vbCrLf
        sql += "           ,@compsaki from m_tekiyo WHere company_cd = @compmoto"

        If Ue_Update(sql, compmoto, compsaki) = False Then
            Return False
        End If

        Return True
    End Function
    ''' <summary>
    ''' Copies the source company's Nyukin rows to the target, including the bank and account
    ''' columns, with a fresh koshin_dt.
    ''' </summary>
    Private Function Nyukin_Copy(compmoto As String, compsaki As String) As Boolean

        Dim sql As String = ""

        sql = "INSERT INTO [dbo].[Nyukin]" & vbCrLf
        sql += "           ([nyukin_cd]" & vbCrLf
        sql += "           ,[company_cd]" & vbCrLf
        sql += "           ,[nyukin_name]" & vbCrLf
        sql += "           ,[toroku_dt]" & vbCrLf
        sql += "           ,[koshin_dt]" & vbCrLf
        sql += "           ,[nyukin_jotai]" & vbCrLf
        sql += "           ,[nyukin_syoki]" & vbCrLf
        sql += "           ,[bank_name]" & vbCrLf
        sql += "           ,[bank_branch_name]" & vbCrLf
        sql += "           ,[account_kind]" & vbCrLf
        sql += "           ,[account_no]" & vbCrLf
        sql += "           ,[account_name]" & vbCrLf
        sql += "           ,[web_siharai])" & vbCrLf
        sql += "select [nyukin_cd]" & vbCrLf
        sql += "           ,@compsaki" & vbCrLf
        sql += "           ,[nyukin_name]" & vbCrLf
        sql += "           ,[toroku_dt]" & vbCrLf
        sql += "           ,GetDate()" & vbCrLf
        sql += "           ,[nyukin_jotai]" & vbCrLf
        sql += "           ,[nyukin_syoki]" & vbCrLf
        sql += "           ,[bank_name]" & vbCrLf
        sql += "           ,[bank_branch_name]" & vbCrLf
        sql += "           ,[account_kind]" & vbCrLf
        sql += "           ,[account_no]" & vbCrLf
        sql += "           ,[account_name]" & vbCrLf
        ' Rows whose nyukin_cd is one of the five literal codes listed are left out; only the
        ' other codes are copied.
        sql += "           ,[web_siharai] from nyukin WHere nyukin_cd not in ('001','002','003','004','005') and company_cd = @compmoto"

        If Ue_Update(sql, compmoto, compsaki) = False Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' While customer copy is checked, customer categories and priorities are forced on and
    ''' disabled, so they cannot be unchecked and Button1_Click copies them first. Unchecking
    ''' customers re-enables both boxes but leaves them checked.
    ''' </summary>
    Private Sub chk_cust_CheckedChanged(sender As Object, e As EventArgs) Handles chk_cust.CheckedChanged

        If chk_cust.Checked = True Then
            chk_cust_bun.Checked = True
            chk_priority.Checked = True
            chk_cust_bun.Enabled = False
            chk_priority.Enabled = False
        Else
            chk_cust_bun.Enabled = True
            chk_priority.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Same coupling for products: checking chk_syohin forces product categories and ken soryo on
    ''' and locks them. Unchecking it unlocks them without clearing their checks.
    ''' </summary>
    Private Sub chk_syohin_CheckedChanged(sender As Object, e As EventArgs) Handles chk_syohin.CheckedChanged

        If chk_syohin.Checked = True Then
            chk_syo_bun.Checked = True
            chk_ken_soryo.Checked = True
            chk_syo_bun.Enabled = False
            chk_ken_soryo.Enabled = False
        Else
            chk_syo_bun.Enabled = True
            chk_ken_soryo.Enabled = True
        End If

    End Sub

End Class
