' Console tool that moves the TAKUHAI2008 database between the local SQL Server instance .\SYNEMEX
' and an Azure SQL server, in either direction, with each step also runnable on its own from the
' menu. Toward Azure, the local data goes into a dated .bacpac on the Desktop through
' DacServices.ExportBacpac and then into Azure with ImportBacpac. After that, seven fixed logins
' and users are recreated, and the local service is stopped and disabled. Back to this PC, the
' service is re-enabled and started, a native backup is taken, Azure is exported to its own dated
' .bacpac and imported locally into files under the application's DB folder, and the Azure copy
' can then be dropped. Steps that touch Azure build their connection from My.Settings after a
' login dialog returns ib_rt True, while local steps use the fixed sa connection. Each step
' records the active target through SetIniFile keys in the database section, and two module fields
' carry results out of Subs and event handlers.
Imports System.Data.SqlClient
Imports System.IO
Imports Microsoft.SqlServer.Dac
Imports System.Management
Imports Microsoft.Win32
Imports System.ServiceProcess
Imports System.Windows.Forms
Imports [Public].Dac.Samples
Imports cmn
Imports RegistX

Module startModule

    ''' <summary>
    ''' Set True only at the very end of Ue_createUser and reset to False at its start, so a
    ''' cancelled login dialog or an exception leaves it False; AZUREEXE reads it because
    ''' Ue_createUser is a Sub and returns nothing.
    ''' </summary>
    Private mb_userCreated As Boolean = False
    ''' <summary>
    ''' Cleared by BackupNow just before the BACKUP statement runs and set by SqlConnect_InfoMassage
    ''' when a message above severity 10 arrives, so BackupNow can see errors that came as events
    ''' rather than exceptions.
    ''' </summary>
    Private mb_backupError As Boolean = False

    ''' <summary>
    ''' Each menu level reads one line and compares it as an exact string, so input with spaces or
    ''' any unlisted number matches no Case and falls through to the final ReadKey. Choice 1
    ''' migrates to Azure, 2 migrates back into this PC, and 3 opens frm_azure for a plan change.
    ''' </summary>
    Sub Main()
        Console.BackgroundColor = ConsoleColor.Gray
        Console.ForegroundColor = ConsoleColor.White
        Console.WriteLine("処理を選択してください。")
        Console.BackgroundColor = ConsoleColor.Black
        Console.WriteLine("1.Azureにデータを移行する")
        Console.WriteLine("2.自分のパソコン内にデータを移行する")
        Console.WriteLine("3.AZUREプラン変更")
        Dim strConsoleIn As String = Console.ReadLine
        Select Case strConsoleIn
            Case "1"
                Console.WriteLine("" + vbCrLf)
                Console.WriteLine("" + vbCrLf)
                Console.BackgroundColor = ConsoleColor.Gray
                Console.ForegroundColor = ConsoleColor.White
                Console.WriteLine("Azureにデータを移行するが選択されました。")
                Console.WriteLine("処理の実行方法を選択してください。")
                Console.BackgroundColor = ConsoleColor.Black

                Console.WriteLine("1.一括で処理を実行する")
                Console.WriteLine("2.個別に処理を実行する")
                strConsoleIn = Console.ReadLine

                Select Case strConsoleIn
                    ' The batch path runs the whole chain through AZUREEXE, which prints its own
                    ' completion banner.
                    Case "1"
                        'サーバー側のサーバー化の準備
                        AZUREEXE()

                    Case "2"
                        'サーバー側のサーバー化の準備
                        Console.WriteLine("" + vbCrLf)
                        Console.WriteLine("" + vbCrLf)
                        Console.BackgroundColor = ConsoleColor.Gray
                        Console.ForegroundColor = ConsoleColor.White
                        Console.WriteLine("個別に処理を実行するが選択されました。")
                        Console.WriteLine("処理の実行方法を選択してください。")
                        Console.BackgroundColor = ConsoleColor.Black
                        Console.WriteLine("1.ローカルサーバーのサーバー化の準備")
                        Console.WriteLine("2.ローカルサーバーのデータの出力")
                        Console.WriteLine("3.AZUREにデータをインポート")
                        Console.WriteLine("4.AZUREの既存ユーザーの削除")
                        Console.WriteLine("5.AZUREにユーザーを追加")
                        Console.WriteLine("6.ローカルサーバーのサービスの停止")
                        strConsoleIn = Console.ReadLine
                        ' Only one step runs per program start; running the whole sequence this
                        ' way means restarting the program for each step in the right order.
                        Select Case strConsoleIn
                            Case "1"
                                ue_ServerSQL()
                            Case "2"
                                ue_LocalExport()
                            Case "3"
                                ue_AzureImport()
                            Case "4"
                                Ue_dropUser()
                            Case "5"
                                Ue_createUser()
                            Case "6"
                                Ue_StopService()
                        End Select
                        ' This completion banner is printed whatever the chosen step did, and also
                        ' when the input matched none of the six choices.
                        Console.BackgroundColor = ConsoleColor.Blue
                        Console.ForegroundColor = ConsoleColor.White
                        Console.WriteLine("完了しました。")
                        Console.BackgroundColor = ConsoleColor.Black
                End Select
            Case "2"
                Console.WriteLine("" + vbCrLf)
                Console.WriteLine("" + vbCrLf)
                Console.BackgroundColor = ConsoleColor.Gray
                Console.ForegroundColor = ConsoleColor.White
                Console.WriteLine("自分のパソコン内にデータを移行するが選択されました。")
                Console.WriteLine("処理の実行方法を選択してください。")
                Console.BackgroundColor = ConsoleColor.Black

                Console.WriteLine("1.一括で処理を実行する")
                Console.WriteLine("2.個別に処理を実行する")
                strConsoleIn = Console.ReadLine

                Select Case strConsoleIn
                    Case "1"
                        ' The Azure database is offered for deletion only when every step of
                        ' LocalExe succeeded; on failure Main returns at once and skips the
                        ' closing ReadKey.
                        If LocalExe() = False Then
                            Exit Sub
                        Else
                            ue_ConsoleDrop()
                        End If
                    Case "2"
                        'サーバー側のサーバー化の準備
                        Console.WriteLine("" + vbCrLf)
                        Console.WriteLine("" + vbCrLf)
                        Console.BackgroundColor = ConsoleColor.Gray
                        Console.ForegroundColor = ConsoleColor.White
                        Console.WriteLine("個別に処理を実行するが選択されました。")
                        Console.WriteLine("処理の実行方法を選択してください。")
                        Console.BackgroundColor = ConsoleColor.Black
                        Console.WriteLine("1.サービスの開始")
                        Console.WriteLine("2.バックアップの開始")
                        Console.WriteLine("3.Azureよりデータを書き出し")
                        Console.WriteLine("4.自分の端末にデータを移行")
                        Console.WriteLine("5.Azureデータの削除")
                        strConsoleIn = Console.ReadLine
                        ' Same individual-step pattern as above; choice 5 goes through the same
                        ' two confirmations as the batch path.
                        Select Case strConsoleIn
                            Case "1"
                                Ue_starService()
                            Case "2"
                                Ue_BackUP()
                            Case "3"

                                ue_AzureExport()
                            Case "4"
                                ue_LocalImport()
                            Case "5"
                                ue_ConsoleDrop()
                        End Select
                        Console.BackgroundColor = ConsoleColor.Blue
                        Console.ForegroundColor = ConsoleColor.White
                        Console.WriteLine("完了しました。")
                        Console.BackgroundColor = ConsoleColor.Black
                End Select
            Case "3"
                ' The form is shown modally and disposed afterwards, because a form shown with
                ' ShowDialog is not disposed when it closes.
                Dim frm As New frm_azure
                frm.ShowDialog()
                frm.Dispose()
        End Select
        Console.BackgroundColor = ConsoleColor.Black
        ' Keeps the console window open until a key is pressed.
        Console.ReadKey()
    End Sub

    ''' <summary>
    ''' Asks twice; only the exact answer 9 both times reaches ue_dropDataBase, and any other input,
    ''' including an empty line, leaves the Azure database untouched.
    ''' </summary>
    Private Sub ue_ConsoleDrop()
        Console.WriteLine("" + vbCrLf)
        Console.WriteLine("" + vbCrLf)
        Console.BackgroundColor = ConsoleColor.Red
        Console.ForegroundColor = ConsoleColor.White
        Console.WriteLine("宅配管理を起動して、データが問題なく取込ができたか確認してください。")
        Console.WriteLine("Azureのデータを削除しますがよろしいですか？")
        Console.BackgroundColor = ConsoleColor.Black
        Console.WriteLine("9.はい")
        Console.WriteLine("1.いいえ")
        Dim strConsoleit As String = Console.ReadLine
        If strConsoleit <> "9" Then Exit Sub

        Console.BackgroundColor = ConsoleColor.Red
        Console.ForegroundColor = ConsoleColor.White
        Console.WriteLine("本当に削除しますがよろしいですか？")
        Console.BackgroundColor = ConsoleColor.Black
        Console.WriteLine("9.はい")
        Console.WriteLine("1.いいえ")
        strConsoleit = Console.ReadLine
        If strConsoleit = "9" Then
            ' ue_dropDataBase shows the login dialog again, and the completion banner appears only
            ' when the drop returned True.
            If ue_dropDataBase() = True Then
                Console.BackgroundColor = ConsoleColor.Blue
                Console.ForegroundColor = ConsoleColor.White
                Console.WriteLine("完了しました。")
            End If
        End If


    End Sub


#Region "メインプロセス Azureの切り替え"
    'Azureの準備 既定のやり方だった場合使用する処理
    Private Sub AZUREEXE()
        ' An exception thrown by ue_ServerSQL or ue_LocalExport is not caught here and propagates
        ' out through Main; only the import and user steps can end the chain early by returning a
        ' failure.
        Console.BackgroundColor = ConsoleColor.DarkGray
        Console.ForegroundColor = ConsoleColor.White
        Console.WriteLine("ローカルサーバーのサーバー化の準備をしています。")
        ' The steps run in this order: procedures are dropped before the
        ' export, the bacpac is exported before the import, and the database is imported before
        ' users are added. The local service is stopped last, and only after the import and the
        ' user creation succeed. ue_AzureImport and Ue_createUser
        ' each show the login dialog.
        ue_ServerSQL()
        Console.BackgroundColor = ConsoleColor.DarkGreen
        Console.ForegroundColor = ConsoleColor.White
        Console.WriteLine("ローカルサーバーのサーバー化の準備が完了しました。")
        Console.BackgroundColor = ConsoleColor.Black
        'Local側の処理
        Console.BackgroundColor = ConsoleColor.DarkGray
        Console.ForegroundColor = ConsoleColor.White
        Console.WriteLine("ローカルサーバーのデータを出力しています。")
        Console.BackgroundColor = ConsoleColor.Black
        ' The Boolean result is not checked; ue_LocalExport returns True whenever ExportBacpac
        ' returns normally.
        ue_LocalExport()
        Console.BackgroundColor = ConsoleColor.DarkGreen
        Console.ForegroundColor = ConsoleColor.White
        Console.WriteLine("ローカルサーバーのデータの出力が完了しました。")
        Console.BackgroundColor = ConsoleColor.Black
        'Azureの管理画面
        Console.BackgroundColor = ConsoleColor.DarkGray
        Console.ForegroundColor = ConsoleColor.White
        Console.WriteLine("AZUREにデータをインポートしています。")
        Console.BackgroundColor = ConsoleColor.Black
        ' When the import returns False, the user step is never reached, so the Azure logins are
        ' left as they were and the local service keeps running.
        If ue_AzureImport() = False Then
            Exit Sub
        End If
        Console.BackgroundColor = ConsoleColor.DarkGreen
        Console.ForegroundColor = ConsoleColor.White
        Console.WriteLine("AZUREにデータのインポートが完了しました。")
        Console.BackgroundColor = ConsoleColor.Black
        Console.BackgroundColor = ConsoleColor.DarkGray
        Console.ForegroundColor = ConsoleColor.White
        Console.WriteLine("AZUREにユーザーを追加しています。")
        Console.BackgroundColor = ConsoleColor.Black
        Ue_createUser()
        ' Ue_createUser reports its outcome only through mb_userCreated, which stays False when
        ' its login dialog was cancelled; the local service is then left running.
        If mb_userCreated = False Then
            Exit Sub
        End If
        Console.BackgroundColor = ConsoleColor.DarkGreen
        Console.ForegroundColor = ConsoleColor.White
        Console.WriteLine("AZUREにユーザーの追加が完了しました。")
        Console.BackgroundColor = ConsoleColor.Black
        Console.BackgroundColor = ConsoleColor.DarkGray
        Console.ForegroundColor = ConsoleColor.White
        Console.WriteLine("ローカルサーバーのサービスを停止します。")
        Console.BackgroundColor = ConsoleColor.Black
        ' Ue_StopService shows its own errors in a message box and returns normally, so the
        ' stopped message below is printed even when stopping failed.
        Ue_StopService()
        Console.BackgroundColor = ConsoleColor.DarkGreen
        Console.ForegroundColor = ConsoleColor.White
        Console.WriteLine("ローカルサーバーのサービスを停止しました。")
        Console.BackgroundColor = ConsoleColor.Black
        Console.BackgroundColor = ConsoleColor.Blue
        Console.ForegroundColor = ConsoleColor.White
        Console.WriteLine("完了しました。")
        Console.BackgroundColor = ConsoleColor.Black
    End Sub

    ''' <summary>
    ''' Runs start service, backup, Azure export and local import in that order and returns False at
    ''' the first failing step after a red message, so no later step runs. Ue_starService has no
    ''' result, so its failures only show in its message box and the chain continues.
    ''' </summary>
    Private Function LocalExe() As Boolean
        Console.BackgroundColor = ConsoleColor.DarkGray
        Console.ForegroundColor = ConsoleColor.White
        Console.WriteLine("サービスを開始しています。")
        Ue_starService()
        Console.BackgroundColor = ConsoleColor.DarkGreen
        Console.ForegroundColor = ConsoleColor.White
        Console.WriteLine("サービスを開始しました。")
        Console.BackgroundColor = ConsoleColor.Black

        Console.BackgroundColor = ConsoleColor.DarkGray
        Console.ForegroundColor = ConsoleColor.White
        Console.WriteLine("バックアップを開始します。")
        ' Ue_BackUP returns False both when the save dialog is cancelled and when the backup
        ' fails, so both cases print the backup failure line.
        If Ue_BackUP() = False Then
            Console.BackgroundColor = ConsoleColor.Red
            Console.ForegroundColor = ConsoleColor.White
            Console.WriteLine("バックアップに失敗しました。")
            Console.BackgroundColor = ConsoleColor.Black
            Return False
        End If
        Console.BackgroundColor = ConsoleColor.DarkGreen
        Console.ForegroundColor = ConsoleColor.White
        Console.WriteLine("バックアップが終了しました。")
        Console.BackgroundColor = ConsoleColor.Black

        Console.BackgroundColor = ConsoleColor.DarkGray
        Console.ForegroundColor = ConsoleColor.White
        Console.WriteLine("Azureよりデータを書き出しします。")
        Console.BackgroundColor = ConsoleColor.Black
        ' The export writes the AZURE-dated bacpac that ue_LocalImport reads next; both build the
        ' name from DateTime.Today, so if the day changes between them the import looks for a file
        ' that was not written.
        If ue_AzureExport() = False Then
            Console.BackgroundColor = ConsoleColor.Red
            Console.ForegroundColor = ConsoleColor.White
            Console.WriteLine("Azureよりデータの書き出しに失敗しました。")
            Console.BackgroundColor = ConsoleColor.Black
            Return False
        End If
        Console.BackgroundColor = ConsoleColor.DarkGreen
        Console.ForegroundColor = ConsoleColor.White
        Console.WriteLine("Azureよりデータを書き出しました。")
        Console.BackgroundColor = ConsoleColor.Black

        Console.BackgroundColor = ConsoleColor.DarkGray
        Console.ForegroundColor = ConsoleColor.White
        Console.WriteLine("自分の端末にデータを移行します。")
        Console.BackgroundColor = ConsoleColor.Black
        If ue_LocalImport() = False Then
            Console.BackgroundColor = ConsoleColor.Red
            Console.ForegroundColor = ConsoleColor.White
            Console.WriteLine("自分の端末のデータ移行に失敗しました。")
            Console.BackgroundColor = ConsoleColor.Black
            Return False
        End If
        Console.BackgroundColor = ConsoleColor.DarkGreen
        Console.ForegroundColor = ConsoleColor.White
        Console.WriteLine("自分の端末にデータ移行が完了しました。")
        Console.BackgroundColor = ConsoleColor.Black


        Console.BackgroundColor = ConsoleColor.Blue
        Console.ForegroundColor = ConsoleColor.White
        Console.WriteLine("完了しました。")
        Console.BackgroundColor = ConsoleColor.Black
        Return True

    End Function

