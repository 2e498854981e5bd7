' Applies a staged update: files waiting in the UPDATE subfolder of the application directory are
' moved over the installed copies, and then a long fixed sequence of step methods runs. Each step,
' and most file actions, sits in its own Try whose Catch is empty, so a failure is dropped and the
' next action still runs. Only kogutireset, dmf1, CreateSeikyuTemp and createServerType show their
' errors in a message box. The only state read here is the server value from the ini file, which
' gates server-only steps at the start and near the end. Progress goes to the console as labelled
' start and completion lines, then as a row of dots.
Partial Public Class cls_update
    Implements IDisposable
    ''' <summary>
    ''' Takes no arguments and returns nothing, so the caller gets no sign of which steps failed,
    ''' because every exception ends inside this method. Steps run strictly top to bottom. A later
    ''' step can count on an earlier one having been attempted, but not on it having succeeded.
    ''' </summary>
    Public Sub Update()
        Try
            ' With overwrite set to True, the move replaces an existing help file in the
            ' application folder. If UPDATE holds no such file, the move throws, the empty Catch
            ' absorbs it and the installed copy stays as it was.
            My.Computer.FileSystem.MoveFile(My.Application.Info.DirectoryPath & "\UPDATE\宅配伝票.chm", My.Application.Info.DirectoryPath & "\宅配伝票.chm", True)
        Catch ex As Exception
        End Try
        Try
            ' This move is handled like the one above, in its own Try, so a failure of either move
            ' does not block the other.
            My.Computer.FileSystem.MoveFile(My.Application.Info.DirectoryPath & "\UPDATE\宅配管理システム.chm", My.Application.Info.DirectoryPath & "\宅配管理システム.chm", True)
        Catch ex As Exception
        End Try

        Try
            ' The presence of exmenu.exe in EXMENU decides the path. If it is there, the staged
            ' EXMENU files are moved in over the installed ones. If not, the staged copies are
            ' deleted from UPDATE, so nothing is installed into an EXMENU folder that lacks that
            ' program.
            If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\EXMENU\exmenu.exe") = True Then
                Try
                    Try
                        ' Each of the nine moves has its own Try. A move that throws, for example on
                        ' a missing source file or a locked target, leaves the old file in EXMENU,
                        ' and the moves after it still run.
                        My.Computer.FileSystem.MoveFile(My.Application.Info.DirectoryPath & "\UPDATE\exmenu.exe", My.Application.Info.DirectoryPath & "\EXMENU\exmenu.exe", True)
                    Catch ex As Exception
                    End Try
                    Try
                        My.Computer.FileSystem.MoveFile(My.Application.Info.DirectoryPath & "\UPDATE\cls.dll", My.Application.Info.DirectoryPath & "\EXMENU\cls.dll", True)
                    Catch ex As Exception
                    End Try
                    Try
                        My.Computer.FileSystem.MoveFile(My.Application.Info.DirectoryPath & "\UPDATE\cmn.dll", My.Application.Info.DirectoryPath & "\EXMENU\cmn.dll", True)
                    Catch ex As Exception
                    End Try
                    Try
                        My.Computer.FileSystem.MoveFile(My.Application.Info.DirectoryPath & "\UPDATE\Pao.BarCode.dll", My.Application.Info.DirectoryPath & "\EXMENU\Pao.BarCode.dll", True)
                    Catch ex As Exception
                    End Try
                    Try
                        My.Computer.FileSystem.MoveFile(My.Application.Info.DirectoryPath & "\UPDATE\GallaNo.TalsaNex.v20.dll", My.Application.Info.DirectoryPath & "\EXMENU\GallaNo.TalsaNex.v20.dll", True)
                    Catch ex As Exception
                    End Try
                    Try
                        My.Computer.FileSystem.MoveFile(My.Application.Info.DirectoryPath & "\UPDATE\DRADETEC.dll", My.Application.Info.DirectoryPath & "\EXMENU\DRADETEC.dll", True)
                    Catch ex As Exception
                    End Try
                    Try
                        ' The staged DENPRINTNET.DLL is installed under the name DENPRINT.DLL,
                        ' overwriting any DENPRINT.DLL already in EXMENU. The Else branch below
                        ' deletes it under its staged name.
                        My.Computer.FileSystem.MoveFile(My.Application.Info.DirectoryPath & "\UPDATE\DENPRINTNET.DLL", My.Application.Info.DirectoryPath & "\EXMENU\DENPRINT.DLL", True)
                    Catch ex As Exception
                    End Try
                    Try
                        My.Computer.FileSystem.MoveFile(My.Application.Info.DirectoryPath & "\UPDATE\print.dll", My.Application.Info.DirectoryPath & "\EXMENU\print.dll", True)
                    Catch ex As Exception
                    End Try
                    Try
                        My.Computer.FileSystem.MoveFile(My.Application.Info.DirectoryPath & "\UPDATE\exmenu.exe.config", My.Application.Info.DirectoryPath & "\EXMENU\exmenu.exe.config", True)
                    Catch ex As Exception
                    End Try

                Catch ex As Exception
                End Try
            Else
                ' All nine deletes share one Try, unlike the moves above. The first delete that
                ' throws, for example because that staged file is absent, skips every delete after
                ' it and leaves those files in UPDATE.
                Try
                    My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\UPDATE\exmenu.exe")
                    My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\UPDATE\cls.dll")
                    My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\UPDATE\cmn.dll")
                    My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\UPDATE\Pao.BarCode.dll")
                    My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\UPDATE\GallaNo.TalsaNex.v20.dll")
                    My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\UPDATE\DRADETEC.dll")
                    My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\UPDATE\DENPRINTNET.DLL")
                    My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\UPDATE\print.dll")
                    My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\UPDATE\exmenu.exe.config")
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception

        End Try
        Try
            ' Removes syanai.dll from the application folder on every run. When the file is
            ' already gone, the delete throws, the Catch swallows it and the run continues past
            ' it.
            My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\syanai.dll")
        Catch ex As Exception
        End Try
        ' server starts empty and is passed to GetIniFile with section "database" and key
        ' "server". Only the exact string "1" turns on the server-only steps, here and again near
        ' the end; any other value skips them.
        Dim server As String = ""
        cmn.cmnModule.GetIniFile("database", "server", server)

        ' For server "1", updateserverdentypetrig runs before every other step, and it runs again
        ' as the last call of the server block below.
        If server = "1" Then
            Try
                updateserverdentypetrig()
            Catch ex As Exception
            End Try
        End If

        ' Each group of steps is bracketed by a start line and a matching completion line on the
        ' console. The completion line prints whether or not the steps in the group succeeded.
        Console.WriteLine("ゆうパック伝票の確認...")
        Try
            AddDenpyoYuPack()
        Catch ex As Exception
        End Try
        Try
            AddYupack()
        Catch ex As Exception
        End Try
        Try
            AddDenpyoYuPack2()
        Catch ex As Exception
        End Try
        Try
            AddDenpyoYuPack5()
        Catch ex As Exception
        End Try
        Try
            AddDenpyoYuPack6()
        Catch ex As Exception
        End Try
        Try
            AddDenpyoYuPack7()
        Catch ex As Exception
        End Try
        Try
            AddDenpyoYuPack8()
        Catch ex As Exception
        End Try
        Try
            AddDenpyoYuPack9()
        Catch ex As Exception

        End Try
        Console.WriteLine("ゆうパック伝票の確認...完了")
        Console.WriteLine("送り状追跡URLの確認...")
        Try
            denpyoUrlInsert()
        Catch ex As Exception

        End Try
        Console.WriteLine("送り状追跡URLの確認...完了")
        Console.WriteLine("ゆうパック伝票の確認2...")
        Try
            AddDenpyoPerikan4()
        Catch ex As Exception

        End Try
        Try
            AddDenpyoYuPack3()
        Catch ex As Exception
        End Try
        Try
            AddDenpyoYuPack4()
        Catch ex As Exception
        End Try
        Try
            addYupackDaihiki()
        Catch ex As Exception

        End Try
        Console.WriteLine("ゆうパック伝票の確認2...完了")

        Console.WriteLine("ペリカン伝票の確認...")
        Try
            AddDenpyoNasi()
        Catch ex As Exception
        End Try
        Try
            AddDenpyoPerikan5()
        Catch ex As Exception

        End Try
        Try
            AddDenpyoPerikan6()
        Catch ex As Exception

        End Try
        Try
            AddDenpyoPerikan7()
        Catch ex As Exception

        End Try
        Try
            AddDenpyoPerikan8()
        Catch ex As Exception

        End Try
        Console.WriteLine("ペリカン伝票の確認...完了")
        Console.WriteLine("佐川伝票の確認...")
        Try
            AddDenpyosagawako()
        Catch ex As Exception
        End Try
        Try
            AddDenpyosagawako3()
        Catch ex As Exception
        End Try
        Console.WriteLine("佐川伝票の確認...完了")

        Console.WriteLine("福山通運の確認...")
        Try
            adddenpyohukukoden()
        Catch ex As Exception
        End Try

        Console.WriteLine("福山通運の確認...完了")

        ' From here on, progress uses Console.Write without a newline, so the dots build up on one
        ' line after this label. For example, three finished steps leave the label followed by
        ' three dots. The WriteLine just before the server block ends the line.
        Console.Write("2010必須項目の追加...")

        Try
            AddYubinColumn()
        Catch ex As Exception
        End Try
        ' Each dot is written after the step above it returns or its exception is dropped, so a
        ' dot means only that the step was attempted.
        Console.Write(".")
        Try
            AddbrnachColumn()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            AddBuyDetail()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            Createmail()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            createhinagata()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            createmhinagata()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            createseikyuh()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            createseikyud()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            proc1()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            proc2()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            proc3()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            proc4()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            proc5()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            proc6()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            proc7()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            proc8()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            proc9()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            proc10()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            proc11()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            proc12()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            createviewv()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            createfk()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            InsertHinagata()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            AddColumns()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            AddColchk()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            CtiAdd()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            AddDenpyosollatecreito()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            AddDenpyocool()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            AddDenpyosperikan3()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            AddSperikan3Url()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            AddDenpyotenman2()
        Catch ex As Exception
        End Try
        ' AddDenpyotenman3 follows AddDenpyotenman2 with no dot between them, and AddDenpyosagawa3
        ' through AddDenpyosagawa6 below likewise share a single dot. The number of dots is
        ' therefore smaller than the number of steps.
        Try
            AddDenpyotenman3()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            AddDenpyosagawako2()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            AddDenpyoanan()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            AddDenpyosagawa3()
        Catch ex As Exception
        End Try
        Try
            AddDenpyosagawa4()
        Catch ex As Exception
        End Try
        Try
            AddDenpyosagawa5()
        Catch ex As Exception
        End Try
        Try
            AddDenpyosagawa6()
        Catch ex As Exception
        End Try
        ' zenvanex is checked as a file without an extension in the application folder. The
        ' FileExists check sits outside any Try; only the call to AddDenpyosagawa_zenvanex is
        ' guarded.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\zenvanex") = True Then
            Try
                AddDenpyosagawa_zenvanex()
            Catch ex As Exception

            End Try
        End If
        Console.Write(".")
        Try
            AddDenpyosagawa7()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            AddDenpyosagawafruits2()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            AddDenpyosperikankoku()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            AddDenpyosollatecKO()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            ' Here the FileExists check is inside the Try, so an exception from the check is
            ' dropped in the same way as one from AddDenpyosollatecDraretor.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\VeldeVik.dll") = True Then
                AddDenpyosollatecDraretor()
            End If
        Catch ex As Exception
        End Try
        Try
            ' This step depends on a marker file in the application folder, checked in the same
            ' way as VeldeVik.dll.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\evlera") = True Then
                AddDenpyotankakoku()
            End If
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            ' This runs only when galvodor.dll is present in the application folder.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\galvodor.dll") = True Then
                galvodor()
            End If
        Catch ex As Exception

        End Try
        Try
            ' This runs only when bellerex.dll is present in the application folder.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\bellerex.dll") = True Then
                bellerex()
            End If
        Catch ex As Exception

        End Try
        Console.Write(".")
        Try
            AddDenpyosollatecCool()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            adddenpyosollatectakao()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            adddenpyoseinoTonami()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            AddDenpyohikkosi()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            AddDenpyokoku()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            AddDenpyokoku2()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            adddenpyob2Seal()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            AddDenpyoswallow()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            AddDenpyosollatec6()
        Catch ex As Exception
        End Try

        Try
            CreateB2()
        Catch ex As Exception
        End Try

        Console.Write(".")
        Try
            create2009()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            create2009_2()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            ' kogutireset reports a failure through MsgBox instead of dropping it. The dialog is
            ' modal, so the run stops here until it is closed, then carries on with ADDEHIDEN.
            kogutireset()
        Catch exp As Exception
            MsgBox(exp.Message)
        End Try
        Console.Write(".")
        Try
            ADDEHIDEN()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            updatesagawaurl()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            updatesollatecurl()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            updatenittuurl()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            Update_Dentype()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            CreatePrintKoguti()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            CreateTakuhai2010()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            CreateTakuhai2010_2()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            createTakuhai2011()
        Catch ex As Exception
        End Try
        Console.Write(".")
        Try
            ' dmf1 also reports its failures in a message box, while dmf2, right after it, drops
            ' them silently.
            dmf1()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Console.Write(".")
        Try
            dmf2()
        Catch ex As Exception
        End Try
        Try
            mypagerenkei()
        Catch ex As Exception
        End Try
        Try
            CreateTakuhai2011_2()
        Catch ex As Exception
        End Try
        Try
            CreateTakuhai2011_3()
        Catch ex As Exception
        End Try
        Try
            TAKUHAIS()
        Catch ex As Exception
        End Try
        Try
            picasa()
        Catch ex As Exception
        End Try
        Try
            ' v8createtable runs here and runs again after createMitumori below, whatever the
            ' server value is.
            v8createtable()
        Catch ex As Exception

        End Try
        ' Ends the dotted progress line. The server block and the steps after it write nothing
        ' more to the console.
        Console.WriteLine("完了")
        ' For server "1", CreateSeikyuTemp and createServerType report failures by message box and
        ' createuser drops them. updateserverdentypetrig then runs a second time, after these
        ' three.
        If server = "1" Then
            Try
                CreateSeikyuTemp()
            Catch exp As Exception
                MsgBox(exp.Message)
            End Try
            Try
                createServerType()
            Catch exp As Exception
                MsgBox(exp.Message)
            End Try
            Try
                createuser()
            Catch ex As Exception

            End Try
            Try
                updateserverdentypetrig()
            Catch ex As Exception
            End Try
        End If


        Try
            ' createMitumori, v8createtable, CreateRegiTable and V8createtable2 run for every
            ' server value, after the server block. For server "1" they therefore come after
            ' createuser and the second updateserverdentypetrig.
            createMitumori()
        Catch ex As Exception

        End Try
        Try
            v8createtable()
        Catch ex As Exception
        End Try
        Try
            CreateRegiTable()
        Catch ex As Exception

        End Try
        Try
            ' V8createtable2 is the final step and runs only after the second v8createtable call
            ' has been attempted.
            V8createtable2()
        Catch ex As Exception

        End Try
    End Sub
End Class
