''' <summary>
''' Builds a print preview for one of many shipping-document layouts and sends it to the printer
''' configured for the current company and document type. On load, InitialSetup reads margins, a
''' paper name and a printer name from the dentype table. ue_preview then creates the layout object
''' named by list_name, sets its orientation and hooks EndPrint, and ue_query fills it with data and
''' attaches its PrintDocument to the preview control. The Print button applies the stored printer
''' and paper through PageSet, can reopen a margin dialog, then prints and closes the form. The
''' caller sets list_name, w_title, startno, test_flg and tackSealKbn before the form loads.
''' </summary>
Public Class Frm_Preview_Free
    Public list_name As String  'リストプレビュー名
    Public w_title As String    'プレビューウィンドウタイトル
    ''' <summary>
    ''' Copied from obj.il_totalpage in endprin, so it stays 0 until the document has been rendered
    ''' once; the last-page button relies on it.
    ''' </summary>
    Private ii_max As Integer   '全ページ数

    ''' <summary>
    ''' Late-bound layout object, so Option Strict must be off for this form. Every class assigned
    ''' here is used through the same members: pd, key, il_page, il_totalpage, ag_status and
    ''' ue_query. Some are also given tenpoflg, mode748, LabelClass and pagePreViewFlg.
    ''' </summary>
    Private obj As Object
    Public ag_label As KogutiInfo        '子ウィンドウ
    ''' <summary>
    ''' Start position handed to the label layout's ue_query and to the margin dialog, which can
    ''' change it before printing.
    ''' </summary>
    Public startno As Integer = 1
    ''' <summary>
    ''' Passed unchanged into every ue_query call.
    ''' </summary>
    Public test_flg As Boolean = False
    ''' <summary>
    ''' When True, printing first opens the margin dialog and rebuilds the document with the values
    ''' entered there.
    ''' </summary>
    Public tackSealKbn As Boolean = False

    ''' <summary>
    ''' Filled by SetLabelInfo from labelInfo.xml; only index 7 is read in this form, by the
    ''' A4_yupacket layout.
    ''' </summary>
    Private loadClasses() As LabelInfo
    ''' <summary>
    ''' Read from the dentype row in InitialSetup, passed to every ue_query, and replaced by the
    ''' margin dialog when tackSealKbn is set.
    ''' </summary>
    Dim left_m, top_m As Decimal


    ''' <summary>
    ''' Holds the dentype prtname column, which PageSet matches against PaperSize.PaperName; it is a
    ''' paper name despite the field name.
    ''' </summary>
    Dim paperno As String = ""
    ''' <summary>
    ''' Holds the dentype default_printer column and becomes PrinterSettings.PrinterName in PageSet.
    ''' </summary>
    Dim prtname As String = ""
    ''' <summary>
    ''' Refresh paints the maximized, still-empty form before the database read and document build
    ''' run. If InitialSetup fails, no layout object is created and the title is not set.
    ''' </summary>
    Private Sub Frm_Preview_Free_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.WindowState = FormWindowState.Maximized
        Refresh()

        If InitialSetup() = False Then Exit Sub

        '印刷プレビュー
        ue_preview()

        Me.Text = w_title

        ' A zoom of 1 shows the page at 100 percent.
        PrintPreviewControl1.Zoom = 1

    End Sub
    ''' <summary>
    ''' Deserializes an array of LabelInfo from labelInfo.xml next to the executable into
    ''' loadClasses. On any error it shows the message and leaves loadClasses as it was, so on a
    ''' first failure the caller's loadClasses(7) throws and the caller reports that as well.
    ''' </summary>
    Private Sub SetLabelInfo()

        Dim d2w As String

        Try
            d2w = My.Application.Info.DirectoryPath & "\labelInfo.xml"
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try

        ' ファイルを読み込む FileStreamオブジェクトを生成する
        Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(LabelInfo()))
        Dim stream As System.IO.FileStream
        Try
            ' FileMode.Open throws when the file does not exist; that exception is caught below
            ' and shown.
            stream = New System.IO.FileStream(d2w, System.IO.FileMode.Open)
            loadClasses = CType(serializer.Deserialize(stream), LabelInfo())
            stream.Close()
        Catch ex As Exception
            ' Closes the stream if it was opened before deserialization failed, so the file is not
            ' left locked.
            If stream IsNot Nothing Then stream.Close()
            MessageBox.Show(ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' Chooses the layout class from list_name, sets page orientation on its PrintDocument, and
    ''' subscribes endprin to EndPrint so ii_max follows il_totalpage after every render. It then
    ''' resets the paging counters and calls ue_query. Within several cases, the presence of
    ''' brabevik.dll or b2w.dll in the application directory chooses the variant class.
    ''' </summary>
    Private Sub ue_preview()       '送り状印字処理

        Select Case list_name

            Case "A4_laser"     '普通紙
                obj = New Cpt_A4_laser
                ' Orientation is set before ue_query attaches the document, so the first preview
                ' render already uses it.
                obj.pd.DefaultPageSettings.Landscape = True
                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
            Case "inkjet"     'インクジェット
                obj = New Cpt_inkjet
                obj.pd.DefaultPageSettings.Landscape = False
                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
            Case "A4_laser_hikae"      '控え
                obj = New Cpt_A4_laser_hikae

                obj.pd.DefaultPageSettings.Landscape = True
                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
            Case "A4_laser_780"      'B5
                obj = New Cpt_A4_laser_780_ver2
                obj.pd.DefaultPageSettings.Landscape = True
                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
            Case "A4_laser_782"     'write
                obj = New Cpt_A4_laser_782_ver2
                obj.pd.DefaultPageSettings.Landscape = True
                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
            Case "laser_collect_hikae"     'ｗ集約
                obj = New Cpt_laser_collect_hikae
                obj.pd.DefaultPageSettings.Landscape = False
                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
            Case "laser_collect"     'ｗ集約
                obj = New Cpt_laser_collect
                obj.pd.DefaultPageSettings.Landscape = False
                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
            Case "inkjet_collect"     'インク集約
                obj = New Cpt_inkjet_collect
                obj.pd.DefaultPageSettings.Landscape = False
                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
            Case "A4_laser_422_gono"   'B5
                ' When brabevik.dll is next to the executable, the brabevik variant is used, and
                ' the orientation is left as that class sets it.
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\brabevik.dll") = True Then
                    obj = New Cpt_A4_laser_422_brabevik
                Else
                    obj = New Cpt_A4_laser_422
                    obj.pd.DefaultPageSettings.Landscape = False
                End If
                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
            Case "A4_laser_422_betu"   'B5
                obj = New Cpt_A4_laser_422_betu
                obj.pd.DefaultPageSettings.Landscape = False
                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
            ' Same class as A4_laser_782; the only difference is tenpoflg set to False on the
            ' object.
            Case "A4_laser_782_tenponasi"  'write
                obj = New Cpt_A4_laser_782_ver2
                obj.tenpoflg = False
                obj.pd.DefaultPageSettings.Landscape = True
                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
            Case "A4_laser_780_hikae"   'B5
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\brabevik.dll") = True Then
                    obj = New Cpt_A4_laser_780_ver2_hikae_brabevik
                Else
                    obj = New Cpt_A4_laser_780_ver2_hikae
                    obj.pd.DefaultPageSettings.Landscape = True
                End If
                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
            Case "A5_laser"
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\brabevik.dll") = True Then
                    ' The brabevik variant is checked first and wins over b2w when both DLLs are
                    ' present; its orientation is left to the class.
                    obj = New Cpt_A5_laser_brabevik
                Else
                    ' b2w.dll next to the executable selects the b2w variant, when brabevik.dll is
                    ' absent.
                    If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\b2w.dll") = True Then
                        obj = New Cpt_A5_laser_b2w
                        obj.pd.DefaultPageSettings.Landscape = True
                    Else
                        obj = New Cpt_A5_laser
                        obj.pd.DefaultPageSettings.Landscape = True
                    End If
                End If

                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
            Case "A5_laser_collect"
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\brabevik.dll") = True Then
                    obj = New Cpt_A5_laser_collect_brabevik
                Else
                    ' Date.Today is compared with a fixed cutover date. From that day on the _new
                    ' classes are used; before it, the older ones. Inside each branch, b2w.dll
                    ' chooses the b2w variant.
                    If Date.Today >= Date.Parse("2021/04/01") Then
                        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\b2w.dll") = True Then
                            obj = New Cpt_A5_laser_collect_b2w_new
                            obj.pd.DefaultPageSettings.Landscape = True
                        Else
                            obj = New Cpt_A5_laser_collect_new
                            obj.pd.DefaultPageSettings.Landscape = True
                        End If
                    Else

                        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\b2w.dll") = True Then
                            obj = New Cpt_A5_laser_collect_b2w
                            obj.pd.DefaultPageSettings.Landscape = True
                        Else
                            obj = New Cpt_A5_laser_collect
                            obj.pd.DefaultPageSettings.Landscape = True
                        End If
                    End If
                End If

                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin

            Case "A5_laser_collect_new"
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\b2w.dll") = True Then
                    obj = New Cpt_A5_laser_collect_b2w_new
                    obj.pd.DefaultPageSettings.Landscape = True
                Else
                    obj = New Cpt_A5_laser_collect_new
                    obj.pd.DefaultPageSettings.Landscape = True
                End If
                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
            Case "A5_inkjet_collect"
                obj = New Cpt_A5_inkjet_collect
                obj.pd.DefaultPageSettings.Landscape = True
                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
            Case "A5_inkjet_collect_new"
                obj = New Cpt_A5_inkjet_collect_new
                obj.pd.DefaultPageSettings.Landscape = True
                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
            Case "A5_laser_inkjet"
                obj = New Cpt_A5_inkjet
                obj.pd.DefaultPageSettings.Landscape = True
                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
            ' A4_laser_747 and A4_laser_748 both create Cpt_A4_laser_747. They differ only in the
            ' orientation set here and in the mode748 value set in ue_query.
            Case "A4_laser_747"  'b2w
                obj = New Cpt_A4_laser_747
                obj.pd.DefaultPageSettings.Landscape = False
                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
            Case "A4_laser_748"  'b2w
                obj = New Cpt_A4_laser_747
                obj.pd.DefaultPageSettings.Landscape = True
                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
            Case "A4_yupacket"  'ゆうパケット
                ' The label entry must exist before the object is built. If reading it fails, Exit
                ' Sub leaves obj unset and skips ue_query.
                Dim clsLabel As New LabelInfo
                SetLabelInfo()
                Try
                    ' Index 7 is the eighth LabelInfo in the file; a shorter array or a failed
                    ' load throws here and is caught.
                    clsLabel = loadClasses(7)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                End Try
                obj = New Cpt_label_yupacket
                obj.pd.DefaultPageSettings.Landscape = False
                ' Sets the label on the object now; ue_query reloads the file and sets it again
                ' before querying.
                obj.LabelClass = clsLabel
                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
            Case "A4_laser_785"
                obj = New Cpt_A4_laser_785
                obj.pd.DefaultPageSettings.Landscape = False
                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
            Case "yu424"  'yu424
                obj = New Cpt_A4_laser_424
                obj.pd.DefaultPageSettings.Landscape = False
                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
            Case "A5_laser_a4"
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\b2w.dll") = True Then
                    obj = New Cpt_A5_laser_a4_b2w
                    obj.pd.DefaultPageSettings.Landscape = False
                    AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
                Else
                    obj = New Cpt_A5_laser_a4
                    obj.pd.DefaultPageSettings.Landscape = False
                    AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
                End If

            Case "A5_laser_collect_a4"
                ' Same cutover test as A5_laser_collect, without the brabevik check; b2w.dll still
                ' chooses the b2w class within each branch.
                If Date.Today >= Date.Parse("2021/04/01") Then
                    If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\b2w.dll") = True Then
                        obj = New Cpt_A5_laser_collect_a4_b2w_new
                        obj.pd.DefaultPageSettings.Landscape = False
                        AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
                    Else
                        obj = New Cpt_A5_laser_collect_a4_new
                        obj.pd.DefaultPageSettings.Landscape = False
                        AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin

                    End If
                Else

                    If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\b2w.dll") = True Then
                        obj = New Cpt_A5_laser_collect_a4_b2w
                        obj.pd.DefaultPageSettings.Landscape = False
                        AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
                    Else
                        obj = New Cpt_A5_laser_collect_a4
                        obj.pd.DefaultPageSettings.Landscape = False
                        AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
                    End If
                End If

            Case "A5_laser_collect_a4_new"
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\b2w.dll") = True Then
                    obj = New Cpt_A5_laser_collect_a4_b2w_new
                    obj.pd.DefaultPageSettings.Landscape = False
                    AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
                Else
                    obj = New Cpt_A5_laser_collect_a4_new
                    obj.pd.DefaultPageSettings.Landscape = False
                    AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin

                End If


            Case "A5_inkjet_collect_a4"
                If Date.Today >= Date.Parse("2021/04/01") Then
                    obj = New Cpt_A5_inkjet_collect_a4_new
                    obj.pd.DefaultPageSettings.Landscape = False
                    AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
                Else
                    obj = New Cpt_A5_inkjet_collect_a4
                    obj.pd.DefaultPageSettings.Landscape = False
                    AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
                End If
            Case "A5_inkjet_collect_a4_new"
                obj = New Cpt_A5_inkjet_collect_a4_new
                obj.pd.DefaultPageSettings.Landscape = False
                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin

            Case "A5_laser_inkjet_a4"
                obj = New Cpt_A5_inkjet_a4
                obj.pd.DefaultPageSettings.Landscape = False
                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
            Case "A5_laser_tyaku"
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\b2w.dll") = True Then
                    obj = New Cpt_A5_laser_tyaku_b2w
                    obj.pd.DefaultPageSettings.Landscape = False
                    AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
                Else
                    obj = New Cpt_A5_laser_tyaku
                    obj.pd.DefaultPageSettings.Landscape = False
                    AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
                End If
            Case "A5_laser_tyaku_a4"
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\b2w.dll") = True Then
                    obj = New Cpt_A5_laser_tyaku_a4_b2w
                    obj.pd.DefaultPageSettings.Landscape = False
                    AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
                Else
                    obj = New Cpt_A5_laser_tyaku_a4
                    obj.pd.DefaultPageSettings.Landscape = False
                    AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
                End If

            Case "A5_inkjet_tyaku"
                obj = New Cpt_A5_inkjet_tyaku
                obj.pd.DefaultPageSettings.Landscape = False
                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
            Case "A5_inkjet_tyaku_a4"
                obj = New Cpt_A5_inkjet_tyaku_a4
                obj.pd.DefaultPageSettings.Landscape = False
                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin
            Case "A5_laser_time_a4"
                obj = New Cpt_A5_laser_time_a4
                obj.pd.DefaultPageSettings.Landscape = False
                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin

            Case "A5_inkjet_time_a4"
                obj = New Cpt_A5_inkjet_time_a4
                obj.pd.DefaultPageSettings.Landscape = False
                AddHandler CType(obj.pd, System.Drawing.Printing.PrintDocument).EndPrint, AddressOf Me.endprin

        End Select

        ' Starting state for the layout's paging: key 0, page 1 and no total yet. cb_print
        ' restores key and il_page to these same values before printing.
        obj.key = 0
        obj.il_page = 1
        obj.il_totalpage = 0

        ue_query()

    End Sub
    ''' <summary>
    ''' Loads data into the layout object chosen by ue_preview and attaches its document to the
    ''' preview control. Every case passes the margins and test_flg; the A4_yupacket case also
    ''' passes the label entry and startno. cb_print calls this again after the margin dialog, so
    ''' the data is rebuilt with the new values.
    ''' </summary>
    Private Sub ue_query()

        Select Case list_name

            Case "A4_laser"     '普通紙
                obj.ue_query(left_m, top_m, test_flg)
            Case "inkjet"     '普通紙
                obj.ue_query(left_m, top_m, test_flg)
            Case "A4_laser_hikae"      '控え
                obj.ue_query(left_m, top_m, test_flg)    '控え部データセット
            Case "A4_laser_780"      'B5
                obj.ue_query(left_m, top_m, test_flg)
            Case "A4_laser_782"      'write
                obj.ue_query(left_m, top_m, test_flg)
            Case "laser_collect_hikae"       '集約　控え
                obj.ue_query(left_m, top_m, test_flg)    '控え部データセット
            Case "laser_collect"      '集約
                obj.ue_query(left_m, top_m, test_flg)    '控え部データセット
            Case "inkjet_collect"      'インク集約
                obj.ue_query(left_m, top_m, test_flg)    '控え部データセット
            Case "A4_laser_422_gono"   'B5
                obj.ue_query(left_m, top_m, test_flg)
            Case "A4_laser_422_betu"   'B5
                obj.ue_query(left_m, top_m, test_flg)

            Case "A4_laser_782_tenponasi"  'write
                obj.ue_query(left_m, top_m, test_flg)
            Case "A4_laser_780_hikae"      'B5
                obj.ue_query(left_m, top_m, test_flg)    '控え部データセット
            Case "A5_laser"
                obj.ue_query(left_m, top_m, test_flg)    '控え部データセット
            Case "A5_laser_collect"
                obj.ue_query(left_m, top_m, test_flg)    '控え部データセット
            Case "A5_inkjet_collect"
                obj.ue_query(left_m, top_m, test_flg)    '控え部データセット
            Case "A5_laser_collect_new"
                obj.ue_query(left_m, top_m, test_flg)    '控え部データセット
            Case "A5_inkjet_collect_new"
                obj.ue_query(left_m, top_m, test_flg)    '控え部データセット
            Case "A5_laser_inkjet"
                obj.ue_query(left_m, top_m, test_flg)    '控え部データセット
            Case "A4_laser_747"  'b2w
                ' mode748 must be set before the query, because ue_query is the step that builds
                ' the data.
                obj.mode748 = True
                obj.ue_query(left_m, top_m, test_flg)    '控え部データセット
            Case "A4_laser_748"  'b2w
                obj.mode748 = False
                obj.ue_query(left_m, top_m, test_flg)    '控え部データセット
            Case "A4_yupacket"  'ゆうパケット
                Dim clsLabel As New LabelInfo
                SetLabelInfo()
                Try
                    clsLabel = loadClasses(7)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                End Try
                obj.LabelClass = clsLabel
                ' The label layout uses a different ue_query signature: label entry and start
                ' number come first, then margins and test_flg.
                obj.ue_query(clsLabel, startno, left_m, top_m, test_flg)

            Case "A4_laser_785"  'b2w
                obj.ue_query(left_m, top_m, test_flg)    '控え部データセット
            Case "yu424"  'yu424
                obj.ue_query(left_m, top_m, test_flg)    '控え部データセット
            Case "A5_laser_a4"
                obj.ue_query(left_m, top_m, test_flg)    '控え部データセット
            Case "A5_laser_collect_a4"
                obj.ue_query(left_m, top_m, test_flg)    '控え部データセット
            Case "A5_inkjet_collect_a4"
                obj.ue_query(left_m, top_m, test_flg)    '控え部データセット
            Case "A5_laser_collect_a4_new"
                obj.ue_query(left_m, top_m, test_flg)    '控え部データセット
            Case "A5_inkjet_collect_a4_new"
                obj.ue_query(left_m, top_m, test_flg)    '控え部データセット
            Case "A5_laser_inkjet_a4"
                obj.ue_query(left_m, top_m, test_flg)    '控え部データセット
            Case "A5_laser_tyaku"
                obj.ue_query(left_m, top_m, test_flg)    '控え部データセット
            Case "A5_laser_tyaku_a4"
                obj.ue_query(left_m, top_m, test_flg)    '控え部データセット

            Case "A5_inkjet_tyaku"
                obj.ue_query(left_m, top_m, test_flg)    '控え部データセット
            Case "A5_inkjet_tyaku_a4"
                obj.ue_query(left_m, top_m, test_flg)    '控え部データセット
            Case "A5_laser_time_a4"
                obj.ue_query(left_m, top_m, test_flg)    '控え部データセット
            Case "A5_inkjet_time_a4"
                obj.ue_query(left_m, top_m, test_flg)    '控え部データセット

            Case "A5_laser_time_a5"
                obj.ue_query(left_m, top_m, test_flg)    '控え部データセット
            Case "A5_inkjet_time_a5"
                obj.ue_query(left_m, top_m, test_flg)    '控え部データセット

        End Select

        ' When the layout reports a failed query, the preview is left without a document.
        If Not obj.ag_status Then Exit Sub

        ' Assigning the document makes the control render it, and that rendering raises EndPrint,
        ' so ii_max is updated here.
        PrintPreviewControl1.Document = obj.pd

    End Sub

    ''' <summary>
    ''' Reads margins, printer and paper for the current company and document type. It returns
    ''' False, after a message, when the query fails, no row matches, or the printer or paper name
    ''' is empty. Load stops at that point.
    ''' </summary>
    Private Function InitialSetup() As Boolean

        Dim sWk = ""

        ' Single quotes in both values are doubled so each stays inside its SQL string literal; a
        ' value A'B becomes 'A''B'.
        sWk = " SELECT left_margin, top_margin, papersizeno, default_printer,prtname " & _
          " FROM dentype " & _
          " WHERE company_cd = '" & CStr(Mod_variable.ClsGloval.gs_company).Replace("'", "''") & "'and dentype = '" & CStr(Mod_variable.gs_dentype).Replace("'", "''") & "'"


        Dim ws As DataSet = New DataSet

        ' MySqlSelect fills ws and returns False on failure; the True argument is passed as given.
        If cmn.modMSSSql.MySqlSelect(sWk, ws, True) = False Then
            MessageBox.Show("検索失敗")
            Return False
        End If

        If ws.Tables(0).Rows.Count <= 0 Then
            MessageBox.Show("該当の送り状が見つかりません。")
            Return False
        End If
        ' If several rows match, the last row's non-empty values win. An empty or NULL column
        ' leaves the previous value in place, so the margins keep 0 when every row is empty there.
        For Each r As DataRow In ws.Tables(0).Rows

            ' A DBNull column gives an empty ToString, and VB treats an empty string as equal to
            ' Nothing, so this test skips NULL and empty values alike.
            If r("left_margin").ToString <> Nothing Then
                left_m = CDec(r("left_margin"))
            End If
            If r("top_margin").ToString <> Nothing Then
                top_m = CDec(r("top_margin"))
            End If
            If r("prtname").ToString <> Nothing Then
                paperno = r("prtname").ToString
            End If
            If r("default_printer").ToString <> Nothing Then
                prtname = r("default_printer").ToString
            End If
        Next
        ' In VB string comparison Nothing equals "", so this shows the message whenever the paper
        ' name or printer name is empty.
        If paperno = Nothing Or prtname = Nothing Or prtname = "" Then
            MessageBox.Show("使用送り状登録で用紙又はプリンタの選択を行ってください。")
            Return False
        End If

        If paperno = "" Then
            MessageBox.Show("用紙が設定されていないか変更されています。")
            Return False
        End If


        Return True

    End Function

    ''' <summary>
    ''' Applies the stored printer and paper to the document before printing. It returns False, so
    ''' nothing is printed, when the layout counted no pages.
    ''' </summary>
    Private Function PageSet() As Boolean

        ' Nothing compares equal to 0 for a numeric total, so both tests reject a zero page count.
        If obj.il_totalpage = 0 Or obj.il_totalpage = Nothing Then Return False


        Dim ll_def As Decimal = CDec(Mod_variable.gs_dentype)
        ' The printer is set first because PaperSizes below lists the sizes of whichever printer
        ' is selected.
        If prtname <> "" Then
            PrintPreviewControl1.Document.PrinterSettings.PrinterName = prtname
        End If
        If paperno <> "" Then
            For Each papa As System.Drawing.Printing.PaperSize In PrintPreviewControl1.Document.PrinterSettings.PaperSizes

                ' Equals is an exact, case-sensitive match. If no size matches, the current paper
                ' size is kept; if several match, the last one applies.
                If papa.PaperName.Equals(paperno) Then

                    PrintPreviewControl1.Document.DefaultPageSettings.PaperSize = papa
                End If
            Next
        End If

        '印刷プレビュー用紙を上部と左に印刷するため０をセット
        PrintPreviewControl1.Document.DefaultPageSettings.Margins = _
                    New System.Drawing.Printing.Margins(0, 0, 0, 0)   'ジャムるので変更

        Return True

    End Function


    ''' <summary>
    ''' EndPrint handler attached in ue_preview; it runs after both preview renders and real
    ''' printing and copies the layout's page total into ii_max.
    ''' </summary>
    Private Sub endprin(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs)

        ' CInt rounds the total to an Integer; 3 pages gives ii_max 3.
        ii_max = CInt(obj.il_totalpage)

    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Resets paging, applies printer and paper, and optionally lets the user change startno and
    ''' the margins and rebuilds the data. It then prints and closes the form. A failed PageSet or a
    ''' cancelled margin dialog leaves the form open without printing.
    ''' </summary>
    Private Sub cb_print_Click(sender As Object, e As EventArgs) Handles cb_print.Click
        obj.key = 0
        obj.il_page = 1

        '用紙が合っているかのチェック後印刷する
        If PageSet() = False Then
            Exit Sub
        End If


        If Me.tackSealKbn Then
            Dim prtname = ""
            Dim paperno = ""
            Dim tateWk = top_m
            Dim yokoWk = left_m

            ' The dialog opens with the current startno and margins; its edited values are read
            ' back only when it is not cancelled.
            Dim f1 As New cmn.Frm_Margin
            f1.startno = Me.startno
            f1.top_margin = tateWk
            f1.left_margin = yokoWk
            f1.ShowDialog()
            If f1.DialogResult = DialogResult.Cancel Then
                f1.Dispose()
                Exit Sub
            End If

            Me.startno = f1.startno
            top_m = f1.top_margin
            left_m = f1.left_margin

            f1.Dispose()
            ' Rebuilds the data with the new start number and margins and reattaches the document
            ' to the preview.
            ue_query()
        End If
        obj.pagePreViewFlg = True
        ' Forces the preview to render again with the current data before printing starts.
        PrintPreviewControl1.InvalidatePreview()
        ' Print returns after all pages are sent, so the form closes only after that.
        ' The preview leaves its own controller on the document under Mono: print through the standard one.
        PrintPreviewControl1.Document.PrintController = New System.Drawing.Printing.StandardPrintController
        PrintPreviewControl1.Document.Print()

        Me.Close()
    End Sub

    Private Sub cb_zoom_Click(sender As Object, e As EventArgs) Handles cb_zoom.Click
        Dim f1 As New cmn.Frm_Zoom
        f1.ShowDialog()
        ' ii_zoom is a percentage; 150 becomes a zoom of 1.5. VB's / returns a Double, so 75 gives
        ' 0.75 with no truncation.
        PrintPreviewControl1.Zoom = f1.ii_zoom / 100
        f1.Dispose()
    End Sub

    Private Sub cb_firstpage_Click(sender As Object, e As EventArgs) Handles cb_firstpage.Click
        Try
            ' StartPage is zero-based, so 0 is the first page. The Try stops a navigation error
            ' from reaching the user.
            PrintPreviewControl1.StartPage = 0
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cb_lastpage_Click(sender As Object, e As EventArgs) Handles cb_lastpage.Click
        Try
            ' Zero-based last page: with ii_max 5 this shows page index 4. Before any render
            ' ii_max is 0, the value is -1, the control rejects it and the Catch ignores it.
            PrintPreviewControl1.StartPage = ii_max - 1
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cb_previouspage_Click(sender As Object, e As EventArgs) Handles cb_previouspage.Click
        Try
            Dim ii_start As Integer = PrintPreviewControl1.StartPage
            ' On the first page this sets -1; the control rejects a negative StartPage and the
            ' Catch leaves the view unchanged.
            PrintPreviewControl1.StartPage = ii_start - 1
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cb_nextpage_Click(sender As Object, e As EventArgs) Handles cb_nextpage.Click
        Try
            Dim ii_start As Integer = PrintPreviewControl1.StartPage

            ' Moves the view forward one page from the control's current StartPage; any exception
            ' from the control is ignored.
            PrintPreviewControl1.StartPage = ii_start + 1
        Catch ex As Exception

        End Try
    End Sub


End Class
