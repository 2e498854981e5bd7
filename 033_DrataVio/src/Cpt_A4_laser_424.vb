' Gathers the data for printing labels with a PrintDocument component. ue_query first stores the
' caller's margin offsets. It then fills the shared DataSet ds with one SQL query and loads fixed
' layout entries from fixyprint.xml in the application folder into fixprintdata. In test mode the
' query returns literal sample values joined to the current company's m_company row. Otherwise it
' returns the KronekoB2 rows of the current login and gs_dentype, joined to order, detail,
' product, noshi and company data, with tax and the collected amount worked out in SQL. The
' margins, ds and fixprintdata are the state ue_query leaves on the instance.
Option Strict Off
Option Explicit On
Imports cmn
Partial Public Class Cpt_A4_laser_424
    Inherits System.ComponentModel.Component

    'コンポーネント デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so that handlers written with Handles pd.… are attached to it.
    ''' InitializeComponent creates the instance.
    ''' </summary>
    Public WithEvents pd As Drawing.Printing.PrintDocument
    ''' <summary>
    ''' Holds the result of the latest ue_query. It is emptied at the start of each call, so rows
    ''' from an earlier query never mix with new ones.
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
    Public leftmargin As Decimal = 0 '左マージン（印刷位置の微調整に使用：単位mm）
    Public topmargin As Decimal = 0 '上マージン（印刷位置の微調整に使用：単位mm）

    ''' <summary>
    ''' Each entry is a 10-string array in this order: prtno, x, y, x1, y1, wid, heig, syurui, moji,
    ''' mojisize. Only XML rows whose prtno is "166" are kept.
    ''' </summary>
    Dim fixprintdata As List(Of String()) = New List(Of String())

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()

        'Windows.Forms クラス コンポーネント デザイナーで必要です。
        If (container IsNot Nothing) Then
            ' Once added, the component is disposed together with the container.
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' Creates pd through InitializeComponent, so pd is set before any other member of a new
        ' instance runs.
        MyBase.New()

        'この呼び出しは Windows.Forms コンポーネント デザイナーで必要です。
        InitializeComponent()

    End Sub

    'コンポーネントがリソースをクリーンアップするために dispose をオーバーライドします
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base Dispose runs even if disposing the child components
        ' throws.
        Try
            ' Child components are disposed only on an explicit Dispose, never from the finalizer
            ' path where disposing is False.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'コンポーネント デザイナーで必要です。
    'コンポーネント デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.pd = New System.Drawing.Printing.PrintDocument()
        '
        'Cpt_A4_laser_424
        '

    End Sub

    ''' <summary>
    ''' leftm and topm become the margin offsets. test_flg chooses between sample data from
    ''' m_company alone and the real data from KronekoB2.
    ''' </summary>
    Public Sub ue_query(ByVal leftm As Decimal, ByVal topm As Decimal, ByVal test_flg As Boolean)

        Dim ls_sql As String

        ' The margins are stored before the query runs, so they are updated even when the query
        ' fails.
        leftmargin = leftm
        topmargin = topm

        ls_sql = ""
        ' Clear removes the rows of every table in ds but keeps the tables themselves.
        ds.Clear()

        If test_flg = True Then

            ' Every field is a literal or getdate(), so one sample row comes back for each
            ' m_company row that matches the company code.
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
            ls_sql = ls_sql & "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, '196203' siwake_cd, '1' haso_print_kbn, " & vbNewLine
            ls_sql = ls_sql & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbNewLine
            ls_sql = ls_sql & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbNewLine
            ls_sql = ls_sql & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            ls_sql = ls_sql & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, 999999 tax, tax_kbn," & vbNewLine
            ls_sql = ls_sql & "9999999 daibiki_amount, 999999 denno, 999 sort_no, 9999999999999 company_yubinaccount_no, 'ＸＸＸＸＸＸＸＸＸＸ' company_yubinaccount_name,"
            ' In both branches the company, bank and account columns come unqualified from
            ' m_company. A null coolreito_reizokbn is returned as 0.
            ls_sql = ls_sql & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn,  " & vbNewLine
            ls_sql = ls_sql & " bank_yutyo_kbn, yubinaccount_no , bank_kbn , bank_name, bank_siten_name , bank_cd , " & vbNewLine
            ls_sql = ls_sql & " bank_siten_cd , koza_kbn , bank_koza_no , dai_yubin , dai_add1 , dai_add2 , " & vbNewLine
            ls_sql = ls_sql & " dai_add3 , dai_tel , dai_name, dai_koza_name,  " & vbNewLine
            ls_sql = ls_sql & "kok1,kok2,kok3,kok4,kokname1,kokname2,'60' yprisize " & vbNewLine
            ls_sql = ls_sql & " From m_company "

            ' Doubling each single quote keeps the company code inside the SQL string literal. The
            ' same is done for gs_dentype below.
            ls_sql = ls_sql & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbNewLine
        Else
            ls_sql = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbNewLine
            ls_sql = ls_sql & "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbNewLine
            ls_sql = ls_sql & "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & vbNewLine
            ls_sql = ls_sql & "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbNewLine
            ls_sql = ls_sql & "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, " & vbNewLine
            ls_sql = ls_sql & "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbNewLine
            ' ISNULL on each part keeps a missing first or second address part from turning the
            ' whole joined address into NULL.
            ls_sql = ls_sql & "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbNewLine
            ls_sql = ls_sql & "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbNewLine
            ls_sql = ls_sql & "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbNewLine
            ls_sql = ls_sql & "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbNewLine
            ls_sql = ls_sql & "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbNewLine
            ls_sql = ls_sql & "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbNewLine
            ls_sql = ls_sql & "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbNewLine
            ' When all three daihiki_Syoname columns are empty or null, names, quantities and
            ' print flags come from Buy_detail and m_syohin. Otherwise the KronekoB2 names are
            ' used with quantity '0' and flag '1'. Example: daihiki_Syoname1 'A' with the others
            ' null gives a length of 1, so syohin_name1 is 'A', Syohin_su1 is '0' and syohin_name2
            ' is NULL.
            ls_sql = ls_sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name1 else KronekoB2.daihiki_Syoname1 end syohin_name1, " & vbNewLine
            ls_sql = ls_sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su1 else '0' end Syohin_su1 , " & vbNewLine
            ls_sql = ls_sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin1.print_flg else '1' end print_flg1, " & vbNewLine
            ls_sql = ls_sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name2 else KronekoB2.daihiki_Syoname2 end syohin_name2, " & vbNewLine
            ls_sql = ls_sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su2 else '0' end Syohin_su2 , " & vbNewLine
            ls_sql = ls_sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin2.print_flg else '1' end print_flg2, " & vbNewLine
            ls_sql = ls_sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.syohin_name3 else KronekoB2.daihiki_Syoname3 end syohin_name3, " & vbNewLine
            ls_sql = ls_sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then Buy_detail.Syohin_su3 else '0' end Syohin_su3 , " & vbNewLine
            ls_sql = ls_sql & "case when len( isnull( KronekoB2.daihiki_Syoname1, '') + isnull( KronekoB2.daihiki_Syoname2, '') + isnull( KronekoB2.daihiki_Syoname3, '') ) <= 0  then syohin3.print_flg else '1' end print_flg3, " & vbNewLine
            ls_sql = ls_sql & "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & vbNewLine
            ls_sql = ls_sql & "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, buy_detail.soryo," & vbNewLine
            ls_sql = ls_sql & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd,haso_print_kbn, " & vbNewLine
            ls_sql = ls_sql & "company_yubinaccount_no, company_yubinaccount_name, haso_print_kbn, " & vbNewLine
            ' The base is daihiki_amount when it is not null. Otherwise it is the sum of the three
            ' product amounts and soryo, each cast to numeric(15,3) with nulls taken as 0.
            ls_sql = ls_sql & "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) - "
            ls_sql = ls_sql & " ( ( KronekoB2.daihiki_amount ) "
            ' With tax_kbn '1' the base already includes tax, and tax is base minus base/(rate+1).
            ' Example: base 1100, rate 0.1 gives 1100 − 1000 = 100.
            ls_sql = ls_sql & "  / (m_company.tax_rates + 1))) else "
            ls_sql = ls_sql & " dbo.hasusyori(hasusyori_kbn,(KronekoB2.daihiki_amount ) "
            ls_sql = ls_sql & "  * (m_company.tax_rates )) end else case m_company.tax_kbn when '1' then dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            ls_sql = ls_sql & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            ls_sql = ls_sql & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            ls_sql = ls_sql & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) - "
            ls_sql = ls_sql & " ((cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            ls_sql = ls_sql & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            ls_sql = ls_sql & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            ls_sql = ls_sql & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) "
            ls_sql = ls_sql & "  / (m_company.tax_rates + 1))) else "
            ls_sql = ls_sql & " dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))"
            ls_sql = ls_sql & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))"
            ls_sql = ls_sql & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))"
            ls_sql = ls_sql & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3)) ) "
            ' For any other tax_kbn, tax is base*rate, passed through dbo.hasusyori with
            ' hasusyori_kbn as the other taxes are. Example: base 1000, rate 0.1 gives 100.
            ls_sql = ls_sql & "  * (m_company.tax_rates )) end end tax, m_company.tax_kbn, "
            ' daibiki_amount is the base as it stands when tax_kbn is '1'. Otherwise it is the
            ' base plus the rounded tax. Example: base 1000, rate 0.1 gives 1000 + 100 = 1100.
            ls_sql = ls_sql & "case when KronekoB2.daihiki_amount is not null then case m_company.tax_kbn when '1' then KronekoB2.daihiki_amount "
            ls_sql = ls_sql & " else ( KronekoB2.daihiki_amount ) +  " & vbNewLine
            ls_sql = ls_sql & " (dbo.hasusyori(hasusyori_kbn,( KronekoB2.daihiki_amount ) "
            ls_sql = ls_sql & "  * (m_company.tax_rates ))) end else case m_company.tax_kbn when '1' then isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0) "
            ls_sql = ls_sql & " else ( isnull(buy_detail.syohin_amount1,0) + isnull(buy_detail.syohin_amount2, 0) + isnull( buy_detail.syohin_amount3, 0) + isnull(buy_detail.soryo,0)) +  " & vbNewLine
            ls_sql = ls_sql & " (dbo.hasusyori(hasusyori_kbn,(cast( isnull(buy_detail.syohin_amount1,0) as numeric(15,3))" & vbNewLine
            ls_sql = ls_sql & " + cast( isnull(buy_detail.syohin_amount2,0) as numeric(15,3))" & vbNewLine
            ls_sql = ls_sql & " + cast( isnull(buy_detail.syohin_amount3,0) as numeric(15,3))" & vbNewLine
            ls_sql = ls_sql & " + cast( isnull(buy_detail.soryo,0) as numeric(15,3))) " & vbNewLine
            ls_sql = ls_sql & "  * (m_company.tax_rates ))) end end daibiki_amount, " & vbNewLine
            ls_sql = ls_sql & "isnull(coolreito_reizokbn,0) coolreito_reizokbn , "
            ls_sql = ls_sql & " bank_yutyo_kbn, yubinaccount_no , bank_kbn , bank_name, bank_siten_name , bank_cd , " & vbNewLine
            ls_sql = ls_sql & " bank_siten_cd , koza_kbn , bank_koza_no , dai_yubin , dai_add1 , dai_add2 , " & vbNewLine
            ls_sql = ls_sql & " dai_add3 , dai_tel , dai_name, dai_koza_name,  " & vbNewLine
            ls_sql = ls_sql & "kok1,kok2,kok3,kok4,kokname1,kokname2,'60' yprisize " & vbNewLine
            ' The LEFT OUTER JOINs keep every KronekoB2 row, even one with no matching Buy or
            ' Buy_detail row; the missing fields come back as NULL.
            ls_sql = ls_sql & " FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbNewLine
            ls_sql = ls_sql & "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbNewLine
            ls_sql = ls_sql & "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbNewLine
            ls_sql = ls_sql & "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbNewLine
            ' row_no ties each KronekoB2 row to a single detail line of the slip, not to all of
            ' its lines.
            ls_sql = ls_sql & "KronekoB2.row_no = Buy_detail.row_no " & vbNewLine
            ls_sql = ls_sql & "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbNewLine
            ls_sql = ls_sql & "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbNewLine
            ls_sql = ls_sql & "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbNewLine
            ls_sql = ls_sql & "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbNewLine
            ls_sql = ls_sql & "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbNewLine
            ls_sql = ls_sql & "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbNewLine
            ls_sql = ls_sql & "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbNewLine
            ' m_company is joined by comma with no join condition. The company code in the WHERE
            ' clause narrows it to one company's row.
            ls_sql = ls_sql & "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbNewLine
            ' SYSTEM_USER limits the rows to those stored under the current database login.
            ls_sql = ls_sql & "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbNewLine
            ls_sql = ls_sql & "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbNewLine
            ' Rows come back ordered by KronekoB2.auto_no.
            ls_sql = ls_sql & "ORDER BY KronekoB2.auto_no"
        End If
        ' If MySqlSelect reports failure, the method returns before the layout file is read, so
        ' fixprintdata keeps the entries from the previous call.
        If Not MySqlSelect(ls_sql, ds, True) Then Return

        Try
            ' When the file is absent, fixprintdata is not cleared and keeps the entries from the
            ' previous call.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixyprint.xml") Then
                ' The list is cleared before reloading, so calling this again never adds the same
                ' entries twice.
                Me.fixprintdata.Clear()
                Dim fixpds = New DataSet
                fixpds = New DataSet
                fixpds.ReadXml(My.Application.Info.DirectoryPath & "\fixyprint.xml")
                ' Only the first table read from the XML is used.
                If fixpds.Tables.Count > 0 Then
                    ' A row without one of these columns throws. The Catch below then empties the
                    ' list and shows the error, so a partly filled list is not used.
                    For Each r As DataRow In fixpds.Tables(0).Rows
                        ' Each value is passed through BlankCheckValue as a string before it is
                        ' compared or stored.
                        If BlankCheckValue(r("prtno"), TypeS.Str).ToString = "166" Then
                            ' The array always has 10 slots, filled in the order fixprintdata
                            ' expects.
                            Dim fixprintrow As String() = CType(Array.CreateInstance(GetType(String), 10), String())
                            fixprintrow(0) = BlankCheckValue(r("prtno"), TypeS.Str).ToString
                            fixprintrow(1) = BlankCheckValue(r("x"), TypeS.Str).ToString
                            fixprintrow(2) = BlankCheckValue(r("y"), TypeS.Str).ToString
                            fixprintrow(3) = BlankCheckValue(r("x1"), TypeS.Str).ToString
                            fixprintrow(4) = BlankCheckValue(r("y1"), TypeS.Str).ToString
                            fixprintrow(5) = BlankCheckValue(r("wid"), TypeS.Str).ToString
                            fixprintrow(6) = BlankCheckValue(r("heig"), TypeS.Str).ToString
                            fixprintrow(7) = BlankCheckValue(r("syurui"), TypeS.Str).ToString
                            fixprintrow(8) = BlankCheckValue(r("moji"), TypeS.Str).ToString
                            fixprintrow(9) = BlankCheckValue(r("mojisize"), TypeS.Str).ToString
                            Me.fixprintdata.Add(fixprintrow)
                        End If
                    Next
                End If
                fixpds.Dispose()
            End If
        Catch ex As Exception
            ' The error is shown but not rethrown. The caller goes on with ds filled and no layout
            ' entries.
            fixprintdata.Clear()
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub


End Class