#End Region

#Region "メイン処理"
#Region "Account切り替え"

    'ローカル環境から　ローカル環境のBacpacファイルを出力する
    Private Function ue_LocalExport() As Boolean
        '操作対象のサーバ、データベースを指定する
        Dim dbcsb As New SqlConnectionStringBuilder()
        ' Connects as sa to the named instance .\SYNEMEX and exports TAKUHAI2008 to the Desktop as
        ' TAKUHAI plus yyyyMMdd plus .bacpac; ue_AzureImport rebuilds the same path from
        ' DateTime.Today, so both steps must run on the same calendar day.
        dbcsb.DataSource = ".\SYNEMEX"
        dbcsb.UserID = "sa"
        dbcsb.Password = "<SA_PASSWORD>"
        dbcsb.InitialCatalog = "TAKUHAI2008"
        Dim connectionString As String = dbcsb.ToString()

        '出力先Bacpacファイル (デスクトップの現在日付) を指定する
        Dim bacpacFilePath As String = System.IO.Path.Combine(
            System.Environment.GetFolderPath(
            System.Environment.SpecialFolder.Desktop), "TAKUHAI" + DateTime.Today.ToString("yyyyMMdd") + ".bacpac")


        '対象データベースを指定する
        Dim dataBaseName As String = "TAKUHAI2008"

        ' The Message and ProgressChanged handlers echo DacFx progress to the console with a time
        ' stamp while the blocking export runs.
        Dim dacServices As New DacServices(connectionString)
        AddHandler dacServices.Message, AddressOf receiveDacServiceMessageEvent
        AddHandler dacServices.ProgressChanged, AddressOf receiveDacServiceProgessEvent

        '該当サーバ・データベースから該当のBacpacファイルを出力する
        dacServices.ExportBacpac(bacpacFilePath, dataBaseName)
        ' Returns True whenever ExportBacpac returns; an export failure surfaces as an exception
        ' from the call above rather than as False.
        Return True
    End Function

    'Azure環境へのデータの書き込み
    Private Function ue_AzureImport() As Boolean
        ' Continues only when the dialog leaves ib_rt True; the connection below then reads
        ' server, user and password from My.Settings.
        Dim log As New login
        log.ShowDialog()
        If log.ib_rt = False Then
            Return False
        End If

        '操作対象のサーバ、データベースを指定する
        Dim dbcsb As New SqlConnectionStringBuilder()
        dbcsb.DataSource = My.Settings.servername
        dbcsb.UserID = My.Settings.userid
        dbcsb.Password = My.Settings.password
        ' Connects to master because ImportBacpac creates TAKUHAI2008 as a new database on that
        ' server.
        dbcsb.InitialCatalog = "master"

        Dim connectionString As String = dbcsb.ToString()

        '出力先Bacpacファイル (デスクトップの現在日付) を指定する
        Dim bacpacFilePath As String = System.IO.Path.Combine(
            System.Environment.GetFolderPath(
            System.Environment.SpecialFolder.Desktop), "TAKUHAI" + DateTime.Today.ToString("yyyyMMdd") + ".bacpac")


        '対象データベースを指定する
        Dim dataBaseName As String = "TAKUHAI2008"

        ' Loading happens outside the Try, so a missing or unreadable bacpac throws from here
        ' instead of returning False.
        Dim bacPk As BacPackage = BacPackage.Load(bacpacFilePath)

        Dim dacServices As New DacServices(connectionString)
        AddHandler dacServices.Message, AddressOf receiveDacServiceMessageEvent
        AddHandler dacServices.ProgressChanged, AddressOf receiveDacServiceProgessEvent
        '該当のBacpacファイルをデータベースに取り込む
        Try
            ' The specification applies when ImportBacpac creates the database, so it sets the
            ' edition and size limit of the new Azure database.
            Dim dbspec As New DacAzureDatabaseSpecification
            dbspec.Edition = DacAzureEdition.Business
            dbspec.MaximumSize = 2

            dacServices.ImportBacpac(bacPk, dataBaseName, dbspec)
        Catch ex As Exception
            ' Any import error is shown in a message box and reported as False; Finally disposes
            ' the loaded package on both the success and failure paths.
            MessageBox.Show(ex.Message)
            Return False
        Finally
            bacPk.Dispose()
        End Try
        Return True

    End Function

    'sqlServerの設定変更
    Private Sub ue_ServerSQL()

        '操作対象のサーバ、データベースを指定する
        Dim dbcsb As New SqlConnectionStringBuilder()
        ' Prepares the local TAKUHAI2008 for export by dropping six stored procedures, then writes
        ' server=1 and cloud=0 to the ini and runs cls_update.Update.
        Dim connectionString As String = Nothing
        dbcsb.DataSource = ".\SYNEMEX"
        dbcsb.UserID = "sa"
        dbcsb.Password = "<SA_PASSWORD>"
        dbcsb.InitialCatalog = "TAKUHAI2008"
        connectionString = dbcsb.ToString()
        ' The upper bound 5 gives six slots, sql(0) to sql(5), one per DROP statement below.
        Dim sql(5) As String
        sql(0) = "DROP PROCEDURE [dbo].[tables_fjs]"
        sql(1) = "DROP PROCEDURE [dbo].[pkeys_fjs_view]"
        sql(2) = "DROP PROCEDURE [dbo].[pkeys_fjs]"
        sql(3) = "DROP PROCEDURE [dbo].[fkeys_fjs_view]"
        sql(4) = "DROP PROCEDURE [dbo].[fkeys_fjs]"
        sql(5) = "DROP PROCEDURE [dbo].[columns_fjs]"

        Using cn As New System.Data.SqlClient.SqlConnection(connectionString)
            cn.Open()
            ' Each DROP runs separately and its error is ignored, so a procedure that is already
            ' gone, as on a second run, does not stop the remaining drops.
            For Each strsql As String In sql
                Try
                    Using cm As New SqlClient.SqlCommand
                        cm.CommandText = strsql
                        cm.Connection = cn
                        cm.ExecuteNonQuery()
                        cm.Dispose()
                    End Using
                Catch ex As Exception
                End Try
            Next

            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Dispose()
        End Using
        ' The ini keys are written only after the drops; if cn.Open throws, the exception leaves
        ' this Sub before they are changed.
        SetIniFile("database", "server", "1")

        SetIniFile("database", "cloud", "0")
        Dim upd As New cls_update
        upd.Update()
        upd.Dispose()
    End Sub

    'Azure環境の再Role付与 可否 ログイン情報の削除
    'logIn情報 モデル
    Private Sub Ue_dropUser()

        ' Removes user1 to user7 in two passes: in TAKUHAI2008 it takes each out of db_owner and
        ' drops the database user, then in master it repeats those statements and also drops the
        ' seven logins. Role membership is removed before DROP USER in each pass. No login dialog
        ' is shown here, so menu item 4 uses whatever My.Settings currently hold.
        Dim strsql() As String = New String() {"EXEC sp_droprolemember N'db_owner', N'user1'",
            "EXEC sp_droprolemember N'db_owner', N'user2'",
            "EXEC sp_droprolemember N'db_owner', N'user3'",
            "EXEC sp_droprolemember N'db_owner', N'user4'",
            "EXEC sp_droprolemember N'db_owner', N'user5'",
            "EXEC sp_droprolemember N'db_owner', N'user6'",
            "EXEC sp_droprolemember N'db_owner', N'user7'",
            "DROP USER [user1] ",
            "DROP USER [user2] ",
            "DROP USER [user3] ",
            "DROP USER [user4] ",
            "DROP USER [user5] ",
            "DROP USER [user6] ",
            "DROP USER [user7] "}
        '操作対象のサーバ、データベースを指定する
        Dim dbcsbt As New SqlConnectionStringBuilder()
        dbcsbt.DataSource = My.Settings.servername
        dbcsbt.UserID = My.Settings.userid
        dbcsbt.Password = My.Settings.password
        dbcsbt.InitialCatalog = "TAKUHAI2008"
        Dim connectionStringt As String = dbcsbt.ToString()

        Using cn As New System.Data.SqlClient.SqlConnection(connectionStringt)
            cn.Open()
            ' Each statement's error is swallowed, so missing users or logins, as on a first run,
            ' do not stop the list, and the Sub gives no sign of which statements worked.
            For Each sql As String In strsql
                Try
                    Using cm As New System.Data.SqlClient.SqlCommand
                        cm.CommandText = sql
                        cm.Connection = cn
                        cm.ExecuteNonQuery()
                        cm.Dispose()
                    End Using
                Catch ex As Exception
                End Try

            Next
        End Using
        '操作対象のサーバ、データベースを指定する
        dbcsbt.DataSource = My.Settings.servername
        dbcsbt.UserID = My.Settings.userid
        dbcsbt.Password = My.Settings.password
        ' Only InitialCatalog changes, so the second pass uses the same server and credentials;
        ' logins are server-level objects, which is why DROP LOGIN appears only in the master
        ' list.
        dbcsbt.InitialCatalog = "master"
        connectionStringt = dbcsbt.ToString()
        strsql = New String() {"EXEC sp_droprolemember N'db_owner', N'user1'",
            "EXEC sp_droprolemember N'db_owner', N'user2'",
            "EXEC sp_droprolemember N'db_owner', N'user3'",
            "EXEC sp_droprolemember N'db_owner', N'user4'",
            "EXEC sp_droprolemember N'db_owner', N'user5'",
            "EXEC sp_droprolemember N'db_owner', N'user6'",
            "EXEC sp_droprolemember N'db_owner', N'user7'",
            "DROP USER [user1] ",
            "DROP USER [user2] ",
            "DROP USER [user3] ",
            "DROP USER [user4] ",
            "DROP USER [user5] ",
            "DROP USER [user6] ",
            "DROP USER [user7] ",
            "DROP LOGIN [user1]",
            "DROP LOGIN [user2]",
            "DROP LOGIN [user3]",
            "DROP LOGIN [user4]",
            "DROP LOGIN [user5]",
            "DROP LOGIN [user6]",
            "DROP LOGIN [user7]"
        }

        Using cn As New System.Data.SqlClient.SqlConnection(connectionStringt)
            cn.Open()
            For Each sql As String In strsql
                Try
                    Using cm As New System.Data.SqlClient.SqlCommand
                        cm.CommandText = sql
                        cm.Connection = cn
                        cm.ExecuteNonQuery()
                        cm.Dispose()
                    End Using
                Catch ex As Exception
                End Try

            Next
        End Using
    End Sub

    'Azure環境のユーザー作成
    Private Sub Ue_createUser()
        ' Resetting first means a cancelled dialog or an exception below leaves mb_userCreated
        ' False for AZUREEXE.
        mb_userCreated = False
        Dim log As New login
        log.ShowDialog()
        If log.ib_rt = False Then
            Exit Sub
        End If
        ' Drops the seven users and logins first so the CREATE statements below do not meet
        ' objects left by an earlier run, as long as those drops succeeded.
        Ue_dropUser()
        ' In master each pair is ordered login first, then a user mapped to it, because CREATE
        ' USER FOR LOGIN needs the login to exist already.
        Dim strsql() As String = New String() {"CREATE LOGIN [user1] WITH PASSWORD=N'<USER_PASSWORD>'",
            "CREATE USER [user1] FOR LOGIN [user1] WITH DEFAULT_SCHEMA = [dbo]",
            "CREATE LOGIN [user2] WITH PASSWORD=N'<USER_PASSWORD>'",
            "CREATE USER [user2] FOR LOGIN [user2] WITH DEFAULT_SCHEMA = [dbo]",
            "CREATE LOGIN [user3] WITH PASSWORD=N'<USER_PASSWORD>'",
            "CREATE USER [user3] FOR LOGIN [user3] WITH DEFAULT_SCHEMA = [dbo]",
            "CREATE LOGIN [user4] WITH PASSWORD=N'<USER_PASSWORD>'",
            "CREATE USER [user4] FOR LOGIN [user4] WITH DEFAULT_SCHEMA = [dbo]",
            "CREATE LOGIN [user5] WITH PASSWORD=N'<USER_PASSWORD>'",
            "CREATE USER [user5] FOR LOGIN [user5] WITH DEFAULT_SCHEMA = [dbo]",
            "CREATE LOGIN [user6] WITH PASSWORD=N'<USER_PASSWORD>'",
            "CREATE USER [user6] FOR LOGIN [user6] WITH DEFAULT_SCHEMA = [dbo]",
            "CREATE LOGIN [user7] WITH PASSWORD=N'<USER_PASSWORD>'",
            "CREATE USER [user7] FOR LOGIN [user7] WITH DEFAULT_SCHEMA = [dbo]"}

        Dim dbcsbn As New SqlConnectionStringBuilder()
        dbcsbn.DataSource = My.Settings.servername


        dbcsbn.UserID = My.Settings.userid
        dbcsbn.Password = My.Settings.password
        dbcsbn.InitialCatalog = "master"

        Dim connectionStringn As String = dbcsbn.ToString()


        Using cn As New SqlClient.SqlConnection(connectionStringn)
            cn.Open()
            For Each sql As String In strsql
                Try
                    Using cm As New System.Data.SqlClient.SqlCommand
                        cm.CommandText = sql
                        cm.Connection = cn
                        cm.ExecuteNonQuery()
                        cm.Dispose()
                    End Using
                Catch ex As Exception
                End Try

            Next
        End Using

        '操作対象のサーバ、データベースを指定する
        'データベースの接続を創る
        dbcsbn.DataSource = My.Settings.servername
        dbcsbn.UserID = My.Settings.userid
        dbcsbn.Password = My.Settings.password
        dbcsbn.InitialCatalog = "TAKUHAI2008"
        connectionStringn = dbcsbn.ToString()

        ' In TAKUHAI2008 each login gets a database user with default schema dbo and is then added
        ' to db_owner; the user comes before the role call because sp_addrolemember needs the
        ' user.
        strsql = New String() {
            "CREATE USER [user1] FOR LOGIN [user1] WITH DEFAULT_SCHEMA = [dbo]",
            "EXEC sp_addrolemember N'db_owner', N'user1'",
            "CREATE USER [user2] FOR LOGIN [user2] WITH DEFAULT_SCHEMA = [dbo]",
            "EXEC sp_addrolemember N'db_owner', N'user2'",
            "CREATE USER [user3] FOR LOGIN [user3] WITH DEFAULT_SCHEMA = [dbo]",
            "EXEC sp_addrolemember N'db_owner', N'user3'",
            "CREATE USER [user4] FOR LOGIN [user4] WITH DEFAULT_SCHEMA = [dbo]",
            "EXEC sp_addrolemember N'db_owner', N'user4'",
            "CREATE USER [user5] FOR LOGIN [user5] WITH DEFAULT_SCHEMA = [dbo]",
            "EXEC sp_addrolemember N'db_owner', N'user5'",
            "CREATE USER [user6] FOR LOGIN [user6] WITH DEFAULT_SCHEMA = [dbo]",
            "EXEC sp_addrolemember N'db_owner', N'user6'",
            "CREATE USER [user7] FOR LOGIN [user7] WITH DEFAULT_SCHEMA = [dbo]",
            "EXEC sp_addrolemember N'db_owner', N'user7'"
        }


        Using cn As New SqlClient.SqlConnection(connectionStringn)
            cn.Open()
            For Each sql As String In strsql
                Try
                    Using cm As New System.Data.SqlClient.SqlCommand
                        cm.CommandText = sql
                        cm.Connection = cn
                        cm.ExecuteNonQuery()
                        cm.Dispose()
                    End Using
                Catch ex As Exception
                End Try

            Next
        End Using
        ' Points the ini at Azure: cloud=1, servername from My.Settings, userid user1 with an
        ' empty dbpass. mb_userCreated becomes True even if some statements failed, since their
        ' errors were swallowed above.
        SetIniFile("database", "server", "1")

        SetIniFile("database", "cloud", "1")
        SetIniFile("database", "servername", My.Settings.servername)

        SetIniFile("database", "userid", "user1")
        SetIniFile("database", "dbpass", "")
        mb_userCreated = True

    End Sub

