' Prepares the data for printing slips through the PrintDocument pd and keeps the margins to print
' at. ue_query stores the margins, clears ds and fills it with one of two queries. In test mode
' the query builds placeholder rows from the current company's master record. Otherwise it reads
' the queue rows in KronekoB2 for the current login and document type, joined to order, product,
' noshi and company data. It then loads optional layout entries from fixyprint.xml into
' fixprintdata.
Imports cmn

Partial Public Class Cpt_A4_laser_780_ver2_hikae_brabevik
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Chains to the parameterless constructor so InitializeComponent creates pd first, then
    ''' registers with the container so that disposing the container also disposes this component.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()

        ' A component can be created with no container, so registration is skipped for Nothing.
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Managed members are released only when disposing is True; the Finally block makes sure the
    ''' base Dispose runs even if components.Dispose throws.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'コンポーネント デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pd = New System.Drawing.Printing.PrintDocument()
    End Sub

    ''' <summary>
    ''' WithEvents lets methods attach to pd's print events with Handles clauses.
    ''' </summary>
    Public WithEvents pd As System.Drawing.Printing.PrintDocument

    ''' <summary>
    ''' Holds the result of the last ue_query and is cleared at the start of each call.
    ''' </summary>
    Dim ds As New DataSet
    Public key As Integer
    Public il_page As Integer
    Public il_totalpage As Integer
    Public ag_status As Boolean = True
    Dim pageStartKey As New ArrayList
    Public pagePreViewFlg As Boolean = True
    Dim printStart As Boolean = True
    Dim startno As Integer
    ''' <summary>
    ''' Defaults are 0, and every ue_query call overwrites both margins with its arguments.
    ''' </summary>
    Public leftmargin As Decimal = 0
    Public topmargin As Decimal = 0

    ''' <summary>
    ''' Each entry is a 10-element string array in the order prtno, x, y, x1, y1, wid, heig, syurui,
    ''' moji, mojisize, taken from fixyprint.xml rows whose prtno is "146".
    ''' </summary>
    Dim fixprintdata As New List(Of String())

    ''' <summary>
    ''' test_flg chooses the placeholder query over the live queue query. Failure of the select ends
    ''' the call before the layout file is read.
    ''' </summary>
    Public Sub ue_query(ByVal leftm As Decimal, topm As Decimal, ByVal test_flg As Boolean)
        Dim ls_sql As String = ""
        leftmargin = leftm
        topmargin = topm

        ' Removes rows from the previous call before refilling, so a second query does not add to
        ' old data.
        ds.Clear()

        'テストモードで且つ送り状発行がない場合
        If test_flg Then
            ' Test rows take fixed dummy values for every slip field, today's date for the
            ' reception and delivery dates, and real company columns from m_company.
            ls_sql = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbNewLine
            ls_sql = ls_sql & "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, 99999 soryo, " & vbNewLine
            ls_sql = ls_sql & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbNewLine
            ls_sql = ls_sql & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbNewLine
            ls_sql = ls_sql & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbNewLine
            ls_sql = ls_sql & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbNewLine
            ls_sql = ls_sql & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbNewLine
            ls_sql = ls_sql & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbNewLine
            ls_sql = ls_sql & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbNewLine
            ls_sql = ls_sql & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbNewLine
            ls_sql = ls_sql & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbNewLine
            ls_sql = ls_sql & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbNewLine
            ls_sql = ls_sql & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbNewLine
            ls_sql = ls_sql & "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, '196203' siwake_cd, " & vbNewLine
            ls_sql = ls_sql & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbNewLine
            ls_sql = ls_sql & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbNewLine
            ls_sql = ls_sql & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, '1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '1' haso_print_kbn, '60' yprisize, " & vbNewLine
            ls_sql = ls_sql & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd , isnull(coolreito_reizokbn,0) coolreito_reizokbn,ypri_tori1,ypri_tori2,ypri_tori3, " & vbNewLine
            ls_sql = ls_sql & "kok1,kok2,kok3,kok4,kokname1,kokname2, " & vbNewLine
            ls_sql = ls_sql & "99.9 syohin1_juryo, 99.9 syohin2_juryo, 99.9 syohin3_juryo " & vbNewLine
            ls_sql = ls_sql & " From m_company "
            ' Single quotes in the company code are doubled so the value stays one SQL string
            ' literal.
            ls_sql = ls_sql & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbNewLine
        Else
            ' LEFT OUTER JOINs keep every KronekoB2 queue row even when no Buy, Buy_detail,
            ' product or noshi row matches. The detail row is matched on row_no as well as the
            ' slip key.
            ls_sql = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbNewLine
            ls_sql = ls_sql & "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbNewLine
            ls_sql = ls_sql & "print_maisu maisu, print_su_koguti kogutisu, takuhai_print_kbn, " & vbNewLine
            ls_sql = ls_sql & "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbNewLine
            ls_sql = ls_sql & "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, " & vbNewLine
            ls_sql = ls_sql & "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbNewLine
            ' ISNULL keeps one missing address part from nulling the whole concatenation; for
            ' example, add1 'A' with a NULL add2 gives 'A'.
            ls_sql = ls_sql & "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbNewLine
            ls_sql = ls_sql & "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbNewLine
            ls_sql = ls_sql & "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbNewLine
            ls_sql = ls_sql & "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbNewLine
            ls_sql = ls_sql & "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbNewLine
            ls_sql = ls_sql & "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbNewLine
            ls_sql = ls_sql & "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbNewLine
            ls_sql = ls_sql & "Buy_detail.syohin_name1, Buy_detail.Syohin_su1, syohin1.print_flg print_flg1, " & vbNewLine
            ' print_flg2 and print_flg3 fall back to '0' when the second or third product has no
            ' master row. print_flg1 has no fallback and can be NULL.
            ls_sql = ls_sql & "Buy_detail.syohin_name2, Buy_detail.Syohin_su2, ISNULL(syohin2.print_flg, '0') print_flg2, " & vbNewLine
            ls_sql = ls_sql & "Buy_detail.syohin_name3, Buy_detail.Syohin_su3, ISNULL(syohin3.print_flg, '0') print_flg3, " & "yprisize," & vbNewLine
            ls_sql = ls_sql & "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, haso_print_kbn," & vbNewLine
            ls_sql = ls_sql & "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, buy_detail.soryo," & vbNewLine
            ls_sql = ls_sql & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, haso_print_kbn, isnull(coolreito_reizokbn,0) coolreito_reizokbn ,ypri_tori1,ypri_tori2,ypri_tori3, " & vbNewLine
            ls_sql = ls_sql & "kok1,kok2,kok3,kok4,kokname1,kokname2, " & vbNewLine
            ' Weight per product line is quantity times unit weight, with NULL counted as 0; for
            ' example, quantity 3 with juryo 1.5 gives 4.5, and a missing product gives 0.
            ls_sql = ls_sql & "ISNULL(Buy_detail.Syohin_su1, 0) * ISNULL(syohin1.juryo, 0) syohin1_juryo, " & vbNewLine
            ls_sql = ls_sql & "ISNULL(Buy_detail.Syohin_su2, 0) * ISNULL(syohin2.juryo, 0) syohin2_juryo, " & vbNewLine
            ls_sql = ls_sql & "ISNULL(Buy_detail.Syohin_su3, 0) * ISNULL(syohin3.juryo, 0) syohin3_juryo " & vbNewLine
            ls_sql = ls_sql & "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbNewLine
            ls_sql = ls_sql & "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbNewLine
            ls_sql = ls_sql & "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbNewLine
            ls_sql = ls_sql & "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbNewLine
            ls_sql = ls_sql & "KronekoB2.row_no = Buy_detail.row_no " & vbNewLine
            ls_sql = ls_sql & "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbNewLine
            ls_sql = ls_sql & "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbNewLine
            ls_sql = ls_sql & "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbNewLine
            ls_sql = ls_sql & "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbNewLine
            ls_sql = ls_sql & "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbNewLine
            ls_sql = ls_sql & "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbNewLine
            ls_sql = ls_sql & "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbNewLine
            ' m_company is joined with a comma, which is a cross join. The WHERE clause limits it
            ' to the current company so its columns are added to each queue row.
            ls_sql = ls_sql & "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbNewLine
            ' SYSTEM_USER limits the rows to those queued under the current SQL Server login, and
            ' gs_dentype is escaped like the company code.
            ls_sql = ls_sql & "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbNewLine
            ls_sql = ls_sql & "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbNewLine
            ' Sorting by auto_no sets the order of the rows in ds.
            ls_sql = ls_sql & "ORDER BY KronekoB2.auto_no"
        End If
        ' On a failed select the method returns at once, and fixprintdata keeps whatever an
        ' earlier call loaded.
        If Not MySqlSelect(ls_sql, ds, True) Then
            Exit Sub
        End If
        Try
            ' The layout file is optional. When it is absent, fixprintdata is not cleared and
            ' keeps entries from an earlier call.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixyprint.xml") = True Then
                fixprintdata.Clear()
                Dim dt As DataSet

                dt = New DataSet
                Dim dadt As DataSet = New DataSet

                ' ReadXml infers the tables from the file, and only the first table's rows are
                ' scanned.
                dt.ReadXml(My.Application.Info.DirectoryPath & "\fixyprint.xml")

                If dt.Tables.Count > 0 Then
                    For Each row As DataRow In dt.Tables(0).Rows
                        ' Only entries for print number "146" are kept. A row without one of the
                        ' named columns throws, and the Catch below handles it.
                        If BlankCheckValue(row("prtno"), TypeS.Str).ToString = "146" Then
                            ' VB array bounds are upper indexes, so st(9) has ten slots, 0 to 9.
                            Dim st(9) As String

                            st(0) = BlankCheckValue(row("prtno"), TypeS.Str).ToString
                            st(1) = BlankCheckValue(row("x"), TypeS.Str).ToString
                            st(2) = BlankCheckValue(row("y"), TypeS.Str).ToString
                            st(3) = BlankCheckValue(row("x1"), TypeS.Str).ToString
                            st(4) = BlankCheckValue(row("y1"), TypeS.Str).ToString
                            st(5) = BlankCheckValue(row("wid"), TypeS.Str).ToString
                            st(6) = BlankCheckValue(row("heig"), TypeS.Str).ToString
                            st(7) = BlankCheckValue(row("syurui"), TypeS.Str).ToString
                            st(8) = BlankCheckValue(row("moji"), TypeS.Str).ToString
                            st(9) = BlankCheckValue(row("mojisize"), TypeS.Str).ToString
                            fixprintdata.Add(st)
                        End If
                    Next
                End If
                dt.Dispose()

            End If
        Catch ex As Exception
            ' Any error discards the layout entries read so far so a partial list is not kept. The
            ' data already in ds is left as it is.
            fixprintdata.Clear()
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

End Class
