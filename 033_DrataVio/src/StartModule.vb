' Prints or previews shipping labels for every slip type queued in KronekoB2 under the current SQL
' Server login, then copies the printed data back to Print_status. start groups the queued rows by
' slip type and, for each one, either opens a preview dialog or calls InitialSetup and then
' ue_preview. InitialSetup loads margins, paper and printer into instance fields, and ue_preview
' builds a layout object into obj and hands it to ue_query to query and print. ue_query calls
' PageSet to apply the loaded fields just before printing. ue_update then writes everything back
' in one transaction. Test runs handle only the slip type already held in gs_dentype.
Imports cmn.modMSSSql
Imports cmn.cmnModule

''' <summary>
''' Prints or previews shipping labels for the slip types queued by the current login. Afterwards it
''' writes the label data back to the print-status records.
''' </summary>
Public Class StartModule
    Implements IDisposable
    ''' <summary>
    ''' obj holds the current label layout object. The margin, paper and printer fields are filled
    ''' by InitialSetup and persist between slip types within one instance.
    ''' </summary>
    Private obj As Object
    ''' <summary>
    ''' left_m and top_m are passed as the two margin arguments of every layout object's ue_query
    ''' call. They stay 0 until InitialSetup reads a non-blank value. PageSet sets the print
    ''' document's own margins to zero whatever these hold.
    ''' </summary>
    Private left_m As Decimal = 0
    Private top_m As Decimal = 0
    ''' <summary>
    ''' paperno holds a paper name, not a number. PageSet compares it with the PaperName of each
    ''' size the chosen printer offers. InitialSetup fills it from the dentype table's prtname
    ''' column and will not return True while it is empty.
    ''' </summary>
    Private paperno As String = ""
    ''' <summary>
    ''' prtname holds the printer name that PageSet assigns to PrinterSettings.PrinterName. It is
    ''' read from the default_printer column, not from the column that shares its name.
    ''' </summary>
    Private prtname As String = ""
    ''' <summary>
    ''' 戻り値なし
    ''' </summary>
    Sub start(ByVal dentype As String, ByVal cglobal As cls.Cls_GlovalValiable, Optional ByVal test_flg As Boolean = False, Optional ByVal previewflg As Boolean = False)

        ' An empty dentype keeps the gs_dentype value that was already set.
        If dentype = "" Then
        Else
            ' A non-empty dentype replaces the shared value. In the two test branches it is the
            ' only slip type handled. The two non-test branches overwrite it from the query before
            ' they read it.
            gs_dentype = dentype
        End If

        ' This must be set before InitialSetup, which reads gs_company from it.
        ClsGloval = cglobal

        ' The two flags give four paths. Preview with test_flg False previews every queued slip
        ' type and then writes back. Preview with test_flg True previews gs_dentype only. Printing
        ' with test_flg False prints every queued slip type and then writes back. Printing with
        ' test_flg True prints gs_dentype only, with no write-back.
        If previewflg = True Then
            If test_flg = False Then
                Dim str_sql As String = ""
                ' The grouped result lands in the first table of ds_dentype. There is one row per
                ' slip type, with its queued row count in column c.
                Dim ds_dentype As New DataSet
                ds_dentype.Clear()

                ' SYSTEM_USER is the SQL Server login of the connection. Each user sees only the
                ' rows they queued themselves, grouped into one pass per slip type.
                str_sql = "SELECT dentype, Count( * ) as c From KronekoB2 " &
                    "Where UserName = SYSTEM_USER " &
                    "Group By dentype "
                ' When MySqlSelect reports failure, start returns at once. Nothing is previewed
                ' and ue_update does not run, so Print_status keeps its current contents.
                If MySqlSelect(str_sql, ds_dentype, True) = False Then
                    ds_dentype.Dispose()
                    Return
                End If

                ' denCount receives column c. Under GROUP BY, every returned row stands for at
                ' least one queued row, so each row read here has a count of 1 or more.
                Dim denCount As Long = 0
                ' tranFlg records whether the loop handled at least one slip type. When the query
                ' returns no rows, it stays False.
                Dim tranFlg As Boolean = False
                ' The Try has a Finally but no Catch. An exception raised by a dialog or by a row
                ' conversion therefore leaves start at once, and ue_update is skipped.
                Try
                    Dim dr As DataRow
                    ' The query has no ORDER BY, so the groups come back in whatever order SQL
                    ' Server returns them. Slip types are previewed in no guaranteed order.
                    For Each dr In ds_dentype.Tables(0).Rows
                        ' The column value arrives as Object and is converted to Long implicitly
                        ' at run time.
                        denCount = dr("c")
                        ' This overwrites the shared gs_dentype for every row. InitialSetup and
                        ' PageSet read it, so it must be set before they run. After the loop it
                        ' holds the last slip type read.
                        gs_dentype = dr("dentype")
                        ' This Select Case maps each slip type code to the list name handed to the
                        ' preview form. The same mapping is repeated in the other three branches
                        ' of start. A new slip type must be added to all four Select Case blocks,
                        ' and for printing also to ue_preview and ue_query.
                        If denCount > 0 Then
                            Select Case gs_dentype
                                Case "143"
                                    ' The preview path never calls InitialSetup or ue_preview. No
                                    ' margins, paper or printer from the dentype table are loaded
                                    ' here, and the dialog receives only its title, list name and
                                    ' test_flg.
                                    Dim cpt As New Frm_Preview_Free
                                    ' w_title is the same text in every case. Only list_name, plus
                                    ' tackSealKbn for 164, changes from one case to the next.
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "A4_laser_hikae"
                                    ' test_flg is always False on this path, because the
                                    ' surrounding branch runs only when it is False.
                                    cpt.test_flg = test_flg
                                    ' ShowDialog is modal. The loop does not move on to the next
                                    ' slip type until the user closes this dialog.
                                    cpt.ShowDialog()
                                    ' A form shown with ShowDialog is hidden, not disposed, when
                                    ' it closes. It is disposed here before the next slip type
                                    ' creates its own form.
                                    cpt.Dispose()
                                Case "144"
                                    Dim cpt As New Frm_Preview_Free
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "A4_laser"
                                    cpt.test_flg = test_flg
                                    cpt.ShowDialog()
                                    cpt.Dispose()
                                Case "145"
                                    Dim cpt As New Frm_Preview_Free
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "inkjet"
                                    cpt.test_flg = test_flg
                                    cpt.ShowDialog()
                                    cpt.Dispose()
                                Case "146"
                                    Dim cpt As New Frm_Preview_Free
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "A4_laser_780"
                                    cpt.test_flg = test_flg
                                    cpt.ShowDialog()
                                    cpt.Dispose()
                                Case "147"
                                    Dim cpt As New Frm_Preview_Free
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "A4_laser_782"
                                    cpt.test_flg = test_flg
                                    cpt.ShowDialog()
                                    cpt.Dispose()
                                Case "148"
                                    Dim cpt As New Frm_Preview_Free
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "laser_collect_hikae"
                                    cpt.test_flg = test_flg
                                    cpt.ShowDialog()
                                    cpt.Dispose()
                                Case "149"
                                    Dim cpt As New Frm_Preview_Free
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "laser_collect"
                                    cpt.test_flg = test_flg
                                    cpt.ShowDialog()
                                    cpt.Dispose()
                                Case "150"
                                    Dim cpt As New Frm_Preview_Free
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "inkjet_collect"
                                    cpt.test_flg = test_flg
                                    cpt.ShowDialog()
                                    cpt.Dispose()
                                Case "158"
                                    Dim cpt As New Frm_Preview_Free
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "A4_laser_422_gono"
                                    cpt.test_flg = test_flg
                                    cpt.ShowDialog()
                                    cpt.Dispose()
                                Case "159"
                                    Dim cpt As New Frm_Preview_Free
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "A4_laser_422_betu"
                                    cpt.test_flg = test_flg
                                    cpt.ShowDialog()
                                    cpt.Dispose()
                                Case "160"
                                    Dim cpt As New Frm_Preview_Free
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "A4_laser_782_tenponasi"
                                    cpt.test_flg = test_flg
                                    cpt.ShowDialog()
                                    cpt.Dispose()
                                Case "161"
                                    Dim cpt As New Frm_Preview_Free
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "A4_laser_780_hikae"
                                    cpt.test_flg = test_flg
                                    cpt.ShowDialog()
                                    cpt.Dispose()
                                Case "151"
                                    Dim cpt As New Frm_Preview_Free
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "A5_laser"
                                    cpt.test_flg = test_flg
                                    cpt.ShowDialog()
                                    cpt.Dispose()
                                Case "152"
                                    Dim cpt As New Frm_Preview_Free
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "A5_laser_collect"
                                    cpt.test_flg = test_flg
                                    cpt.ShowDialog()
                                    cpt.Dispose()
                                Case "250"
                                    Dim cpt As New Frm_Preview_Free
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "A5_laser_collect_new"
                                    cpt.test_flg = test_flg
                                    cpt.ShowDialog()
                                    cpt.Dispose()
                                Case "154"
                                    Dim cpt As New Frm_Preview_Free
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "A5_inkjet_collect"
                                    cpt.test_flg = test_flg
                                    cpt.ShowDialog()
                                    cpt.Dispose()
                                Case "251"
                                    Dim cpt As New Frm_Preview_Free
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "A5_inkjet_collect_new"
                                    cpt.test_flg = test_flg
                                    cpt.ShowDialog()
                                    cpt.Dispose()
                                Case "153"
                                    Dim cpt As New Frm_Preview_Free
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "A5_laser_inkjet"
                                    cpt.test_flg = test_flg
                                    cpt.ShowDialog()
                                    cpt.Dispose()
                                Case "162"
                                    Dim cpt As New Frm_Preview_Free
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "A4_laser_747"
                                    cpt.test_flg = test_flg
                                    cpt.ShowDialog()
                                    cpt.Dispose()
                                Case "163"
                                    Dim cpt As New Frm_Preview_Free
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "A4_laser_748"
                                    cpt.test_flg = test_flg
                                    cpt.ShowDialog()
                                    cpt.Dispose()
                                Case "164"
                                    Dim cpt As New Frm_Preview_Free
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "A4_yupacket"
                                    cpt.test_flg = test_flg
                                    ' Among the preview cases, only 164 sets tackSealKbn. Every
                                    ' other case leaves it unset.
                                    cpt.tackSealKbn = True
                                    cpt.ShowDialog()
                                    cpt.Dispose()
                                Case "165"
                                    Dim cpt As New Frm_Preview_Free
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "A4_laser_785"
                                    cpt.test_flg = test_flg
                                    cpt.ShowDialog()
                                    cpt.Dispose()
                                Case "166"
                                    Dim cpt As New Frm_Preview_Free
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "yu424"
                                    cpt.test_flg = test_flg
                                    cpt.ShowDialog()
                                    cpt.Dispose()
                                Case "237"
                                    Dim cpt As New Frm_Preview_Free
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "A5_laser_a4"
                                    cpt.test_flg = test_flg
                                    cpt.ShowDialog()
                                    cpt.Dispose()
                                Case "238"
                                    Dim cpt As New Frm_Preview_Free
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "A5_laser_collect_a4"
                                    cpt.test_flg = test_flg
                                    cpt.ShowDialog()
                                    cpt.Dispose()
                                Case "252"
                                    Dim cpt As New Frm_Preview_Free
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "A5_laser_collect_a4_new"
                                    cpt.test_flg = test_flg
                                    cpt.ShowDialog()
                                    cpt.Dispose()
                                Case "240"
                                    Dim cpt As New Frm_Preview_Free
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "A5_inkjet_collect_a4"
                                    cpt.test_flg = test_flg
                                    cpt.ShowDialog()
                                    cpt.Dispose()
                                Case "253"
                                    Dim cpt As New Frm_Preview_Free
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "A5_inkjet_collect_a4_new"
                                    cpt.test_flg = test_flg
                                    cpt.ShowDialog()
                                    cpt.Dispose()
                                Case "239"
                                    Dim cpt As New Frm_Preview_Free
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "A5_laser_inkjet_a4"
                                    cpt.test_flg = test_flg
                                    cpt.ShowDialog()
                                    cpt.Dispose()
                                Case "241"
                                    Dim cpt As New Frm_Preview_Free
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "A5_laser_tyaku"
                                    cpt.test_flg = test_flg
                                    cpt.ShowDialog()
                                    cpt.Dispose()
                                Case "242"
                                    Dim cpt As New Frm_Preview_Free
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "A5_laser_tyaku_a4"
                                    cpt.test_flg = test_flg
                                    cpt.ShowDialog()
                                    cpt.Dispose()
                                Case "243"
                                    Dim cpt As New Frm_Preview_Free
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "A5_inkjet_tyaku"
                                    cpt.test_flg = test_flg
                                    cpt.ShowDialog()
                                    cpt.Dispose()
                                Case "244"
                                    Dim cpt As New Frm_Preview_Free
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "A5_inkjet_tyaku_a4"
                                    cpt.test_flg = test_flg
                                    cpt.ShowDialog()
                                    cpt.Dispose()
                                Case "245"
                                    Dim cpt As New Frm_Preview_Free
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "A5_laser_time_a4"
                                    cpt.test_flg = test_flg
                                    cpt.ShowDialog()
                                    cpt.Dispose()
                                Case "246"
                                    Dim cpt As New Frm_Preview_Free
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "A5_inkjet_time_a4"
                                    cpt.test_flg = test_flg
                                    cpt.ShowDialog()
                                    cpt.Dispose()
                                ' An unrecognized slip type shows nothing, but it still counts as
                                ' processed.
                                Case Else
                            End Select
                            ' tranFlg is set inside the count check, after the Select Case
                            ' returns, so it becomes True only once a dialog has closed or Case
                            ' Else has passed.
                            tranFlg = True
                        End If
                    Next
                Finally

                End Try

                ' The DataSet is disposed here only when no slip type had queued rows.
                If tranFlg = False Then
                    ds_dentype.Dispose()
                End If

                ' The write-back runs once, after every preview dialog has been closed.
                If ue_update() = False Then Return

            Else
                ' In test mode there is no database query and no write-back. Only the slip type
                ' already held in gs_dentype is previewed.
                Select Case gs_dentype
                    ' This mapping matches the loop's mapping case for case, but nothing is read
                    ' from the database first. An empty or unknown gs_dentype falls to Case Else,
                    ' and no dialog opens.
                    Case "143"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "A4_laser_hikae"
                        ' Here test_flg is always True, because this Else branch runs only in test
                        ' mode.
                        cpt.test_flg = test_flg
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case "144"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "A4_laser"
                        cpt.test_flg = test_flg
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case "145"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "inkjet"
                        cpt.test_flg = test_flg
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case "146"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "A4_laser_780"
                        cpt.test_flg = test_flg
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case "147"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "A4_laser_782"
                        cpt.test_flg = test_flg
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case "148"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "laser_collect_hikae"
                        cpt.test_flg = test_flg
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case "149"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "laser_collect"
                        cpt.test_flg = test_flg
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case "150"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "inkjet_collect"
                        cpt.test_flg = test_flg
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case "158"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "A4_laser_422_gono"
                        cpt.test_flg = test_flg
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case "159"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "A4_laser_422_betu"
                        cpt.test_flg = test_flg
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case "160"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "A4_laser_782_tenponasi"
                        cpt.test_flg = test_flg
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case "161"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "A4_laser_780_hikae"
                        cpt.test_flg = test_flg
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case "151"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "A5_laser"
                        cpt.test_flg = test_flg
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case "152"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "A5_laser_collect"
                        cpt.test_flg = test_flg
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case "250"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "A5_laser_collect_new"
                        cpt.test_flg = test_flg
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case "154"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "A5_inkjet_collect"
                        cpt.test_flg = test_flg
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case "251"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "A5_inkjet_collect_new"
                        cpt.test_flg = test_flg
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case "153"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "A5_laser_inkjet"
                        cpt.test_flg = test_flg
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case "162"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "A4_laser_747"
                        cpt.test_flg = test_flg
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case "163"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "A4_laser_748"
                        cpt.test_flg = test_flg
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case "164"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "A4_yupacket"
                        cpt.tackSealKbn = True
                        cpt.test_flg = test_flg
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case "165"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "A4_laser_785"
                        cpt.test_flg = test_flg
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case "166"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "yu424"
                        cpt.test_flg = test_flg
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case "237"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "A5_laser_a4"
                        cpt.test_flg = test_flg
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case "238"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "A5_laser_collect_a4"
                        cpt.test_flg = test_flg
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case "252"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "A5_laser_collect_a4_new"
                        cpt.test_flg = test_flg
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case "240"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "A5_inkjet_collect_a4"
                        cpt.test_flg = test_flg
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case "253"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "A5_inkjet_collect_a4_new"
                        cpt.test_flg = test_flg
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case "239"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "A5_laser_inkjet_a4"
                        cpt.test_flg = test_flg
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case "241"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "A5_laser_tyaku"
                        cpt.test_flg = test_flg
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case "242"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "A5_laser_tyaku_a4"
                        cpt.test_flg = test_flg
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case "243"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "A5_inkjet_tyaku"
                        cpt.test_flg = test_flg
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case "244"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "A5_inkjet_tyaku_a4"
                        cpt.test_flg = test_flg
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case "245"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "A5_laser_time_a4"
                        cpt.test_flg = test_flg
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case "246"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "A5_inkjet_time_a4"
                        cpt.test_flg = test_flg
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case Else
                End Select
            End If
        Else
            ' This is the direct printing path. Unlike the preview path, each slip type first
            ' loads its settings through InitialSetup and then goes through ue_preview rather than
            ' a preview form, except slip type 164.
            If test_flg = False Then

                Dim str_sql As String = ""
                Dim ds_dentype As New DataSet
                ds_dentype.Clear()

                ' This is the same per-login grouping query as the preview path uses, so both
                ' paths see the same set of slip types.
                str_sql = "SELECT dentype, Count( * ) as c From KronekoB2 " &
                    "Where UserName = SYSTEM_USER " &
                    "Group By dentype "
                ' A failed lookup again returns with nothing printed and no write-back.
                If MySqlSelect(str_sql, ds_dentype, True) = False Then
                    ds_dentype.Dispose()
                    Return
                End If

                Dim denCount As Long = 0
                Dim tranFlg As Boolean = False
                Try
                    Dim dr As DataRow
                    ' There is no ORDER BY here either. With several slip types queued, the order
                    ' of the print jobs can vary from run to run.
                    For Each dr In ds_dentype.Tables(0).Rows
                        denCount = dr("c")
                        gs_dentype = dr("dentype")
                        If denCount > 0 Then

                            Select Case gs_dentype
                                Case "143"
                                    ' Each slip type loads its own margins, paper and printer
                                    ' before printing. A False result returns from start
                                    ' altogether. The remaining slip types are skipped, and
                                    ' ue_update does not run, so tracking numbers from types
                                    ' already printed in this run are not copied back.
                                    If InitialSetup() = False Then
                                        ' Returning here also skips the tranFlg assignment, the
                                        ' DataSet disposal below and the call to ue_update.
                                        Return
                                    End If
                                    ' ue_preview builds the layout for this list name, runs its
                                    ' query and prints, all before it returns. This slip type's
                                    ' job has been sent, or has failed, before the loop reads the
                                    ' next row.
                                    Call ue_preview("A4_laser_hikae", test_flg)
                                Case "144"
                                    If InitialSetup() = False Then
                                        Return
                                    End If
                                    Call ue_preview("A4_laser", test_flg)
                                Case "145"
                                    If InitialSetup() = False Then
                                        Return
                                    End If
                                    Call ue_preview("inkjet", test_flg)
                                Case "146"
                                    If InitialSetup() = False Then
                                        Return
                                    End If
                                    Call ue_preview("A4_laser_780", test_flg)
                                Case "147"
                                    If InitialSetup() = False Then
                                        Return
                                    End If
                                    Call ue_preview("A4_laser_782", test_flg)
                                Case "148"
                                    If InitialSetup() = False Then
                                        Return
                                    End If
                                    Call ue_preview("laser_collect_hikae", test_flg)
                                Case "149"
                                    If InitialSetup() = False Then
                                        Return
                                    End If
                                    Call ue_preview("laser_collect", test_flg)
                                Case "150"
                                    If InitialSetup() = False Then
                                        Return
                                    End If
                                    Call ue_preview("inkjet_collect", test_flg)
                                Case "158"
                                    If InitialSetup() = False Then
                                        Return
                                    End If
                                    Call ue_preview("A4_laser_422_gono", test_flg)
                                Case "159"
                                    If InitialSetup() = False Then
                                        Return
                                    End If
                                    Call ue_preview("A4_laser_422_betu", test_flg)
                                Case "160"
                                    If InitialSetup() = False Then
                                        Return
                                    End If
                                    Call ue_preview("A4_laser_782_tenponasi", test_flg)
                                Case "161"
                                    If InitialSetup() = False Then
                                        Return
                                    End If
                                    Call ue_preview("A4_laser_780_hikae", test_flg)
                                Case "151"
                                    If InitialSetup() = False Then
                                        Return
                                    End If
                                    Call ue_preview("A5_laser", test_flg)
                                Case "152"
                                    If InitialSetup() = False Then
                                        Return
                                    End If
                                    Call ue_preview("A5_laser_collect", test_flg)
                                Case "250"
                                    If InitialSetup() = False Then
                                        Return
                                    End If
                                    Call ue_preview("A5_laser_collect_new", test_flg)
                                Case "154"
                                    If InitialSetup() = False Then
                                        Return
                                    End If
                                    Call ue_preview("A5_inkjet_collect", test_flg)
                                Case "251"
                                    If InitialSetup() = False Then
                                        Return
                                    End If
                                    Call ue_preview("A5_inkjet_collect_new", test_flg)
                                Case "153"
                                    If InitialSetup() = False Then
                                        Return
                                    End If
                                    Call ue_preview("A5_laser_inkjet", test_flg)
                                Case "162"
                                    If InitialSetup() = False Then
                                        Return
                                    End If
                                    Call ue_preview("A4_laser_747", test_flg)
                                Case "163"
                                    If InitialSetup() = False Then
                                        Return
                                    End If
                                    Call ue_preview("A4_laser_748", test_flg)
                                Case "164"
                                    ' Slip type 164 opens the preview form even when printing
                                    ' directly. tackSealKbn marks it as a tack-seal label.
                                    ' InitialSetup is not called, so no margin, paper or printer
                                    ' settings are loaded for it.
                                    Dim cpt As New Frm_Preview_Free
                                    cpt.w_title = "送り状印刷"
                                    cpt.list_name = "A4_yupacket"
                                    ' test_flg is False here, as it is in every case of this loop.
                                    cpt.test_flg = test_flg
                                    cpt.tackSealKbn = True
                                    cpt.ShowDialog()
                                    cpt.Dispose()
                                Case "165"
                                    If InitialSetup() = False Then
                                        Return
                                    End If
                                    Call ue_preview("A4_laser_785", test_flg)
                                Case "166"
                                    If InitialSetup() = False Then
                                        Return
                                    End If
                                    Call ue_preview("yu424", test_flg)
                                Case "237"
                                    If InitialSetup() = False Then
                                        Return
                                    End If
                                    Call ue_preview("A5_laser_a4", test_flg)
                                Case "238"
                                    If InitialSetup() = False Then
                                        Return
                                    End If
                                    Call ue_preview("A5_laser_collect_a4", test_flg)
                                Case "252"
                                    If InitialSetup() = False Then
                                        Return
                                    End If
                                    Call ue_preview("A5_laser_collect_a4_new", test_flg)
                                Case "240"
                                    If InitialSetup() = False Then
                                        Return
                                    End If
                                    Call ue_preview("A5_inkjet_collect_a4", test_flg)
                                Case "253"
                                    If InitialSetup() = False Then
                                        Return
                                    End If
                                    Call ue_preview("A5_inkjet_collect_a4_new", test_flg)
                                Case "239"
                                    If InitialSetup() = False Then
                                        Return
                                    End If
                                    Call ue_preview("A5_laser_inkjet_a4", test_flg)
                                Case "241"
                                    If InitialSetup() = False Then
                                        Return
                                    End If
                                    Call ue_preview("A5_laser_tyaku", test_flg)
                                Case "242"
                                    If InitialSetup() = False Then
                                        Return
                                    End If
                                    Call ue_preview("A5_laser_tyaku_a4", test_flg)
                                Case "243"
                                    If InitialSetup() = False Then
                                        Return
                                    End If
                                    Call ue_preview("A5_inkjet_tyaku", test_flg)
                                Case "244"
                                    If InitialSetup() = False Then
                                        Return
                                    End If
                                    Call ue_preview("A5_inkjet_tyaku_a4", test_flg)
                                Case "245"
                                    If InitialSetup() = False Then
                                        Return
                                    End If
                                    Call ue_preview("A5_laser_time_a4", test_flg)
                                Case "246"
                                    If InitialSetup() = False Then
                                        Return
                                    End If
                                    Call ue_preview("A5_inkjet_time_a4", test_flg)
                                Case Else
                            End Select
                            tranFlg = True
                        End If
                    Next
                Finally

                End Try

                If tranFlg = False Then
                    ds_dentype.Dispose()
                End If

                ' ue_update runs once, after every slip type has gone through printing. It shows
                ' its own message when the connection will not open, when the counts do not match,
                ' or when an exception occurs. start simply returns when it gets False.
                If ue_update() = False Then Return
            Else
                ' Test-mode printing skips the queue query and the write-back. InitialSetup still
                ' reads the dentype table for gs_dentype, so a test print needs the slip type to
                ' be registered for the current company.
                Select Case gs_dentype
                    Case "143"
                        If InitialSetup() = False Then
                            Return
                        End If
                        ' These calls are the same as the loop's, except that test_flg is True.
                        ' ue_preview passes that value on to the layout object's ue_query.
                        Call ue_preview("A4_laser_hikae", test_flg)
                    Case "144"
                        If InitialSetup() = False Then
                            Return
                        End If
                        Call ue_preview("A4_laser", test_flg)
                    Case "145"
                        If InitialSetup() = False Then
                            Return
                        End If
                        Call ue_preview("inkjet", test_flg)
                    Case "146"
                        If InitialSetup() = False Then
                            Return
                        End If
                        Call ue_preview("A4_laser_780", test_flg)
                    Case "147"
                        If InitialSetup() = False Then
                            Return
                        End If
                        Call ue_preview("A4_laser_782", test_flg)
                    Case "148"
                        If InitialSetup() = False Then
                            Return
                        End If
                        Call ue_preview("laser_collect_hikae", test_flg)
                    Case "149"
                        If InitialSetup() = False Then
                            Return
                        End If
                        Call ue_preview("laser_collect", test_flg)
                    Case "150"
                        If InitialSetup() = False Then
                            Return
                        End If
                        Call ue_preview("inkjet_collect", test_flg)
                    Case "158"
                        If InitialSetup() = False Then
                            Return
                        End If
                        Call ue_preview("A4_laser_422_gono", test_flg)
                    Case "159"
                        If InitialSetup() = False Then
                            Return
                        End If
                        Call ue_preview("A4_laser_422_betu", test_flg)
                    Case "160"
                        If InitialSetup() = False Then
                            Return
                        End If
                        Call ue_preview("A4_laser_782_tenponasi", test_flg)
                    Case "161"
                        If InitialSetup() = False Then
                            Return
                        End If
                        Call ue_preview("A4_laser_780_hikae", test_flg)
                    Case "151"
                        If InitialSetup() = False Then
                            Return
                        End If
                        Call ue_preview("A5_laser", test_flg)
                    Case "152"
                        If InitialSetup() = False Then
                            Return
                        End If
                        Call ue_preview("A5_laser_collect", test_flg)
                    Case "250"
                        If InitialSetup() = False Then
                            Return
                        End If
                        Call ue_preview("A5_laser_collect_new", test_flg)
                    Case "154"
                        If InitialSetup() = False Then
                            Return
                        End If
                        Call ue_preview("A5_inkjet_collect", test_flg)
                    Case "251"
                        If InitialSetup() = False Then
                            Return
                        End If
                        Call ue_preview("A5_inkjet_collect_new", test_flg)
                    Case "153"
                        If InitialSetup() = False Then
                            Return
                        End If
                        Call ue_preview("A5_laser_inkjet", test_flg)
                    Case "162"
                        If InitialSetup() = False Then
                            Return
                        End If
                        Call ue_preview("A4_laser_747", test_flg)
                    Case "163"
                        If InitialSetup() = False Then
                            Return
                        End If
                        Call ue_preview("A4_laser_748", test_flg)
                    Case "164"
                        Dim cpt As New Frm_Preview_Free
                        cpt.w_title = "送り状印刷"
                        cpt.list_name = "A4_yupacket"
                        cpt.test_flg = test_flg
                        cpt.tackSealKbn = True
                        cpt.ShowDialog()
                        cpt.Dispose()
                    Case "165"
                        If InitialSetup() = False Then
                            Return
                        End If
                        Call ue_preview("A4_laser_785", test_flg)
                    Case "166"
                        If InitialSetup() = False Then
                            Return
                        End If
                        Call ue_preview("yu424", test_flg)
                    Case "237"
                        If InitialSetup() = False Then
                            Return
                        End If
                        Call ue_preview("A5_laser_a4", test_flg)
                    Case "238"
                        If InitialSetup() = False Then
                            Return
                        End If
                        Call ue_preview("A5_laser_collect_a4", test_flg)
                    Case "252"
                        If InitialSetup() = False Then
                            Return
                        End If
                        Call ue_preview("A5_laser_collect_a4_new", test_flg)
                    Case "240"
                        If InitialSetup() = False Then
                            Return
                        End If
                        Call ue_preview("A5_inkjet_collect_a4", test_flg)
                    Case "253"
                        If InitialSetup() = False Then
                            Return
                        End If
                        Call ue_preview("A5_inkjet_collect_a4_new", test_flg)
                    Case "239"
                        If InitialSetup() = False Then
                            Return
                        End If
                        Call ue_preview("A5_laser_inkjet_a4", test_flg)
                    Case "241"
                        If InitialSetup() = False Then
                            Return
                        End If
                        Call ue_preview("A5_laser_tyaku", test_flg)
                    Case "242"
                        If InitialSetup() = False Then
                            Return
                        End If
                        Call ue_preview("A5_laser_tyaku_a4", test_flg)
                    Case "243"
                        If InitialSetup() = False Then
                            Return
                        End If
                        Call ue_preview("A5_inkjet_tyaku", test_flg)
                    Case "244"
                        If InitialSetup() = False Then
                            Return
                        End If
                        Call ue_preview("A5_inkjet_tyaku_a4", test_flg)
                    Case "245"
                        If InitialSetup() = False Then
                            Return
                        End If
                        Call ue_preview("A5_laser_time_a4", test_flg)
                    Case "246"
                        If InitialSetup() = False Then
                            Return
                        End If
                        Call ue_preview("A5_inkjet_time_a4", test_flg)
                    Case Else
                End Select
            End If

        End If
     End Sub

    ''' <summary>
    ''' Builds the label object that matches list_name and sets its orientation. It then runs the
    ''' query and printing through ue_query. obj is typed as Object, so all its members are resolved
    ''' late, at run time.
    ''' </summary>
    Private Sub ue_preview(ByVal list_name As String, ByVal test_flg As Boolean)

        ' Every list name that start passes here has a case. The name alone decides the layout
        ' class and its orientation, and for some names a DLL check or a cutoff check. Landscape
        ' True lays the page sideways, and False keeps it upright.
        Select Case list_name
            Case "A4_laser"
                ' Each assignment replaces obj, so settings on the previous slip type's object do
                ' not carry over. Only the instance fields loaded by InitialSetup carry over.
                obj = New Cpt_A4_laser
                ' Orientation is set here, before ue_query and PageSet run. PageSet changes the
                ' printer, paper and margins but does not touch Landscape.
                obj.pd.DefaultPageSettings.Landscape = True   '横に設定
            Case "inkjet"
                obj = New Cpt_inkjet
                obj.pd.DefaultPageSettings.Landscape = False  '縦に設定
            Case "A4_laser_hikae"
                obj = New Cpt_A4_laser_hikae
                obj.pd.DefaultPageSettings.Landscape = True   '横に設定
            Case "A4_laser_780"
                obj = New Cpt_A4_laser_780_ver2
                obj.pd.DefaultPageSettings.Landscape = True   '横に設定
            Case "A4_laser_782"
                obj = New Cpt_A4_laser_782_ver2
                obj.pd.DefaultPageSettings.Landscape = True
            Case "laser_collect_hikae"
                obj = New Cpt_laser_collect_hikae
                obj.pd.DefaultPageSettings.Landscape = False  '縦に設定
            Case "laser_collect"
                obj = New Cpt_laser_collect
                obj.pd.DefaultPageSettings.Landscape = False  '縦に設定
            Case "inkjet_collect"
                obj = New Cpt_inkjet_collect
                obj.pd.DefaultPageSettings.Landscape = False  '縦に設定
            Case "A4_laser_422_gono"
                ' The layout class depends on which DLL sits in the application folder.
                ' brabevik.dll is checked first, then b2w.dll where it applies, with the plain
                ' class as the fallback.
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & "brabevik.dll") Then

                    ' The brabevik classes get no Landscape setting here, so they keep whatever
                    ' orientation their own constructor sets.
                    obj = New Cpt_A4_laser_422_brabevik

                Else

                    ' Without brabevik.dll, this name falls back to the plain class and sets it
                    ' upright explicitly. b2w.dll is not checked for this list name.
                    obj = New Cpt_A4_laser_422
                    obj.pd.DefaultPageSettings.Landscape = False  '縦に設定
                End If
            Case "A4_laser_422_betu"
                obj = New Cpt_A4_laser_422_betu
                obj.pd.DefaultPageSettings.Landscape = False  '縦に設定
            Case "A4_laser_782_tenponasi"
                obj = New Cpt_A4_laser_782_ver2
                ' This is the same class as "A4_laser_782". Turning tenpoflg off is the only
                ' difference.
                obj.tenpoflg = False
                obj.pd.DefaultPageSettings.Landscape = True
            Case "A4_laser_780_hikae"
                ' This is the same brabevik check as for the 422 layout, but the fallback here is
                ' landscape.
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & "brabevik.dll") Then
                    obj = New Cpt_A4_laser_780_ver2_hikae_brabevik

                Else

                    obj = New Cpt_A4_laser_780_ver2_hikae
                    obj.pd.DefaultPageSettings.Landscape = True
                End If
            Case "A5_laser"
                ' There are three outcomes. brabevik.dll wins when both DLLs are present, b2w.dll
                ' is checked only when brabevik.dll is absent, and the plain class covers the case
                ' with neither.
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & "brabevik.dll") Then
                    obj = New Cpt_A5_laser_brabevik
                ElseIf My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & "b2w.dll") Then
                    obj = New Cpt_A5_laser_b2w
                    obj.pd.DefaultPageSettings.Landscape = True
                Else
                    obj = New Cpt_A5_laser
                    obj.pd.DefaultPageSettings.Landscape = True
                End If
            Case "A5_laser_collect"
                ' On or after this cutoff, the _new layout classes are used. From then on,
                ' "A5_laser_collect" builds the same objects as "A5_laser_collect_new".
                If DateTime.Compare(Date.Today, DateTime.Parse("2021/04/01")) >= 0 Then
                    ' The brabevik class is the same on both sides of the cutoff. Only the b2w and
                    ' plain classes switch to their _new forms.
                    If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & "brabevik.dll") Then
                        obj = New Cpt_A5_laser_collect_brabevik
                    ElseIf My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & "b2w.dll") Then
                        obj = New Cpt_A5_laser_collect_b2w_new
                        obj.pd.DefaultPageSettings.Landscape = True
                    Else
                        obj = New Cpt_A5_laser_collect_new
                        obj.pd.DefaultPageSettings.Landscape = True
                    End If
                Else
                    ' Before the cutoff, the older classes are built, checking the DLLs in the
                    ' same order.
                    If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & "brabevik.dll") Then
                        obj = New Cpt_A5_laser_collect_brabevik
                    ElseIf My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & "b2w.dll") Then
                        obj = New Cpt_A5_laser_collect_b2w
                        obj.pd.DefaultPageSettings.Landscape = True
                    Else
                        obj = New Cpt_A5_laser_collect
                        obj.pd.DefaultPageSettings.Landscape = True
                    End If
                End If
            Case "A5_laser_collect_new"
                ' This list name always uses the _new classes, whatever today's date is.
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & "brabevik.dll") Then
                    obj = New Cpt_A5_laser_collect_brabevik
                ElseIf My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & "b2w.dll") Then
                    obj = New Cpt_A5_laser_collect_b2w_new
                    obj.pd.DefaultPageSettings.Landscape = True
                Else
                    obj = New Cpt_A5_laser_collect_new
                    obj.pd.DefaultPageSettings.Landscape = True
                End If
            Case "A5_inkjet_collect"
                ' The A5 inkjet collect layout has a cutoff check but no DLL check.
                If DateTime.Compare(Date.Today, DateTime.Parse("2021/04/01")) >= 0 Then
                    obj = New Cpt_A5_inkjet_collect_new
                    obj.pd.DefaultPageSettings.Landscape = True
                Else
                    obj = New Cpt_A5_inkjet_collect
                    obj.pd.DefaultPageSettings.Landscape = True
                End If
            Case "A5_inkjet_collect_new"
                obj = New Cpt_A5_inkjet_collect_new
                obj.pd.DefaultPageSettings.Landscape = True
            Case "A5_laser_inkjet"
                ' The A5_laser_inkjet list name builds Cpt_A5_inkjet, so the list name and the
                ' class name do not match word for word.
                obj = New Cpt_A5_inkjet
                obj.pd.DefaultPageSettings.Landscape = True
            Case "A4_laser_747"
                ' A4_laser_747 and A4_laser_748 build the same class. Here they differ only in
                ' orientation, upright for 747 and sideways for 748, and ue_query also sets
                ' mode748 differently.
                obj = New Cpt_A4_laser_747
                obj.pd.DefaultPageSettings.Landscape = False
            Case "A4_laser_748"
                '748モード　オプション設定する
                obj = New Cpt_A4_laser_747
                obj.pd.DefaultPageSettings.Landscape = True
            Case "A4_yupacket"
                ' start never passes A4_yupacket, because it opens this dialog for slip type 164
                ' itself. This case does not assign obj.
                Dim cpt As New Frm_Preview_Free
                cpt.w_title = "送り状印刷"
                cpt.list_name = "A4_yupacket"
                cpt.test_flg = test_flg
                cpt.tackSealKbn = True
                cpt.ShowDialog()
                cpt.Dispose()
            Case "A4_laser_785"
                obj = New Cpt_A4_laser_785
                obj.pd.DefaultPageSettings.Landscape = True
            Case "yu424"
                obj = New Cpt_A4_laser_424
                obj.pd.DefaultPageSettings.Landscape = False
            Case "A5_laser_a4"
                ' Every list name ending in _a4 is set upright, and every other A5 name is set
                ' sideways. Among the _a4 names, those that check a DLL check only b2w.dll, never
                ' brabevik.dll.
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & "b2w.dll") Then
                    obj = New Cpt_A5_laser_a4_b2w
                    obj.pd.DefaultPageSettings.Landscape = False
                Else
                    obj = New Cpt_A5_laser_a4
                    obj.pd.DefaultPageSettings.Landscape = False
                End If
            Case "A5_laser_collect_a4"
                ' The cutoff and the b2w check combine into four possible classes. The date is
                ' checked first, then the DLL.
                If DateTime.Compare(Date.Today, DateTime.Parse("2021/04/01")) >= 0 Then
                    If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & "b2w.dll") Then
                        obj = New Cpt_A5_laser_collect_a4_b2w_new
                        obj.pd.DefaultPageSettings.Landscape = False
                    Else
                        obj = New Cpt_A5_laser_collect_a4_new
                        obj.pd.DefaultPageSettings.Landscape = False
                    End If
                Else
                    If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & "b2w.dll") Then
                        obj = New Cpt_A5_laser_collect_a4_b2w
                        obj.pd.DefaultPageSettings.Landscape = False
                    Else
                        obj = New Cpt_A5_laser_collect_a4
                        obj.pd.DefaultPageSettings.Landscape = False
                    End If
                End If
            Case "A5_laser_collect_a4_new"
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & "b2w.dll") Then
                    obj = New Cpt_A5_laser_collect_a4_b2w_new
                    obj.pd.DefaultPageSettings.Landscape = False
                Else
                    obj = New Cpt_A5_laser_collect_a4_new
                    obj.pd.DefaultPageSettings.Landscape = False
                End If
            Case "A5_inkjet_collect_a4"
                If DateTime.Compare(Date.Today, DateTime.Parse("2021/04/01")) >= 0 Then
                    obj = New Cpt_A5_inkjet_collect_a4_new
                    obj.pd.DefaultPageSettings.Landscape = False
                Else
                    obj = New Cpt_A5_inkjet_collect_a4
                    obj.pd.DefaultPageSettings.Landscape = False
                End If
            Case "A5_inkjet_collect_a4_new"
                obj = New Cpt_A5_inkjet_collect_a4_new
                obj.pd.DefaultPageSettings.Landscape = False
            Case "A5_laser_inkjet_a4"
                obj = New Cpt_A5_inkjet_a4
                obj.pd.DefaultPageSettings.Landscape = False
            Case "A5_laser_tyaku"
                ' A5_laser_tyaku is sideways and its _a4 sibling below is upright. The DLL check
                ' is the same for both.
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & "b2w.dll") Then
                    obj = New Cpt_A5_laser_tyaku_b2w
                    obj.pd.DefaultPageSettings.Landscape = True
                Else
                    obj = New Cpt_A5_laser_tyaku
                    obj.pd.DefaultPageSettings.Landscape = True
                End If
            Case "A5_laser_tyaku_a4"
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & "b2w.dll") Then
                    obj = New Cpt_A5_laser_tyaku_a4_b2w
                    obj.pd.DefaultPageSettings.Landscape = False
                Else
                    obj = New Cpt_A5_laser_tyaku_a4
                    obj.pd.DefaultPageSettings.Landscape = False
                End If
            Case "A5_inkjet_tyaku"
                obj = New Cpt_A5_inkjet_tyaku
                obj.pd.DefaultPageSettings.Landscape = True
            Case "A5_inkjet_tyaku_a4"
                obj = New Cpt_A5_inkjet_tyaku_a4
                obj.pd.DefaultPageSettings.Landscape = False
            Case "A5_laser_time_a4"
                obj = New Cpt_A5_laser_time_a4
                obj.pd.DefaultPageSettings.Landscape = False
            Case "A5_inkjet_time_a4"
                obj = New Cpt_A5_inkjet_time_a4
                obj.pd.DefaultPageSettings.Landscape = False
        End Select


        '2007.03.12 枠印刷の変数を追加
        obj.key = 0
        ' The frame-printing counters are reset before the query, so every label object starts
        ' from page 1 with a total of 0.
        obj.il_page = 1
        obj.il_totalpage = 0

        ' ue_query receives list_name rather than obj's type, because it dispatches on the name a
        ' second time. test_flg is passed on to the layout object's own query.
        Call ue_query(list_name, test_flg)

    End Sub

    ''' <summary>
    ''' Runs the label object's query with the margins loaded by InitialSetup. If data was found, it
    ''' applies the printer and paper settings and sends the job to the printer.
    ''' </summary>
    Private Sub ue_query(ByVal list_name As String, ByVal test_flg As Boolean)

        ' Each case hands left_m and top_m, as InitialSetup loaded them for the current slip type,
        ' to the layout object's own ue_query along with test_flg. Case Else calls nothing, and
        ' obj is then checked as it stands.
        Select Case list_name
            Case "A4_laser"
                ' The call is late-bound. A missing member or a wrong argument type shows up only
                ' as a run-time exception, which is not caught in this method and reaches start.
                obj.ue_query(left_m, top_m, test_flg)
            Case "inkjet"
                obj.ue_query(left_m, top_m, test_flg)
            Case "A4_laser_hikae"
                obj.ue_query(left_m, top_m, test_flg)
            Case "A4_laser_780"
                obj.ue_query(left_m, top_m, test_flg)
            Case "A4_laser_782"
                obj.ue_query(left_m, top_m, test_flg)
            Case "laser_collect_hikae"
                obj.ue_query(left_m, top_m, test_flg)
            Case "laser_collect"
                obj.ue_query(left_m, top_m, test_flg)
            Case "inkjet_collect"
                obj.ue_query(left_m, top_m, test_flg)
            Case "A4_laser_422_gono"
                obj.ue_query(left_m, top_m, test_flg)
            Case "A4_laser_422_betu"
                obj.ue_query(left_m, top_m, test_flg)
            Case "A4_laser_782_tenponasi"
                ' The tenpoflg value that ue_preview set is already on obj when this call runs.
                obj.ue_query(left_m, top_m, test_flg)
            Case "A4_laser_780_hikae"
                obj.ue_query(left_m, top_m, test_flg)
            Case "A5_laser"
                obj.ue_query(left_m, top_m, test_flg)
            Case "A5_laser_collect"
                obj.ue_query(left_m, top_m, test_flg)
            Case "A5_inkjet_collect"
                obj.ue_query(left_m, top_m, test_flg)
            Case "A5_laser_collect_new"
                obj.ue_query(left_m, top_m, test_flg)
            Case "A5_inkjet_collect_new"
                obj.ue_query(left_m, top_m, test_flg)
            Case "A5_laser_inkjet"
                obj.ue_query(left_m, top_m, test_flg)
            Case "A4_laser_747"
                ' mode748 has to be set before ue_query runs, because one class serves both list
                ' names.
                obj.mode748 = False
                obj.ue_query(left_m, top_m, test_flg)
            Case "A4_laser_748"
                ' The 748 layout was built sideways in ue_preview. Apart from that orientation,
                ' mode748 True is the only setting that separates it from A4_laser_747.
                obj.mode748 = True
                obj.ue_query(left_m, top_m, test_flg)
            Case "A4_yupacket"
                ' As in ue_preview, start never passes this list name, so this case is not reached
                ' from start.
                Dim cpt As New Frm_Preview_Free
                cpt.w_title = "送り状印刷"
                cpt.list_name = "A4_yupacket"
                cpt.test_flg = test_flg
                cpt.tackSealKbn = True
                cpt.ShowDialog()
                cpt.Dispose()
            Case "A4_laser_785"
                obj.ue_query(left_m, top_m, test_flg)
            Case "yu424"
                obj.ue_query(left_m, top_m, test_flg)
            Case "A5_laser_a4"
                obj.ue_query(left_m, top_m, test_flg)
            Case "A5_laser_collect_a4"
                obj.ue_query(left_m, top_m, test_flg)
            Case "A5_laser_collect_a4_new"
                obj.ue_query(left_m, top_m, test_flg)
            Case "A5_inkjet_collect_a4"
                obj.ue_query(left_m, top_m, test_flg)
            Case "A5_inkjet_collect_a4_new"
                obj.ue_query(left_m, top_m, test_flg)
            Case "A5_laser_inkjet_a4"
                obj.ue_query(left_m, top_m, test_flg)
            Case "A5_laser_tyaku"
                obj.ue_query(left_m, top_m, test_flg)
            Case "A5_laser_tyaku_a4"
                obj.ue_query(left_m, top_m, test_flg)
            Case "A5_inkjet_tyaku"
                obj.ue_query(left_m, top_m, test_flg)
            Case "A5_inkjet_tyaku_a4"
                obj.ue_query(left_m, top_m, test_flg)
            Case "A5_laser_time_a4"
                obj.ue_query(left_m, top_m, test_flg)
            Case "A5_inkjet_time_a4"
                obj.ue_query(left_m, top_m, test_flg)
            ' Case Else leaves obj untouched and goes straight on to the status check below.
            Case Else
        End Select


        '印刷実行
        If Not obj.ag_status Then Return

        ' This point is reached only when ag_status is True after the query. Otherwise nothing is
        ' printed and no error is shown.
        If PageSet() = False Then Return

        ' Print runs to completion before it returns. If PageSet set a printer name that matches
        ' no installed printer, the failure surfaces here as an exception, not in PageSet.
        Try
            ' A print failure is only reported, not rethrown. start goes on to the next slip type
            ' and still runs ue_update for everything queued.
            obj.pd.Print()
        Catch ex As Exception
            ' The message shows a fixed line followed by the exception text. The exception is not
            ' rethrown or kept anywhere after this.
            MessageBox.Show("印刷に失敗しました。" & vbCrLf & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Loads the left and top margins, paper name and printer name registered for the current
    ''' company and gs_dentype. Returns False, after showing a message, when the lookup fails or the
    ''' settings are incomplete.
    ''' </summary>
    Private Function InitialSetup() As Boolean

        '初期処理
        Dim str_sql As String = ""
        ' Margins, paper and printer are registered per company and slip type. Quotes are doubled
        ' because the values are placed directly into the SQL text.
        str_sql = " SELECT left_margin, top_margin, papersizeno, default_printer,prtname " & _
            " FROM dentype " & _
            " WHERE company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "'" & _
            "and dentype = '" & Replace(gs_dentype, "'", "''") & "'"

        Dim ds_margin As New DataSet
        ' A failed query and an empty result both return False with a message. The two messages
        ' differ, so the user can tell a lookup error from a slip type that is not registered.
        If MySqlSelect(str_sql, ds_margin, True) = False Then
            MessageBox.Show("検索失敗")
            Return False
        End If
        ' A slip type with no registration stops printing with a message instead of printing on
        ' default settings.
        If ds_margin.Tables(0).Rows.Count <= 0 Then
            MessageBox.Show("該当の送り状が見つかりません。")
            Return False
        End If

        ' Every matching row is read in turn. If company and slip type match several rows, the
        ' last non-blank value of each column wins. The Finally is empty and there is no Catch, so
        ' a conversion error leaves InitialSetup as an exception.
        Try
            Dim dr As DataRow
            For Each dr In ds_margin.Tables(0).Rows
                ' A null column gives an empty string from ToString, and VB treats an empty string
                ' as equal to Nothing. A blank column therefore leaves the field unchanged.
                ' Because these fields belong to the instance, the value set for an earlier slip
                ' type in the same run is kept.
                If dr.Item("left_margin").ToString <> Nothing Then
                    ' The column value is converted to Decimal implicitly. For example, a stored
                    ' 2.5 gives left_m 2.5, while a value that cannot be converted throws.
                    left_m = dr.Item("left_margin")
                End If
                If dr.Item("top_margin").ToString <> Nothing Then
                    top_m = dr.Item("top_margin")
                End If
                ' The columns cross over here. paperno, the paper name, is read from column
                ' prtname, and prtname, the printer name, is read from column default_printer.
                ' Keep this mapping if the query or these fields are renamed.
                If dr.Item("prtname").ToString <> Nothing Then
                    paperno = dr.Item("prtname").ToString
                End If
                If dr.Item("default_printer").ToString <> Nothing Then
                    ' Example across two slip types in one run: if 143's row has default_printer
                    ' set and 144's row leaves it blank, 144 prints on 143's printer. prtname is
                    ' not cleared between calls.
                    prtname = dr.Item("default_printer").ToString
                End If
            Next
        Finally

        End Try

        '初期処理終了
        If paperno = Nothing Or prtname = Nothing Or prtname = "" Then
            ' Comparing with Nothing is also true for an empty string, so this rejects both a
            ' missing paper name and a missing printer.
            MessageBox.Show("使用送り状登録で用紙又はプリンタの選択を行ってください。")
            Return False
        End If
        If paperno = "" Then
            MessageBox.Show("用紙が設定されていないか変更されています。")
            Return False
        End If

        ' True means paperno and prtname are both non-empty. PageSet relies on this when it sets
        ' the printer and paper.
        Return True

    End Function
    ''' <summary>
    ''' Applies the stored printer name and paper size to obj's print document and zeroes the
    ''' margins. Always returns True.
    ''' </summary>
    Private Function PageSet() As Boolean

        'コントロール情報
        Dim dentype As Decimal = CDec(gs_dentype)

        '送り状で設定
        If prtname <> "" Then
            ' On the path from start, InitialSetup has already returned True, so prtname is
            ' non-empty and this assignment always runs. A name that matches no installed printer
            ' is accepted here and fails only when Print is called.
            obj.pd.PrinterSettings.PrinterName = prtname
        End If

        '用紙設定
        If paperno <> "" Then
            ' PaperSizes lists the sizes of the printer chosen just above, so the printer name
            ' must be set first. The match is exact and case-sensitive. If nothing matches, the
            ' printer's default paper is kept. The loop does not stop at the first match, so the
            ' last matching entry wins.
            For Each pk As System.Drawing.Printing.PaperSize In _
                        obj.pd.PrinterSettings.PaperSizes
                If pk.PaperName.Equals(paperno) Then
                    ' Example: with paperno "A4" and a printer that lists both "A4" and "A4
                    ' Small", only the entry named exactly "A4" is assigned.
                    obj.pd.DefaultPageSettings.PaperSize = pk
                End If
            Next
        End If

        '余白を0
        obj.pd.DefaultPageSettings.Margins = New Drawing.Printing.Margins(0, 0, 0, 0)

        Return True

    End Function
    ''' <summary>
    ''' Copies tracking numbers, the request print flag and the cash-on-delivery item names and
    ''' amount from the queued KronekoB2 rows back to Print_status. Returns False, with nothing
    ''' committed, on any failure.
    ''' </summary>
    Private Function ue_update() As Boolean

        ' MSSSqlConnect prepares the connection object, and the code opens it below. Once the
        ' transaction has begun, the outer Finally closes and disposes it on every path.
        Dim OleDB_conn As New OleDb.OleDbConnection

        ' A False result ends the write-back without any message from this function.
        If MSSSqlConnect(OleDB_conn, True) = False Then
            Return False
        End If

        Dim Tran As OleDb.OleDbTransaction

        Try
            ' Open has its own Try, so a connection failure gets its own message and never reaches
            ' BeginTransaction.
            OleDB_conn.Open()
        Catch ex As Exception
            ' After a failed Open the connection is normally still closed. This check closes it if
            ' it ended up open anyway.
            If OleDB_conn.State = ConnectionState.Open Then
                OleDB_conn.Close()
            End If
            MessageBox.Show("接続に失敗しました。")
            Return False
        End Try

        ' Both updates and all the reads run in one transaction. Print_status is changed only if
        ' every step succeeds.
        Tran = OleDB_conn.BeginTransaction

        Try

            Dim MySql As String = ""
            Dim ds As New DataSet


            ' Single-label rows (print_maisu = 1) are copied in one set-based update. Each queued
            ' row matches exactly one Print_status record on company_cd, Denno, den_toroku_dt and
            ' row_no. Multi-label rows are handled one by one below.
            MySql = "UPDATE Print_status SET Print_status.Den_toiawase = KronekoB2.Den_toiawase, " & vbCrLf
            MySql = MySql & "print_status.irai_print_kbn = KronekoB2.irai_print_kbn, " & vbCrLf
            MySql = MySql & "print_status.daihiki_Syoname1 = KronekoB2.daihiki_Syoname1, " & vbCrLf
            MySql = MySql & "print_status.daihiki_Syoname2 = KronekoB2.daihiki_Syoname2, " & vbCrLf
            MySql = MySql & "print_status.daihiki_Syoname3 = KronekoB2.daihiki_Syoname3, " & vbCrLf
            ' The set-based update copies each column as stored, nulls included, with no text
            ' conversion. The per-key update below turns every value into a string first.
            MySql = MySql & "print_status.daihiki_amount = KronekoB2.daihiki_amount " & vbCrLf
            MySql = MySql & "FROM KronekoB2 " & vbCrLf
            ' T-SQL UPDATE with FROM joins Print_status to KronekoB2 through this WHERE clause. A
            ' Print_status record with no matching queued row is left unchanged.
            MySql = MySql & "WHERE KronekoB2.company_cd = Print_status.company_cd and " & vbCrLf
            MySql = MySql & "KronekoB2.Denno = Print_status.Denno and " & vbCrLf
            MySql = MySql & "KronekoB2.den_toroku_dt = Print_status.den_toroku_dt and " & vbCrLf
            MySql = MySql & "KronekoB2.row_no = Print_status.row_no and " & vbCrLf
            ' This is the same login filter that start uses. It limits this update and the later
            ' reads to rows the current user queued, and rows queued by other logins are not
            ' touched.
            MySql = MySql & "KronekoB2.Username = SYSTEM_USER and KronekoB2.print_maisu = 1" & vbCrLf

            ' The UPDATE runs inside Tran on the open connection. A False result rolls back and
            ' returns before any multi-label row is read.
            If MySqlInsertTransaction(MySql, OleDB_conn, Tran, True) = False Then
                ' Rollback runs before Close, so the transaction ends while its connection is
                ' still open.
                Tran.Rollback()
                If OleDB_conn.State = ConnectionState.Open Then
                    OleDB_conn.Close()
                End If
                Return False
            End If

            Dim denpyoCnt As String = "0"
            MySql = ""
            ' Grouping collapses the several label rows of one slip row into a single key row. The
            ' COD columns are part of the grouping, so a key whose labels differ in those columns
            ' appears once per distinct combination. The per-key update below then runs once for
            ' each of them.
            MySql = "SELECT company_cd, Denno, den_toroku_dt, row_no, irai_print_kbn ,daihiki_Syoname1,daihiki_syoname2 ,daihiki_syoname3 ,daihiki_amount " & vbCrLf
            MySql = MySql & "FROM KronekoB2 " & vbCrLf
            ' A print_maisu above 1 selects the slip rows that produced several labels, the
            ' counterpart of the set-based update above. A row with print_maisu 0 or below is
            ' written back by neither step.
            MySql = MySql & "WHERE Username = SYSTEM_USER and print_maisu > 1 " & vbCrLf
            ' Example: if two labels of one key hold amounts 1000 and 2000, the key forms two
            ' groups. The full per-key read and update then runs once for each group.
            MySql = MySql & "GROUP BY company_cd, Denno, den_toroku_dt, row_no, irai_print_kbn,daihiki_Syoname1,daihiki_syoname2 ,daihiki_syoname3 ,daihiki_amount"

            If MySqlSelectTransaction(MySql, ds, OleDB_conn, Tran, True) = False Then
                Tran.Rollback()
                If OleDB_conn.State = ConnectionState.Open Then
                    OleDB_conn.Close()
                End If
                Return False
            End If

            ' With no multi-label rows, the function goes straight to Commit, keeping only the
            ' set-based update.
            If ds.Tables(0).Rows.Count > 0 Then

                Dim strSelectSQL As String = ""
                Dim strSelectSQL_Print As String = ""
                Dim dsKronekoB2 As New DataSet
                Dim dsPrint_status As New DataSet

                ' This inner Try has an empty Finally. Any exception from it reaches the outer
                ' Catch, which rolls back.
                Try
                    Dim dr As DataRow
                    ' Each key row is read, checked and updated in full before the next one
                    ' starts. A failure on any key stops the loop and rolls back the whole call.
                    For Each dr In ds.Tables(0).Rows


                        ' These rows are read in auto_no order, and that order decides the pairing
                        ' below. Denno and row_no are inserted without quotes, so they must be
                        ' numeric. The date is written as yyyy/MM/dd.
                        strSelectSQL = "SELECT Den_toiawase, irai_print_kbn,daihiki_Syoname1,daihiki_syoname2 ,daihiki_syoname3 ,daihiki_amount FROM KronekoB2 " & vbCrLf
                        ' company_cd is the only value here inserted as a quoted string, so it is
                        ' the only one whose single quotes are doubled.
                        strSelectSQL = strSelectSQL & "WHERE company_cd = '" & Replace(dr.Item("company_cd").ToString, "'", "''") & "' and " & vbCrLf
                        strSelectSQL = strSelectSQL & "Denno = " & dr.Item("Denno").ToString & " and " & vbCrLf
                        ' In a .NET custom format, the slash stands for the current culture's date
                        ' separator, so this text reads yyyy/MM/dd only where that separator is a
                        ' slash. No time part is written, so a match needs den_toroku_dt to hold a
                        ' whole date.
                        strSelectSQL = strSelectSQL & "den_toroku_dt = '" & Convert.ToDateTime(dr.Item("den_toroku_dt")).ToString("yyyy/MM/dd") & "' and " & vbCrLf
                        strSelectSQL = strSelectSQL & "row_no = " & dr.Item("row_no").ToString & " " & vbCrLf
                        strSelectSQL = strSelectSQL & "ORDER BY auto_no"

                        ' OLE DB commands on a connection that has an open transaction must be
                        ' enlisted in it. That is why every read here goes through the transaction
                        ' variant with Tran.
                        If MySqlSelectTransaction(strSelectSQL, dsKronekoB2, OleDB_conn, Tran, True) = False Then
                            Tran.Rollback()
                            If OleDB_conn.State = ConnectionState.Open Then
                                OleDB_conn.Close()
                            End If
                            Return False
                        End If

                        ' Kanri_no order is the other half of the positional pairing with the
                        ' auto_no order above.
                        strSelectSQL_Print = "SELECT Kanri_no FROM Print_status " & vbCrLf
                        ' This filter is built from the same key row, in the same way as the
                        ' KronekoB2 query, so both reads select the same slip row.
                        strSelectSQL_Print = strSelectSQL_Print & "WHERE company_cd = '" & Replace(dr.Item("company_cd").ToString, "'", "''") & "' and " & vbCrLf
                        strSelectSQL_Print = strSelectSQL_Print & "Denno = " & dr.Item("Denno").ToString & " and " & vbCrLf
                        strSelectSQL_Print = strSelectSQL_Print & "den_toroku_dt = '" & Convert.ToDateTime(dr.Item("den_toroku_dt")).ToString("yyyy/MM/dd") & "' and " & vbCrLf
                        strSelectSQL_Print = strSelectSQL_Print & "row_no = " & dr.Item("row_no").ToString & " " & vbCrLf
                        strSelectSQL_Print = strSelectSQL_Print & "ORDER BY Kanri_no "

                        If MySqlSelectTransaction(strSelectSQL_Print, dsPrint_status, OleDB_conn, Tran, True) = False Then
                            Tran.Rollback()
                            If OleDB_conn.State = ConnectionState.Open Then
                                OleDB_conn.Close()
                            End If
                            Return False
                        End If

                        'エラーチェック 件数が一緒でない場合はエラーとする
                        If dsKronekoB2.Tables(0).Rows.Count <> dsPrint_status.Tables(0).Rows.Count Then
                            ' The positional pairing below only works when both sides have the
                            ' same number of records. One mismatch rolls back the whole
                            ' write-back, including the single-label rows already updated above,
                            ' so nothing from this run is kept.
                            MessageBox.Show("一時データと印刷データの件数が一致しません。" & vbCrLf _
                                            & "伝票番号:" & dr.Item("Denno").ToString & vbCrLf _
                                            & "受付日:" & Convert.ToDateTime(dr.Item("den_toroku_dt")).ToString("yyyy/MM/dd") & vbCrLf _
                                            & "行番号:" & dr.Item("row_no").ToString)
                            Tran.Rollback()
                            If OleDB_conn.State = ConnectionState.Open Then
                                OleDB_conn.Close()
                            End If
                            Return False
                        End If

                        ' Records are paired by position. The i-th KronekoB2 row in auto_no order
                        ' goes to the i-th Print_status row in Kanri_no order. For example, with
                        ' three labels for one slip row, the first, second and third tracking
                        ' numbers go to the lowest, middle and highest Kanri_no. Changing either
                        ' ORDER BY changes which record gets which tracking number.
                        For i As Integer = 0 To dsKronekoB2.Tables(0).Rows.Count - 1
                            ' drKrn and drPri share index i. The count check above makes sure both
                            ' tables have a row i.
                            Dim drKrn As DataRow = dsKronekoB2.Tables(0).Rows(i)
                            Dim drPri As DataRow = dsPrint_status.Tables(0).Rows(i)
                            Dim strUpdateSQL As String = ""
                            ' Dim x(7) gives eight elements, indexes 0 to 7, one for each
                            ' placeholder.
                            Dim _Parm(7) As String
                            Dim _Value(7) As String
                            ' OLE DB binds ? placeholders by position, not by name. The _Value
                            ' entries must stay in the same order as the placeholders. The @ names
                            ' only label them.
                            strUpdateSQL = "UPDATE Print_status SET Den_toiawase = ?, irai_print_kbn = ?, daihiki_Syoname1 = ?,daihiki_syoname2 = ? ,daihiki_syoname3 = ? ,daihiki_amount = ? " & vbCrLf
                            ' Matching on Kanri_no, rather than on Denno, date and row_no, lets
                            ' each of the several records of one slip row receive its own tracking
                            ' number.
                            strUpdateSQL = strUpdateSQL & "WHERE company_cd = ? and Kanri_no = ?"
                            _Parm(0) = "@Den_toiawase"
                            ' ToString turns a database null into an empty string. A null tracking
                            ' number is therefore written as an empty string, and only the amount
                            ' below is sent as Nothing.
                            _Value(0) = drKrn.Item("Den_toiawase").ToString
                            _Parm(1) = "@irai_print_kbn"
                            _Value(1) = drKrn.Item("irai_print_kbn").ToString
                            _Parm(2) = "@daihiki_Syoname1"
                            _Value(2) = drKrn.Item("daihiki_Syoname1").ToString
                            _Parm(3) = "@daihiki_Syoname2"
                            _Value(3) = drKrn.Item("daihiki_Syoname2").ToString
                            _Parm(4) = "@daihiki_Syoname3"
                            _Value(4) = drKrn.Item("daihiki_Syoname3").ToString
                            _Parm(5) = "@daihiki_amount"
                            ' A blank amount is sent as Nothing, not as the empty string that
                            ' ToString would give.
                            If BlankCheckValue(drKrn.Item("daihiki_amount"), TypeS.Str).ToString = "" Then

                                _Value(5) = Nothing
                            Else
                                _Value(5) = drKrn.Item("daihiki_amount").ToString

                            End If
                            _Parm(6) = "@company_cd"
                            ' company_cd comes from the grouped key row. It equals the company of
                            ' every paired KronekoB2 row, because the read above filtered on it.
                            _Value(6) = dr.Item("company_cd").ToString
                            _Parm(7) = "@Kanri_no"
                            ' This Kanri_no, taken from the i-th Print_status row, is what ties
                            ' the update to one position in the pairing.
                            _Value(7) = drPri.Item("Kanri_no").ToString

                            ' A failed statement rolls back every update made in this call,
                            ' including earlier keys and the set-based update.
                            If ParmExecuteTranSaction(strUpdateSQL, _Parm, _Value, OleDB_conn, Tran, True) = False Then
                                Tran.Rollback()
                                If OleDB_conn.State = ConnectionState.Open Then
                                    OleDB_conn.Close()
                                End If
                                Return False
                            End If
                        Next
                    Next
                Finally

                End Try
            End If

            ' The commit is reached only after every key has been updated without a failure
            ' return.
            Tran.Commit()
            ' Commit runs while the connection is still open. The Finally below closes the
            ' connection afterwards.
            Return True

        Catch ex As Exception
            ' Any exception undoes everything written in this call, including the set-based
            ' update.
            Tran.Rollback()
            ' The message appears after the rollback, so the user sees it with nothing from this
            ' call written.
            MessageBox.Show(ex.Message)
            Return False
        Finally
            ' The Finally block runs for the early Return False paths as well, so the connection
            ' is always closed and disposed here.
            If OleDB_conn.State = ConnectionState.Open Then
                OleDB_conn.Close()
            End If
            OleDB_conn.Dispose()

        End Try

    End Function


#Region "IDisposable Support"
    ''' <summary>
    ''' disposedValue starts False and becomes True on the first Dispose call.
    ''' </summary>
    Private disposedValue As Boolean ' 重複する呼び出しを検出するには

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The disposedValue guard makes repeated Dispose calls do nothing after the first.
        If Not Me.disposedValue Then
            If disposing Then
            End If

        End If
        ' The flag is set whether disposing is True or False.
        Me.disposedValue = True
    End Sub


    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(disposing As Boolean) に記述します。
        Dispose(True)
        ' SuppressFinalize tells the runtime not to run a finalizer for this instance once Dispose
        ' has been called explicitly.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