#End Region

#Region "Local Account 切り替え"
    'Local の管理コンソールサービスを止める
    Private Sub Ue_StopService()
        ' Stops the local instance service, then sets its start mode to Disabled through WMI so it
        ' stays off after a restart, and finally records server=1 and cloud=1.
        Try
            ' MSSQL$SYNEMEX is the Windows service of the named instance that ".\SYNEMEX" connects
            ' to.
            Dim o_sc As New System.ServiceProcess.ServiceController("MSSQL$SYNEMEX", ".")

            ' Stop is called only when the service is Running; WaitForStatus then blocks with no
            ' timeout until it reports Stopped.
            If o_sc.Status = ServiceControllerStatus.Running Then

                o_sc.Stop()
                o_sc.WaitForStatus(ServiceProcess.ServiceControllerStatus.Stopped)
            End If


            Dim objMc As ManagementObjectSearcher = _
                New ManagementObjectSearcher( _
                "Select * From Win32_Service where Name = 'MSSQL$SYNEMEX'")
            ' The query matches the service by name, and service names are unique, so the loop
            ' runs once when the service exists and not at all otherwise.
            For Each objMo As ManagementObject In objMc.Get
                Dim objBaseVal As ManagementBaseObject

                Dim objInvokeVal As ManagementBaseObject

                objBaseVal = objMo.GetMethodParameters("ChangeStartMode")

                objBaseVal("StartMode") = _
                    ServiceProcess.ServiceStartMode.Disabled


                objInvokeVal = objMo.InvokeMethod("ChangeStartMode", objBaseVal, Nothing)
            Next
            ' These keys are written only when every call above succeeded; an exception jumps to
            ' the message box and skips them.
            SetIniFile("database", "server", "1")
            SetIniFile("database", "cloud", "1")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    Private Function ue_dropDataBase() As Boolean
        ' Drops TAKUHAI2008 on the server from My.Settings after the login dialog, connecting to
        ' MASTER because a database cannot be dropped from a session that is using it. Returns
        ' False on cancel, on a failed open or on a failed DROP, printing the message to the
        ' console.
        Dim log As New login
        log.ShowDialog()
        If log.ib_rt = False Then

            Return False

        End If

        '操作対象のサーバ、データベースを指定する
        Dim dbcsb As New SqlConnectionStringBuilder()
        dbcsb.DataSource = My.Settings.servername
        dbcsb.UserID = My.Settings.userid
        dbcsb.Password = My.Settings.password
        dbcsb.InitialCatalog = "MASTER"
        Dim connectionString As String = dbcsb.ToString()

        '既存データベース削除
        Try
            Using cn As New System.Data.SqlClient.SqlConnection(connectionString)


                cn.Open()
                Try
                    Using cm As New System.Data.SqlClient.SqlCommand

                        cm.CommandText = "DROP DATABASE TAKUHAI2008"
                        cm.Connection = cn
                        cm.ExecuteNonQuery()
                        cm.Dispose()
                    End Using
                Catch ex As Exception
                    Console.WriteLine(ex.Message)
                    ' Returning from inside the Using block still disposes the connection.
                    Return False

                End Try

                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
                cn.Dispose()
            End Using
        Catch ex As Exception
            Console.WriteLine(ex.Message)
            Return False
        End Try
        Return True

    End Function

