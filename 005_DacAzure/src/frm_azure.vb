' Lets a user view and change the service tier of the TAKUHAI2008 Azure SQL database after passing
' a login dialog. On load the form reads the database size and current plan into labels through
' ue_getPlan, then selects the first edition, which fills the service list. The change button
' builds an ALTER DATABASE statement from the two combo boxes, runs it with credentials from
' My.Settings, and rereads the plan. The size held in idc_dbsize decides whether a move to Basic
' is allowed.
Imports cmn.cmnModule
Imports System.Data.SqlClient
Public Class frm_azure
    ''' <summary>
    ''' Database size in MB, set by ue_getPlan. It stays Decimal.MaxValue from the start of each read until that read succeeds.
    ''' </summary>
    Dim idc_dbsize As Decimal = 0

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles cb_change.Click
        ue_changePlan()
    End Sub

    ''' <summary>
    ''' Picks one ALTER DATABASE statement by edition and service index, runs it on its own
    ''' connection, and refreshes the labels only when the statement succeeds.
    ''' </summary>
    Private Sub ue_changePlan()

        Dim sql As String = "ALTER DATABASE TAKUHAI2008 MODIFY ( EDITION = 'Basic',  MAXSIZE= '2GB' ,  SERVICE_OBJECTIVE= 'Basic' )  "

        If cmb_edition.SelectedIndex = 0 Then
            ' The limit is in MB: a database of 1500 MB may move to Basic, while 2500 MB is
            ' refused. After a failed size read idc_dbsize is Decimal.MaxValue, so Basic is
            ' refused then too.
            If idc_dbsize > 2000 Then
                MessageBox.Show("データベースサイズが２GB以上のため、BASICに変更することはできません")
                Exit Sub
            End If
            sql = "ALTER DATABASE TAKUHAI2008 MODIFY ( EDITION = 'Basic',  MAXSIZE= 2GB ,  SERVICE_OBJECTIVE= 'Basic' )  "
        Else
            ' These indexes follow the order in which cmb_edition_SelectedIndexChanged adds S0 to
            ' S3 to the service list.
            Select Case cmb_searvice.SelectedIndex
                Case 0
                    sql = "ALTER DATABASE TAKUHAI2008 MODIFY ( EDITION = 'Standard',  MAXSIZE= 250GB ,  SERVICE_OBJECTIVE= 'S0' )  "
                Case 1
                    sql = "ALTER DATABASE TAKUHAI2008 MODIFY ( EDITION = 'Standard',  MAXSIZE= 250GB ,  SERVICE_OBJECTIVE= 'S1' )  "
                Case 2
                    sql = "ALTER DATABASE TAKUHAI2008 MODIFY ( EDITION = 'Standard',  MAXSIZE= 250GB ,  SERVICE_OBJECTIVE= 'S2' )  "
                Case 3
                    sql = "ALTER DATABASE TAKUHAI2008 MODIFY ( EDITION = 'Standard',  MAXSIZE= 250GB ,  SERVICE_OBJECTIVE= 'S3' )  "
            End Select

        End If

        Dim builder = New SqlConnectionStringBuilder
        builder.DataSource = My.Settings.servername
        builder.UserID = My.Settings.userid
        builder.Password = My.Settings.password
        builder.InitialCatalog = "TAKUHAI2008"
        Dim connectionString = builder.ToString()

        'command
        Using connection As New SqlClient.SqlConnection(connectionString)
            Try
                connection.Open()
                Using command As New SqlCommand()
                    command.CommandText = sql
                    command.Connection = connection
                    command.ExecuteNonQuery()
                    command.Dispose()
                End Using
            Catch ex As Exception
                MessageBox.Show("変更に失敗しました。" & vbCrLf & ex.Message)
                ' Leaving here still disposes the connection through the enclosing Using block,
                ' and the success message and refresh are skipped.
                Exit Sub
            End Try
        End Using
        MessageBox.Show("完了しました。")
        ' Rereads the size and plan so the labels show the tier that was just applied.
        ue_getPlan()
    End Sub
    Private Sub ue_getPlan()

        Dim builder = New SqlConnectionStringBuilder
        builder.DataSource = My.Settings.servername
        builder.UserID = My.Settings.userid
        builder.Password = My.Settings.password
        builder.InitialCatalog = "TAKUHAI2008"
        Dim connectionString = builder.ToString()

        ' Set before connecting, so an open failure caught by the outer Try also leaves this value
        ' in place.
        idc_dbsize = Decimal.MaxValue
        Try


            'command
            Using connection As New SqlClient.SqlConnection(connectionString)
                connection.Open()
                ' Query errors are swallowed here, so a failed size query still lets the plan
                ' query below run. Connection failures go to the outer handler instead.
                Try
                    Using command As New SqlCommand()

                        ' Reserved pages are 8 KB each, so dividing by 1024 gives MB. For example,
                        ' 256,000 pages × 8 / 1024 = 2000 MB.
                        command.CommandText = "SELECT SUM(reserved_page_count)*8.0/1024 as dbsize FROM sys.dm_db_partition_stats"
                        command.Connection = connection


                        Using dataReader As SqlDataReader = command.ExecuteReader()
                            If dataReader.HasRows Then
                                ' SUM without GROUP BY returns one row, so the loop sets the size
                                ' and label once.
                                While dataReader.Read()
                                    idc_dbsize = CDec(BlankCheckValue(dataReader("dbsize"), TypeS.Num).ToString)
                                    lbl_dbsize.Text = BlankCheckValue(dataReader("dbsize"), TypeS.Str).ToString & "MB"
                                End While
                            End If
                        End Using

                    End Using
                Catch ex As Exception

                End Try

                If connection.State = ConnectionState.Open Then
                    connection.Close()
                End If

                connection.Dispose()
            End Using

            'command
            Using connection As New SqlClient.SqlConnection(connectionString)
                connection.Open()
                Try
                    Using command As New SqlCommand()

                        command.CommandText = "select DATABASEPROPERTYEX('TAKUHAI2008','Edition') as aedition,DATABASEPROPERTYEX('TAKUHAI2008','ServiceObjective') as aservice"
                        command.Connection = connection


                        Using dataReader As SqlDataReader = command.ExecuteReader()
                            If dataReader.HasRows Then
                                While dataReader.Read()
                                    lbl_nowPlan.Text = BlankCheckValue(dataReader("aedition"), TypeS.Str).ToString & "　" & BlankCheckValue(dataReader("aservice"), TypeS.Str).ToString
                                End While
                            End If
                        End Using

                    End Using
                Catch ex As Exception

                End Try

                If connection.State = ConnectionState.Open Then
                    connection.Close()
                End If

                connection.Dispose()
            End Using
        Catch ex As Exception
            ' Only failures to open either connection reach this message; query failures are
            ' silent.
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    Private Sub cmb_edition_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_edition.SelectedIndexChanged


        ' The service list is rebuilt on every edition change, so its indexes always match the
        ' Case branches in ue_changePlan.
        cmb_searvice.Items.Clear()

        If cmb_edition.SelectedIndex = 0 Then
            'Basicの場合
            cmb_searvice.Items.AddRange({"Basic ( ¥576.75/月～ )"})
        Else
            cmb_searvice.Items.AddRange({"S0( ¥1, 730.25 / 月～ )", "S1( ¥3, 460.49 / 月～ )", "S2( ¥8, 666.41 / 月～ )", "S3( ¥17, 317.64 / 月～ )"})
        End If
        ' Selecting the first entry keeps the service box from staying empty after the list is
        ' refilled.
        cmb_searvice.SelectedIndex = 0
    End Sub

    Private Sub frm_azure_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim login As New login
        login.ShowDialog()

        ' When the login dialog does not set ib_rt to True, the form closes before any database
        ' access.
        If login.ib_rt = False Then
            Me.Close()
            Exit Sub
        End If
        '初期化
        ue_getPlan()
        ' Setting the index raises cmb_edition_SelectedIndexChanged, which fills the service list
        ' with the Basic option.
        cmb_edition.SelectedIndex = 0
    End Sub
End Class
