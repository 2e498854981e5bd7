' Prints delivery slip labels, two per A4 sheet, from a PrintPage handler that draws frame images,
' text, barcodes and time-band marks for each data row. ue_query has to run first. It fills the
' shared DataSet with either three fixed sample rows or the KronekoB2 rows for the current SQL
' login and dentype, and it loads extra drawing items from an XML file. pd_PrintPage then reads
' that DataSet starting at the shared row index key, draws up to two rows per sheet, and updates
' key, il_page and the page-start list so the next call continues where this one stopped. A
' complete preview pass records each page's first row, which lets a later page-range print jump
' directly to its first label.
Imports cmn
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports System.Drawing.Printing

Public Class Cpt_A5_inkjet_a4
    ''' <summary>
    ''' Holds the rows loaded by ue_query. pd_PrintPage reads only Tables(0), one label per row, in
    ''' the order the query returned them.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' Index of the next row of Tables(0) to draw. It keeps its value between PrintPage calls so
    ''' each sheet continues after the last row drawn. It is reset to 0 when a job finishes or a
    ''' page range is exhausted.
    ''' </summary>
    Public key As Integer
    ''' <summary>
    ''' Number of the sheet being produced. It rises by one each time another page follows, is set
    ''' from FromPage when a range print jumps ahead, and returns to 1 at job end after being copied
    ''' into il_totalpage.
    ''' </summary>
    Public il_page As Integer
    ''' <summary>
    ''' Set to 1 at the start of every sheet and to the final il_page value when a job ends, so it
    ''' holds a page count only after the last sheet has been drawn.
    ''' </summary>
    Public il_totalpage As Integer
    Public ag_status As Boolean = True
    ''' <summary>
    ''' Row index at which each page starts; position 0 is page 1. Entries are added only while
    ''' pagePreViewFlg is True. After a complete preview of 5 rows it holds 0, 2, 4, and a later
    ''' range print reads entry FromPage - 1 to find its first row.
    ''' </summary>
    Private pageStartKey As System.Collections.ArrayList = New System.Collections.ArrayList

    'Last_Dataが出るまで１
    Public pagePreViewFlg As Boolean = True
    ''' <summary>
    ''' Stays True until the first sheet of a non-preview job has been handled. The jump to FromPage
    ''' happens only while it is True, so later sheets of the same job keep advancing from key
    ''' instead of jumping back.
    ''' </summary>
    Private printStart As Boolean = True
    Private startno As Integer
    ''' <summary>
    ''' Margins as passed to ue_query. Frame, barcode and mark images add them unchanged to
    ''' millimetre coordinates, while the cst text and line calls get them divided by 10 through
    ''' setmargin.
    ''' </summary>
    Public leftmargin As Decimal = 0
    Public topmargin As Decimal = 0
    ''' <summary>
    ''' Extra drawing items read from XML. Each is a 10-slot string array in the order prtno, x, y,
    ''' x1, y1, wid, heig, syurui, moji, mojisize. pd_PrintPage draws every item on every label, so
    ''' the slot order here and the indexes used there must match.
    ''' </summary>
    Private fixprintdata As New List(Of String())

    ''' <summary>
    ''' Stores the margins, loads the label rows into ds, then refreshes fixprintdata. It must
    ''' finish before printing starts, because pd_PrintPage uses only what this method leaves
    ''' behind. With test_flg the rows are fixed sample values joined to the current company;
    ''' otherwise they come from KronekoB2 and its joined tables.
    ''' </summary>
    Public Sub ue_query(ByVal leftm As Decimal, ByVal topm As Decimal, ByVal test_flg As Boolean)
        leftmargin = leftm
        topmargin = topm

        Dim strsql As String = ""

        ' Clear removes the rows of every table in ds, so rows from an earlier call never mix with
        ' this result.
        ds.Clear()
        If test_flg Then
            ' Builds three sample rows, each joined to m_company so real company details print
            ' beside the placeholder values. UNION ALL keeps all three rows. Every SELECT must
            ' list the same columns in the same order, and the first SELECT supplies the column
            ' names. The rows differ in the fields that switch the layout: first row maisu 99,
            ' kibo_jikan 10, cool_kbn '0', siwake_cd 'XXXXXXX'; second row maisu 1, kibo_jikan 20,
            ' cool_kbn '1'; third row kibo_jikan 18, cool_kbn '2', haso_print_kbn 1.
            strsql = "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            strsql = strsql & "'999999999999' toiawase, '999-999' lcd, 99 kogutisu, 99 maisu, 999999 Denno, 99 sort_no, " & vbCrLf               'kogutisu,maisu
            strsql = strsql & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf                    'irai_zip,irai_add1
            strsql = strsql & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf                                                             'irai_add2
            strsql = strsql & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf                                                            'irai_name2
            strsql = strsql & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf                       'irai_name,irai_keisyo
            strsql = strsql & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf      'todoke_tel,todoke_zip,todoke_add1
            strsql = strsql & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf                                                        'todoke_add2
            strsql = strsql & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf                                                       'todoke_name2
            strsql = strsql & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf                                   'todoke_name,todoke_keisyo
            strsql = strsql & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf                                                     'syohin_name1,Syohin_su1
            strsql = strsql & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf                                                     'syohin_name2,Syohin_su2
            strsql = strsql & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf                                                     'syohin_name3,Syohin_su3
            strsql = strsql & "getdate() kibo_dt, 10 kibo_jikan, '0' cool_kbn, 'XXXXXXX' siwake_cd, " & vbCrLf                      'kibo_dt,kibo_jikan,cool_kbn,siwake_cd
            strsql = strsql & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf                                'tekiyo,nosi
            strsql = strsql & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            strsql = strsql & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            strsql = strsql & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn , " & vbCrLf
            strsql = strsql & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & vbCrLf
            strsql = strsql & " From m_company "
            ' Doubling any single quote keeps the company code inside its SQL string literal.
            ' Every value concatenated into these queries goes through the same Replace.
            strsql = strsql & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            strsql = strsql & "UNION ALL " & vbCrLf
            strsql = strsql & "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            ' The second sample row has maisu 1, so pd_PrintPage skips the koguti images for it,
            ' while the first row's 99 makes them appear.
            strsql = strsql & "'111111111111' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf               'kogutisu,maisu
            strsql = strsql & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            strsql = strsql & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf                                                             'irai_add2
            strsql = strsql & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf                                                            'irai_name2
            strsql = strsql & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf                       'irai_name,irai_keisyo
            strsql = strsql & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf      'todoke_tel,todoke_zip,todoke_add1
            strsql = strsql & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf                                                        'todoke_add2
            strsql = strsql & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf                                                       'todoke_name2
            strsql = strsql & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf                                   'todoke_name,todoke_keisyo
            strsql = strsql & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf                                                     'syohin_name1,Syohin_su1
            strsql = strsql & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf                                                     'syohin_name2,Syohin_su2
            strsql = strsql & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf                                                     'syohin_name3,Syohin_su3
            ' For this row's siwake_cd '9993999', pd_PrintPage takes characters 2 to 7, '993999',
            ' encodes '09939990' in the NW7 barcode and prints 99-39-99 beside it.
            strsql = strsql & "getdate() kibo_dt, 20 kibo_jikan, '1' cool_kbn, '9993999' siwake_cd, " & vbCrLf                      'kibo_dt,kibo_jikan,cool_kbn,siwake_cd
            strsql = strsql & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf                                'tekiyo,nosi
            strsql = strsql & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            strsql = strsql & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            strsql = strsql & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '0' coolreito_reizokbn, 140 hakosize, 0 haso_print_kbn, " & vbCrLf  'coolreito_reizokbn, hakosize
            strsql = strsql & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & vbCrLf
            strsql = strsql & " From m_company "
            strsql = strsql & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
            strsql = strsql & "UNION ALL " & vbCrLf
            strsql = strsql & "SELECT Year(getdate()) ukedt_yy, Month(getdate()) ukedt_mm, Day(getdate()) ukedt_dd, " & vbCrLf
            strsql = strsql & "'222222222222' toiawase, '999-999' lcd, 1 kogutisu, 1 maisu, 999999 Denno, 99 sort_no, " & vbCrLf               'kogutisu,maisu
            strsql = strsql & "999999 irai_id, 'XXX-XXXX-XXXX' irai_tel, '9999999' irai_zip, 'ＸＸＸ依頼主住所１ＸＸＸＸＸＸＸ' irai_add1, " & vbCrLf
            strsql = strsql & "'ＸＸＸ依頼主住所２ＸＸＸＸＸＸＸ' irai_add2, " & vbCrLf                                                             'irai_add2
            strsql = strsql & "'ＸＸＸ依頼主会社／様方ＸＸＸＸＸ' irai_name2, " & vbCrLf                                                            'irai_name2
            strsql = strsql & "'ＸＸＸ依頼主氏名ＸＸＸＸＸＸＸＸ' irai_name, '001' irai_keisyo, 999999 todoke_id, " & vbCrLf                       'irai_name,irai_keisyo
            strsql = strsql & "'XXX-XXXX-XXXX' todoke_tel, '9999999' todoke_zip, 'ＸＸＸ届け先住所１ＸＸＸＸＸＸＸ' todoke_add1, " & vbCrLf      'todoke_tel,todoke_zip,todoke_add1
            strsql = strsql & "'ＸＸＸ届け先住所２ＸＸＸＸＸＸＸ' todoke_add2, " & vbCrLf                                                        'todoke_add2
            strsql = strsql & "'ＸＸＸ届け先会社／様方ＸＸＸＸＸ' todoke_name2, " & vbCrLf                                                       'todoke_name2
            strsql = strsql & "'ＸＸＸ届け先氏名ＸＸＸＸＸＸＸＸ' todoke_name, '001' todoke_keisyo, " & vbCrLf                                   'todoke_name,todoke_keisyo
            strsql = strsql & "'ＸＸＸ商品名１ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name1, 9999 Syohin_su1, " & vbCrLf                                                     'syohin_name1,Syohin_su1
            strsql = strsql & "'ＸＸＸ商品名２ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name2, 9999 Syohin_su2, " & vbCrLf                                                     'syohin_name2,Syohin_su2
            strsql = strsql & "'ＸＸＸ商品名３ＸＸＸＸＸＸＸＸＸＸＸＸＸＸ' syohin_name3, 9999 Syohin_su3, " & vbCrLf                                                     'syohin_name3,Syohin_su3
            strsql = strsql & "getdate() kibo_dt, 18 kibo_jikan, '2' cool_kbn, '9994099' siwake_cd, " & vbCrLf                      'kibo_dt,kibo_jikan,cool_kbn,siwake_cd
            strsql = strsql & "'ＸＸＸ適用ＸＸＸＸＸＸＸＸＸＸＸ' tekiyo, 'ＸＸＸのしＸＸＸ' nosi, " & vbCrLf                                'tekiyo,nosi
            strsql = strsql & "'1' takuhai_print_kbn, '1' irai_print_kbn, '1' ukedt_print_kbn, '1' ukeno_print_kbn, " & vbCrLf
            strsql = strsql & "'1' custno_print_kbn, '1' soryo_print_kbn, '1' haitatu_print_kbn, '1' tekiyo_print_kbn, "
            ' haso_print_kbn 1 in this third row sends it into the branch that draws the company
            ' information frame and leaves out the lower right copies of every field.
            strsql = strsql & "'1' nosi_print_kbn, '1' print_flg1, '1' print_flg2, '1' print_flg3, '1' coolreito_reizokbn, 140 hakosize , 1 haso_print_kbn,"
            strsql = strsql & "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name  " & vbCrLf
            strsql = strsql & " From m_company "
            strsql = strsql & " Where m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' "
        Else
            strsql = "SELECT KronekoB2.Denno, Buy_detail.sort_no, siwake_cd, " & vbCrLf
            strsql = strsql + "Den_toiawase toiawase, ukedt_yy, ukedt_mm, ukedt_dd, " & vbCrLf           'ukedt_yy, ukedt_mm, ukedt_dd
            strsql = strsql + "print_maisu maisu, print_kogutimaisu kogutisu, takuhai_print_kbn, " & vbCrLf
            strsql = strsql + "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, " & vbCrLf
            strsql = strsql + "custno_print_kbn, soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, haso_print_kbn," & vbCrLf
            strsql = strsql + "nosi_print_kbn, Buy.Customer_id irai_id, Buy.Customer_tel irai_tel, Buy.Customer_zip irai_zip, " & vbCrLf
            strsql = strsql + "ISNULL(Buy.Customer_add1, '') + ISNULL(Buy.Customer_add2, '') irai_add1, " & vbCrLf                               'irai_add1
            strsql = strsql + "Buy.Customer_add3 irai_add2, Buy.Customer_name2 irai_name2, " & vbCrLf                                            'irai_add2,irai_name2
            strsql = strsql + "Buy.Customer_name irai_name, Buy.keisyo irai_keisyo, Buy_detail.Customer_id todoke_id, " & vbCrLf                 'irai_name, irai_keisyo
            strsql = strsql + "Buy_detail.Customer_tel todoke_tel, Buy_detail.Customer_zip todoke_zip, " & vbCrLf
            strsql = strsql + "ISNULL(Buy_detail.Customer_add1, '') + ISNULL(Buy_detail.Customer_add2, '') todoke_add1, " & vbCrLf               'todoke_tel,todoke_zip,todoke_add1
            strsql = strsql + "Buy_detail.Customer_add3 todoke_add2, Buy_detail.Customer_name2 todoke_name2, " & vbCrLf                           'todoke_add2,todoke_name2
            strsql = strsql + "Buy_detail.Customer_name todoke_name, Buy_detail.keisyo todoke_keisyo, " & vbCrLf                                  'todoke_name, todoke_keisyo
            ' A product name is replaced by m_syohin.okuri_print when that value is non-blank.
            ' print_flg1 passes through unchanged, while print_flg2 and print_flg3 default to '0'.
            ' The printer draws a product line only when its flag is '1', so both null and '0'
            ' suppress it.
            strsql = strsql + "case isnull(syohin1.okuri_print, '') when '' then Buy_detail.syohin_name1 else syohin1.okuri_print end syohin_name1, Buy_detail.Syohin_su1, syohin1.print_flg print_flg1, " & vbCrLf   'syohin_name1, Syohin_su1
            strsql = strsql + "case isnull(syohin2.okuri_print, '') when '' then Buy_detail.syohin_name2 else syohin2.okuri_print end syohin_name2, Buy_detail.Syohin_su2, ISNULL(syohin2.print_flg, '0') print_flg2, " & vbCrLf   'syohin_name2, Syohin_su2
            strsql = strsql + "case isnull(syohin3.okuri_print, '') when '' then Buy_detail.syohin_name3 else syohin3.okuri_print end syohin_name3, Buy_detail.Syohin_su3, ISNULL(syohin3.print_flg, '0') print_flg3, " & vbCrLf   'syohin_name3, Syohin_su3
            strsql = strsql + "Buy_detail.haitatsu_kibo_dt kibo_dt, Buy_detail.kibo_jikan, " & vbCrLf      'kibo_dt, kibo_jikan
            strsql = strsql + "Buy_detail.coolsoryo cool_kbn, Buy_detail.tekiyo_cd tekiyo, m_noshi.noshi_name nosi, " & vbCrLf   'tekiyo, nosi
            strsql = strsql + "company_tel, company_zip, company_add1, company_add2, daihyo_name, company_name, lcd, isnull(coolreito_reizokbn,0) coolreito_reizokbn, yprisize hakosize " & vbCrLf   'coolreito_reizokbn, hakosize
            ' Every join is LEFT OUTER, so a KronekoB2 row with no matching Buy or Buy_detail
            ' still produces a label, with those columns null.
            strsql = strsql + "FROM KronekoB2 LEFT OUTER JOIN Buy ON KronekoB2.company_cd = Buy.company_cd and " & vbCrLf
            strsql = strsql + "KronekoB2.Denno = Buy.Denno and KronekoB2.den_toroku_dt = Buy.den_toroku_dt " & vbCrLf
            strsql = strsql + "LEFT OUTER JOIN Buy_detail ON Buy.company_cd = Buy_detail.company_cd and " & vbCrLf
            strsql = strsql + "Buy.Denno = Buy_detail.Denno and Buy.den_toroku_dt = Buy_detail.den_toroku_dt and " & vbCrLf
            strsql = strsql + "KronekoB2.row_no = Buy_detail.row_no " & vbCrLf
            strsql = strsql + "LEFT OUTER JOIN m_syohin syohin1 ON Buy_detail.company_cd = syohin1.company_cd and " & vbCrLf
            strsql = strsql + "Buy_detail.syohin_id1 = syohin1.syohin_cd " & vbCrLf
            strsql = strsql + "LEFT OUTER JOIN m_syohin syohin2 ON Buy_detail.company_cd = syohin2.company_cd and " & vbCrLf
            strsql = strsql + "Buy_detail.syohin_id2 = syohin2.syohin_cd " & vbCrLf
            strsql = strsql + "LEFT OUTER JOIN m_syohin syohin3 ON Buy_detail.company_cd = syohin3.company_cd and " & vbCrLf
            strsql = strsql + "Buy_detail.syohin_id3 = syohin3.syohin_cd " & vbCrLf
            strsql = strsql + "LEFT OUTER JOIN m_noshi ON Buy_detail.company_cd = m_noshi.company_cd and " & vbCrLf
            ' m_company is added after a comma, which is a cross join. The WHERE clause limits it
            ' to one company code, which attaches the same company columns to every row.
            strsql = strsql + "Buy_detail.nosi = m_noshi.noshi_cd, m_company " & vbCrLf
            strsql = strsql + "WHERE KronekoB2.UserName = SYSTEM_USER AND KronekoB2.dentype = '" & Replace(gs_dentype, "'", "''") & "' AND " & vbCrLf
            strsql = strsql + "m_company.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' " & vbCrLf
            strsql = strsql + "ORDER BY KronekoB2.auto_no"
        End If
        ' If MySqlSelect reports failure the method returns here. ds stays cleared and
        ' fixprintdata keeps its previous contents.
        If MySqlSelect(strsql, ds, True) = False Then Exit Sub
        Try

            ' A company-specific file fixb2print-<company>.xml in the application folder takes
            ' precedence. The shared fixb2print.xml is read only when that file is absent.
            ' fixprintdata is cleared only after a file is found, so if neither exists it keeps
            ' whatever an earlier call loaded.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixb2print-" & ClsGloval.gs_company & ".xml") Then

                Me.fixprintdata.Clear()

                Dim dttmp As New DataSet
                dttmp = New DataSet
                dttmp.ReadXml(My.Application.Info.DirectoryPath & "\fixb2print-" & ClsGloval.gs_company & ".xml")
                ' Only the first table of the XML is read, and only rows whose prtno is '239' are
                ' kept. Each kept row becomes a 10-slot array in the order pd_PrintPage indexes:
                ' slot 7 is the item type, slot 8 the text, slot 9 the text size.
                If dttmp.Tables.Count > 0 Then
                    For Each dr As DataRow In dttmp.Tables(0).Rows
                        If BlankCheckValue(dr("prtno"), TypeS.Str).ToString = "239" Then
                            Dim space_item(9) As String
                            space_item(0) = BlankCheckValue(dr("prtno"), TypeS.Str).ToString
                            space_item(1) = BlankCheckValue(dr("x"), TypeS.Str).ToString
                            space_item(2) = BlankCheckValue(dr("y"), TypeS.Str).ToString
                            space_item(3) = BlankCheckValue(dr("x1"), TypeS.Str).ToString
                            space_item(4) = BlankCheckValue(dr("y1"), TypeS.Str).ToString
                            space_item(5) = BlankCheckValue(dr("wid"), TypeS.Str).ToString
                            space_item(6) = BlankCheckValue(dr("heig"), TypeS.Str).ToString
                            space_item(7) = BlankCheckValue(dr("syurui"), TypeS.Str).ToString
                            space_item(8) = BlankCheckValue(dr("moji"), TypeS.Str).ToString
                            space_item(9) = BlankCheckValue(dr("mojisize"), TypeS.Str).ToString
                            fixprintdata.Add(space_item)
                        End If

                    Next

                End If
                dttmp.Dispose()
            Else
                ' Same extraction for the shared file. Both loops must fill the slots in the same
                ' order, because the drawing code reads them only by position.
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\fixb2print.xml") Then

                    Me.fixprintdata.Clear()

                    Dim dttmp As New DataSet
                    dttmp = New DataSet
                    dttmp.ReadXml(My.Application.Info.DirectoryPath & "\fixb2print.xml")
                    If dttmp.Tables.Count > 0 Then
                        For Each dr As DataRow In dttmp.Tables(0).Rows
                            If BlankCheckValue(dr("prtno"), TypeS.Str).ToString = "239" Then
                                Dim space_item(9) As String
                                space_item(0) = BlankCheckValue(dr("prtno"), TypeS.Str).ToString
                                space_item(1) = BlankCheckValue(dr("x"), TypeS.Str).ToString
                                space_item(2) = BlankCheckValue(dr("y"), TypeS.Str).ToString
                                space_item(3) = BlankCheckValue(dr("x1"), TypeS.Str).ToString
                                space_item(4) = BlankCheckValue(dr("y1"), TypeS.Str).ToString
                                space_item(5) = BlankCheckValue(dr("wid"), TypeS.Str).ToString
                                space_item(6) = BlankCheckValue(dr("heig"), TypeS.Str).ToString
                                space_item(7) = BlankCheckValue(dr("syurui"), TypeS.Str).ToString
                                space_item(8) = BlankCheckValue(dr("moji"), TypeS.Str).ToString
                                space_item(9) = BlankCheckValue(dr("mojisize"), TypeS.Str).ToString
                                fixprintdata.Add(space_item)
                            End If

                        Next

                    End If
                    dttmp.Dispose()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Draws one sheet with up to two labels, starting at row key, then decides whether another
    ''' page follows. The shared fields carry state between calls: key is the next row, pageStartKey
    ''' collects page starts during preview, and il_page, printStart and pagePreViewFlg are reset at
    ''' job end so the next job starts again at row 0.
    ''' </summary>
    Private Sub pd_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles pd.PrintPage

        ' On the first sheet of a preview run, page 1 is registered as starting at row 0, so entry
        ' n of pageStartKey always means page n + 1.
        If pagePreViewFlg = True And pageStartKey.Count = 0 Then
            pageStartKey.Add(0)
        End If
        ' When a page-range print begins after page 1, the first call moves key to the recorded
        ' start row of FromPage. For example, FromPage 3 with starts 0, 2, 4 begins at row 4. This
        ' relies on an earlier complete preview having filled pageStartKey up to that page.
        ' printStart limits the jump to the job's first sheet.
        If e.PageSettings.PrinterSettings.PrintRange = System.Drawing.Printing.PrintRange.SomePages And e.PageSettings.PrinterSettings.FromPage > 1 And printStart = True Then
            key = pageStartKey(e.PageSettings.PrinterSettings.FromPage - 1)
            il_page = e.PageSettings.PrinterSettings.FromPage
        End If

        ' All DrawImage positions and sizes below are in millimetres. The 210 by 148 frame, for
        ' example, covers half an A4 sheet.
        e.Graphics.PageUnit = System.Drawing.GraphicsUnit.Millimeter

        ' cst receives the page event args through list. It then carries the font and margin used
        ' by the stringLT, stringLC, line, wakuline, wakufill and pie calls below.
        Dim cst As c_listdraw = New c_listdraw
        cst.list = e

        Dim okurijou_font As String = "ＭＳ ゴシック"
        ' The label font comes from the OKURIJOU section of the INI file, key okuri_font. A blank
        ' result falls back to the default font name assigned just above.
        GetIniFile("OKURIJOU", "okuri_font", okurijou_font)
        If okurijou_font = "" Then

            okurijou_font = "ＭＳ ゴシック"

        End If

        cst.SetFontType(okurijou_font)

        Dim kakunin As String = ""
        ' When kakunin reads 'on', the lower right area shows a confirmation slip instead of the
        ' recipient copy frame. Like haso_print_kbn '1', it also suppresses every third copy drawn
        ' at the right-hand offset further down.
        GetIniFile("OKURIJOU", "kakunin", kakunin)

        Dim printText As String = ""
        Dim barcode_denno As String = ""


        Dim h_margin As Decimal = topmargin
        Dim s_margin As Decimal = leftmargin
        ' Margins are divided by 10 for cst, whose coordinates here are one tenth of the
        ' millimetre scale used by DrawImage. A cst x of 9.0 sits at the same place as an image x
        ' of 90 mm; the size box pairs exactly these two values.
        h_margin = h_margin / 10
        s_margin = s_margin / 10
        cst.setmargin(s_margin, h_margin)

        ' lgw and lgh are one label's width and height on the cst scale, 21 by 14.8, matching the
        ' 210 by 148 mm frame. md_m is the top offset of the first label. Only lgh is used, to
        ' step down to the second label.
        Dim lgw As Decimal = 21
        Dim lgh As Decimal = 14.8
        Dim md_m As Decimal = 0.5

        Dim kagaibaku As Decimal = 0

        ' msts is the number of labels per sheet. dts and dte are the left and top of the current
        ' label on the cst scale. dts stays 0 and dte starts at 0.5, so the first frame's top is
        ' at 0.5 * 10 + topmargin - 4 = 1 + topmargin mm.
        Dim msts As Integer = 2
        Dim dts = kagaibaku
        Dim dte = md_m


        ' Reset on every sheet, so il_totalpage holds a real total only after the final sheet
        ' assigns it.
        il_totalpage = 1
        Dim cn = 1
        ' Processes rows from key onward. cn counts the labels on this sheet, and the loop exits
        ' once cn passes msts, so at most two rows are drawn per call.
        For i As Integer = key To ds.Tables(0).Rows.Count - 1
            Dim dr As DataRow = ds.Tables(0).Rows(i)
            If cn > msts Then
                Exit For
            End If

            Dim si_work6 As String
            Dim si_work7 As String
            Dim si_work8 As String
            Dim si_work9 As String

            Dim eigyousyoText As String

            Dim tran_title As String

            ' With haso_print_kbn '1', the lower right area gets the company information frame,
            ' the company name, address, telephone and an optional 受付№ of Denno-sort_no. In both
            ' branches cool_kbn picks the main frame: '1' and '2' select the two special frames,
            ' and any other value, including null, selects the plain frame.
            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Then
                '送り状印刷区分が１なら保持者を印字しない
                Select Case dr("cool_kbn").ToString
                    Case "1"
                        e.Graphics.DrawImage(My.Resources.FrameHatsuReizoInkJetPrint, CType(dts * 10 + leftmargin, Single), CType((dte * 10) + topmargin - 4, Single), 210, 148)
                    Case "2"
                        e.Graphics.DrawImage(My.Resources.FrameHatsuReitoInkJetPrint, CType(dts * 10 + leftmargin, Single), CType((dte * 10) + topmargin - 4, Single), 210, 148)
                    Case Else
                        e.Graphics.DrawImage(My.Resources.FrameHatsuInkJetPrint, CType(dts * 10 + leftmargin, Single), CType((dte * 10) + topmargin - 4, Single), 210, 148)
                End Select
                ' Both branches draw the requester copy frame at the lower left, 95 mm below the
                ' top of the main frame and shifted 5.05 mm right.
                e.Graphics.DrawImage(My.Resources.FrameIrainushiHikaeInkJet, CType(dts * 10 + leftmargin, Single) + 5.05F, CType((dte * 10) + topmargin - 4 + 95, Single), 99.5F, 53)
                e.Graphics.DrawImage(My.Resources.FrameShukkaMotoInfoRightInkJet, CType(dts * 10 + leftmargin, Single) + 105.7F, CType((dte * 10) + topmargin - 4 + 95, Single), 102, 53)

                ' The company name is preferred. daihyo_name is printed in the same place only
                ' when company_name is blank.
                If BlankCheckValue(dr("company_name"), TypeS.Str).ToString <> "" Then
                    cst.stringLT(BlankCheckValue(dr("company_name"), TypeS.Str).ToString, dts + 13, dte + 10.1, 12, 6, 0.7)
                Else
                    cst.stringLT(BlankCheckValue(dr("daihyo_name"), TypeS.Str).ToString, dts + 13, dte + 10.1, 12, 6, 0.7)
                End If

                cst.stringLT(BlankCheckValue(dr("company_add1"), TypeS.Str).ToString + vbCrLf + BlankCheckValue(dr("company_add2"), TypeS.Str).ToString, dts + 13, dte + 10.8, 12, 6, 1.5)

                cst.stringLT(BlankCheckValue(dr("company_tel"), TypeS.Str).ToString, dts + 13, dte + 12.1, 12, 6, 0.7)

                If BlankCheckValue(dr("ukeno_print_kbn"), TypeS.Str).ToString = "1" Then
                    '受付№
                    'Blankcheckvalueでブランク変換
                    cst.stringLT("受付№:" & BlankCheckValue(dr("Denno"), TypeS.Str) & "-" & BlankCheckValue(dr("sort_no"), TypeS.Str), dts + 13, dte + 12.8, 7, 2.8, 0.4)
                End If

            Else
                Select Case dr("cool_kbn").ToString
                    Case "1"
                        e.Graphics.DrawImage(My.Resources.FrameHatsuReizoInkJetPrint, CType(dts * 10 + leftmargin, Single), CType((dte * 10) + topmargin - 4, Single), 210, 148)
                    Case "2"
                        e.Graphics.DrawImage(My.Resources.FrameHatsuReitoInkJetPrint, CType(dts * 10 + leftmargin, Single), CType((dte * 10) + topmargin - 4, Single), 210, 148)
                    Case Else
                        e.Graphics.DrawImage(My.Resources.FrameHatsuInkJetPrint, CType(dts * 10 + leftmargin, Single), CType((dte * 10) + topmargin - 4, Single), 210, 148)
                End Select
                e.Graphics.DrawImage(My.Resources.FrameIrainushiHikaeInkJet, CType(dts * 10 + leftmargin, Single) + 5.05F, CType((dte * 10) + topmargin - 4 + 95, Single), 99.5F, 53)
                ' With kakunin 'on', the confirmation slip is drawn only when toiawase is
                ' non-blank; otherwise that area stays empty. With kakunin off, the recipient copy
                ' frame fills it.
                If kakunin = "on" Then
                    eigyousyoText = BlankCheckValue(dr("toiawase"), TypeS.Str)
                    If eigyousyoText <> "" Then

                        'タイトル
                        cst.stringLT("発送元確認票", dts + 11, dte + 9.5, 11, 2.3, 0.4)

                        cst.stringLT("受付№:" & BlankCheckValue(dr("Denno"), TypeS.Str) & "-" & BlankCheckValue(dr("sort_no"), TypeS.Str), dts + 13.5, dte + 9.55, 7, 2.8, 0.4)
                        ' toiawase is split into three 4-character groups, so '111111111111'
                        ' prints as 1111-1111-1111. Substring therefore needs at least 12
                        ' characters here and in every later place that formats toiawase.
                        cst.stringLT("問合せ№:" & eigyousyoText.Substring(0, 4) & "-" & eigyousyoText.Substring(4, 4) & "-" & eigyousyoText.Substring(8, 4), dts + 16.6, dte + 9.55, 7, 4, 0.4)

                        '列5
                        cst.stringLT("メモ:", dts + 11, dte + 10.05, 11, 2.3, 0.4)

                        cst.stringLT(BlankCheckValue(dr("tekiyo"), TypeS.Str), dts + 12.0, dte + 10.05, 11, 8, 1)

                        ' The CODE128 barcode encodes toiawase wrapped in a literal 'a' on each
                        ' side, without a check digit, and is drawn into a 57 by 13 mm box. The
                        ' barcode image and its message font are created per label and disposed
                        ' right after drawing; the other two toiawase barcodes do the same.
                        Dim a128code As GrapeCity.Win.BarCode.GcBarCode = New GrapeCity.Win.BarCode.GcBarCode()
                        a128code.Type = GrapeCity.Win.BarCode.ValueType.BarType.CODE128
                        a128code.Value = "a" & dr("toiawase").ToString & "a"
                        a128code.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                        a128code.CheckDigit = False
                        a128code.MessageFont = New Font("Courier New", 7)
                        Dim pict As Image = a128code.CreateMetafile()

                        e.Graphics.DrawImage(pict, CType((dts * 10) + 120 + leftmargin, Single), CType((dte * 10) + 111 + topmargin, Single), 57, 13)
                        pict.Dispose()
                        a128code.MessageFont.Dispose()

                        ' Draws an empty grid spanning 6 across and 1.5 down: horizontal lines at
                        ' 12.4, 12.9 and 13.9 and vertical lines every 1.5, giving four columns
                        ' and two rows of unequal height.
                        cst.line(dts + 14, dte + 12.4, dts + 20, dte + 12.4, 0.1)
                        cst.line(dts + 14, dte + 12.9, dts + 20, dte + 12.9, 0.1)
                        cst.line(dts + 14, dte + 13.9, dts + 20, dte + 13.9, 0.1)

                        cst.line(dts + 14, dte + 12.4, dts + 14, dte + 13.9, 0.1)
                        cst.line(dts + 15.5, dte + 12.4, dts + 15.5, dte + 13.9, 0.1)
                        cst.line(dts + 17, dte + 12.4, dts + 17, dte + 13.9, 0.1)
                        cst.line(dts + 18.5, dte + 12.4, dts + 18.5, dte + 13.9, 0.1)
                        cst.line(dts + 20, dte + 12.4, dts + 20, dte + 13.9, 0.1)

                        cst.stringLT("ご依頼主:", dts + 11, dte + 12.4, 6, 2.3, 0.3)
                        tran_title = ""

                        tran_title = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "

                        ' irai_keisyo '002' appends 御中 and '003' appends 先生. '001' and any other
                        ' value, including blank, fall back to 様. The same mapping is repeated for
                        ' every requester and recipient name in this method.
                        Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                            Case "001"
                                tran_title = tran_title + "様"
                            Case "002"
                                tran_title = tran_title + "御中"

                            Case "003"
                                tran_title = tran_title + "先生"

                            Case Else
                                tran_title = tran_title + "様"
                        End Select

                        cst.stringLT(tran_title, dts + 11, dte + 12.7, 6, 2.7, 0.3)

                        cst.stringLT("お届け先:", dts + 11, dte + 13, 6, 2.3, 0.4)
                        tran_title = ""

                        tran_title = BlankCheckValue(dr("todoke_name"), TypeS.Str) + " "

                        Select Case BlankCheckValue(dr("todoke_keisyo"), TypeS.Str)
                            Case "001"
                                tran_title = tran_title + "様"
                            Case "002"
                                tran_title = tran_title + "御中"

                            Case "003"
                                tran_title = tran_title + "先生"

                            Case Else
                                tran_title = tran_title + "様"
                        End Select

                        cst.stringLT(tran_title, dts + 11, dte + 13.3, 6, 2.7, 0.3)

                    End If
                Else
                    ' Without kakunin, the lower right area gets the recipient copy frame. That
                    ' lets the third copies further down print inside it.
                    e.Graphics.DrawImage(My.Resources.FrameTodokesakiHikaeInkJet, CType(dts * 10 + leftmargin, Single) + 105.7F, CType((dte * 10) + topmargin - 4 + 95, Single), 102, 53)

                End If

            End If

            ' A blank siwake_cd gives an empty sort code. Otherwise characters 2 to 7 are taken,
            ' so any non-blank code must be at least 7 characters long for Substring.
            If BlankCheckValue(dr("siwake_cd").ToString, TypeS.Str) = "" Then
                si_work7 = ""
            Else
                si_work7 = dr("siwake_cd").ToString.Substring(1, 6)
            End If
            ' Only a non-blank sort code draws the yellow-filled box, the NW7 barcode and the code
            ' split as xx-xx-xx; for example '993999' prints 99-39-99.
            If si_work7 <> "" Then
                'タイトル
                cst.setbrushColor(Brushes.Yellow)
                ' The fill is set before the barcode is drawn so the barcode and digits land on
                ' top of the yellow box.
                cst.wakufill(dts + 5.0, dte, 3.9, 0.95)
                Dim barcode As GrapeCity.Win.BarCode.GcBarCode = New GrapeCity.Win.BarCode.GcBarCode()

                barcode.Type = GrapeCity.Win.BarCode.ValueType.BarType.NW7

                barcode.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter

                barcode.BarSize = New GrapeCity.Win.BarCode.ValueType.BarSize(44, 12.3)

                barcode.CheckDigit = True
                barcode.Message = False
                ' The placeholder 'XXXXXX' encodes just '00'. Any other code is wrapped in '0' on
                ' both sides, so '993999' becomes '09939990', and CheckDigit adds a check digit.
                ' Message is off because the digits are printed separately.
                If si_work7 = "XXXXXX" Then
                    barcode.Value = "00"

                Else

                    barcode.Value = "0" & si_work7 & "0"

                End If


                Dim bcImage As Image = barcode.CreateMetafile()
                e.Graphics.DrawImage(bcImage, CType((dts * 10) + leftmargin + 7, Single), CType((dte * 10) + topmargin, Single) - 1, 44, 12.3F)
                bcImage.Dispose()

                si_work6 = si_work7.Substring(0, 2)
                si_work8 = si_work7.Substring(2, 2)
                si_work9 = si_work7.Substring(4, 2)

                cst.stringLT(si_work6 & "-" & si_work8 & "-" & si_work9, dts + 5.0, dte, 26, 3.8, 1.2)

                cst.line(dts + 5.1, dte + 0.9, dts + 4.2 + 4.7, dte + 0.9, 0.5)

            End If

            printText = ""


            ' The recipient block is printed up to three times: at the top, 7.9 lower, and 7.9
            ' lower plus 10 to the right. The third copy is skipped when haso_print_kbn is '1' or
            ' kakunin is 'on', because the company frame or confirmation slip occupies that lower
            ' right area. Every field below follows the same pattern.
            cst.stringLT("TEL." + BlankCheckValue(dr("todoke_tel"), TypeS.Str), dts + 1.6, dte + 1.2, 9.5, 3.5, 0.5)
            cst.stringLT("TEL." + BlankCheckValue(dr("todoke_tel"), TypeS.Str), dts + 1.6, dte + 1.5 + 7.9, 9.5, 3.5, 0.5)

            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                '送り状印刷区分が１なら保持者を印字しない
            Else
                cst.stringLT("TEL." + BlankCheckValue(dr("todoke_tel"), TypeS.Str), dts + 1.6 + 10, dte + 1.5 + 7.9, 9.5, 3.5, 0.5)
            End If


            If BlankCheckValue(dr("todoke_zip"), TypeS.Str) = "" Then
                printText = ""
            Else
                ' Mid takes the first three characters and everything from the fourth, so
                ' '9999999' prints as 〒999-9999. A blank zip prints nothing, with no 〒 mark.
                printText = "〒" & Mid(BlankCheckValue(dr("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("todoke_zip"), TypeS.Str), 4)
            End If

            cst.stringLT(printText, dts + 4.8, dte + 1.2, 9.5, 2, 0.5)
            cst.stringLT(printText, dts + 4.6, dte + 1.5 + 7.9, 9.5, 2, 0.3)

            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                '送り状印刷区分が１なら保持者を印字しない
            Else
                cst.stringLT(printText, dts + 4.6 + 10, dte + 1.5 + 7.9, 9.5, 2, 0.3)
            End If


            printText = BlankCheckValue(dr("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_add2"), TypeS.Str)
            cst.stringLT(printText, dts + 1.6, dte + 1.6, 12, 5.5, 0.8)
            cst.stringLT(printText, dts + 1.6, dte + 1.9 + 7.9, 10, 5.5, 0.8)

            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                '送り状印刷区分が１なら保持者を印字しない
            Else
                cst.stringLT(printText, dts + 1.6 + 10, dte + 1.9 + 7.9, 10, 5.5, 0.8)
            End If


            printText = BlankCheckValue(dr("todoke_name2"), TypeS.Str)
            cst.stringLT(printText, dts + 1.6, dte + 2.6, 11, 5.5, 0.5)
            cst.stringLT(printText, dts + 1.6, dte + 2.7 + 7.9, 10, 5.5, 0.4)
            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                '送り状印刷区分が１なら保持者を印字しない
            Else
                cst.stringLT(printText, dts + 1.6 + 10, dte + 2.7 + 7.9, 10, 5.5, 0.4)
            End If


            printText = BlankCheckValue(dr("todoke_name"), TypeS.Str) + " "


            Select Case BlankCheckValue(dr("todoke_keisyo"), TypeS.Str)
                Case "001"
                    printText = printText + "様"
                Case "002"
                    printText = printText + "御中"

                Case "003"
                    printText = printText + "先生"

                Case Else
                    printText = printText + "様"
            End Select

            cst.stringLT(printText, dts + 1.6, dte + 3.1, 12, 6, 0.7)
            cst.stringLT(printText, dts + 1.6, dte + 3.1 + 7.9, 10, 6, 0.5)

            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                '送り状印刷区分が１なら保持者を印字しない
            Else
                cst.stringLT(printText, dts + 1.6 + 10, dte + 3.1 + 7.9, 10, 6, 0.5)
            End If

            '枠下列1
            '6mmまで
            printText = ""

            ' When requester and recipient IDs are equal (compared as strings, so two nulls also
            ' match), irai_print_kbn decides the sender block. '1' prints the requester's own
            ' data, '2' prints the company's data with daihyo_name as the name, and any other
            ' value leaves the sender block empty. When the IDs differ, the requester data is
            ' printed.
            If dr("irai_id").ToString = dr("todoke_id").ToString Then
                Dim strTMP As String = dr("irai_print_kbn").ToString
                Select Case strTMP
                    Case "1"
                        ' Sender lines use a lower offset of 7.4 instead of 7.9. The zip third
                        ' copy is shifted 9 to the right instead of 10.
                        cst.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), dts + 1.6, dte + 3.8, 11, 2.2, 0.3)
                        cst.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), dts + 1.6, dte + 4.1 + 7.4, 11, 2.2, 0.3)
                        If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                            '送り状印刷区分が１なら保持者を印字しない
                        Else
                            cst.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), dts + 1.6 + 10, dte + 4.1 + 7.4, 11, 2.2, 0.3)
                        End If


                        '枠下列2

                        If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                            printText = ""
                        Else
                            printText = "〒" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 4)
                        End If


                        cst.stringLT(printText, dts + 5.1, dte + 3.8, 11, 1.2, 0.3)
                        cst.stringLT(printText, dts + 5.1, dte + 4.1 + 7.4, 11, 1.2, 0.3)
                        If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                            '送り状印刷区分が１なら保持者を印字しない
                        Else
                            cst.stringLT(printText, dts + 5.1 + 9, dte + 4.1 + 7.4, 11, 1.2, 0.3)
                        End If


                        printText = BlankCheckValue(dr("irai_add1"), TypeS.Str)
                        If BlankCheckValue(dr("irai_add2"), TypeS.Str).ToString <> "" Then
                            printText = printText + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str)
                        End If

                        'japanese character collision prevention
                        If BlankCheckValue(dr("irai_name2"), TypeS.Str).ToString <> "" Then
                            ' When irai_name2 is present, the address is drawn with a smaller last
                            ' size argument (0.6 instead of 0.9), because the name2 line starts
                            ' only 0.6 below the address.
                            cst.stringLT(printText, dts + 1.6, dte + 4.1, 11, 5, 0.6)
                            cst.stringLT(printText, dts + 1.6, dte + 4.4 + 7.4, 10, 5, 0.6)
                            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                                '送り状印刷区分が１なら保持者を印字しない
                            Else
                                cst.stringLT(printText, dts + 1.6 + 10, dte + 4.4 + 7.4, 10, 4, 0.6)
                            End If

                        Else
                            cst.stringLT(printText, dts + 1.6, dte + 4.1, 11, 5, 0.9)
                            cst.stringLT(printText, dts + 1.6, dte + 4.4 + 7.4, 10, 5, 0.9)


                            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                                '送り状印刷区分が１なら保持者を印字しない
                            Else
                                cst.stringLT(printText, dts + 1.6 + 10, dte + 4.4 + 7.4, 10, 4, 0.9)
                            End If

                        End If

                        '枠下列3
                        '7mmまで
                        printText = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                        cst.stringLT(printText, dts + 1.6, dte + 4.7, 11, 5, 0.3)
                        cst.stringLT(printText, dts + 1.6, dte + 5.0 + 7.4, 11, 5, 0.3)

                        If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                            '送り状印刷区分が１なら保持者を印字しない
                        Else
                            cst.stringLT(printText, dts + 1.6 + 10, dte + 5.0 + 7.4, 11, 4, 0.3)
                        End If

                        printText = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "

                        Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                            Case "001"
                                printText = printText + "様"
                            Case "002"
                                printText = printText + "御中"

                            Case "003"
                                printText = printText + "先生"

                            Case Else
                                printText = printText + "様"
                        End Select

                        ' The name sits 0.3 or 0.2 lower in the lower copies depending on whether
                        ' a name2 line exists, leaving room for that line above it.
                        If BlankCheckValue(dr("irai_name2"), TypeS.Str).ToString <> "" Then
                            cst.stringLT(printText, dts + 1.6, dte + 5, 11, 5, 0.5)
                            cst.stringLT(printText, dts + 1.6, dte + 5.3 + 7.4, 11, 7, 0.3)

                            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                                '送り状印刷区分が１なら保持者を印字しない
                            Else
                                cst.stringLT(printText, dts + 1.6 + 10, dte + 5.3 + 7.4, 11, 6, 0.3)
                            End If
                        Else
                            cst.stringLT(printText, dts + 1.6, dte + 5, 11, 5, 0.5)
                            cst.stringLT(printText, dts + 1.6, dte + 5.2 + 7.4, 11, 7, 0.4)

                            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                                '送り状印刷区分が１なら保持者を印字しない
                            Else
                                cst.stringLT(printText, dts + 1.6 + 10, dte + 5.25 + 7.4, 11, 6, 0.4)
                            End If
                        End If
                    ' Company data stands in for the requester: company_tel, company_zip and
                    ' company_add1/2. company_name takes the name2 position, and daihyo_name is
                    ' printed with a trailing space but no honorific.
                    Case "2"
                        '0.4mmまで
                        cst.stringLT("TEL." + BlankCheckValue(dr("company_tel"), TypeS.Str), dts + 1.6, dte + 3.8, 11, 2.2, 0.3)
                        cst.stringLT("TEL." + BlankCheckValue(dr("company_tel"), TypeS.Str), dts + 1.6, dte + 4.1 + 7.4, 11, 2.2, 0.3)

                        If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                            '送り状印刷区分が１なら保持者を印字しない
                        Else
                            cst.stringLT("TEL." + BlankCheckValue(dr("company_tel"), TypeS.Str), dts + 1.6 + 10, dte + 4.1 + 7.4, 11, 2.2, 0.3)
                        End If


                        '枠下列2

                        If BlankCheckValue(dr("company_zip"), TypeS.Str) = "" Then
                            printText = ""
                        Else
                            printText = "〒" & Mid(BlankCheckValue(dr("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("company_zip"), TypeS.Str), 4)
                        End If


                        cst.stringLT(printText, dts + 5.1, dte + 3.8, 11, 1.2, 0.3)
                        cst.stringLT(printText, dts + 5.1, dte + 4.1 + 7.4, 11, 1.2, 0.3)

                        If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                            '送り状印刷区分が１なら保持者を印字しない
                        Else
                            cst.stringLT(printText, dts + 5.1 + 9, dte + 4.1 + 7.4, 11, 1.2, 0.3)
                        End If

                        printText = BlankCheckValue(dr("company_add1"), TypeS.Str)
                        If BlankCheckValue(dr("company_add2"), TypeS.Str).ToString <> "" Then
                            printText = printText + vbCrLf + BlankCheckValue(dr("company_add2"), TypeS.Str)
                        End If

                        'japanese character collision prevention
                        If BlankCheckValue(dr("company_name"), TypeS.Str).ToString <> "" Then
                            cst.stringLT(printText, dts + 1.6, dte + 4.1, 11, 5, 0.6)
                            cst.stringLT(printText, dts + 1.6, dte + 4.4 + 7.4, 10, 5, 0.6)

                            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                                '送り状印刷区分が１なら保持者を印字しない
                            Else
                                cst.stringLT(printText, dts + 1.6 + 10, dte + 4.4 + 7.4, 10, 4, 0.6)
                            End If
                        Else
                            cst.stringLT(printText, dts + 1.6, dte + 4.1, 11, 5, 0.9)
                            cst.stringLT(printText, dts + 1.6, dte + 4.4 + 7.4, 10, 5, 0.9)

                            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                                '送り状印刷区分が１なら保持者を印字しない
                            Else
                                cst.stringLT(printText, dts + 1.6 + 10, dte + 4.4 + 7.4, 10, 4, 0.9)
                            End If
                        End If

                        '7mmまで
                        printText = BlankCheckValue(dr("company_name"), TypeS.Str)
                        cst.stringLT(printText, dts + 1.6, dte + 4.7, 11, 5, 0.3)
                        cst.stringLT(printText, dts + 1.6, dte + 5.0 + 7.4, 11, 5, 0.3)

                        If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                            '送り状印刷区分が１なら保持者を印字しない
                        Else
                            cst.stringLT(printText, dts + 1.6 + 10, dte + 5.0 + 7.4, 11, 4, 0.3)
                        End If

                        printText = BlankCheckValue(dr("daihyo_name"), TypeS.Str) + " "

                        ' The address-size and name-offset choices key on company_name here,
                        ' mirroring how the requester branch keys on irai_name2.
                        If BlankCheckValue(dr("company_name"), TypeS.Str).ToString <> "" Then
                            cst.stringLT(printText, dts + 1.6, dte + 5, 11, 5, 0.5)
                            cst.stringLT(printText, dts + 1.6, dte + 5.3 + 7.4, 11, 7, 0.3)

                            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                                '送り状印刷区分が１なら保持者を印字しない
                            Else
                                cst.stringLT(printText, dts + 1.6 + 10, dte + 5.3 + 7.4, 11, 6, 0.3)
                            End If
                        Else
                            cst.stringLT(printText, dts + 1.6, dte + 5, 11, 5, 0.5)
                            cst.stringLT(printText, dts + 1.6, dte + 5.2 + 7.4, 11, 7, 0.4)

                            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                                '送り状印刷区分が１なら保持者を印字しない
                            Else
                                cst.stringLT(printText, dts + 1.6 + 10, dte + 5.25 + 7.4, 11, 6, 0.4)
                            End If

                        End If
                End Select

            Else

                '0.4mmまで

                cst.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), dts + 1.6, dte + 3.8, 11, 2.2, 0.3)
                ' IDs differ: the requester's data is printed whatever irai_print_kbn holds, laid
                ' out the same way as case '1'.
                cst.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), dts + 1.6, dte + 4.1 + 7.4, 11, 2.2, 0.3)
                If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                    '送り状印刷区分が１なら保持者を印字しない
                Else
                    cst.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), dts + 1.6 + 10, dte + 4.1 + 7.4, 11, 2.2, 0.3)
                End If


                '枠下列2

                If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                    printText = ""
                Else
                    printText = "〒" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 4)
                End If


                cst.stringLT(printText, dts + 5.1, dte + 3.8, 11, 1.2, 0.3)
                cst.stringLT(printText, dts + 5.1, dte + 4.1 + 7.4, 11, 1.2, 0.3)

                If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                    '送り状印刷区分が１なら保持者を印字しない
                Else
                    cst.stringLT(printText, dts + 5.1 + 9, dte + 4.1 + 7.4, 11, 1.2, 0.3)
                End If


                printText = BlankCheckValue(dr("irai_add1"), TypeS.Str)
                If BlankCheckValue(dr("irai_add2"), TypeS.Str) <> "" Then
                    printText = printText + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str)
                End If

                If BlankCheckValue(dr("irai_name2"), TypeS.Str).ToString <> "" Then

                    'japanese character collision prevention
                    cst.stringLT(printText, dts + 1.6, dte + 4.1, 11, 5, 0.6)
                    cst.stringLT(printText, dts + 1.6, dte + 4.4 + 7.4, 10, 5, 0.6)

                    If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                        '送り状印刷区分が１なら保持者を印字しない
                    Else
                        cst.stringLT(printText, dts + 1.6 + 10, dte + 4.4 + 7.4, 10, 4, 0.6)
                    End If
                Else
                    'japanese character collision prevention
                    cst.stringLT(printText, dts + 1.6, dte + 4.1, 11, 5, 0.9)
                    cst.stringLT(printText, dts + 1.6, dte + 4.4 + 7.4, 10, 5, 0.9)

                    If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                        '送り状印刷区分が１なら保持者を印字しない
                    Else
                        cst.stringLT(printText, dts + 1.6 + 10, dte + 4.4 + 7.4, 10, 4, 0.9)
                    End If
                End If
                '枠下列3
                '7mmまで
                printText = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                cst.stringLT(printText, dts + 1.6, dte + 4.7, 11, 5, 0.3)
                cst.stringLT(printText, dts + 1.6, dte + 5 + 7.4, 11, 5, 0.3)

                If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                    '送り状印刷区分が１なら保持者を印字しない
                Else
                    cst.stringLT(printText, dts + 1.6 + 10, dte + 5 + 7.4, 11, 4, 0.3)
                End If

                printText = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "

                Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                    Case "001"
                        printText = printText + "様"
                    Case "002"
                        printText = printText + "御中"

                    Case "003"
                        printText = printText + "先生"

                    Case Else
                        printText = printText + "様"
                End Select

                If BlankCheckValue(dr("irai_name2"), TypeS.Str).ToString <> "" Then
                    cst.stringLT(printText, dts + 1.6, dte + 5, 11, 5, 0.5)
                    cst.stringLT(printText, dts + 1.6, dte + 5.3 + 7.4, 11, 7, 0.3)

                    If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                        '送り状印刷区分が１なら保持者を印字しない
                    Else
                        cst.stringLT(printText, dts + 1.6 + 10, dte + 5.3 + 7.4, 11, 6, 0.3)
                    End If

                Else
                    cst.stringLT(printText, dts + 1.6, dte + 5, 11, 5, 0.5)
                    cst.stringLT(printText, dts + 1.6, dte + 5.2 + 7.4, 11, 7, 0.4)

                    If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                        '送り状印刷区分が１なら保持者を印字しない
                    Else
                        cst.stringLT(printText, dts + 1.6 + 10, dte + 5.25 + 7.4, 11, 6, 0.4)
                    End If
                End If
            End If

            printText = ""


            '商品1枠下列3
            '17mmまで
            If dr("print_flg1").ToString = "1" Then
                ' Builds 'name × qty' and omits the quantity when it is 0; a product with quantity
                ' 9999 prints as its name followed by ' × 9999'. The line is drawn only when its
                ' print flag is exactly '1'.
                printText = BlankCheckValue(BlankCheckValue(dr("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                cst.stringLT(printText, dts + 1.6, dte + 5.5, 10, 4, 0.45)

                cst.stringLT(printText, dts + 1.6, dte + 5.6 + 7.4, 8, 7, 0.2)
                If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                    '送り状印刷区分が１なら保持者を印字しない
                Else
                    cst.stringLT(printText, dts + 1.6 + 10, dte + 5.6 + 7.4, 8, 6, 0.2)
                End If

            End If


            printText = ""
            ' The second and third product lines follow the same rule, each 0.4 further down in
            ' the top copy and 0.2 further down in the lower copies.
            If dr("print_flg2").ToString = "1" Then
                printText = BlankCheckValue(BlankCheckValue(dr("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                cst.stringLT(printText, dts + 1.6, dte + 5.9, 10, 4, 0.45)

                cst.stringLT(printText, dts + 1.6, dte + 5.8 + 7.4, 8, 7, 0.2)
                If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                    '送り状印刷区分が１なら保持者を印字しない
                Else
                    cst.stringLT(printText, dts + 1.6 + 10, dte + 5.8 + 7.4, 8, 6, 0.2)
                End If

            End If

            printText = ""
            If dr("print_flg3").ToString = "1" Then
                printText = BlankCheckValue(BlankCheckValue(dr("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                cst.stringLT(printText, dts + 1.6, dte + 6.3, 10, 4, 0.45)

                cst.stringLT(printText, dts + 1.6, dte + 6.0 + 7.4, 8, 7, 0.2)
                If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                    '送り状印刷区分が１なら保持者を印字しない
                Else
                    cst.stringLT(printText, dts + 1.6 + 10, dte + 6.0 + 7.4, 8, 6, 0.2)
                End If

            End If

            printText = ""

            ' The memo and nosi lines appear only in the top copy of the left half, each gated by
            ' its own print flag.
            If dr("tekiyo_print_kbn").ToString = "1" Then
                '26mmまで
                printText = BlankCheckValue(dr("tekiyo"), TypeS.Str)
                cst.stringLT(printText, dts + 1.6, dte + 6.7, 10, 2.6, 0.6)
            End If

            printText = ""
            If dr("nosi_print_kbn").ToString = "1" Then
                '26mmまで
                printText = BlankCheckValue(dr("nosi"), TypeS.Str)
                cst.stringLT(printText, dts + 1.6, dte + 7.2, 10, 2.6, 0.6)
            End If

            ' eigyousyoText is reassigned on every row here. The right half further down reuses
            ' this value for its tracking number and barcode.
            eigyousyoText = BlankCheckValue(dr("toiawase"), TypeS.Str)
            If eigyousyoText <> "" Then
                cst.stringLT(eigyousyoText.Substring(0, 4) & "-" & eigyousyoText.Substring(4, 4) & "-" & eigyousyoText.Substring(8, 4), dts + 7.65, dte + 1.25, 10, 2.3, 0.5)
                cst.stringLT(eigyousyoText.Substring(0, 4) & "-" & eigyousyoText.Substring(4, 4) & "-" & eigyousyoText.Substring(8, 4), dts + 8.05, dte + 1.35 + 7.9, 8, 2.3, 0.5)
                If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                    '送り状印刷区分が１なら保持者を印字しない
                Else
                    cst.stringLT(eigyousyoText.Substring(0, 4) & "-" & eigyousyoText.Substring(4, 4) & "-" & eigyousyoText.Substring(8, 4), dts + 9.05 + 9, dte + 1.35 + 7.9, 8, 2.3, 0.5)
                End If


                ' The lower left CODE128 barcode is drawn at 49 mm across and 76 mm below the
                ' label top, with the same 'a' wrapping as the other toiawase barcodes.
                Dim border2 As GrapeCity.Win.BarCode.GcBarCode = New GrapeCity.Win.BarCode.GcBarCode()
                border2.Type = GrapeCity.Win.BarCode.ValueType.BarType.CODE128
                border2.Value = "a" & dr("toiawase").ToString & "a"
                border2.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                border2.CheckDigit = False
                border2.MessageFont = New Font("Courier New", 7)
                Dim pict4 As Image = border2.CreateMetafile()
                e.Graphics.DrawImage(pict4, CType((dts * 10) + 49 + leftmargin, Single), CType((dte * 10) + 76 + topmargin, Single), 57, 13)
                pict4.Dispose()
                border2.MessageFont.Dispose()

            End If
            ' The year is padded to four characters and its last two printed, so a four-digit year
            ' shows its final two digits and a value '5' becomes '   5' and prints ' 5'. Month and
            ' day are left-padded with spaces to two characters.
            If dr("ukedt_print_kbn").ToString = "1" Then
                '4mmまで
                cst.stringLT(BlankCheckValue(dr("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " ").Substring(2, 2) + "年", dts + 8.4, dte + 1.65, 8, 0.4, 0.3)
                cst.stringLT(BlankCheckValue(dr("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " ") + "月", dts + 9.1, dte + 1.65, 8, 0.4, 0.3)
                cst.stringLT(BlankCheckValue(dr("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " ") + "日", dts + 9.8, dte + 1.65, 8, 0.4, 0.3)
                cst.stringLT(BlankCheckValue(dr("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " ").Substring(2, 2) + "年", dts + 8.2, dte + 1.75 + 7.9, 8, 0.4, 0.3)
                cst.stringLT(BlankCheckValue(dr("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " ") + "月", dts + 8.9, dte + 1.75 + 7.9, 8, 0.4, 0.3)
                cst.stringLT(BlankCheckValue(dr("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " ") + "日", dts + 9.6, dte + 1.75 + 7.9, 8, 0.4, 0.3)


                If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                    '送り状印刷区分が１なら保持者を印字しない
                Else
                    cst.stringLT(BlankCheckValue(dr("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " ").Substring(2, 2) + "年", dts + 9.1 + 9, dte + 1.8 + 7.9, 8, 0.4, 0.3)
                    cst.stringLT(BlankCheckValue(dr("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " ") + "月", dts + 9.8 + 9, dte + 1.8 + 7.9, 8, 0.4, 0.3)
                    cst.stringLT(BlankCheckValue(dr("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " ") + "日", dts + 10.3 + 9, dte + 1.8 + 7.9, 8, 0.4, 0.3)
                End If

            End If

            ' kibo_dt is printed as two-digit month and day only when haitatu_print_kbn is '1' and
            ' the column is not null. DBNull gives an empty string, which equals Nothing in a VB
            ' string comparison.
            If dr("haitatu_print_kbn").ToString = "1" Then
                If dr("kibo_dt").ToString <> Nothing Then
                    Dim dtdt1 As New Date
                    dtdt1 = Convert.ToDateTime(dr("kibo_dt"))
                    cst.stringLT(dtdt1.Month.ToString("00"), dts + 8.2, dte + 2.2, 11, 0.5, 0.5)
                    cst.stringLT("月", dts + 8.6, dte + 2.2, 11, 0.5, 0.5)
                    cst.stringLT(dtdt1.Day.ToString("00"), dts + 9.0, dte + 2.2, 11, 0.5, 0.5)
                    cst.stringLT("日", dts + 9.4, dte + 2.2, 11, 0.5, 0.5)
                    cst.stringLT(dtdt1.Month.ToString("00"), dts + 8.6, dte + 2.9 + 7.9, 11, 0.5, 0.5)
                    cst.stringLT("月", dts + 9, dte + 2.9 + 7.9, 11, 0.5, 0.5)
                    cst.stringLT(dtdt1.Day.ToString("00"), dts + 9.2, dte + 3.3 + 7.9, 11, 0.5, 0.5)
                    cst.stringLT("日", dts + 9.6, dte + 3.3 + 7.9, 11, 0.5, 0.5)

                    If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                        '送り状印刷区分が１なら保持者を印字しない
                    Else
                        cst.stringLT(dtdt1.Month.ToString("00"), dts + 9.7 + 9, dte + 2.9 + 7.9, 11, 0.5, 0.5)
                        cst.stringLT("月", dts + 10.1 + 9, dte + 2.9 + 7.9, 11, 0.5, 0.5)
                        cst.stringLT(dtdt1.Day.ToString("00"), dts + 10.2 + 9, dte + 3.3 + 7.9, 11, 0.5, 0.5)
                        cst.stringLT("日", dts + 10.6 + 9, dte + 3.3 + 7.9, 11, 0.5, 0.5)
                    End If
                End If
            End If

            ' kibo_jikan maps to a band image: 1–11 AM_IJ01, 14–15 _1416_IJ01, 16–17 _1618_IJ01,
            ' 18–19 _1820_IJ01, 20–21 _2021_IJ01. 12–13 and every other number draw nothing. Int
            ' truncates a fraction first, so '14.5' selects the 14–15 image. The sample rows 10,
            ' 20 and 18 hit the AM, 20–21 and 18–19 images.
            If dr("kibo_jikan").ToString <> Nothing Then
                If IsNumeric(dr("kibo_jikan").ToString) Then
                    Dim si_work = Int(dr("kibo_jikan").ToString)
                    If si_work >= 1 AndAlso si_work <= 11 Then
                        e.Graphics.DrawImage(My.Resources.AM_IJ01, CType((dts * 10) + 89 + leftmargin, Single), CType((dte * 10) + 28 + topmargin, Single), 15, 9)


                        e.Graphics.DrawImage(My.Resources.AM_IJ01, CType((dts * 10) + 89 + leftmargin, Single), CType((dte * 10) + 117 + topmargin, Single), 15, 9)

                        If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                            '送り状印刷区分が１なら保持者を印字しない
                        Else
                            e.Graphics.DrawImage(My.Resources.AM_IJ01, CType((dts * 10) + 187 + leftmargin, Single), CType((dte * 10) + 117 + topmargin, Single), 15, 9)
                        End If


                    Else
                        If si_work >= 12 AndAlso si_work <= 13 Then

                        Else
                            If si_work >= 14 AndAlso si_work <= 15 Then
                                e.Graphics.DrawImage(My.Resources._1416_IJ01, CType((dts * 10) + 89 + leftmargin, Single), CType((dte * 10) + 28 + topmargin, Single), 15, 9)


                                e.Graphics.DrawImage(My.Resources._1416_IJ01, CType((dts * 10) + 89 + leftmargin, Single), CType((dte * 10) + 117 + topmargin, Single), 15, 9)

                                If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                                    '送り状印刷区分が１なら保持者を印字しない
                                Else
                                    e.Graphics.DrawImage(My.Resources._1416_IJ01, CType((dts * 10) + 187 + leftmargin, Single), CType((dte * 10) + 117 + topmargin, Single), 15, 9)
                                End If


                            Else
                                If si_work >= 16 AndAlso si_work <= 17 Then
                                    e.Graphics.DrawImage(My.Resources._1618_IJ01, CType((dts * 10) + 89 + leftmargin, Single), CType((dte * 10) + 28 + topmargin, Single), 15, 9)


                                    e.Graphics.DrawImage(My.Resources._1618_IJ01, CType((dts * 10) + 89 + leftmargin, Single), CType((dte * 10) + 117 + topmargin, Single), 15, 9)

                                    If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                                        '送り状印刷区分が１なら保持者を印字しない
                                    Else
                                        e.Graphics.DrawImage(My.Resources._1618_IJ01, CType((dts * 10) + 187 + leftmargin, Single), CType((dte * 10) + 117 + topmargin, Single), 15, 9)
                                    End If


                                Else
                                    If si_work >= 18 AndAlso si_work <= 19 Then
                                        e.Graphics.DrawImage(My.Resources._1820_IJ01, CType((dts * 10) + 89 + leftmargin, Single), CType((dte * 10) + 28 + topmargin, Single), 15, 9)


                                        e.Graphics.DrawImage(My.Resources._1820_IJ01, CType((dts * 10) + 89 + leftmargin, Single), CType((dte * 10) + 117 + topmargin, Single), 15, 9)
                                        If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                                            '送り状印刷区分が１なら保持者を印字しない
                                        Else
                                            e.Graphics.DrawImage(My.Resources._1820_IJ01, CType((dts * 10) + 187 + leftmargin, Single), CType((dte * 10) + 117 + topmargin, Single), 15, 9)
                                        End If

                                    Else
                                        If si_work >= 20 AndAlso si_work <= 21 Then
                                            e.Graphics.DrawImage(My.Resources._2021_IJ01, CType((dts * 10) + 89 + leftmargin, Single), CType((dte * 10) + 28 + topmargin, Single), 15, 9)


                                            e.Graphics.DrawImage(My.Resources._2021_IJ01, CType((dts * 10) + 89 + leftmargin, Single), CType((dte * 10) + 117 + topmargin, Single), 15, 9)

                                            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                                                '送り状印刷区分が１なら保持者を印字しない
                                            Else
                                                e.Graphics.DrawImage(My.Resources._2021_IJ01, CType((dts * 10) + 187 + leftmargin, Single), CType((dte * 10) + 117 + topmargin, Single), 15, 9)
                                            End If

                                        Else

                                        End If
                                    End If
                                End If
                            End If
                        End If

                    End If
                End If
            End If

            ' Small marks for cool_kbn '1' and '2' go only to the lower copies, at 73 mm, and at
            ' 171 mm unless the third copy is suppressed. Other values draw no mark.
            Select Case dr("cool_kbn").ToString
                Case "1"
                    e.Graphics.DrawImage(My.Resources.reizo_small, CType((dts * 10) + 73 + leftmargin, Single), CType((dte * 10) + 117 + topmargin, Single), 15, 9)


                    If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                        '送り状印刷区分が１なら保持者を印字しない
                    Else
                        e.Graphics.DrawImage(My.Resources.reizo_small, CType((dts * 10) + 171 + leftmargin, Single), CType((dte * 10) + 117 + topmargin, Single), 15, 9)
                    End If
                Case "2"
                    e.Graphics.DrawImage(My.Resources.reito_small, CType((dts * 10) + 73 + leftmargin, Single), CType((dte * 10) + 117 + topmargin, Single), 15, 9)

                    If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                        '送り状印刷区分が１なら保持者を印字しない
                    Else
                        e.Graphics.DrawImage(My.Resources.reito_small, CType((dts * 10) + 171 + leftmargin, Single), CType((dte * 10) + 117 + topmargin, Single), 15, 9)
                    End If
                Case Else
            End Select

            ' maisu above 1 adds the koguti_small mark at 89 mm. The right half adds a larger
            ' koguti image under the same condition.
            If Convert.ToDecimal(dr("maisu")) > 1 Then
                e.Graphics.DrawImage(My.Resources.koguti_small, CType((dts * 10) + 89 + leftmargin, Single), CType((dte * 10) + 39 + topmargin, Single), 15, 9)
            End If
            ' wakuline receives millimetre values (dts * 10 + 89), while the サ, イ, ズ characters
            ' beside it use the cst scale (9.0), which is the same spot.
            cst.wakuline((dts * 10) + 89, (dte * 10) + 49, 15, 7, 0.1)
            cst.stringLT("サ", dts + 9.0, dte + 5.0, 5, 0.2, 0.2)
            cst.stringLT("イ", dts + 9.0, dte + 5.2, 5, 0.2, 0.2)
            cst.stringLT("ズ", dts + 9.0, dte + 5.4, 5, 0.2, 0.2)

            ' The box size is printed only when a file named b2sizeprint.dll exists in the
            ' application folder. The file is only checked for, never loaded here, so its presence
            ' works as a switch; each size box repeats the check.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\b2sizeprint.dll") Then
                cst.stringLT(dr("hakosize"), dts + 9.5, dte + 5.1, 12, 1, 0.8)
            End If
            cst.wakuline((dts * 10) + 89, (dte * 10) + 127, 15, 6, 0.1)

            cst.stringLT("サ", dts + 9.0, dte + 12.75, 5, 0.2, 0.2)
            cst.stringLT("イ", dts + 9.0, dte + 12.95, 5, 0.2, 0.2)
            cst.stringLT("ズ", dts + 9.0, dte + 13.15, 5, 0.2, 0.2)
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\b2sizeprint.dll") Then
                cst.stringLT(dr("hakosize"), dts + 9.5, dte + 12.8, 12, 1, 0.8)
            End If
            ' lcd is printed in both lower rows, and in the lower right only when that copy is not
            ' suppressed.
            printText = ""
            printText = BlankCheckValue(dr("lcd"), TypeS.Str)
            cst.stringLT(printText, dts + 2.2, dte + 8.55, 7, 1, 0.3) '下列1
            cst.stringLT(printText, dts + 9.3, dte + 8.43 + 5.2, 7, 1, 0.3) '下列3

            cst.stringLT("0120-01-9625", dts + 5.4, dte + 8.45 + 5.2, 8, 2.2, 0.4)
            If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                '送り状印刷区分が１なら保持者を印字しない
            Else
                cst.stringLT(printText, dts + 9.5 + 9.8, dte + 8.45 + 5.2, 8, 1, 0.3) '下列2
                cst.stringLT("0120-01-9625", dts + 5.7 + 9.8, dte + 8.45 + 5.2, 8, 1.5, 0.3)
            End If
            ' The until-date is always today plus 29 days, formatted as two-digit year, month and
            ' day followed by 迄. It depends on the printing machine's clock, not on the row.
            Dim dtdt As Date = DateTime.Today.AddDays(29)
            cst.stringLT(dtdt.Year.ToString.Substring(2, 2) & "年" & dtdt.Month.ToString("00") & "月" & dtdt.Day.ToString("00") & "日迄", dts + 2.8, dte + 8.2, 7, 2.2, 0.4)

            ' From here the right half of the label is drawn, starting at x 11.6 on the cst scale.
            ' It adds one more copy of the recipient, sender, products, notes, tracking barcode
            ' and dates, without the haso_print_kbn or kakunin suppression used on the left.
            cst.stringLC("TEL." + BlankCheckValue(dr("todoke_tel"), TypeS.Str), dts + 11.6, dte + 0.1, 9.5, 6.5, 0.5)

            printText = ""
            If BlankCheckValue(dr("todoke_zip"), TypeS.Str) = "" Then
                printText = ""
            Else
                printText = "〒" & Mid(BlankCheckValue(dr("todoke_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("todoke_zip"), TypeS.Str), 4)
            End If
            ' stringLC is used for the telephone and zip on this first line, while the other
            ' right-half text uses stringLT.
            cst.stringLC(printText, dts + 14.8, dte + 0.1, 9.5, 6.5, 0.5)

            printText = ""
            printText = BlankCheckValue(dr("todoke_add1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr("todoke_add2"), TypeS.Str)
            cst.stringLT(printText, dts + 11.6, dte + 0.6, 12, 5, 1.1)

            printText = ""
            printText = BlankCheckValue(dr("todoke_name2"), TypeS.Str)
            cst.stringLT(printText, dts + 11.6, dte + 1.7, 11, 6.5, 0.5)

            printText = ""
            printText = BlankCheckValue(dr("todoke_name"), TypeS.Str) + " "
            Select Case BlankCheckValue(dr("todoke_keisyo"), TypeS.Str)
                Case "001"
                    printText = printText + "様"
                Case "002"
                    printText = printText + "御中"

                Case "003"
                    printText = printText + "先生"

                Case Else
                    printText = printText + "様"
            End Select
            cst.stringLT(printText, dts + 11.6, dte + 2.2, 12, 6.5, 0.5)

            printText = ""
            '6mmまで
            If dr("irai_id").ToString = dr("todoke_id").ToString Then

                ' Same sender decision as on the left: equal IDs with irai_print_kbn '1' print
                ' requester data, '2' prints company data, and other values print nothing.
                ' Differing IDs print the requester.
                Dim strTMP As String = dr("irai_print_kbn").ToString
                Select Case strTMP
                    Case "1"
                        cst.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), dts + 11.6, dte + 2.7, 12, 2.2, 0.3)
                        If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                            printText = ""
                        Else
                            printText = "〒" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 4)
                        End If
                        cst.stringLT(printText, dts + 14.4, dte + 2.7, 12, 1.2, 0.3)
                        printText = BlankCheckValue(dr("irai_add1"), TypeS.Str)
                        If BlankCheckValue(dr("irai_add2"), TypeS.Str).ToString <> "" Then
                            printText = printText + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str)
                        End If
                        If BlankCheckValue(dr("irai_name2"), TypeS.Str).ToString <> "" Then
                            cst.stringLT(printText, dts + 11.6, dte + 3.0, 10, 6, 0.7)
                        Else
                            cst.stringLT(printText, dts + 11.6, dte + 3.0, 10, 6, 1.1)
                        End If
                        printText = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                        cst.stringLT(printText, dts + 11.6, dte + 3.7, 11, 6, 0.4)

                        printText = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "
                        Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                            Case "001"
                                printText = printText + "様"
                            Case "002"
                                printText = printText + "御中"

                            Case "003"
                                printText = printText + "先生"

                            Case Else
                                printText = printText + "様"
                        End Select
                        cst.stringLT(printText, dts + 11.6, dte + 4.1, 11, 6, 0.4)

                    Case "2"
                        '0.4mmまで
                        cst.stringLT("TEL." + BlankCheckValue(dr("company_tel"), TypeS.Str), dts + 11.6, dte + 2.7, 12, 2.2, 0.3)

                        If BlankCheckValue(dr("company_zip"), TypeS.Str) = "" Then
                            printText = ""
                        Else
                            printText = "〒" & Mid(BlankCheckValue(dr("company_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("company_zip"), TypeS.Str), 4)
                        End If
                        cst.stringLT(printText, dts + 14.4, dte + 2.7, 12, 1.2, 0.3)
                        printText = BlankCheckValue(dr("company_add1"), TypeS.Str)
                        If BlankCheckValue(dr("company_add2"), TypeS.Str).ToString <> "" Then
                            printText = printText + vbCrLf + BlankCheckValue(dr("company_add2"), TypeS.Str)
                        End If
                        If BlankCheckValue(dr("company_name"), TypeS.Str).ToString <> "" Then
                            cst.stringLT(printText, dts + 11.6, dte + 3.0, 10, 6, 0.7)
                        Else
                            cst.stringLT(printText, dts + 11.6, dte + 3.0, 10, 6, 1.1)
                        End If
                        printText = BlankCheckValue(dr("company_name"), TypeS.Str)
                        cst.stringLT(printText, dts + 11.6, dte + 3.7, 11, 6, 0.4)

                        ' As on the left, daihyo_name gets a trailing space but no honorific.
                        printText = BlankCheckValue(dr("daihyo_name"), TypeS.Str) + " "
                        cst.stringLT(printText, dts + 11.6, dte + 4.1, 11, 6, 0.4)
                End Select
            Else
                cst.stringLT("TEL." + BlankCheckValue(dr("irai_tel"), TypeS.Str), dts + 11.6, dte + 2.7, 12, 2.2, 0.3)
                If BlankCheckValue(dr("irai_zip"), TypeS.Str) = "" Then
                    printText = ""
                Else
                    printText = "〒" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 1, 3) & "-" & Mid(BlankCheckValue(dr("irai_zip"), TypeS.Str), 4)
                End If
                cst.stringLT(printText, dts + 14.4, dte + 2.7, 12, 1.2, 0.3)
                printText = BlankCheckValue(dr("irai_add1"), TypeS.Str)
                If BlankCheckValue(dr("irai_add2"), TypeS.Str).ToString <> "" Then
                    printText = printText + vbCrLf + BlankCheckValue(dr("irai_add2"), TypeS.Str)
                End If
                If BlankCheckValue(dr("irai_name2"), TypeS.Str).ToString <> "" Then
                    cst.stringLT(printText, dts + 11.6, dte + 3.0, 10, 6, 0.7)
                Else
                    cst.stringLT(printText, dts + 11.6, dte + 3.0, 10, 6, 1.1)
                End If

                printText = BlankCheckValue(dr("irai_name2"), TypeS.Str)
                cst.stringLT(printText, dts + 11.6, dte + 3.7, 11, 6, 0.4)

                printText = BlankCheckValue(dr("irai_name"), TypeS.Str) + " "
                Select Case BlankCheckValue(dr("irai_keisyo"), TypeS.Str)
                    Case "001"
                        printText = printText + "様"
                    Case "002"
                        printText = printText + "御中"

                    Case "003"
                        printText = printText + "先生"

                    Case Else
                        printText = printText + "様"
                End Select
                cst.stringLT(printText, dts + 11.6, dte + 4.1, 11, 6, 0.4)
            End If

            printText = ""
            If dr("print_flg1").ToString = "1" Then
                printText = BlankCheckValue(BlankCheckValue(dr("syohin_name1"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su1"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su1"), TypeS.Num).ToString), TypeS.Str)
                cst.stringLT(printText, dts + 11.6, dte + 4.4, 8, 5.6, 0.3)
            End If

            printText = ""
            If dr("print_flg2").ToString = "1" Then
                printText = BlankCheckValue(BlankCheckValue(dr("syohin_name2"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su2"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su2"), TypeS.Num).ToString), TypeS.Str)
                cst.stringLT(printText, dts + 11.6, dte + 4.7, 8, 5.6, 0.3)
            End If

            printText = ""
            If dr("print_flg3").ToString = "1" Then
                printText = BlankCheckValue(BlankCheckValue(dr("syohin_name3"), TypeS.Str) & IIf(BlankCheckValue(dr("Syohin_su3"), TypeS.Num) = 0, "", " × " & BlankCheckValue(dr("Syohin_su3"), TypeS.Num).ToString), TypeS.Str)
                cst.stringLT(printText, dts + 11.6, dte + 5.0, 8, 5.6, 0.3)
            End If

            ' maisu above 1 draws the 20 by 20 mm koguti image at 160 mm across: 10 + 150 plus the
            ' left margin.
            If Convert.ToDecimal(dr("maisu")) > 1 Then
                e.Graphics.DrawImage(My.Resources.koguti, CType((dts * 10) + 10 + leftmargin, Single) + 150, CType((dte * 10) + 68 + topmargin, Single), 20, 20)

            End If

            ' Memo and nosi share one line here. tekiyo is used when its flag is '1', then a space
            ' and nosi are added when that flag is '1', so a line holding only nosi starts with a
            ' space.
            printText = ""
            If dr("tekiyo_print_kbn").ToString = "1" Then
                printText = BlankCheckValue(dr("tekiyo"), TypeS.Str)
            End If
            If dr("nosi_print_kbn").ToString = "1" Then
                printText = printText + " " + BlankCheckValue(dr("nosi"), TypeS.Str)
            End If
            cst.stringLT(printText, dts + 11.6, dte + 5.3, 8, 5.6, 0.3)

            ' border1 is declared outside the If because the barcode is built only for a non-blank
            ' toiawase.
            Dim border1 As GrapeCity.Win.BarCode.GcBarCode
            If eigyousyoText <> "" Then
                cst.stringLC(eigyousyoText.Substring(0, 4) & "-" & eigyousyoText.Substring(4, 4) & "-" & eigyousyoText.Substring(8, 4), dts + 17.7, dte + 0.15, 10, 2.3, 0.5)

                border1 = New GrapeCity.Win.BarCode.GcBarCode()
                border1.Type = GrapeCity.Win.BarCode.ValueType.BarType.CODE128
                border1.Value = "a" & dr("toiawase").ToString & "a"
                border1.Unit = GrapeCity.Win.BarCode.ValueType.Unit.Millimeter
                border1.CheckDigit = False
                border1.MessageFont = New Font("Courier New", 7)
                Dim pict3 As Image = border1.CreateMetafile()

                ' This barcode is slightly smaller than the left ones, 56 by 11.5 mm, placed at
                ' 146 mm across and 56 mm down.
                e.Graphics.DrawImage(pict3, CType((dts * 10) + 146 + leftmargin, Single), CType((dte * 10) + 56 + topmargin, Single), 56, 11.5F)
                pict3.Dispose()
                border1.MessageFont.Dispose()
            End If

            ' The right half prints the order date only once, with the same padding rules as the
            ' left half.
            If dr("ukedt_print_kbn").ToString = "1" Then
                '4mmまで
                cst.stringLT(BlankCheckValue(dr("ukedt_yy"), TypeS.Str).ToString.PadLeft(4, " ").Substring(2, 2) + "年", dts + 18.4, dte + 0.6, 8, 0.4, 0.3)
                cst.stringLT(BlankCheckValue(dr("ukedt_mm"), TypeS.Str).ToString.PadLeft(2, " ") + "月", dts + 19, dte + 0.6, 8, 0.4, 0.3)
                cst.stringLT(BlankCheckValue(dr("ukedt_dd"), TypeS.Str).ToString.PadLeft(2, " ") + "日", dts + 19.55, dte + 0.6, 8, 0.4, 0.3)
            End If

            ' The right half prints only the month on one line and the day 0.45 lower, with the
            ' same null check on kibo_dt.
            If dr("haitatu_print_kbn").ToString = "1" Then
                If dr("kibo_dt").ToString <> Nothing Then
                    Dim dtdt1 As New Date
                    dtdt1 = Convert.ToDateTime(dr("kibo_dt"))

                    cst.stringLT(dtdt1.Month.ToString("00"), dts + 18.8, dte + 1.8, 11, 0.5, 0.5)
                    cst.stringLT("月", dts + 19.2, dte + 1.8, 11, 0.5, 0.5)
                    cst.stringLT(dtdt1.Day.ToString("00"), dts + 19.45, dte + 2.25, 11, 0.5, 0.5)
                    cst.stringLT("日", dts + 19.8, dte + 2.25, 11, 0.5, 0.5)
                End If
            End If

            ' Same kibo_jikan ranges as on the left. Each match draws a 20 by 20 mm band image at
            ' 181 mm and a small one at 188 mm. 12–13 and numbers outside 1–21 draw neither.
            If dr("kibo_jikan").ToString <> Nothing Then
                If IsNumeric(dr("kibo_jikan").ToString) Then
                    Dim si_work = Int(dr("kibo_jikan").ToString)
                    If si_work >= 1 AndAlso si_work <= 11 Then
                        e.Graphics.DrawImage(My.Resources.AM, CType((dts * 10) + 181 + leftmargin, Single), CType((dte * 10) + 68 + topmargin, Single), 20, 20)
                        e.Graphics.DrawImage(My.Resources.AM_IJ01, CType((dts * 10) + 188 + leftmargin, Single), CType((dte * 10) + 27 + topmargin, Single), 15, 9)

                    Else
                        If si_work >= 12 AndAlso si_work <= 13 Then

                        Else
                            If si_work >= 14 AndAlso si_work <= 15 Then
                                e.Graphics.DrawImage(My.Resources._1416, CType((dts * 10) + 181 + leftmargin, Single), CType((dte * 10) + 68 + topmargin, Single), 20, 20)
                                e.Graphics.DrawImage(My.Resources._1416_IJ01, CType((dts * 10) + 188 + leftmargin, Single), CType((dte * 10) + 27 + topmargin, Single), 15, 9)

                            Else
                                If si_work >= 16 AndAlso si_work <= 17 Then
                                    e.Graphics.DrawImage(My.Resources._1618, CType((dts * 10) + 181 + leftmargin, Single), CType((dte * 10) + 68 + topmargin, Single), 20, 20)
                                    e.Graphics.DrawImage(My.Resources._1618_IJ01, CType((dts * 10) + 188 + leftmargin, Single), CType((dte * 10) + 27 + topmargin, Single), 15, 9)

                                Else
                                    If si_work >= 18 AndAlso si_work <= 19 Then
                                        e.Graphics.DrawImage(My.Resources._1820, CType((dts * 10) + 181 + leftmargin, Single), CType((dte * 10) + 68 + topmargin, Single), 20, 20)
                                        e.Graphics.DrawImage(My.Resources._1820_IJ01, CType((dts * 10) + 188 + leftmargin, Single), CType((dte * 10) + 27 + topmargin, Single), 15, 9)


                                    Else
                                        If si_work >= 20 AndAlso si_work <= 21 Then
                                            e.Graphics.DrawImage(My.Resources._2021, CType((dts * 10) + 181 + leftmargin, Single), CType((dte * 10) + 68 + topmargin, Single), 20, 20)
                                            e.Graphics.DrawImage(My.Resources._2021_IJ01, CType((dts * 10) + 188 + leftmargin, Single), CType((dte * 10) + 27 + topmargin, Single), 15, 9)


                                        Else

                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            Select Case dr("cool_kbn").ToString
                Case "1"
                    If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                        '送り状印刷区分が１なら保持者を印字しない
                    Else
                    End If
                Case "2"
                    If BlankCheckValue(dr("haso_print_kbn"), TypeS.Str).ToString = "1" Or kakunin = "on" Then
                        '送り状印刷区分が１なら保持者を印字しない
                    Else
                    End If
                Case Else

            End Select


            printText = ""

            printText = BlankCheckValue(dr("lcd"), TypeS.Str)

            cst.stringLT(printText, dts + 19.35, dte + 3.85, 7, 1, 0.3) '下列1

            ' The right-half size box uses the same millimetre and cst pairing as the left ones:
            ' 188 mm matches 18.9 for the サイズ characters.
            cst.wakuline((dts * 10) + 188, (dte * 10) + 43, 15, 7, 0.1)

            cst.stringLT("サ", dts + 18.9, dte + 4.4, 5, 0.2, 0.2)
            cst.stringLT("イ", dts + 18.9, dte + 4.6, 5, 0.2, 0.2)
            cst.stringLT("ズ", dts + 18.9, dte + 4.8, 5, 0.2, 0.2)

            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\b2sizeprint.dll") Then
                cst.stringLT(dr("hakosize"), dts + 19.2, dte + 4.5, 12, 1, 0.8)
            End If

            cst.stringLT("0120-01-9625", dts + 12.2, dte + 5.65, 8, 2.2, 0.4)

            ' Every fixed item from the XML is drawn on every label, with x and y offset by dts
            ' and dte, so the second label gets the same items 14.8 lower. Slot 7 chooses the
            ' shape without regard to case. LINE and PIE pass both points and the width slot. MOJI
            ' prints slot 8 at size slot 9 and uses slots 5 and 6 only when slot 5 is non-blank,
            ' otherwise 0 and 0.
            Try
                If fixprintdata.Count > 0 Then
                    For Each fp As String() In fixprintdata
                        Dim xposi As Decimal = 0
                        Dim yposi As Decimal = 0
                        Dim xposi1 As Decimal = 0
                        Dim yposi1 As Decimal = 0
                        Dim wid As Decimal
                        Select Case fp(7).ToUpper
                            Case "LINE"
                                ' Each item has its own Try, so an unparsable number skips only
                                ' that item and the rest still print. Types other than LINE, PIE
                                ' and MOJI are ignored.
                                Try
                                    xposi = Convert.ToDecimal(fp(1))
                                    xposi = dts + xposi
                                    xposi1 = Convert.ToDecimal(fp(3))
                                    xposi1 = dts + xposi1
                                    yposi = Convert.ToDecimal(fp(2))
                                    yposi = dte + yposi
                                    yposi1 = Convert.ToDecimal(fp(4))
                                    yposi1 = dte + yposi1
                                    wid = Convert.ToDouble(fp(5))
                                    cst.line(xposi, yposi, xposi1, yposi1, wid)
                                Catch ex As Exception

                                End Try
                            Case "PIE"
                                Try
                                    xposi = Convert.ToDecimal(fp(1))
                                    xposi = dts + xposi
                                    xposi1 = Convert.ToDecimal(fp(3))
                                    xposi1 = dts + xposi1
                                    yposi = Convert.ToDecimal(fp(2))
                                    yposi = dte + yposi
                                    yposi1 = Convert.ToDecimal(fp(4))
                                    yposi1 = dte + yposi1
                                    wid = Convert.ToDouble(fp(5))
                                    cst.pie(xposi, yposi, xposi1, yposi1, wid)
                                Catch ex As Exception

                                End Try
                            Case "MOJI"
                                Try
                                    xposi = Convert.ToDecimal(fp(1))
                                    xposi = dts + xposi
                                    yposi = Convert.ToDecimal(fp(2))
                                    yposi = dte + yposi
                                    If fp(5) = "" Then
                                        cst.stringLT(fp(8), xposi, yposi, Convert.ToDecimal(fp(9)), 0, 0)
                                    Else
                                        cst.stringLT(fp(8), xposi, yposi, Convert.ToDecimal(fp(9)), CType(fp(5), Decimal), CDec(fp(6)))
                                    End If

                                Catch ex As Exception

                                End Try
                        End Select

                    Next

                End If
            Catch ex As Exception

            End Try

            ' cn counts the label just drawn. dte moves down one label height only while another
            ' label still fits, so after the first row it becomes 0.5 + 14.8 = 15.3, and after the
            ' second it stays.
            cn = cn + 1
            If cn <= msts Then
                dte = dte + lgh
            End If

            ' key advances once per drawn row, so after the loop it points at the first row of the
            ' next sheet.
            key = key + 1
        Next

        ' Rows remain, so another page is requested. With 5 rows starting from key 0, the first
        ' sheet leaves key at 2; HasMorePages becomes True and, during preview, 2 is recorded as
        ' page 2's start.
        If key <= ds.Tables(0).Rows.Count - 1 Then
            il_page = il_page + 1

            e.HasMorePages = True
            If pagePreViewFlg Then
                pageStartKey.Add(key)
            End If

            ' In a real print with a page range, moving il_page past ToPage ends the job early and
            ' resets the counters as at a normal end. For FromPage 2 and ToPage 2 over 5 rows,
            ' printing starts at row 2, key reaches 4, il_page becomes 3 and the job stops.
            ' Otherwise printStart is cleared so later sheets do not jump back.
            If pagePreViewFlg = False Then
                If e.PageSettings.PrinterSettings.PrintRange = System.Drawing.Printing.PrintRange.SomePages AndAlso il_page > e.PageSettings.PrinterSettings.ToPage Then
                    e.HasMorePages = False

                    key = 0
                    il_totalpage = il_page
                    il_page = 1
                    printStart = True
                Else
                    printStart = False
                End If
            End If

        Else
            ' All rows are drawn. key, il_page and printStart are reset for the next job, and the
            ' last page number is copied into il_totalpage. pagePreViewFlg is cleared so later
            ' runs stop adding to pageStartKey. With 5 rows and il_page starting at 1,
            ' il_totalpage ends as 3.
            e.HasMorePages = False

            key = 0
            il_totalpage = il_page
            il_page = 1
            pagePreViewFlg = False
            printStart = True
        End If

    End Sub

End Class