#End Region

#End Region

#Region "自分の端末に移行 処理"

    'Azureから出力
    Private Function ue_AzureExport() As Boolean
        ' Exports Azure TAKUHAI2008 to the Desktop as AZURE plus yyyyMMdd plus .bacpac, using the
        ' credentials in My.Settings once the login dialog returns ib_rt True. Like the local
        ' export, it returns True whenever ExportBacpac returns normally, and a failed export
        ' surfaces as an exception.
        Dim log As New login
        log.ShowDialog()
        If log.ib_rt = False Then

            Return False

        End If
        '操作対象のサーバ、データベースを指定する
        Dim dbcsb As New SqlConnectionStringBuilder()
        dbcsb.DataSource = My.Settings.servername
        dbcsb.UserID = My.Settings.userid
        dbcsb.Password = My.Settings.password
        dbcsb.InitialCatalog = "master"


        Dim connectionString As String = dbcsb.ToString()

        '出力先Bacpacファイル (デスクトップの現在日付) を指定する
        Dim bacpacFilePath As String = System.IO.Path.Combine(
            System.Environment.GetFolderPath(
            System.Environment.SpecialFolder.Desktop), "AZURE" + DateTime.Today.ToString("yyyyMMdd") + ".bacpac")


        '対象データベースを指定する
        Dim dataBaseName As String = "TAKUHAI2008"

        Dim dacServices As New DacServices(connectionString)
        AddHandler dacServices.Message, AddressOf receiveDacServiceMessageEvent
        AddHandler dacServices.ProgressChanged, AddressOf receiveDacServiceProgessEvent

        '該当サーバ・データベースを出力する
        dacServices.ExportBacpac(bacpacFilePath, dataBaseName)
        Return True
    End Function


    'ローカルデータベースへのインポート
    Private Function ue_LocalImport() As Boolean

        '操作対象のサーバを指定する
        Dim dbcsb As New SqlConnectionStringBuilder()
        ' Recreates the local TAKUHAI2008 from today's AZURE bacpac. It drops the existing
        ' database, builds the MDF and LDF paths under the application's DB folder and imports
        ' through the DbCreateDatabaseModifier contributor. After that it points the ini at the
        ' local instance with the sa account.
        Dim connectionString As String = Nothing

        dbcsb.DataSource = ".\SYNEMEX"
        dbcsb.UserID = "sa"
        dbcsb.Password = "<SA_PASSWORD>"
        dbcsb.InitialCatalog = "master"
        connectionString = dbcsb.ToString()

        '出力先Bacpacファイル (デスクトップの現在日付) を指定する
        Dim bacpacFilePath As String = System.IO.Path.Combine(
            System.Environment.GetFolderPath(
            System.Environment.SpecialFolder.Desktop), "AZURE" + DateTime.Today.ToString("yyyyMMdd") + ".bacpac")


        '対象データベースを指定する
        Dim dataBaseName As String = "TAKUHAI2008"


        '既存データベース削除
        Try
            Using cn As New System.Data.SqlClient.SqlConnection(connectionString)


                cn.Open()
                Try
                    Using cm As New System.Data.SqlClient.SqlCommand

                        cm.CommandText = "DROP DATABASE TAKUHAI2008"
                        cm.Connection = cn
                        cm.ExecuteNonQuery()
                        cm.Dispose()
                    End Using
                Catch ex As Exception
                    'ここでエラーはスキップされます。(2回目以降に実行した時もデータが無いのでドロップ出来ないため)
                    Console.WriteLine(ex.Message)
                End Try

                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
                cn.Dispose()
            End Using
        Catch ex As Exception
            ' Only failures outside the DROP itself, such as cn.Open, end the import with False; a
            ' failed DROP is printed and the import carries on.
            Console.WriteLine(ex.Message)
            Return False
        End Try

        'DB作成フォルダ作成
        Dim startPath As String = My.Application.Info.DirectoryPath + "\" + "DB"
        ' For example the data file becomes the application folder plus \DB\TAKUHAI2008_Data.MDF
        ' and the log file \DB\TAKUHAI2008_Log.LDF.
        Dim mdfPath As String = System.IO.Path.Combine(startPath, "TAKUHAI2008_Data.MDF")
        ' The paths go to the contributor as hex strings produced by ConvertToHexString rather
        ' than as raw text.
        Dim mdfParamString_ As String = ConvertToHexString(mdfPath)
        Dim ldfPath As String = System.IO.Path.Combine(startPath, "TAKUHAI2008_Log.LDF")
        Dim ldfParamString_ As String = ConvertToHexString(ldfPath)

        'フォルダ作成
        If My.Computer.FileSystem.DirectoryExists(startPath) = False Then
            ' The folder is created before the import starts, so it already exists when the import
            ' runs.
            My.Computer.FileSystem.CreateDirectory(startPath)
        End If

        Dim options As DacImportOptions = SetCreateDatabaseContributorOptions(mdfParamString_, ldfParamString_)
        ' Loaded outside the Try, so a missing AZURE bacpac throws from here rather than returning
        ' False.
        Dim bacPk As BacPackage = BacPackage.Load(bacpacFilePath)

        Dim dacServices As New DacServices(connectionString)

        AddHandler dacServices.Message, AddressOf receiveDacServiceMessageEvent
        AddHandler dacServices.ProgressChanged, AddressOf receiveDacServiceProgessEvent

        Try
            dacServices.ImportBacpac(bacPk, dataBaseName, options)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        Finally
            bacPk.Dispose()
        End Try
        ' Reached only after a successful import, so a failed import leaves the ini as it was.
        SetIniFile("database", "server", "1")
        SetIniFile("database", "cloud", "0")
        SetIniFile("database", "servername", ".\SYNEMEX")
        SetIniFile("database", "userid", "sa")
        SetIniFile("database", "dbpass", "<SA_PASSWORD>")

        Return True
    End Function
    ''' <summary>
    ''' Encodes the string as UTF-16 little-endian bytes and writes them as uppercase hex without
    ''' separators. For "C:" the bytes 43 00 3A 00 give "43-00-3A-00" from BitConverter and
    ''' "43003A00" once the dashes are removed. That makes four hex digits per UTF-16 code unit, and
    ''' an empty string gives an empty result.
    ''' </summary>
    Private Function ConvertToHexString(ByVal s As String) As String
        Dim ba As Byte() = System.Text.Encoding.Unicode.GetBytes(s)
        Dim stHex As String = System.BitConverter.ToString(ba)
        stHex = stHex.Replace("-", "")
        Return stHex
    End Function
    'データベース新規作成パラメータを設定する
    Private Function SetCreateDatabaseContributorOptions(ByVal mdfFilePath As String, ByVal ldfFilePath As String) As DacImportOptions
        ' Builds import options naming the contributor by its full type name; its two arguments
        ' carry the hex MDF and LDF paths and are combined into one string by
        ' Utils.BuildContributorArguments.
        Dim options As DacImportOptions = New DacImportOptions()
        options.ImportContributors = "Public.Dac.Samples.Contributors.DbCreateDatabaseModifier"

        '【2つ目】コントリビューター引数を生成する
        Dim args As Dictionary(Of String, String) = New Dictionary(Of String, String)
        ' Dictionary.Add throws on a duplicate key, so each argument key may be added only once.
        args.Add("DbCreateDatabaseModifier.MdfFilePath", mdfFilePath)
        args.Add("DbCreateDatabaseModifier.LdfFilePath", ldfFilePath)
        options.ImportContributorArguments = Utils.BuildContributorArguments(args)

        Return options

    End Function

