' Transfers one document type's records to another document type for a company chosen by the user.
' Form1_Load fills a company combo and the parallel code list CompListMoto. It then loads that
' company's visible document types into a source combo and a destination combo, each with its own
' code list. Each combo index maps to the same position in its list. Button1 opens the shared
' connection sqlcon and keeps its transaction in sqltx, so Ue_Update can run two UPDATEs in it and
' commit them together.
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Public Class Form1
    Private constr As String = My.Settings.ConnectionString
    Private sqlcon As New SqlConnection(constr)
    Private sqltx As SqlTransaction
    Private CompListMoto As New List(Of String)
    Private DenpListMoto As New List(Of String)
    Private DenpListSaki As New List(Of String)
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        Me.Close()

    End Sub
    ''' <summary>
    ''' Runs one parameterized statement on the shared connection and transaction, so Button1_Click
    ''' must open sqlcon and set sqltx first. On any error it shows the SQL, rolls the transaction
    ''' back and returns False, and the caller must not commit.
    ''' </summary>
    Private Function Ue_Update(ByVal sql As String, ByVal ParamArray prms() As SqlParameter) As Boolean

        Try
            Dim cmd = New SqlClient.SqlCommand(sql, sqlcon)
            cmd.Transaction = sqltx
            cmd.Parameters.AddRange(prms)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show("処理に失敗しました。" + vbCrLf + ex.Message + vbCrLf & sql)
            sqltx.Rollback()
            Return False
        End Try

        Return True

    End Function
    ''' <summary>
    ''' Appends each company row to CompListMoto and cmb_kanrisya in the same order, so combo index
    ''' i maps to CompListMoto(i). Nothing is cleared first, and only Form1_Load calls it.
    ''' </summary>
    Private Function ue_queryComp(ByVal sql) As Boolean

        Try
            Using sqlcon_x As New SqlConnection(constr)

                sqlcon.Open()

                Using cmd As New SqlClient.SqlCommand

                    cmd.Connection = sqlcon
                    cmd.CommandText = sql


                    Using DataReader1 As SqlDataReader = cmd.ExecuteReader()

                        If DataReader1.HasRows = True Then
                            Do While (DataReader1.Read)

                                CompListMoto.Add(DataReader1("company_cd"))

                                cmb_kanrisya.Items.Add(DataReader1("company_name"))


                            Loop

                            ' Runs only when rows exist. With no rows SelectedIndex stays -1,
                            ' which Form1_Load checks before querying document types.
                            cmb_kanrisya.SelectedIndex = 0

                        End If

                    End Using

                End Using

            End Using

        Catch ex As Exception

            If sqlcon.State = ConnectionState.Open Then

                sqlcon.Close()

            End If

            MessageBox.Show("処理に失敗しました。" + vbCrLf + ex.Message + vbCrLf & sql)

            Return False

        End Try

        ' Closing the shared connection lets the next operation call Open again, because
        ' SqlConnection.Open throws on a connection that is already open.
        If sqlcon.State = ConnectionState.Open Then

            sqlcon.Close()

        End If

        Return True

    End Function
    ''' <summary>
    ''' Clears both lists and combos first, so reloading for another company replaces the entries
    ''' instead of adding to them. The same rows fill the source and destination sides. For example,
    ''' rows (A, name1) and (B, name2) give both lists [A, B], and choosing index 1 in cmb_densaki
    ''' selects code B.
    ''' </summary>
    Private Function ue_queryDenp(ByVal sql As String, ByVal ParamArray prms() As SqlParameter) As Boolean

        DenpListMoto.Clear()
        DenpListSaki.Clear()

        cmb_densaki.Items.Clear()
        cmb_denmoto.Items.Clear()

        Try
            Using sqlcon_x As New SqlConnection(constr)

                sqlcon.Open()

                Using cmd As New SqlClient.SqlCommand

                    cmd.Connection = sqlcon
                    cmd.CommandText = sql
                    cmd.Parameters.AddRange(prms)


                    Using DataReader1 As SqlDataReader = cmd.ExecuteReader()

                        If DataReader1.HasRows = True Then
                            Do While (DataReader1.Read)

                                DenpListMoto.Add(DataReader1("dentype"))
                                DenpListSaki.Add(DataReader1("dentype"))

                                cmb_denmoto.Items.Add(DataReader1("denname"))
                                cmb_densaki.Items.Add(DataReader1("denname"))

                            Loop

                            cmb_denmoto.SelectedIndex = 0
                            cmb_densaki.SelectedIndex = 0

                        End If

                    End Using

                End Using

            End Using

        Catch ex As Exception

            If sqlcon.State = ConnectionState.Open Then

                sqlcon.Close()

            End If

            MessageBox.Show("処理に失敗しました。" + vbCrLf + ex.Message + vbCrLf & sql)

            Return False

        End Try

        If sqlcon.State = ConnectionState.Open Then

            sqlcon.Close()

        End If

        Return True

    End Function
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim CompCD As String
        Dim DentypeMoto As String
        Dim DentypeSaki As String

        ' Any combo at -1 means there is nothing to map to a code, so the method stops before
        ' touching the database.
        If cmb_kanrisya.SelectedIndex < 0 OrElse cmb_denmoto.SelectedIndex < 0 OrElse cmb_densaki.SelectedIndex < 0 Then
            Exit Sub
        End If
        CompCD = CompListMoto(cmb_kanrisya.SelectedIndex)
        DentypeMoto = DenpListMoto(cmb_denmoto.SelectedIndex)
        DentypeSaki = DenpListSaki(cmb_densaki.SelectedIndex)


        Using sqlcon_x As New SqlConnection(constr)

            sqlcon.Open()

            ' The transaction goes into the field so that Ue_Update can attach its commands to it.
            sqltx = sqlcon.BeginTransaction

            Try




                Dim S_sql As String = ""


                S_sql = "Update buy_detail set dentype = @dentype_saki " &
                        "Where company_cd = @company_cd and dentype = @dentype_moto"

                ' Both UPDATEs use the same three values. For company C1 with source 01 and
                ' destination 02, rows with company C1 and dentype 01 become 02. If this call
                ' fails, Ue_Update has already rolled back, so the method leaves without
                ' committing, and Finally still closes the connection.
                If Ue_Update(S_sql, New SqlParameter("@dentype_saki", DentypeSaki), New SqlParameter("@company_cd", CompCD), New SqlParameter("@dentype_moto", DentypeMoto)) = False Then

                    Exit Sub

                End If

                Try

                    S_sql = "Update m_ken_soryo set dentype = @dentype_saki " &
                        "Where company_cd = @company_cd and dentype = @dentype_moto"

                    If Ue_Update(S_sql, New SqlParameter("@dentype_saki", DentypeSaki), New SqlParameter("@company_cd", CompCD), New SqlParameter("@dentype_moto", DentypeMoto)) = False Then

                        Exit Sub

                    End If


                Catch ex As Exception

                End Try

                ' The commit is reached only when both updates succeed, so the two tables change
                ' together or not at all.
                sqltx.Commit()

            Catch ex As Exception

                If sqlcon.State = ConnectionState.Open Then

                    sqlcon.Close()

                End If

                MessageBox.Show("処理に失敗しました。" + vbCrLf + ex.Message)
                Exit Sub

            Finally

                ' This runs on every exit from the Try, including the Exit Sub paths, so the
                ' shared connection is never left open.
                If sqlcon.State = ConnectionState.Open Then

                    sqlcon.Close()

                End If

            End Try

            If sqlcon.State = ConnectionState.Open Then

                sqlcon.Close()

            End If

        End Using

        ' Success is reported only when the method gets past the Using block, because every
        ' failure path leaves earlier with Exit Sub.
        MessageBox.Show("完了しました。")

    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load

        ue_queryComp("select company_cd , Company_name From m_company")

        ' This runs only when m_company returned at least one row, so SelectedIndex is 0 and not -1.
        If cmb_kanrisya.SelectedIndex >= 0 Then
            ue_queryDenp("select dentype, denname from dentype " &
                       "Where company_cd = @company_cd and " &
                       "hyoji_flg = '1' " &
                       "Order By dentype", New SqlParameter("@company_cd", CompListMoto(cmb_kanrisya.SelectedIndex)))
        End If

        ' The handler is attached only after loading. As a result, setting SelectedIndex to 0
        ' inside ue_queryComp does not start a second document-type query.
        AddHandler cmb_kanrisya.SelectedIndexChanged, AddressOf cmb_kanrisya_SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Reloads both document-type combos for the newly chosen company, using the code at the same
    ''' index in CompListMoto.
    ''' </summary>
    Private Sub cmb_kanrisya_SelectedIndexChanged(sender As Object, e As EventArgs)


        ue_queryDenp("select dentype, denname from dentype " &
                   "Where company_cd = @company_cd and " &
                   "hyoji_flg = '1' " &
                   "Order By dentype", New SqlParameter("@company_cd", CompListMoto(cmb_kanrisya.SelectedIndex)))

    End Sub
End Class
