' Loads the rows for a print job into the shared DataSet field and reloads the layout entries the
' job uses. ue_query must run first: it stores the left and top margins, fills ds from either a
' sample-value query or the slip rows queued for the current login, and then rebuilds fixprintdata
' from layout XML files in the application folder. The PrintDocument pd is created by
' InitializeComponent and is declared WithEvents, so Handles clauses can attach to its print
' events.
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports cmn

Partial Public Class Cpt_A4_laser_782_ver2
    Inherits System.ComponentModel.Component

    'コンポーネント デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Stays Nothing until InitializeComponent runs from the parameterless constructor.
    ''' </summary>
    Public WithEvents pd As System.Drawing.Printing.PrintDocument

    ''' <summary>
    ''' Holds the query result and is cleared on every ue_query call. Inside the XML blocks a local
    ''' also named ds shadows this field, so reading the layout files never touches the query rows.
    ''' </summary>
    Dim ds As New DataSet
    Public key As Integer
    Public il_page As Integer               'ページ数
    Public il_totalpage As Integer          'ページ数
    Public ag_status As Boolean = True
    Dim pageStartKey As New ArrayList
    Public pagePreViewFlg As Boolean = True
    Dim printStart As Boolean = True
    Dim startno As Integer
    ''' <summary>
    ''' Both stay 0 until ue_query overwrites them with its arguments.
    ''' </summary>
    Public leftmargin As Decimal = 0, topmargin As Decimal = 0
    Public tenpoflg As Boolean = True
    Public tenpoflg_Big As Boolean = True
    ''' <summary>
    ''' Each entry is a 10-string array in fixed order: 0 prtno, 1 x, 2 y, 3 x1, 4 y1, 5 wid, 6
    ''' heig, 7 syurui, 8 moji, 9 mojisize.
    ''' </summary>
    Dim fixprintdata As New List(Of String())

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' MyClass.New calls this class's parameterless constructor, so InitializeComponent has run
        ' before the component is registered with the container.
        MyClass.New()

        ' Once added, disposing the container also disposes this component; a Nothing container
        ' simply skips the registration.
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'この呼び出しは、コンポーネント デザイナーで必要です。
        InitializeComponent()

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even when disposing components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'メモ: 以下のプロシージャはコンポーネント デザイナーで必要です。
    'コンポーネント デザイナーを使用して変更できます。
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        pd = New System.Drawing.Printing.PrintDocument()
    End Sub

    ''' <summary>
    ''' Margins are stored before the query, so they are updated even when the query fails and the
    ''' method exits early.
    ''' </summary>
    Public Sub ue_query(ByVal leftm As Decimal, ByVal topm As Decimal, ByVal test_flg As Boolean)

        leftmargin = leftm
        topmargin = topm

        Dim sSql As String = ""

        ' Clear removes the rows of every table but keeps the tables, so a repeated call refills
        ' the same DataSet instead of appending to old rows.
        ds.Clear()
        ' With test_flg True every field except the company columns is a constant filler value,
        ' and one result row comes back for each m_company row that matches the current company
        ' code; if none match, ds gets no rows.
        If test_flg = True Then
            'テストデータセット
            sSql = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            sSql = sSql & "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, 99999 soryo, " & vbCrLf
            sSql = sSql & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            sSql = sSql & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf
            sSql = sSql & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf
            sSql = sSql & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf
            sSql = sSql & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf
            sSql = sSql & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf
            sSql = sSql & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf
            sSql = sSql & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf
            sSql = sSql & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf
            sSql = sSql & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf
            sSql = sSql & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf
            sSql = sSql & "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, '196203' siwake_cd, '1' haso_print_kbn," & vbCrLf
            sSql = sSql & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf
            sSql = sSql & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            sSql = sSql & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            sSql = sSql & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '60' yprisize, " & vbCrLf
            sSql = sSql & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn,ypri_tori1,ypri_tori2,ypri_tori3,   " & vbCrLf
            sSql = sSql & "kok1,kok2,kok3,kok4,kokname1,kokname2 " & vbCrLf
            sSql = sSql & " From m_company "
            ' Replace doubles each single quote so the code stays inside the SQL literal, e.g. A'B
            ' is sent as 'A''B'.
            sSql = sSql & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
        Else
            ' Builds one row per queued entry, joining the queue to its order header, order
            ' detail, up to three product masters and the noshi master.
            sSql = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf
            sSql = sSql & "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf
            sSql = sSql & "print_maisu maisu, print_su_koguti kogutisu, takuhai_print_kbn, " & vbCrLf
            sSql = sSql & "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf
            sSql = sSql & "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, " & vbCrLf
            sSql = sSql & "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
            ' ISNULL is needed on each part because in SQL Server joining a string to NULL with +
            ' gives NULL; with add1 'X' and add2 NULL the result is 'X' rather than NULL.
            sSql = sSql & "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf
            sSql = sSql & "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf
            sSql = sSql & "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf
            sSql = sSql & "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
            sSql = sSql & "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf
            sSql = sSql & "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf
            sSql = sSql & "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf
            ' The master's okuri_print wins when it is non-empty; when it is NULL, empty or no
            ' master row matches, the detail's own name is used, e.g. okuri_print '' and
            ' syohin_name1 'A' gives 'A'.
            sSql = sSql & "case isnull(syohin1.okuri_print, '') when '' then Buy_detail.syohin_name1 else syohin1.okuri_print end syohin_name1, Buy_detail.Syohin_su1, syohin1.print_flg print_flg1, " & vbCrLf
            ' Unlike print_flg1, which comes straight from the first master join and is NULL when
            ' no master row matches, print_flg2 and print_flg3 default to '0'.
            sSql = sSql & "case isnull(syohin2.okuri_print, '') when '' then Buy_detail.syohin_name2 else syohin2.okuri_print end syohin_name2, Buy_detail.Syohin_su2, ISNULL(syohin2.print_flg, '0') print_flg2, " & vbCrLf
            sSql = sSql & "case isnull(syohin3.okuri_print, '') when '' then Buy_detail.syohin_name3 else syohin3.okuri_print end syohin_name3, Buy_detail.Syohin_su3, ISNULL(syohin3.print_flg, '0') print_flg3, " & vbCrLf
            sSql = sSql & "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, yprisize," & vbCrLf
            sSql = sSql & "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, buy_detail.soryo," & vbCrLf
            sSql = sSql & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd,haso_print_kbn, isnull(coolreito_reizokbn,0) coolreito_reizokbn,ypri_tori1,ypri_tori2,ypri_tori3 ,  " & vbCrLf
            sSql = sSql & "kok1,kok2,kok3,kok4,kokname1,kokname2 " & vbCrLf
            ' LEFT OUTER JOINs keep every queue row even when no Buy or Buy_detail row matches;
            ' the order columns then come back NULL.
            sSql = sSql & "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbCrLf
            sSql = sSql & "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf
            sSql = sSql & "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbCrLf
            sSql = sSql & "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf
            ' Matching on row_no ties each queue row to a single detail line of the order, so one
            ' order with several detail lines yields several rows.
            sSql = sSql & "KronekoB2.row_no = Buy_detail.row_no " & vbCrLf
            sSql = sSql & "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbCrLf
            sSql = sSql & "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbCrLf
            sSql = sSql & "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbCrLf
            sSql = sSql & "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbCrLf
            sSql = sSql & "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbCrLf
            sSql = sSql & "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbCrLf
            sSql = sSql & "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbCrLf
            ' The comma after the m_noshi join adds m_company as a cross join; the WHERE clause
            ' narrows it to the current company code, so each queue row is paired with that
            ' company's columns.
            sSql = sSql & "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf
            ' SYSTEM_USER limits the rows to those queued under the current SQL login, and dentype
            ' selects the slip type held in gs_dentype.
            sSql = sSql & "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbCrLf
            sSql = sSql & "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf

            ' auto_no sets the order in which rows come back from the queue.
            sSql = sSql & "ORDER BY KronekoB2.auto_no"
        End If
        ' When MySqlSelect returns False the method leaves before the layout files are read, so
        ' fixprintdata keeps whatever the previous call loaded.
        If Not MySqlSelect(sSql, ds, True) Then Exit Sub

        Try
            ' Each file that exists clears the list before loading, so when both exist the entries
            ' from fixdenprint.xml replace those from fixyprint.xml; when neither exists the list
            ' keeps its previous contents.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixyprint.xml") Then
                fixprintdata.Clear()

                Dim ds As New DataSet
                ds = New DataSet
                ds.ReadXml(My.Application.Info.DirectoryPath & "\fixyprint.xml")
                ' Only the first table of the XML is read; a file that yields no table adds
                ' nothing, though the list has already been cleared.
                If ds.Tables.Count > 0 Then
                    '値セット
                    For Each r As DataRow In ds.Tables(0).Rows
                        ' Rows whose prtno is not "147" are skipped, so the list holds only "147"
                        ' entries.
                        If BlankCheckValue(r.Item("prtno"), TypeS.Str).ToString = "147" Then
                            ' data(9) declares indexes 0 to 9, giving the ten slots listed on
                            ' fixprintdata.
                            Dim data(9) As String
                            data(0) = BlankCheckValue(r.Item("prtno"), TypeS.Str).ToString
                            data(1) = BlankCheckValue(r.Item("x"), TypeS.Str).ToString
                            data(2) = BlankCheckValue(r.Item("y"), TypeS.Str).ToString
                            data(3) = BlankCheckValue(r.Item("x1"), TypeS.Str).ToString
                            data(4) = BlankCheckValue(r.Item("y1"), TypeS.Str).ToString
                            data(5) = BlankCheckValue(r.Item("wid"), TypeS.Str).ToString
                            data(6) = BlankCheckValue(r.Item("heig"), TypeS.Str).ToString
                            data(7) = BlankCheckValue(r.Item("syurui"), TypeS.Str).ToString
                            data(8) = BlankCheckValue(r.Item("moji"), TypeS.Str).ToString
                            data(9) = BlankCheckValue(r.Item("mojisize"), TypeS.Str).ToString
                            fixprintdata.Add(data)
                        End If
                    Next
                End If
                ds.Dispose()
            End If

            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixdenprint.xml") Then
                fixprintdata.Clear()
                Dim ds As New DataSet
                ds = New DataSet
                ds.ReadXml(My.Application.Info.DirectoryPath & "\fixdenprint.xml")
                If ds.Tables.Count > 0 Then
                    '値セット
                    For Each r As DataRow In ds.Tables(0).Rows
                        If BlankCheckValue(r.Item("prtno"), TypeS.Str).ToString = "147" Then
                            Dim data(9) As String
                            data(0) = BlankCheckValue(r.Item("prtno"), TypeS.Str).ToString
                            data(1) = BlankCheckValue(r.Item("x"), TypeS.Str).ToString
                            data(2) = BlankCheckValue(r.Item("y"), TypeS.Str).ToString
                            data(3) = BlankCheckValue(r.Item("x1"), TypeS.Str).ToString
                            data(4) = BlankCheckValue(r.Item("y1"), TypeS.Str).ToString
                            data(5) = BlankCheckValue(r.Item("wid"), TypeS.Str).ToString
                            data(6) = BlankCheckValue(r.Item("heig"), TypeS.Str).ToString
                            data(7) = BlankCheckValue(r.Item("syurui"), TypeS.Str).ToString
                            data(8) = BlankCheckValue(r.Item("moji"), TypeS.Str).ToString
                            data(9) = BlankCheckValue(r.Item("mojisize"), TypeS.Str).ToString
                            fixprintdata.Add(data)
                        End If
                    Next
                End If
                ds.Dispose()
            End If
        Catch ex As Exception
            ' Any failure while reading either file empties the list, so no partly loaded layout
            ' remains, and warns the user that the layout settings file could not be read; the
            ' query rows in the field ds are kept.
            fixprintdata.Clear()
            MsgBox("レイアウト設定ファイルを読み込めませんでした。" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)

        End Try

    End Sub

End Class