#End Region

#Region "ソフト特化型メソッド"
    '自分の端末に移行するとき  Microsoft SQL Server(MSSQLSERVER)起動
    Private Sub Ue_starService()
        ' Reverses Ue_StopService: sets the start mode to Automatic through WMI, marks the service
        ' for delayed automatic start in the registry, then starts it if it is Stopped. The start
        ' mode changes before Start because a Disabled service cannot be started.
        Try
            Dim o_sc As New System.ServiceProcess.ServiceController("MSSQL$SYNEMEX", ".")

            Dim objMc As ManagementObjectSearcher = _
                New ManagementObjectSearcher( _
                "Select * From Win32_Service where Name = 'MSSQL$SYNEMEX'")
            For Each objMo As ManagementObject In objMc.Get

                Dim objBaseVal As ManagementBaseObject

                Dim objInvokeVal As ManagementBaseObject

                objBaseVal = objMo.GetMethodParameters("ChangeStartMode")

                objBaseVal("StartMode") = _
                    ServiceProcess.ServiceStartMode.Automatic


                objInvokeVal = objMo.InvokeMethod("ChangeStartMode", objBaseVal, Nothing)
            Next

            'Microsoft SQL Server(MSSQLSERVER)の設定値を変更する
            Dim r As RegistryKey
            ' CreateSubKey opens the key or creates it; writing under HKEY_LOCAL_MACHINE needs
            ' administrator rights, and without them the exception goes to the message box before
            ' the service is started. The string "1" is stored as the DWORD value 1.
            r = Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Services\MSSQL$SYNEMEX")
            'レジストリの書き込み
            r.SetValue("DelayedAutostart", "1", RegistryValueKind.DWord)

            r.Close()


            '停止している場合開始する
            If o_sc.Status = ServiceControllerStatus.Stopped Then
                o_sc.Start()
                o_sc.WaitForStatus(ServiceProcess.ServiceControllerStatus.Running)

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    'PC全体の処理
    Private Function Ue_BackUP() As Boolean

        ' Backs up the local TAKUHAI2008 to a file chosen in a save dialog. The ini is set to the
        ' local sa connection before the dialog. On Cancel it is switched back to the Azure values
        ' (cloud=1, servername from My.Settings, user1 with an empty password) and False is
        ' returned. Otherwise the local values are written again and BackupNow runs with the
        ' chosen name.
        Dim msg As String = ""

        Dim strFile As String = ""

        SetIniFile("database", "server", "1")

        SetIniFile("database", "cloud", "0")

        SetIniFile("database", "servername", ".\SYNEMEX")
        SetIniFile("database", "userid", "sa")

        SetIniFile("database", "dbpass", "<SA_PASSWORD>")
        ' The default name is the application folder plus TAKUHAI, a two-digit-year yyMMdd date
        ' and .2008, unlike the four-digit year in the bacpac names.
        strFile = My.Application.Info.DirectoryPath + "\" + "TAKUHAI" + DateTime.Today.ToString("yyMMdd") + ".2008"
        'SaveFileDialogクラスのインスタンスを作成
        Dim sfd As New SaveFileDialog()
        ' With AddExtension and DefaultExt set, a name typed without an extension gets .2008
        ' appended.
        sfd.AddExtension = True
        sfd.DefaultExt = "2008"
        'ファイルの種類を設定する
        '［ファイルの種類］に表示される選択肢を指定する
        sfd.Filter = "宅配バックアップ (*.2008)|*.2008|All Files (*.*)|*.*"
        'ダイアログボックスのタイトルを指定する
        sfd.Title = "ファイルの選択"
        'はじめのファイル名を指定する
        sfd.FileName = strFile

        'ダイアログを表示する
        '「キャンセル」ボタンがクリックされたときは、後略
        Dim dlgrt As DialogResult = sfd.ShowDialog()
        If dlgrt = DialogResult.Cancel Then
            SetIniFile("database", "server", "1")

            SetIniFile("database", "cloud", "1")
            SetIniFile("database", "servername", My.Settings.servername)

            SetIniFile("database", "userid", "user1")
            SetIniFile("database", "dbpass", "")
            Return False
        End If
        SetIniFile("database", "server", "1")

        SetIniFile("database", "cloud", "0")

        SetIniFile("database", "servername", ".\SYNEMEX")
        SetIniFile("database", "userid", "sa")

        SetIniFile("database", "dbpass", "<SA_PASSWORD>")

        ' A failed backup returns False with the ini still on the local values written just above.
        If BackupNow(sfd.FileName) = False Then
            MessageBox.Show("バックアップに失敗しました。")
            Return False

        End If

        cmn.cmnModule.sWaitTime(1000, "完了しました")
        Return True

    End Function

    ''' <summary>
    ''' Backs up TAKUHAI2008 to filename over the connection prepared by GetSQLCLIConnection. It
    ''' then connects as sa to master on .\SYNEMEX and KILLs every session still using TAKUHAI2008.
    ''' Returns False if the connection cannot be prepared, if the backup raises or reports an
    ''' error, or if listing or killing sessions fails.
    ''' </summary>
    Public Function BackupNow(ByVal filename As String) As Boolean

        Dim cn As New SqlConnection()

        If Not GetSQLCLIConnection(cn, True) Then
            Return False
        End If


        Try

            cn.Open()

            'コマンドを作成する
            Dim cmd As New SqlCommand()
            cmd.Connection = cn
            ' CommandTimeout is in seconds, so 500000 allows roughly 5.8 days before the command
            ' times out.
            cmd.CommandTimeout = 500000
            ' Single quotes in the path are doubled so it stays inside the N'...' literal, for
            ' example x'y.2008 becomes x''y.2008. INIT overwrites backup sets already in the file,
            ' and STATS = 1 asks the server for a progress message at each percent.
            cmd.CommandText = "BACKUP DATABASE [TAKUHAI2008] TO  DISK = N'" + filename.Replace("'", "''") + "' WITH NOFORMAT, INIT,  NAME = N'TAKUHAI2008 バックアップ',  SKIP, NOREWIND, NOUNLOAD,  STATS = 1"

            'メッセージを受信する
            cn.FireInfoMessageEventOnUserErrors = True
            ' With FireInfoMessageEventOnUserErrors True, errors of severity up to 16 arrive as
            ' InfoMessage events instead of exceptions, so the handler must be attached before
            ' ExecuteNonQuery and mb_backupError carries the result back here.
            AddHandler cn.InfoMessage, _
                New SqlInfoMessageEventHandler(AddressOf SqlConnect_InfoMassage)

            'SQL を実行する
            mb_backupError = False
            cmd.ExecuteNonQuery()
            ' ExecuteNonQuery can return normally after a failed backup because its errors came as
            ' events; the flag set by the handler turns that into False.
            If mb_backupError Then
                Return False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        Finally
            ' Finally closes and disposes the connection on every path, including the Return False
            ' inside the Try; Close on a connection that is already closed does nothing.
            cn.Close()
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Dispose()

        End Try

        Dim sql As String = ""

        ' The join of sysprocesses and sysdatabases on dbid lists the spid of each session whose
        ' current database is TAKUHAI2008; the query runs from master, so its own session never
        ' appears in the list.
        sql = "SELECT spid FROM sysprocesses,sysdatabases"
        sql = sql + " WHERE sysprocesses.dbid = sysdatabases.dbid AND name = '" + "TAKUHAI2008" + "';"

        Dim dbcsb As New SqlConnectionStringBuilder()

        dbcsb.DataSource = ".\SYNEMEX"
        dbcsb.UserID = "sa"
        dbcsb.Password = "<SA_PASSWORD>"
        dbcsb.InitialCatalog = "master"
        Dim connectionString As String = dbcsb.ToString()

        Dim strsqlDB As New List(Of String)

        Using cn2 As New System.Data.SqlClient.SqlConnection(connectionString)

            cn2.Open()
            Try

                Using cm As New SqlClient.SqlCommand
                    cm.Connection = cn2

                    cm.CommandText = sql

                    Dim cot As Integer = 0
                    Using dr As SqlClient.SqlDataReader = cm.ExecuteReader
                        '抽出された場合
                        If dr.HasRows Then

                            '最初のレコードへ
                            Do While dr.Read()
                                ' The KILL statements are collected first and run only after the
                                ' reader and its connection are closed, on a fresh connection.
                                strsqlDB.Add("KILL " + dr("spid").ToString())

                            Loop

                        End If
                    End Using

                End Using

            Catch ex As Exception
                Console.WriteLine(ex.Message)
                Return False

            End Try

            If cn2.State = ConnectionState.Open Then
                cn2.Close()
            End If
            cn2.Dispose()
        End Using


        Using cnAzure As New System.Data.SqlClient.SqlConnection(connectionString)

            cnAzure.Open()
            Try
                ' The first failing KILL, for example for a session that has already ended,
                ' returns False and skips the remaining ones.
                For Each sqlAzure As String In strsqlDB

                    Using cm As New System.Data.SqlClient.SqlCommand
                        cm.CommandText = sqlAzure
                        cm.Connection = cnAzure
                        cm.ExecuteNonQuery()
                        cm.Dispose()
                    End Using

                Next
            Catch ex As Exception
                Console.WriteLine(ex.Message)
                Return False
            End Try
            If cnAzure.State = ConnectionState.Open Then
                cnAzure.Close()
            End If
            cnAzure.Dispose()
        End Using
        Return True
    End Function
    'メッセージを受信した時
    Private Sub SqlConnect_InfoMassage( _
            ByVal sender As Object, _
            ByVal e As SqlInfoMessageEventArgs)
        'SqlConnectionオブジェクトを取得
        Dim cn As SqlConnection = DirectCast(sender, SqlConnection)


        'エラーかどうか確認する
        Dim errorMessage As SqlError
        ' Messages of Class 10 or lower, such as the STATS progress lines, are only printed. Above
        ' 10, the handler marks the backup as failed and turns off
        ' FireInfoMessageEventOnUserErrors, so later errors on this connection raise exceptions in
        ' BackupNow, and it shows the text in a message box. The throw is caught at once inside
        ' the loop, so it never leaves the handler and the remaining errors are still checked.
        For Each errorMessage In e.Errors
            Try
                If errorMessage.Class > 10 Then
                    'エラー処理
                    cn.FireInfoMessageEventOnUserErrors = False

                    mb_backupError = True
                    '例外の発生
                    Throw New ApplicationException(errorMessage.ToString())

                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        Next errorMessage

        'メッセージを表示する
        Console.WriteLine(e.Message)

    End Sub

    'データベースの処理状況を取得
    Private Sub receiveDacServiceMessageEvent(ByVal sender As Object, ByVal e As DacMessageEventArgs)
        ' Each DacFx message is written as the local long time, " : " and the message text, so the
        ' console shows when each export or import stage happened.
        Dim strBuffer As String = DateTime.Now.ToLongTimeString() + " : " + e.Message.Message
        Console.WriteLine(strBuffer)

    End Sub

    'データ処理の％  //ここからも取得は可能
    Private Sub receiveDacServiceProgessEvent(ByVal sender As Object, ByVal e As DacProgressEventArgs)
        ' Progress events give the current operation's message and its status, printed in the same
        ' time-stamped form.
        Dim strBuffer As String = DateTime.Now.ToLongTimeString() + " : " + String.Format("進捗:{0}  進捗状況:{1}", e.Message, e.Status)
        Console.WriteLine(strBuffer)

    End Sub

#End Region

End Module
