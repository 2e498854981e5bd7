' Turns one shipment record (a niuke party, an irai party and a syohin record) into either a
' printed slip through the DENPRINT component or rows in the PrintKoguti or KronekoB2 tables; the
' numeric dentype and the hasovisi flag choose which. f_get_print_exe first fills missing fields
' with defaults, then reads category names, the dentype's margins and printer settings, and the
' company record, works out a tax amount, and formats dates and postal codes before it branches.
' Callers set the module-level fonts, titles, offsets and flags beforehand, because each call
' copies them into a fresh DENPRINT object. Table-writing branches either join the caller's
' connection and transaction or open and commit their own, and SqlStr and SqlNum build every value
' spliced into the SQL text.
Imports System.Drawing
Imports System.Windows.Forms
Imports cmn
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports DENPRINT

Public Module mod_den

    ''' <summary>
    ''' Receives the DENPRINT object's prd_PRD document at the end of f_get_print_exe, but only when
    ''' FixmodeFlg is True. Otherwise it keeps whatever an earlier call stored in it. It is read
    ''' from the DENPRINT object just before that object is disposed.
    ''' </summary>
    Public PrintSampledata As Drawing.Printing.PrintDocument

    ''' <summary>
    ''' The four fonts, DmTitle1 to DmTitle4, Dmx, Dmy and the three DmYmargin values are copied
    ''' unchanged into each new DENPRINT object. Nothing in this module computes them, so a value
    ''' left from an earlier print job carries into the next call unless the caller resets it.
    ''' </summary>
    Public DmFont1 As Font
    Public DmFont2 As Font
    Public DmFont3 As Font
    Public DmFont4 As Font

    Public DmTitle1 As String
    Public DmTitle2 As String
    Public DmTitle3 As String
    Public DmTitle4 As String

    ''' <summary>
    ''' These offsets are Decimal and pass straight through to the DENPRINT properties of the same
    ''' names. This module never adjusts them, so any unit or scaling is decided by the caller and
    ''' by DENPRINT.
    ''' </summary>
    Public Dmy As Decimal
    Public Dmx As Decimal
    Public DmYmargin As Decimal
    Public DmYmargin2 As Decimal
    Public DmYmargin3 As Decimal
    ''' <summary>
    ''' When True, and only for dentype 52, the full-width digits in the widened company address
    ''' lines are replaced by kanji numerals. For example, "１２" becomes "一二". For every other
    ''' dentype the flag has no effect.
    ''' </summary>
    Public takuhaikanrisya_kanji_flg As Boolean = False

    ''' <summary>
    ''' Filled only while it is still empty, from the narrowed company address lines built in the
    ''' dentype 52 step. The first such call therefore fixes its value for later calls unless a
    ''' caller clears it. It is handed to DENPRINT only for dentypes 52 to 55, 97, 98 and 142.
    ''' </summary>
    Public OriginalAdd As String = ""
    ''' <summary>
    ''' CustBarcodeFlg and YokogakiFlg reach DENPRINT only in the 52, 53, 54, 55, 97, 98 and 142
    ''' branches. YokogakiFlg arrives inverted there: g_tategaki is True exactly when YokogakiFlg is
    ''' False.
    ''' </summary>
    Public CustBarcodeFlg As Boolean = False
    Public YokogakiFlg As Boolean = False
    ''' <summary>
    ''' FixmodeFlg is copied into DENPRINT.Fixmode. When it is True, it also makes the function
    ''' store prd_PRD in PrintSampledata before returning. DMPRINTFLG is copied into DMPrintFlg and
    ''' is not read anywhere else in this module.
    ''' </summary>
    Public FixmodeFlg As Boolean = False
    Public DMPRINTFLG As Boolean = False

    ''' <summary>
    ''' Returns "ok" on success. It returns "NG" when a lookup, validation or insert fails, an
    ''' exception's message text when a table-writing branch throws, and DenpyoPrint's own return
    ''' value in printing branches. The KronekoB2 branches read joken's properties directly, so
    ''' joken must be supplied for dentypes 143 to 173, 234 and 237 to 436. The con and tx arguments
    ''' are ByRef: when con is Nothing, a table branch creates its own connection, and the caller's
    ''' variables then refer to it afterwards.
    ''' </summary>
    Public Function f_get_print_exe(ByVal dentype As String, ByVal niuke As str_print, ByVal irai As str_print, ByVal syohin As str_syohin_print, ByVal maisu As Decimal, ByVal hasovisi As Boolean, ByVal previewflg As Boolean, ByVal compcd As String, Optional ByVal joken As cls.Cls_PrintJoken = Nothing, Optional ByRef con As OleDb.OleDbConnection = Nothing, Optional ByRef tx As OleDb.OleDbTransaction = Nothing) As String
        Dim sql As String
        Dim x As Decimal
        Dim y As Decimal
        Dim ds As New DataSet
        ' Dentype "999" returns at once: nothing is read, printed or written, and the module-level
        ' fields are left as they are.
        If dentype = "999" Then
            Return "ok"
        End If

        ' Every missing field becomes "" or a default, so later Trim calls, concatenation and SQL
        ' building never meet Nothing. In VB a String compared with = Nothing is also True for "",
        ' so an empty keisyo is replaced by " 様" and an empty irai_visble by "0", exactly like a
        ' missing one.
        If niuke.zip = Nothing Then niuke.zip = ""
        ' The zip is trimmed only after it has been defaulted, because Trim on Nothing would
        ' throw. The trimmed value is what the postal-code check, the siwake lookup and the hyphen
        ' formatting below work with.
        niuke.zip = niuke.zip.Trim
        If niuke.address1 = Nothing Then niuke.address1 = ""
        If niuke.address2 = Nothing Then niuke.address2 = ""
        If niuke.yagou = Nothing Then niuke.yagou = ""
        If niuke.tel = Nothing Then niuke.tel = ""
        If niuke.fax = Nothing Then niuke.fax = ""
        If niuke.name1 = Nothing Then niuke.name1 = ""
        If niuke.kana = Nothing Then niuke.kana = ""
        If niuke.id = Nothing Then niuke.id = ""
        If niuke.irai_visble = Nothing Then niuke.irai_visble = "0"
        If niuke.keisyo = Nothing Then niuke.keisyo = " 様"

        ' The requester gets the same defaults as the recipient. Here tel and fax are also
        ' trimmed, after defaulting, for the same reason as zip.
        If irai.zip = Nothing Then irai.zip = ""
        irai.zip = irai.zip.Trim
        If irai.address1 = Nothing Then irai.address1 = ""
        If irai.address2 = Nothing Then irai.address2 = ""
        If irai.yagou = Nothing Then irai.yagou = ""
        If irai.tel = Nothing Then irai.tel = ""
        irai.tel = irai.tel.Trim
        If irai.fax = Nothing Then irai.fax = ""
        irai.fax = irai.fax.Trim
        If irai.name1 = Nothing Then irai.name1 = ""
        If irai.kana = Nothing Then irai.kana = ""
        If irai.id = Nothing Then irai.id = ""
        If irai.irai_visble = Nothing Then irai.irai_visble = "0"
        If irai.keisyo = Nothing Then irai.keisyo = " 様"

        ' Product fields get the same treatment. Several of them also map "0" to ""
        ' (kiboyotei_time, suryo2 and amount1 to amount3), so a zero reaches DENPRINT and
        ' PrintKoguti as an empty string rather than as the digit.
        If syohin.hinmei = Nothing Then syohin.hinmei = ""
        If syohin.juryo = Nothing Then syohin.juryo = ""
        If syohin.memo = Nothing Then syohin.memo = ""
        If syohin.lcd = Nothing Then syohin.lcd = ""
        If syohin.rcd = Nothing Then syohin.rcd = ""
        If syohin.kikaku = Nothing Then syohin.kikaku = ""
        If syohin.tanka = Nothing Then syohin.tanka = ""
        If syohin.suryo = Nothing Then syohin.suryo = ""
        If syohin.hinmei2 = Nothing Then syohin.hinmei2 = ""
        If syohin.tanka2 = Nothing Then syohin.tanka2 = ""
        If syohin.suryo2 = Nothing Then syohin.suryo2 = ""
        If syohin.soryo = Nothing Then syohin.soryo = ""
        If syohin.denban = Nothing Then syohin.denban = ""
        If syohin.kiboyotei_time = Nothing Then syohin.kiboyotei_time = ""
        If syohin.kiboyotei_time = "0" Then syohin.kiboyotei_time = ""
        If syohin.nosi = Nothing Then syohin.nosi = ""
        If syohin.tuti = Nothing Then syohin.tuti = ""
        If syohin.hinmei3 = Nothing Then syohin.hinmei3 = ""
        If syohin.tanka3 = Nothing Then syohin.tanka3 = ""
        If syohin.suryo3 = Nothing Then syohin.suryo3 = ""
        If syohin.suryo2 = "0" Then syohin.suryo2 = ""
        If syohin.amount1 = Nothing Then syohin.amount1 = ""
        If syohin.amount2 = Nothing Then syohin.amount2 = ""
        If syohin.amount3 = Nothing Then syohin.amount3 = ""
        If syohin.amount1 = "0" Then syohin.amount1 = ""
        If syohin.amount2 = "0" Then syohin.amount2 = ""
        If syohin.amount3 = "0" Then syohin.amount3 = ""
        ' totalamount goes the other way: an empty or missing total becomes "0". This gives the
        ' tax arithmetic below a number to convert.
        If syohin.totalamount = "" Then syohin.totalamount = "0"
        'クール区分無しなら「0」（常温）とする
        If syohin.coolkbn = Nothing Then syohin.coolkbn = "0"
        If syohin.coolkbn = "" Then syohin.coolkbn = "0"
        ' Because = "" is also True for Nothing, this turns a missing comment, and on the next
        ' line a missing payment deadline, into "".
        If syohin.tusinran_comment = "" Then syohin.tusinran_comment = ""
        If syohin.siharai_kigen = "" Then syohin.siharai_kigen = ""
        If syohin.yprisize = Nothing Then syohin.yprisize = ""

        ' prn_rtn ends up holding whatever the chosen branch produced, and it is returned
        ' unchanged at the end.
        Dim prn_rtn As String
        ' A new DENPRINT instance is built on every call. The lookup and validation failures up to
        ' the dentype checks dispose it before returning "NG".
        Dim objDenPrint As New DENPRINT.DENPRINT
        ' The module-level settings are copied at this point, so they must be set before the call.
        ' Changing them during or after the call does not affect this print.
        objDenPrint.Fixmode = FixmodeFlg
        objDenPrint.DMPrintFlg = DMPRINTFLG
        objDenPrint.DmFont1 = DmFont1
        objDenPrint.DmFont2 = DmFont2
        objDenPrint.DmFont3 = DmFont3
        objDenPrint.DmFont4 = DmFont4
        objDenPrint.DmTitle1 = DmTitle1
        objDenPrint.DmTitle2 = DmTitle2
        objDenPrint.DmTitle3 = DmTitle3
        objDenPrint.DmTitle4 = DmTitle4
        objDenPrint.Dmx = Dmx
        objDenPrint.Dmy = Dmy
        objDenPrint.DmYmargin = DmYmargin
        objDenPrint.DmYmargin2 = DmYmargin2
        objDenPrint.DmYmargin3 = DmYmargin3


        ' Category names for up to three products. Each one stays "" when its product code has no
        ' row in m_syohin joined to m_hinsyu for this company.
        Dim hin_bun1 As String = ""
        Dim hin_bun2 As String = ""
        Dim hin_bun3 As String = ""
        ' The product and category tables are joined on both hinsyu_cd and company_cd. A category
        ' with the same code under another company therefore cannot match.
        sql = " Select m_hinsyu.hinsyu_name FROM m_syohin, m_hinsyu  "
        sql = sql & "   WHERE ( m_syohin.hinsyu_cd = m_hinsyu.hinsyu_cd ) and  "
        sql = sql & "        ( m_syohin.company_cd = m_hinsyu.company_cd ) and  "
        sql = sql & "        ( ( m_syohin.syohin_cd = '" & SqlStr(syohin.syocd) & "' ) AND"
        sql = sql & "			( m_syohin.company_cd = '" & SqlStr(compcd) & "'))   "
        ' A query that fails ends the whole print with "NG". A query that succeeds but returns no
        ' rows does not; it just leaves the name empty.
        If MySqlSelect(sql, ds, True) = False Then objDenPrint.Dispose() : Return "NG"
        If ds.Tables(0).Rows.Count = 0 Then
            hin_bun1 = ""
        End If
        ' If several rows come back, the last non-empty name wins. A DBNull name becomes ""
        ' through ToString and is skipped, because "" <> Nothing is False in VB.
        For Each aR As DataRow In ds.Tables(0).Rows
            If aR("hinsyu_name").ToString <> Nothing Then hin_bun1 = aR("hinsyu_name")
        Next
        ' A new DataSet is created for each query, so the next Tables(0) holds only that query's
        ' rows and none left over from the previous lookup.
        ds.Dispose()
        ds = New DataSet
        ' Same lookup for the second product code, syocd2. Its result goes to hin_bun2.
        sql = " Select m_hinsyu.hinsyu_name FROM m_syohin, m_hinsyu  "
        sql = sql & "   WHERE ( m_syohin.hinsyu_cd = m_hinsyu.hinsyu_cd ) and  "
        sql = sql & "        ( m_syohin.company_cd = m_hinsyu.company_cd ) and  "
        sql = sql & "        ( ( m_syohin.syohin_cd = '" & SqlStr(syohin.syocd2) & "' ) AND"
        sql = sql & "			( m_syohin.company_cd = '" & SqlStr(compcd) & "'))   "
        If MySqlSelect(sql, ds, True) = False Then objDenPrint.Dispose() : Return "NG"
        If ds.Tables(0).Rows.Count = 0 Then
            hin_bun2 = ""
        End If
        For Each aR As DataRow In ds.Tables(0).Rows
            If aR("hinsyu_name").ToString <> Nothing Then hin_bun2 = aR("hinsyu_name")
        Next
        ds.Dispose()
        ds = New DataSet
        ' Same lookup for the third product code, syocd3. Its result goes to hin_bun3.
        sql = " Select m_hinsyu.hinsyu_name FROM m_syohin, m_hinsyu  "
        sql = sql & "   WHERE ( m_syohin.hinsyu_cd = m_hinsyu.hinsyu_cd ) and  "
        sql = sql & "        ( m_syohin.company_cd = m_hinsyu.company_cd ) and  "
        sql = sql & "        ( ( m_syohin.syohin_cd = '" & SqlStr(syohin.syocd3) & "' ) AND"
        sql = sql & "			( m_syohin.company_cd = '" & SqlStr(compcd) & "'))   "
        If MySqlSelect(sql, ds, True) = False Then objDenPrint.Dispose() : Return "NG"
        If ds.Tables(0).Rows.Count = 0 Then
            hin_bun3 = ""
        End If
        For Each aR As DataRow In ds.Tables(0).Rows
            If aR("hinsyu_name").ToString <> Nothing Then hin_bun3 = aR("hinsyu_name")
        Next
        ds.Dispose()
        ds = New DataSet
        ' BlankCheckValue from cmnModule has the final say: any name it reports as blank is stored
        ' as "" before the names reach DENPRINT.
        If cmnModule.BlankCheckValue(hin_bun1, TypeS.Str).ToString = "" Then hin_bun1 = ""
        If cmnModule.BlankCheckValue(hin_bun2, TypeS.Str).ToString = "" Then hin_bun2 = ""
        If cmnModule.BlankCheckValue(hin_bun3, TypeS.Str).ToString = "" Then hin_bun3 = ""

        sql = ""
        ds.Dispose()
        ds = New DataSet

        ' Ypri receives prtname and Yutyou receives default_printer. Both are required, and
        ' DenpyoPrint takes them as its second and third arguments, with Yutyou first.
        Dim Ypri As String = ""
        Dim Yutyou As String = ""

        ' The dentype text is converted to Decimal here, so a non-numeric dentype throws at this
        ' point. Every Select Case below tests this number, while the SQL statements still use the
        ' original text.
        Dim dentype_no As Decimal = dentype
        ' Per-company slip settings keyed by company_cd and dentype: the left and top margins plus
        ' two printer settings.
        sql = " SELECT left_margin, top_margin, papersizeno, default_printer,prtname  FROM dentype  WHERE company_cd = '" & SqlStr(compcd) & "'and dentype = '" & SqlStr(dentype) & "'"
        If MySqlSelect(sql, ds, True) = False Then objDenPrint.Dispose() : Return "NG"
        ' No row means this company has no settings for the dentype. The user is told the slip was
        ' not found, and "NG" is returned.
        If ds.Tables(0).Rows.Count = 0 Then
            MessageBox.Show("該当の送り状が見つかりません。")
            objDenPrint.Dispose()
            Return "NG"
        End If
        ' If there is more than one row, the last row's values are used. NULL columns are skipped,
        ' which leaves x and y at 0 and the printer names empty.
        For Each aR As DataRow In ds.Tables(0).Rows
            If aR("left_margin").ToString <> Nothing Then x = aR("left_margin")
            If aR("top_margin").ToString <> Nothing Then y = aR("top_margin")
            If aR("prtname").ToString <> Nothing Then Ypri = aR("prtname").ToString
            If aR("default_printer").ToString <> Nothing Then Yutyou = aR("default_printer").ToString
        Next

        ' Both printer settings are required. An empty value in either one stops the print with a
        ' message asking the user to choose paper or printer in the slip registration screen.
        If Ypri = Nothing Or Yutyou = Nothing Or Yutyou = "" Then
            MessageBox.Show("使用送り状登録で用紙又はプリンタの選択を行ってください。")
            objDenPrint.Dispose()
            Return "NG"
        End If

        If x = 0 Then x = Nothing
        If y = 0 Then y = Nothing

        ds.Dispose()
        ' The company record supplies the sender block, the bank and postal account details, the
        ' codes that overwrite syohin.lcd and syohin.rcd, and the tax settings. An unknown compcd
        ' ends the print with "NG".
        Dim company As New cls.Cls_company
        If Not company.SearchKey(compcd) Then
            objDenPrint.Dispose()
            Return "NG"
        End If
        ' Locals for the company block. Each one receives a value from the company record, or a
        ' default, before it is used.
        Dim companyname As String
        Dim daihyoname As String
        Dim yutyo As String
        Dim address1 As String
        Dim address2 As String
        Dim ComTel As String
        Dim ComFax As String
        Dim bkname As String
        Dim ykname As String
        Dim ykname2 As String
        Dim bk As String
        Dim Betsumei1 As String
        Dim Betsumei2 As String
        Dim Betsumei3 As String
        Dim Tesuryo As Long
        Dim zip As String

        Dim bank_yutyo_kbn As String
        Dim yubinaccount_no As String
        Dim bank_kbn As String
        Dim bank_name As String
        Dim bank_siten_name As String
        Dim bank_cd As String
        Dim bank_siten_cd As String
        Dim koza_kbn As String
        Dim bank_koza_no As String

        Dim dai_yubin As String
        Dim dai_add1 As String
        Dim dai_add2 As String
        Dim dai_add3 As String
        Dim dai_tel As String
        Dim dai_name As String
        Dim dai_koza_name As String


        ' Each company field is copied with "" as its default. The exceptions are the two postal
        ' account numbers (bk and ykname), which default to a run of spaces instead of "".
        If company.company_name <> Nothing Then companyname = company.company_name Else companyname = ""
        If company.daihyo_name <> Nothing Then daihyoname = company.daihyo_name Else daihyoname = ""
        If company.company_zip <> Nothing Then zip = company.company_zip.Trim Else zip = ""
        If company.company_add1 <> Nothing Then address1 = company.company_add1 Else address1 = ""
        If company.company_add2 <> Nothing Then address2 = company.company_add2 Else address2 = ""
        If company.company_tel <> Nothing Then ComTel = company.company_tel Else ComTel = ""
        If company.company_fax <> Nothing Then ComFax = company.company_fax Else ComFax = ""
        If company.company_bankaccount_name <> Nothing Then bkname = company.company_bankaccount_name Else bkname = ""
        If company.company_yubinaccount_no <> Nothing Then bk = company.company_yubinaccount_no Else bk = "             "
        If company.company_yubinaccount_no2 <> Nothing Then ykname = company.company_yubinaccount_no2 Else ykname = "              "
        ' syohin.lcd and syohin.rcd are replaced by the company's codes whatever the caller
        ' passed. The dentype validation below tests this replaced lcd.
        If company.lcd <> Nothing Then syohin.lcd = company.lcd Else syohin.lcd = ""
        If company.rcd <> Nothing Then syohin.rcd = company.rcd Else syohin.rcd = ""
        ' Betsumei1 to Betsumei3 are passed on only in the hasovisi Case Else branch, as
        ' ComName_BETUMEI1 to ComName_BETUMEI3.
        If company.ypri_tori1 <> Nothing Then Betsumei1 = company.ypri_tori1 Else Betsumei1 = ""
        If company.ypri_tori2 <> Nothing Then Betsumei2 = company.ypri_tori2 Else Betsumei2 = ""
        If company.ypri_tori3 <> Nothing Then Betsumei3 = company.ypri_tori3 Else Betsumei3 = ""

        ' The bank fields and, further down, the dai_ fields are set on DENPRINT only in the two
        ' Case Else branches. The other dentypes never see them.
        If company.bank_yutyo_kbn <> Nothing Then bank_yutyo_kbn = company.bank_yutyo_kbn Else bank_yutyo_kbn = ""
        If company.yubinaccount_no <> Nothing Then yubinaccount_no = company.yubinaccount_no Else yubinaccount_no = ""
        If company.bank_kbn <> Nothing Then bank_kbn = company.bank_kbn Else bank_kbn = ""
        If company.bank_name <> Nothing Then bank_name = company.bank_name Else bank_name = ""
        If company.bank_siten_name <> Nothing Then bank_siten_name = company.bank_siten_name Else bank_siten_name = ""
        If company.bank_cd <> Nothing Then bank_cd = company.bank_cd Else bank_cd = ""
        If company.bank_siten_cd <> Nothing Then bank_siten_cd = company.bank_siten_cd Else bank_siten_cd = ""
        If company.koza_kbn <> Nothing Then koza_kbn = company.koza_kbn Else koza_kbn = ""
        If company.bank_koza_no <> Nothing Then bank_koza_no = company.bank_koza_no Else bank_koza_no = ""

        If company.dai_yubin <> Nothing Then dai_yubin = company.dai_yubin Else dai_yubin = ""
        If company.dai_add1 <> Nothing Then dai_add1 = company.dai_add1 Else dai_add1 = ""
        If company.dai_add2 <> Nothing Then dai_add2 = company.dai_add2 Else dai_add2 = ""
        If company.dai_add3 <> Nothing Then dai_add3 = company.dai_add3 Else dai_add3 = ""
        If company.dai_tel <> Nothing Then dai_tel = company.dai_tel Else dai_tel = ""
        If company.dai_name <> Nothing Then dai_name = company.dai_name Else dai_name = ""
        If company.dai_koza_name <> Nothing Then dai_koza_name = company.dai_koza_name Else dai_koza_name = ""


        ' Tesuryo is the tax portion worked out from syohin.totalamount and company.tax_rates.
        ' With tax_kbn "1" the total is treated as including tax, and totalamount is left
        ' unchanged. With any other tax_kbn the tax is calculated on top of the total and added
        ' into totalamount.
        Tesuryo = 0
        Try
            If company.tax_kbn = "1" Then
                ' Tax included: Tesuryo is the total minus the pre-tax amount after
                ' f_calchasusyori has applied hasusyori_kbn to it. For example, a total of "1080"
                ' with rate 0.08 gives 1080 / 1.08 = 1000; if f_calchasusyori returns that whole
                ' number unchanged, Tesuryo is 80.
                Tesuryo = syohin.totalamount - cmn.calcCommon.f_calchasusyori(syohin.totalamount / (1 + company.tax_rates), Nothing, company.hasusyori_kbn)
            Else
                Try
                    ' Tax added on top: a total of "1000" with rate 0.08 gives a Tesuryo of 80
                    ' (after f_calchasusyori), and totalamount becomes "1080". A total that still
                    ' ends as "0" is turned back into "", so in this branch a zero total reaches
                    ' DENPRINT as an empty string.
                    Tesuryo = cmn.calcCommon.f_calchasusyori(syohin.totalamount * company.tax_rates, Nothing, company.hasusyori_kbn)
                    ' If Convert.ToInt64 cannot parse the total, the inner Catch swallows the
                    ' error. Tesuryo keeps the tax that was just calculated, and totalamount stays
                    ' as it was.
                    syohin.totalamount = (Convert.ToInt64(syohin.totalamount) + Tesuryo).ToString
                    If syohin.totalamount = "0" Then
                        syohin.totalamount = ""
                    End If
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
            ' Any failure in the tax-included branch, for instance a non-numeric total, resets the
            ' tax to zero instead of stopping the print.
            Tesuryo = CLng("0")
        End Try

        ' A final check runs the number through BlankCheckValue, and Tesuryo is forced to 0 if
        ' that check reports blank.
        If cmnModule.BlankCheckValue(Tesuryo, TypeS.Str).ToString = "" Then
            Tesuryo = CLng("0")
        End If

        ' Only these dentype ranges are checked for a departure code (syohin.lcd, which is now the
        ' company's lcd) and a recipient postal code. Other values in the later KronekoB2 ranges,
        ' such as 146, 147, 158 to 168 and 337 to 436, skip both checks.
        Select Case dentype_no
            Case 143 To 145, 148 To 157, 237 To 336

                If syohin.lcd = "" Then
                    MessageBox.Show("宅配管理者登録のヤマト便発店コードが入力されていません。")
                    objDenPrint.Dispose()
                    Return "NG"
                End If

                If niuke.zip.Trim = "" Then
                    ' The message includes niuke.Denno and niuke.name1 to identify which record
                    ' lacks a postal code. The print then stops with "NG".
                    MessageBox.Show("受付番号:" & niuke.Denno & Microsoft.VisualBasic.vbCrLf _
                                    & "届け先:" & niuke.name1 & "様の郵便番号が入力されていません。")
                    objDenPrint.Dispose()
                    Return "NG"
                End If

        End Select
        ' yutyo and ykname2 are read only after the dentype checks. They feed the postal account
        ' name fields, and with hasovisi they are also passed in name positions for dentypes 51,
        ' 187 and 210.
        If company.company_yubinaccount_name <> Nothing Then yutyo = company.company_yubinaccount_name Else yutyo = ""
        If company.company_yubinaccount_name2 <> Nothing Then ykname2 = company.company_yubinaccount_name2 Else ykname2 = ""

        Dim kiboyear As String
        Dim kibomonth As String
        Dim kiboday As String
        ' The requested date is split into a two-digit year and month and day without zero
        ' padding. Right(..., 2) keeps the last two digits of the four-digit year, and month 4
        ' gives "4", not "04". A sentinel or missing kibobi gives two spaces for each part instead
        ' of "".
        If syohin.kibobi = Convert.ToDateTime("1900/01/01") Or syohin.kibobi = Nothing Then
            kiboyear = "  "
            kibomonth = "  "
            kiboday = "  "
        Else
            kiboyear = Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Year(syohin.kibobi.Date).ToString, 2)
            kibomonth = Microsoft.VisualBasic.Month(syohin.kibobi.Date).ToString
            kiboday = Microsoft.VisualBasic.Day(syohin.kibobi.Date).ToString
        End If

        ' Explicit ukeyy, ukemm and ukedd values override the parts taken from kibobi one at a
        ' time. ukeyy is cut to its last two characters, while ukemm and ukedd are used as given.
        ' The KronekoB2 branches later recompute only the year, so these month and day values
        ' reach those tables as well.
        If syohin.ukeyy = Nothing Then
        Else
            kiboyear = Microsoft.VisualBasic.Right(syohin.ukeyy, 2)
        End If

        If syohin.ukemm = Nothing Then
        Else
            kibomonth = syohin.ukemm
        End If

        If syohin.ukedd = Nothing Then
        Else
            kiboday = syohin.ukedd
        End If

        ' Same split for the shipping date, with no override fields. These parts feed yoteinen,
        ' yoteituki and yoteihi in DENPRINT, and the first three columns of PrintKoguti.
        Dim hasouyear As String
        Dim hasoumonth As String
        Dim hasouday As String
        If syohin.hasoubi = Convert.ToDateTime("1900/01/01") Or syohin.hasoubi = Nothing Then
            hasouyear = "  "
            hasoumonth = "  "
            hasouday = "  "
        Else
            hasouyear = Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Year(syohin.hasoubi.Date).ToString, 2)
            hasoumonth = Microsoft.VisualBasic.Month(syohin.hasoubi.Date).ToString
            hasouday = Microsoft.VisualBasic.Day(syohin.hasoubi.Date).ToString
        End If

        ' The requester's postal code gets a hyphen after its third character, so "1234567"
        ' becomes "123-4567". Codes of three characters or fewer are left as they are. PrintKoguti
        ' still receives the unformatted irai.zip.
        Dim iraizipbuf As String
        If irai.zip <> "" Then  '郵便番号が登録されている時ハイフン編集
            Dim length As Integer
            length = Microsoft.VisualBasic.Len(irai.zip)
            If length > 3 Then
                Dim befor As Integer = length - 3
                iraizipbuf = Microsoft.VisualBasic.Left(irai.zip, 3) & "-" & Microsoft.VisualBasic.Mid(irai.zip, 4, length - 3)
            Else
                iraizipbuf = irai.zip
            End If
        Else
            iraizipbuf = ""
        End If

        Dim niukezipbuf As String
        ' The recipient's code gets the same hyphen. The hyphenated copy is used only in
        ' DenpyoPrint calls; the SQL inserts and the siwake lookup use niuke.zip itself.
        If niuke.zip <> "" Then  '受取人の郵便番号が登録されている時ハイフン編集
            Dim length As Integer
            length = Microsoft.VisualBasic.Len(niuke.zip)
            If length > 3 Then
                Dim befor As Integer = length - 3
                niukezipbuf = Microsoft.VisualBasic.Left(niuke.zip, 3) & "-" & Microsoft.VisualBasic.Mid(niuke.zip, 4, length - 3)
            Else
                niukezipbuf = niuke.zip
            End If
        Else
            niukezipbuf = ""
        End If

        ' The company code is formatted in place. The PrintKoguti ls_zip column later removes the
        ' hyphen again with Replace so that it stores bare digits.
        If zip <> "" Then  '依頼主の郵便番号が登録されている時ハイフン編集
            Dim length As Integer
            length = Microsoft.VisualBasic.Len(zip)
            If length > 3 Then
                Dim befor As Integer = length - 3
                zip = Microsoft.VisualBasic.Left(zip, 3) & "-" & Microsoft.VisualBasic.Mid(zip, 4, length - 3)
            Else
                zip = zip
            End If
        End If

        ' comzipbuf and comadd1buf are filled only for dentype 52, and they are used only to build
        ' OriginalAdd.
        Dim comzipbuf As String
        Dim comadd1buf As String
        comzipbuf = ""

        comadd1buf = ""

        Select Case dentype_no
            Case 52
                ' The address lines are first converted to narrow characters, and each full-width
                ' hyphen "－" is replaced by "-". This gives OriginalAdd a half-width form of the
                ' two address lines joined together.
                comzipbuf = Microsoft.VisualBasic.StrConv(address1, VbStrConv.Narrow)
                comzipbuf = Microsoft.VisualBasic.Replace(comzipbuf, "－", "-")
                comadd1buf = Microsoft.VisualBasic.StrConv(address2, VbStrConv.Narrow)
                comadd1buf = Microsoft.VisualBasic.Replace(comadd1buf, "－", "-")
                ' OriginalAdd is set only if it is empty, so a value left by an earlier call or
                ' set by a caller takes priority over this company's address.
                If OriginalAdd = "" Then OriginalAdd = comzipbuf & comadd1buf
                ' The sender fields go the other way: each one is widened, and any full-width
                ' hyphen in the result is then turned into "-". This applies only to dentype 52,
                ' so these widened forms are what the later company-block arguments carry for that
                ' dentype.
                daihyoname = Microsoft.VisualBasic.StrConv(daihyoname, VbStrConv.Wide)
                daihyoname = Microsoft.VisualBasic.Replace(daihyoname, "－", "-")
                companyname = Microsoft.VisualBasic.StrConv(companyname, VbStrConv.Wide)
                companyname = Microsoft.VisualBasic.Replace(companyname, "－", "-")
                address1 = Microsoft.VisualBasic.StrConv(address1, VbStrConv.Wide)
                address1 = Microsoft.VisualBasic.Replace(address1, "－", "-")
                address2 = Microsoft.VisualBasic.StrConv(address2, VbStrConv.Wide)
                address2 = Microsoft.VisualBasic.Replace(address2, "－", "-")
                ComTel = Microsoft.VisualBasic.StrConv(ComTel, VbStrConv.Wide)
                ComTel = Microsoft.VisualBasic.Replace(ComTel, "－", "-")
                ' A trailing space is appended to address1. It separates address1 from address2
                ' when the two are joined with & for DenpyoPrint and for the ls_add column.
                address1 &= " "
                ' The two arrays are aligned by index: entry idx of zenkaku_num is replaced by
                ' entry idx of kanji_num, so "０" maps to "〇". The swap runs on the widened
                ' strings, which is why it looks for full-width digits.
                Dim zenkaku_num() As String = {"１", "２", "３", "４", "５", "６", "７", "８", "９", "０"}
                Dim kanji_num() As String = {"一", "二", "三", "四", "五", "六", "七", "八", "九", "〇"}
                If takuhaikanrisya_kanji_flg Then
                    For idx As Integer = 0 To zenkaku_num.Length - 1
                        address1 = Microsoft.VisualBasic.Replace(address1, zenkaku_num(idx), kanji_num(idx))
                        address2 = Microsoft.VisualBasic.Replace(address2, zenkaku_num(idx), kanji_num(idx))
                    Next
                End If
        End Select

        ' With hasovisi False, the printing branches pass "0" before the company arguments and
        ' leave those arguments blank, except dentype 210. The table branches write '0' into
        ' CheckFlg or haso_print_kbn.
        If hasovisi = False Then

            ' The case lists here do not overlap, so the order of the cases does not decide which
            ' branch runs. Any dentype outside all of the lists prints through Case Else.
            Select Case dentype_no
                Case 51, 187
                    ' Dentypes 51 and 187 print only the recipient block. The requester and most
                    ' product positions of DenpyoPrint receive empty strings, and syohin.tanka is
                    ' the only product field passed.
                    objDenPrint.keisyo = niuke.keisyo

                    objDenPrint.denban = syohin.denban
                    ' taxamount here comes from syohin.taxamount through BlankCheckValue, not from
                    ' the Tesuryo calculated above.
                    objDenPrint.taxamount = cmnModule.BlankCheckValue(syohin.taxamount, TypeS.Num)
                    objDenPrint.SeikyuDt = syohin.seikyudt
                    objDenPrint.siharaiKigen = syohin.siharai_kigen
                    objDenPrint.TuusinRan = syohin.tusinran_comment
                    prn_rtn = objDenPrint.DenpyoPrint(dentype_no, Yutyou, Ypri, maisu.ToString, x, y, niuke.id, niuke.name1, niukezipbuf, niuke.address1, niuke.address2, niuke.yagou, niuke.tel, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", syohin.tanka, "0", "", "", "", "", "", previewflg)

                Case 210
                    objDenPrint.denban = syohin.denban
                    objDenPrint.taxamount = cmnModule.BlankCheckValue(syohin.taxamount, TypeS.Num)
                    objDenPrint.SeikyuDt = syohin.seikyudt
                    ' Dentype 210 passes "1" together with the company block even when hasovisi is
                    ' False, unlike 51 and 187.
                    prn_rtn = objDenPrint.DenpyoPrint(dentype_no, Yutyou, Ypri, maisu.ToString, x, y, niuke.id, niuke.name1, niukezipbuf, niuke.address1, niuke.address2, niuke.yagou, niuke.tel, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", syohin.tanka, "1", daihyoname, companyname, zip, address1 & address2, ComTel, previewflg)

                Case 52, 53, 54, 55, 97, 98, 142

                    objDenPrint.keisyo = niuke.keisyo
                    objDenPrint.OriginalAdd = OriginalAdd
                    objDenPrint.CustBarcodeFlg = CustBarcodeFlg
                    ' g_tategaki is set to the result of comparing YokogakiFlg with False, which
                    ' is YokogakiFlg negated.
                    objDenPrint.g_tategaki = YokogakiFlg = False

                    prn_rtn = objDenPrint.DenpyoPrint(dentype_no, Yutyou, Ypri, maisu.ToString, x, y, niuke.id, niuke.name1, niukezipbuf, niuke.address1, niuke.address2, niuke.yagou, niuke.tel, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", syohin.tanka, "0", "", "", "", "", "", previewflg)

                Case 108, 183, 186, 191, 222, 446

                    ' Instead of printing, these dentypes write one PrintKoguti row per copy. No
                    ' DenpyoPrint call is made, so prn_rtn is set by this block alone.
                    Dim intval As Long = 1
                    Dim id_hassei_flg As Boolean = True '取引内で処理中かのフラグ
                    If con Is Nothing Then '取引内で処理中かのフラグをFalseにする
                        id_hassei_flg = False
                        ' When the caller gave no connection, one is created, opened and given its
                        ' own transaction here. Because con and tx are ByRef, the caller's
                        ' variables afterwards refer to this connection and transaction, which
                        ' this branch closes in Finally and disposes after a successful run.
                        con = New OleDb.OleDbConnection
                        ' If MSSSqlConnect or Open fails, the branch returns at once: a message is
                        ' shown for the Open failure, and no transaction is begun.
                        If MSSSqlConnect(con, True) = False Then Return False
                        Try
                            con.Open()
                        Catch ex As Exception
                            If con.State = ConnectionState.Open Then con.Close()
                            MessageBox.Show("接続に失敗しました。")
                            Return False
                        End Try
                        tx = con.BeginTransaction
                    Else
                    End If
                    Try
                        sql = ""
                        ' S_Maisu is the first copy number written. It is normally 2, so copy 1
                        ' gets no row, but it is 1 for dentypes 183 and 191. With maisu 3, dentype
                        ' 108 writes sort_no 2 and 3 while dentype 183 writes 1, 2 and 3. With
                        ' maisu 1, dentype 108 writes nothing.
                        Dim S_Maisu As Integer = 2
                        If dentype_no = 183 Or dentype_no = 191 Then
                            S_Maisu = 1
                        End If
                        For intval = S_Maisu To maisu
                            sql = ""
                            ' The VALUES list follows the column list position by position, so a
                            ' new column needs its value inserted at the same place. The denno
                            ' column receives the dentype number, ls_yy to ls_dd get the
                            ' requested-date parts, print_maisu gets '0', print_kogutimaisu gets
                            ' the total maisu, and sort_no gets the copy number.
                            sql = "INSERT INTO PrintKoguti" & Microsoft.VisualBasic.vbCrLf
                            sql &= " (yoteinen ,yoteituki ,yoteihi ,yoteij" & Microsoft.VisualBasic.vbCrLf
                            sql &= " ,hin2 ,kosu2 ,soryo ,denban" & Microsoft.VisualBasic.vbCrLf
                            sql &= " ,nosi ,tutis ,hin3  ,kosu3 ,irai_keisyo" & Microsoft.VisualBasic.vbCrLf
                            sql &= " ,denno ,irai_id ,irai_name1 ,irai_zip" & Microsoft.VisualBasic.vbCrLf
                            sql &= " ,irai_address1 ,irai_address2 ,irai_yagou" & Microsoft.VisualBasic.vbCrLf
                            sql &= " ,irai_tel ,niuke_id ,niuke_name1 ,niuke_zip" & Microsoft.VisualBasic.vbCrLf
                            sql &= " ,niuke_address1 ,niuke_address2 ,niuke_yagou" & Microsoft.VisualBasic.vbCrLf
                            sql &= " ,niuke_tel ,syohin_memo ,syohin_hinmei" & Microsoft.VisualBasic.vbCrLf
                            sql &= " ,syohin_suryo ,syohin_juryo ,ls_yy" & Microsoft.VisualBasic.vbCrLf
                            sql &= " ,ls_mm ,ls_dd ,syohin_lcd ,syohin_rcd" & Microsoft.VisualBasic.vbCrLf
                            sql &= " ,syohin_kikaku ,syohin_tanka ,CheckFlg" & Microsoft.VisualBasic.vbCrLf
                            sql &= " ,ls_daihyo ,ls_comname ,ls_zip" & Microsoft.VisualBasic.vbCrLf
                            sql &= " ,ls_add ,ls_tel ,print_maisu" & Microsoft.VisualBasic.vbCrLf
                            sql &= " ,print_kogutimaisu ,sort_no ,niuke_keisyo)" & Microsoft.VisualBasic.vbCrLf
                            ' hasouyear, hasoumonth and hasouday go in without SqlStr. They were
                            ' built above from digits or spaces, so they contain no quotes.
                            sql &= " VALUES( '" & hasouyear & "','" & hasoumonth & "','" & hasouday & "','" & SqlStr(syohin.kiboyotei_time) & "'," & Microsoft.VisualBasic.vbCrLf
                            sql &= "'" & SqlStr(syohin.hinmei2) & "','" & SqlStr(syohin.suryo2) & "','" & SqlStr(syohin.soryo) & "','" & SqlStr(syohin.denban) & "'," & Microsoft.VisualBasic.vbCrLf
                            sql &= "'" & SqlStr(syohin.nosi) & "','" & SqlStr(syohin.tuti) & "','" & SqlStr(syohin.hinmei3) & "','" & SqlStr(syohin.suryo3) & "','" & SqlStr(irai.keisyo) & "'," & Microsoft.VisualBasic.vbCrLf
                            sql &= "'" & dentype_no.ToString & "','" & SqlStr(irai.id) & "', " & Microsoft.VisualBasic.vbCrLf
                            sql &= "'" & SqlStr(irai.name1) & "' ," & Microsoft.VisualBasic.vbCrLf
                            sql &= "'" & SqlStr(irai.zip) & "', " & Microsoft.VisualBasic.vbCrLf
                            sql &= "'" & SqlStr(irai.address1) & "','" & SqlStr(irai.address2) & "','" & SqlStr(irai.yagou) & "','" & SqlStr(irai.tel) & "','" & SqlStr(niuke.id) & "'," & Microsoft.VisualBasic.vbCrLf
                            sql &= "'" & SqlStr(niuke.name1) & "','" & SqlStr(niuke.zip) & "','" & SqlStr(niuke.address1) & "','" & SqlStr(niuke.address2) & "','" & SqlStr(niuke.yagou) & "', " & Microsoft.VisualBasic.vbCrLf
                            sql &= "'" & SqlStr(niuke.tel) & "','" & SqlStr(syohin.memo) & "','" & SqlStr(syohin.hinmei) & "','" & SqlStr(syohin.suryo) & "','" & SqlStr(syohin.juryo) & "','" & SqlStr(kiboyear) & "', " & Microsoft.VisualBasic.vbCrLf
                            sql &= "'" & SqlStr(kibomonth) & "','" & SqlStr(kiboday) & "','" & SqlStr(syohin.lcd) & "','" & SqlStr(syohin.rcd) & "', " & Microsoft.VisualBasic.vbCrLf
                            sql &= "'" & SqlStr(syohin.kikaku) & "','" & SqlStr(syohin.tanka) & "', " & Microsoft.VisualBasic.vbCrLf
                            ' In this branch CheckFlg is '0' and the five ls_ sender columns are
                            ' empty. The hasovisi branch writes '1' and the company details into
                            ' the same columns instead.
                            sql &= "'0', '', '', '', '', '', '0','" & maisu.ToString & "','" & intval.ToString & "','" & SqlStr(niuke.keisyo) & "');"

                            ' A failed insert rolls back the whole transaction, including one
                            ' owned by the caller, and returns "NG". Rows already written for
                            ' earlier copies are undone along with it.
                            If MySqlInsertTransaction(sql, con, tx, True) = False Then
                                prn_rtn = "NG"
                                tx.Rollback()
                                Return prn_rtn
                            End If
                        Next
                        ' Only a transaction opened here is committed. With a caller's connection
                        ' the commit is left to the caller, who receives "ok".
                        If id_hassei_flg = False Then tx.Commit()
                        prn_rtn = "ok"

                    Catch ex As Exception
                        ' An exception rolls back the transaction and returns the exception's
                        ' message text as the result instead of "NG".
                        tx.Rollback()
                        prn_rtn = ex.Message
                        Return prn_rtn
                    Finally
                        ' Only a connection created here is closed. A caller's connection stays
                        ' open so the caller can continue in its transaction.
                        If id_hassei_flg = False Then
                            If con.State = ConnectionState.Open Then con.Close()
                        End If

                    End Try

                    ' Dispose runs only after the Try has completed normally; the Return
                    ' statements inside it leave the method before this line.
                    If id_hassei_flg = False Then con.Dispose()

                ' These dentypes write one KronekoB2 row per copy, from 1 to maisu, recording the
                ' print options taken from joken instead of printing. Connection and transaction
                ' handling is the same as in the PrintKoguti branch.
                Case 170 To 173

                    Dim intval As Long = 1
                    Dim id_hassei_flg As Boolean = True '取引内で処理中かのフラグ
                    If con Is Nothing Then '取引内で処理中かのフラグをFalseにする
                        id_hassei_flg = False
                        con = New OleDb.OleDbConnection
                        If MSSSqlConnect(con, True) = False Then Return False
                        Try
                            con.Open()
                        Catch ex As Exception
                            If con.State = ConnectionState.Open Then con.Close()
                            MessageBox.Show("接続に失敗しました。")
                            Return False
                        End Try
                        tx = con.BeginTransaction
                    Else
                    End If
                    Try

                        ' Unlike kiboyear above, kiboydate keeps the full four-digit year, or four
                        ' spaces when there is no date, and an ukeyy value replaces it without
                        ' being shortened. Month and day reuse kibomonth and kiboday from earlier.
                        Dim kiboydate As String = ""
                        If syohin.kibobi = Convert.ToDateTime("1900/01/01") Or syohin.kibobi = Nothing Then
                            kiboydate = "    "
                        Else
                            kiboydate = Microsoft.VisualBasic.Year(syohin.kibobi.Date).ToString
                        End If

                        If syohin.ukeyy = Nothing Then
                        Else
                            kiboydate = syohin.ukeyy
                        End If

                        Dim takuhaisentaku As String
                        Dim takuhaisentakusyo As String
                        Dim uketuketaisyo As String
                        Dim uketukesiteelement As String
                        Dim denknouHCTaisyo As String
                        Dim bakuMCTaisyo As String
                        Dim soryoTaisyo As String
                        Dim haitaTaisyo As String
                        Dim tekiyoTaisyo As String
                        Dim noshi As String
                        ' Each joken option becomes a "0" or "1" text flag, but the polarity
                        ' differs. The properties named ...NonPrint give "0" when True.
                        ' HasouPrint, UketukeSitei, CustNoPrint, TekiyoPrint and NoshiPrint give
                        ' "1" when True.
                        If joken.HasouPrint = True Then
                            takuhaisentaku = "1"
                        Else
                            takuhaisentaku = "0"
                        End If
                        ' TakuhaiPrinting has three outcomes: TakuhaiPrint gives "1", NonPrint
                        ' gives "2", and any other value gives "3". The result is written into the
                        ' irai_print_kbn column.
                        If joken.TakuhaiPrinting = cls.Cls_PrintJoken.TakuhaiPrint.TakuhaiPrint Then '起動時から印字ＯＮ
                            takuhaisentakusyo = "1"
                        ElseIf joken.TakuhaiPrinting = cls.Cls_PrintJoken.TakuhaiPrint.NonPrint Then '２回目までは毎回印字ＯＮ
                            takuhaisentakusyo = "2"
                        Else '印字ＯＦＦ
                            takuhaisentakusyo = "3"
                        End If
                        If joken.UketukeNonPrint = True Then '受付非印字
                            uketuketaisyo = "0"
                        Else
                            uketuketaisyo = "1"
                        End If
                        If joken.UketukeSitei = True Then '受付指定有り
                            uketukesiteelement = "1"
                        Else
                            uketukesiteelement = "0"
                        End If
                        If joken.DennoNonPrint = True Then '伝票HC非印字
                            denknouHCTaisyo = "0"
                        Else
                            denknouHCTaisyo = "1"
                        End If
                        If joken.CustNoPrint = True Then '得意先No印字
                            bakuMCTaisyo = "1"
                        Else
                            bakuMCTaisyo = "0"
                        End If
                        If joken.SoryoNonPrint = True Then '送料非印字
                            soryoTaisyo = "0"
                        Else
                            soryoTaisyo = "1"
                        End If
                        If joken.HaitatuNonPrint = True Then '配達希望時間帯非印字
                            haitaTaisyo = "0"
                        Else
                            haitaTaisyo = "1"
                        End If
                        If joken.TekiyoPrint = True Then '摘要印字
                            tekiyoTaisyo = "1"
                        Else
                            tekiyoTaisyo = "0"
                        End If
                        If joken.NoshiPrint = True Then 'のしを印字するＢＳは印字する
                            noshi = "1"
                        Else
                            noshi = "0"
                        End If

                        ' Convert.ToInt64 rounds a fractional maisu to the nearest whole number,
                        ' with halves going to the even neighbour, so a maisu of 2.5 writes two
                        ' rows while print_maisu records "2.5".
                        For intval = 1 To System.Convert.ToInt64(maisu)

                            ' Missing key parts are replaced so the insert still has values: Denno
                            ' and row_no fall back to "0", and den_toroku_dt falls back to the
                            ' sentinel date text. The hasovisi branches skip records without a
                            ' Denno instead.
                            Dim K_Denban As String = ""
                            If cmnModule.BlankCheckValue(niuke.Denno, TypeS.Str).ToString = "" Then
                                K_Denban = "0"
                            Else
                                K_Denban = niuke.Denno
                            End If
                            Dim K_RowNo As String = ""
                            If cmnModule.BlankCheckValue(niuke.row_no, TypeS.Str).ToString = "" Then
                                K_RowNo = "0"
                            Else
                                K_RowNo = niuke.row_no
                            End If
                            Dim K_Den_toroku_dt As String = ""
                            If cmnModule.BlankCheckValue(niuke.den_toroku_dt, TypeS.Str).ToString = "" Then
                                K_Den_toroku_dt = "1900/01/01"
                            Else
                                K_Den_toroku_dt = niuke.den_toroku_dt
                            End If


                            sql = ""
                            ' Values follow the column list in order. takuhaisentaku goes to
                            ' takuhai_print_kbn, takuhaisentakusyo to irai_print_kbn,
                            ' uketuketaisyo to ukedt_print_kbn, uketukesiteelement to
                            ' ukedt_sitei_kbn, denknouHCTaisyo to ukeno_print_kbn and bakuMCTaisyo
                            ' to custno_print_kbn. The soryo, haitatu, tekiyo and nosi flags
                            ' follow, with haso_print_kbn last.
                            sql = "INSERT INTO KronekoB2 " & Microsoft.VisualBasic.vbCrLf
                            sql &= "( company_cd, Denno, den_toroku_dt, row_no, dentype,   " & Microsoft.VisualBasic.vbCrLf
                            sql &= "ukedt_yy, ukedt_mm, ukedt_dd, print_maisu, print_kogutimaisu, takuhai_print_kbn, " & Microsoft.VisualBasic.vbCrLf
                            sql &= "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, custno_print_kbn, " & Microsoft.VisualBasic.vbCrLf
                            sql &= "soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, nosi_print_kbn,haso_print_kbn ) " & Microsoft.VisualBasic.vbCrLf
                            ' SqlNum parses Denno and row_no as invariant numbers, so text such as
                            ' "1,200" is written as 1200 with no quotes. Text that is not a number
                            ' throws, and the Catch below turns that into a rollback with the
                            ' exception message as the result.
                            sql &= "VALUES ( '" & SqlStr(compcd) & "', " & SqlNum(K_Denban) & ", '" & SqlStr(K_Den_toroku_dt) & "', " & Microsoft.VisualBasic.vbCrLf
                            sql &= SqlNum(K_RowNo) & ", '" & SqlStr(dentype) & "', " & Microsoft.VisualBasic.vbCrLf
                            ' print_maisu gets the total maisu and print_kogutimaisu gets the
                            ' current copy number. A three-copy job therefore writes rows numbered
                            ' 1, 2 and 3, each with a total of 3.
                            sql &= "'" & SqlStr(kiboydate) & "', '" & SqlStr(kibomonth) & "', '" & SqlStr(kiboday) & "', " & maisu.ToString & ", " & Microsoft.VisualBasic.vbCrLf         '印字枚数
                            sql &= intval.ToString & ", '" & takuhaisentaku & "', '" & takuhaisentakusyo & "', " & Microsoft.VisualBasic.vbCrLf        '小口での半分しか使わない　混乱をさけるために４項目にしてある
                            sql &= "'" & uketuketaisyo & "', '" & uketukesiteelement & "', '" & denknouHCTaisyo & "', " & Microsoft.VisualBasic.vbCrLf
                            sql &= "'" & bakuMCTaisyo & "', '" & soryoTaisyo & "', '" & haitaTaisyo & "', " & Microsoft.VisualBasic.vbCrLf
                            ' haso_print_kbn is the column that records the hasovisi choice: '0'
                            ' here, and '1' in the matching hasovisi branches.
                            sql &= "'" & tekiyoTaisyo & "', '" & noshi & "','0' );"

                            If MySqlInsertTransaction(sql, con, tx, True) = False Then
                                prn_rtn = "NG"
                                tx.Rollback()
                                Return prn_rtn
                            End If

                        Next
                        If id_hassei_flg = False Then tx.Commit()
                        prn_rtn = "ok"

                    Catch ex As Exception
                        tx.Rollback()
                        prn_rtn = ex.Message
                        Return prn_rtn
                    Finally
                        If id_hassei_flg = False Then
                            If con.State = ConnectionState.Open Then con.Close()
                        End If

                    End Try

                    If id_hassei_flg = False Then con.Dispose()

                ' Works like the 170 to 173 branch, plus two lookups: a siwake code for the
                ' recipient postal code, and a Den_toiawase value for each copy. It also writes
                ' the three daihiki names and the amount taken from joken.
                Case 143 To 168, 237 To 436

                    Dim intval As Long = 1
                    Dim id_hassei_flg As Boolean = True '取引内で処理中かのフラグ
                    If con Is Nothing Then '取引内で処理中かのフラグをFalseにする
                        id_hassei_flg = False
                        con = New OleDb.OleDbConnection
                        If MSSSqlConnect(con, True) = False Then Return False
                        Try
                            con.Open()
                        Catch ex As Exception
                            If con.State = ConnectionState.Open Then con.Close()
                            MessageBox.Show("接続に失敗しました。")
                            Return False
                        End Try
                        tx = con.BeginTransaction
                    Else
                    End If
                    Try

                        'DRATAVIOテーブルにデータ追加
                        Dim bakuzips As String = ""

                        'zipゆうぱっく場外対応
                        If niuke.zip <> Nothing Then
                            ' The siwake lookup runs only when niuke.zip is non-empty, because ""
                            ' equals Nothing in VB. It is given Nothing for its last two arguments
                            ' rather than con and tx. When nothing matches, siwake_cd is left
                            ' empty and the branch carries on.
                            Dim kawase_db As New DrataVio.Cls_siwake

                            If kawase_db.SearchKey(niuke.zip, dentype_no, Nothing, Nothing) = True Then
                                bakuzips = kawase_db.siwake_cd
                            End If
                            kawase_db.Dispose()
                        End If

                        ' Same four-digit year rule, with the same ukeyy override, as in the 170
                        ' to 173 branch.
                        Dim kiboydate As String = ""
                        If syohin.kibobi = Convert.ToDateTime("1900/01/01") Or syohin.kibobi = Nothing Then
                            kiboydate = "    "
                        Else
                            kiboydate = Microsoft.VisualBasic.Year(syohin.kibobi.Date).ToString
                        End If

                        If syohin.ukeyy = Nothing Then
                        Else
                            kiboydate = syohin.ukeyy
                        End If

                        Dim takuhaisentaku As String
                        Dim takuhaisentakusyo As String
                        Dim uketuketaisyo As String
                        Dim uketukesiteelement As String
                        Dim denknouHCTaisyo As String
                        Dim bakuMCTaisyo As String
                        Dim soryoTaisyo As String
                        Dim haitaTaisyo As String
                        Dim tekiyoTaisyo As String
                        Dim noshi As String
                        ' Same mapping from joken options to text flags as in the 170 to 173
                        ' branch, including the inverted ...NonPrint flags and the three-valued
                        ' TakuhaiPrinting.
                        If joken.HasouPrint = True Then
                            takuhaisentaku = "1"
                        Else
                            takuhaisentaku = "0"
                        End If
                        If joken.TakuhaiPrinting = cls.Cls_PrintJoken.TakuhaiPrint.TakuhaiPrint Then '起動時から印字ＯＮ
                            takuhaisentakusyo = "1"
                        ElseIf joken.TakuhaiPrinting = cls.Cls_PrintJoken.TakuhaiPrint.NonPrint Then '２回目までは毎回印字ＯＮ
                            takuhaisentakusyo = "2"
                        Else '印字ＯＦＦ
                            takuhaisentakusyo = "3"
                        End If
                        If joken.UketukeNonPrint = True Then '受付非印字
                            uketuketaisyo = "0"
                        Else
                            uketuketaisyo = "1"
                        End If
                        If joken.UketukeSitei = True Then '受付指定有り
                            uketukesiteelement = "1"
                        Else
                            uketukesiteelement = "0"
                        End If
                        If joken.DennoNonPrint = True Then '伝票HC非印字
                            denknouHCTaisyo = "0"
                        Else
                            denknouHCTaisyo = "1"
                        End If
                        If joken.CustNoPrint = True Then '得意先No印字
                            bakuMCTaisyo = "1"
                        Else
                            bakuMCTaisyo = "0"
                        End If
                        If joken.SoryoNonPrint = True Then '送料非印字
                            soryoTaisyo = "0"
                        Else
                            soryoTaisyo = "1"
                        End If
                        If joken.HaitatuNonPrint = True Then '配達希望時間帯非印字
                            haitaTaisyo = "0"
                        Else
                            haitaTaisyo = "1"
                        End If
                        If joken.TekiyoPrint = True Then '摘要印字
                            tekiyoTaisyo = "1"
                        Else
                            tekiyoTaisyo = "0"
                        End If
                        If joken.NoshiPrint = True Then 'のしを印字するＢＳは印字する
                            noshi = "1"
                        Else
                            noshi = "0"
                        End If

                        For intval = 1 To System.Convert.ToInt64(maisu)

                            Dim b_den_toiawase As String
                            ' Den_toiawase is fetched for each copy using the company, dentype,
                            ' record keys, total count and copy number, over the open connection
                            ' and transaction. A failed lookup rolls back everything written so
                            ' far and returns "NG".
                            Dim sollatecdentoiawase As New DrataVio.Cls_sollatecdentoiawase
                            If sollatecdentoiawase.SearchKey(compcd, dentype_no, niuke.Denno, niuke.den_toroku_dt, niuke.row_no, System.Convert.ToInt64(maisu), intval, con, tx) = False Then
                                prn_rtn = "NG"
                                tx.Rollback()
                                Return prn_rtn
                            End If
                            b_den_toiawase = sollatecdentoiawase.Den_toiawase
                            sollatecdentoiawase.Dispose()

                            ' Same fallbacks as in the 170 to 173 branch: "0" for Denno and
                            ' row_no, and the sentinel date text for den_toroku_dt.
                            Dim K_Denban As String = ""
                            If cmnModule.BlankCheckValue(niuke.Denno, TypeS.Str).ToString = "" Then
                                K_Denban = "0"
                            Else
                                K_Denban = niuke.Denno
                            End If
                            Dim K_RowNo As String = ""
                            If cmnModule.BlankCheckValue(niuke.row_no, TypeS.Str).ToString = "" Then
                                K_RowNo = "0"
                            Else
                                K_RowNo = niuke.row_no
                            End If
                            Dim K_Den_toroku_dt As String = ""
                            If cmnModule.BlankCheckValue(niuke.den_toroku_dt, TypeS.Str).ToString = "" Then
                                K_Den_toroku_dt = "1900/01/01"
                            Else
                                K_Den_toroku_dt = niuke.den_toroku_dt
                            End If

                            ' syorikin is spliced into the SQL unquoted. It is the SQL keyword
                            ' NULL when joken.Daihiki_Amount is empty or Nothing; otherwise it is
                            ' the SqlNum form of the amount, so "3,000" becomes 3000.
                            Dim syorikin As String = "NULL"
                            If joken.Daihiki_Amount = "" Then
                                syorikin = "NULL"
                            Else
                                syorikin = SqlNum(joken.Daihiki_Amount)
                            End If

                            sql = ""
                            sql = "INSERT INTO KronekoB2 " & Microsoft.VisualBasic.vbCrLf
                            ' siwake_cd and Den_toiawase come right after dentype, and the three
                            ' daihiki names and daihiki_amount close the list after
                            ' haso_print_kbn.
                            sql &= "( company_cd, Denno, den_toroku_dt, row_no, dentype, siwake_cd, Den_toiawase, " & Microsoft.VisualBasic.vbCrLf
                            sql &= "ukedt_yy, ukedt_mm, ukedt_dd, print_maisu, print_kogutimaisu, takuhai_print_kbn, " & Microsoft.VisualBasic.vbCrLf
                            sql &= "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, custno_print_kbn, " & Microsoft.VisualBasic.vbCrLf
                            sql &= "soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, nosi_print_kbn,haso_print_kbn, daihiki_Syoname1,daihiki_Syoname2,daihiki_Syoname3,daihiki_amount ) " & Microsoft.VisualBasic.vbCrLf
                            sql &= "VALUES ( '" & SqlStr(compcd) & "', " & SqlNum(K_Denban) & ", '" & SqlStr(K_Den_toroku_dt) & "', " & Microsoft.VisualBasic.vbCrLf
                            sql &= SqlNum(K_RowNo) & ", '" & SqlStr(dentype) & "', '" & SqlStr(bakuzips) & "', '" & SqlStr(b_den_toiawase) & "', " & Microsoft.VisualBasic.vbCrLf
                            sql &= "'" & SqlStr(kiboydate) & "', '" & SqlStr(kibomonth) & "', '" & SqlStr(kiboday) & "', " & maisu.ToString & ", " & Microsoft.VisualBasic.vbCrLf         '印字枚数
                            sql &= intval.ToString & ", '" & takuhaisentaku & "', '" & takuhaisentakusyo & "', " & Microsoft.VisualBasic.vbCrLf        '小口での半分しか使わない　混乱をさけるために４項目にしてある
                            sql &= "'" & uketuketaisyo & "', '" & uketukesiteelement & "', '" & denknouHCTaisyo & "', " & Microsoft.VisualBasic.vbCrLf
                            sql &= "'" & bakuMCTaisyo & "', '" & soryoTaisyo & "', '" & haitaTaisyo & "', " & Microsoft.VisualBasic.vbCrLf
                            sql &= "'" & tekiyoTaisyo & "', '" & noshi & "','0','" & SqlStr(joken.Daihiki_SyoName1) & "','" & SqlStr(joken.Daihiki_SyoName2) & "','" & SqlStr(joken.Daihiki_SyoName3) & "'," & syorikin & "  );"

                            If MySqlInsertTransaction(sql, con, tx, True) = False Then
                                prn_rtn = "NG"
                                tx.Rollback()
                                Return prn_rtn
                            End If
                        Next
                        If id_hassei_flg = False Then tx.Commit()
                        prn_rtn = "ok"

                    Catch ex As Exception
                        tx.Rollback()
                        prn_rtn = ex.Message
                        Return prn_rtn
                    Finally
                        If id_hassei_flg = False Then
                            If con.State = ConnectionState.Open Then con.Close()
                        End If

                    End Try

                    If id_hassei_flg = False Then con.Dispose()


                ' Dentype 234 writes the same KronekoB2 row shape as the previous branch.
                ' siwake_cd and Den_toiawase are left empty, and neither lookup is made.
                Case 234
                    Dim intval As Long = 1
                    Dim id_hassei_flg As Boolean = True '取引内で処理中かのフラグ
                    If con Is Nothing Then '取引内で処理中かのフラグをFalseにする
                        id_hassei_flg = False
                        con = New OleDb.OleDbConnection
                        If MSSSqlConnect(con, True) = False Then Return False
                        Try
                            con.Open()
                        Catch ex As Exception
                            If con.State = ConnectionState.Open Then con.Close()
                            MessageBox.Show("接続に失敗しました。")
                            Return False
                        End Try
                        tx = con.BeginTransaction
                    Else
                    End If
                    Try

                        Dim takuhaisentaku As String
                        Dim takuhaisentakusyo As String
                        Dim uketuketaisyo As String
                        Dim uketukesiteelement As String
                        Dim denknouHCTaisyo As String
                        Dim bakuMCTaisyo As String
                        Dim soryoTaisyo As String
                        Dim haitaTaisyo As String
                        Dim tekiyoTaisyo As String
                        Dim noshi As String
                        Dim kiboydate As String = ""
                        If syohin.kibobi = Convert.ToDateTime("1900/01/01") Or syohin.kibobi = Nothing Then
                            kiboydate = "    "
                        Else
                            kiboydate = Microsoft.VisualBasic.Year(syohin.kibobi.Date).ToString
                        End If

                        If syohin.ukeyy = Nothing Then
                        Else
                            kiboydate = syohin.ukeyy
                        End If

                        If joken.HasouPrint = True Then
                            takuhaisentaku = "1"
                        Else
                            takuhaisentaku = "0"
                        End If
                        If joken.TakuhaiPrinting = cls.Cls_PrintJoken.TakuhaiPrint.TakuhaiPrint Then '起動時から印字ＯＮ
                            takuhaisentakusyo = "1"
                        ElseIf joken.TakuhaiPrinting = cls.Cls_PrintJoken.TakuhaiPrint.NonPrint Then '２回目までは毎回印字ＯＮ
                            takuhaisentakusyo = "2"
                        Else '印字ＯＦＦ
                            takuhaisentakusyo = "3"
                        End If
                        If joken.UketukeNonPrint = True Then '受付非印字
                            uketuketaisyo = "0"
                        Else
                            uketuketaisyo = "1"
                        End If
                        If joken.UketukeSitei = True Then '受付指定有り
                            uketukesiteelement = "1"
                        Else
                            uketukesiteelement = "0"
                        End If
                        If joken.DennoNonPrint = True Then '伝票HC非印字
                            denknouHCTaisyo = "0"
                        Else
                            denknouHCTaisyo = "1"
                        End If
                        If joken.CustNoPrint = True Then '得意先No印字
                            bakuMCTaisyo = "1"
                        Else
                            bakuMCTaisyo = "0"
                        End If
                        If joken.SoryoNonPrint = True Then '送料非印字
                            soryoTaisyo = "0"
                        Else
                            soryoTaisyo = "1"
                        End If
                        If joken.HaitatuNonPrint = True Then '配達希望時間帯非印字
                            haitaTaisyo = "0"
                        Else
                            haitaTaisyo = "1"
                        End If
                        If joken.TekiyoPrint = True Then '摘要印字
                            tekiyoTaisyo = "1"
                        Else
                            tekiyoTaisyo = "0"
                        End If
                        If joken.NoshiPrint = True Then 'のしを印字するＢＳは印字する
                            noshi = "1"
                        Else
                            noshi = "0"
                        End If

                        For intval = 1 To System.Convert.ToInt64(maisu)

                            Dim K_Denban As String = ""
                            If cmnModule.BlankCheckValue(niuke.Denno, TypeS.Str).ToString = "" Then
                                K_Denban = "0"
                            Else
                                K_Denban = niuke.Denno
                            End If
                            Dim K_RowNo As String = ""
                            If cmnModule.BlankCheckValue(niuke.row_no, TypeS.Str).ToString = "" Then
                                K_RowNo = "0"
                            Else
                                K_RowNo = niuke.row_no
                            End If
                            Dim K_Den_toroku_dt As String = ""
                            If cmnModule.BlankCheckValue(niuke.den_toroku_dt, TypeS.Str).ToString = "" Then
                                K_Den_toroku_dt = "1900/01/01"
                            Else
                                K_Den_toroku_dt = niuke.den_toroku_dt
                            End If

                            ' Same NULL-or-number rule for the daihiki amount as in the previous
                            ' branch.
                            Dim syorikin As String = "NULL"
                            If joken.Daihiki_Amount = "" Then
                                syorikin = "NULL"
                            Else
                                syorikin = SqlNum(joken.Daihiki_Amount)
                            End If

                            sql = ""
                            sql = "INSERT INTO KronekoB2 " & Microsoft.VisualBasic.vbCrLf
                            sql &= "( company_cd, Denno, den_toroku_dt, row_no, dentype, siwake_cd, Den_toiawase, " & Microsoft.VisualBasic.vbCrLf
                            sql &= "ukedt_yy, ukedt_mm, ukedt_dd, print_maisu, print_kogutimaisu, takuhai_print_kbn, " & Microsoft.VisualBasic.vbCrLf
                            sql &= "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, custno_print_kbn, " & Microsoft.VisualBasic.vbCrLf
                            sql &= "soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, nosi_print_kbn,haso_print_kbn, daihiki_Syoname1,daihiki_Syoname2,daihiki_Syoname3,daihiki_amount ) " & Microsoft.VisualBasic.vbCrLf
                            sql &= "VALUES ( '" & SqlStr(compcd) & "', " & SqlNum(K_Denban) & ", '" & SqlStr(K_Den_toroku_dt) & "', " & Microsoft.VisualBasic.vbCrLf
                            ' The two '' literals fill siwake_cd and Den_toiawase. This keeps the
                            ' column list identical to the previous branch.
                            sql &= SqlNum(K_RowNo) & ", '" & SqlStr(dentype) & "', '', '', " & Microsoft.VisualBasic.vbCrLf
                            sql &= "'" & SqlStr(kiboydate) & "', '" & SqlStr(kibomonth) & "', '" & SqlStr(kiboday) & "', " & maisu.ToString & ", " & Microsoft.VisualBasic.vbCrLf         '印字枚数
                            sql &= intval.ToString & ", '" & takuhaisentaku & "', '" & takuhaisentakusyo & "', " & Microsoft.VisualBasic.vbCrLf        '小口での半分しか使わない　混乱をさけるために４項目にしてある
                            sql &= "'" & uketuketaisyo & "', '" & uketukesiteelement & "', '" & denknouHCTaisyo & "', " & Microsoft.VisualBasic.vbCrLf
                            sql &= "'" & bakuMCTaisyo & "', '" & soryoTaisyo & "', '" & haitaTaisyo & "', " & Microsoft.VisualBasic.vbCrLf
                            sql &= "'" & tekiyoTaisyo & "', '" & noshi & "','0','" & SqlStr(joken.Daihiki_SyoName1) & "','" & SqlStr(joken.Daihiki_SyoName2) & "','" & SqlStr(joken.Daihiki_SyoName3) & "'," & syorikin & "  );"

                            If MySqlInsertTransaction(sql, con, tx, True) = False Then
                                prn_rtn = "NG"
                                tx.Rollback()
                                Return prn_rtn
                            End If

                        Next
                        If id_hassei_flg = False Then tx.Commit()
                        prn_rtn = "ok"

                    Catch ex As Exception
                        tx.Rollback()
                        prn_rtn = ex.Message
                        Return prn_rtn
                    Finally
                        If id_hassei_flg = False Then
                            If con.State = ConnectionState.Open Then con.Close()
                        End If

                    End Try

                    If id_hassei_flg = False Then con.Dispose()


                ' All other dentypes print a full slip. The shipping-date parts, second and third
                ' product lines, account numbers and names, amounts, category names, size, cool
                ' setting and the bank and dai_ fields go in as DENPRINT properties. The requester
                ' and recipient blocks go in as DenpyoPrint arguments.
                Case Else
                    objDenPrint.yoteinen = hasouyear
                    objDenPrint.yoteituki = hasoumonth
                    objDenPrint.yoteihi = hasouday
                    objDenPrint.yoteij = syohin.kiboyotei_time
                    objDenPrint.hin2 = syohin.hinmei2
                    objDenPrint.kosu2 = syohin.suryo2
                    objDenPrint.soryo = syohin.soryo
                    objDenPrint.denban = syohin.denban
                    objDenPrint.nosi = syohin.nosi
                    objDenPrint.tutis = syohin.tuti
                    objDenPrint.hin3 = syohin.hinmei3
                    objDenPrint.kosu3 = syohin.suryo3
                    objDenPrint.keisyo = niuke.keisyo
                    objDenPrint.kouza = bk
                    objDenPrint.kouza2 = ykname
                    objDenPrint.yubinmeiginame = yutyo
                    objDenPrint.yubinmeiginame2 = ykname2

                    objDenPrint.amount1 = syohin.amount1
                    objDenPrint.amount2 = syohin.amount2
                    objDenPrint.amount3 = syohin.amount3
                    ' totalamount is the value that may have been raised by tax in the tax-added
                    ' case. taxamount is Tesuryo, unlike the 51, 187 and 210 branches, which use
                    ' syohin.taxamount.
                    objDenPrint.totalamount = syohin.totalamount
                    objDenPrint.taxamount = Tesuryo
                    objDenPrint.hin_bun1 = hin_bun1
                    objDenPrint.hin_bun2 = hin_bun2
                    objDenPrint.hin_bun3 = hin_bun3
                    objDenPrint.syohinsize = syohin.yprisize
                    '選択コメント
                    objDenPrint.coolchoice = syohin.coolkbn
                    objDenPrint.bank_yutyo_kbn = bank_yutyo_kbn
                    objDenPrint.yubinaccount_no = yubinaccount_no
                    objDenPrint.bank_kbn = bank_kbn
                    objDenPrint.bank_name = bank_name
                    objDenPrint.bank_siten_name = bank_siten_name
                    objDenPrint.bank_cd = bank_cd
                    objDenPrint.bank_siten_cd = bank_siten_cd
                    objDenPrint.koza_kbn = koza_kbn
                    objDenPrint.bank_koza_no = bank_koza_no

                    objDenPrint.dai_yubin = dai_yubin
                    objDenPrint.dai_add1 = dai_add1
                    objDenPrint.dai_add2 = dai_add2
                    objDenPrint.dai_add3 = dai_add3
                    objDenPrint.dai_tel = dai_tel
                    objDenPrint.dai_name = dai_name
                    objDenPrint.dai_koza_name = dai_koza_name

                    ' The arguments run: requester block, then recipient block, then memo, product
                    ' name, quantity, weight, requested-date parts, lcd, rcd, kikaku and tanka.
                    ' Both zips are the hyphenated buffers. The "0" flag is followed by five empty
                    ' company arguments.
                    prn_rtn = objDenPrint.DenpyoPrint(dentype_no, Yutyou, Ypri, maisu.ToString, x, y, irai.id, irai.name1, iraizipbuf, irai.address1, irai.address2, irai.yagou, irai.tel, niuke.id, niuke.name1, niukezipbuf, niuke.address1, niuke.address2, niuke.yagou, niuke.tel, syohin.memo, syohin.hinmei, syohin.suryo, syohin.juryo, kiboyear, kibomonth, kiboday, syohin.lcd, syohin.rcd, syohin.kikaku, syohin.tanka, "0", "", "", "", "", "", previewflg)
            End Select

        Else

            ' With hasovisi True, the printing branches pass "1". The 210, 52-group and Case Else
            ' calls also carry the company block. The table branches write '1' into CheckFlg or
            ' haso_print_kbn, and the KronekoB2 branches skip records that have no Denno.
            Select Case dentype_no
                Case 51
                    ' The postal account numbers go to kouza and kouza2. The account name yutyo is
                    ' passed in the position that the 210 and 52-group calls use for companyname.
                    objDenPrint.kouza = bk
                    objDenPrint.kouza2 = ykname

                    objDenPrint.denban = syohin.denban
                    objDenPrint.taxamount = cmnModule.BlankCheckValue(syohin.taxamount, TypeS.Num)
                    objDenPrint.SeikyuDt = syohin.seikyudt
                    objDenPrint.siharaiKigen = syohin.siharai_kigen
                    objDenPrint.TuusinRan = syohin.tusinran_comment
                    prn_rtn = objDenPrint.DenpyoPrint(dentype_no, Yutyou, Ypri, maisu.ToString, x, y, niuke.id, niuke.name1, niukezipbuf, niuke.address1, niuke.address2, niuke.yagou, niuke.tel, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", syohin.tanka, "1", "", yutyo, "", "", "", previewflg)

                Case 210
                    objDenPrint.kouza = bk
                    objDenPrint.kouza2 = ykname

                    objDenPrint.denban = syohin.denban
                    objDenPrint.taxamount = cmnModule.BlankCheckValue(syohin.taxamount, TypeS.Num)
                    objDenPrint.SeikyuDt = syohin.seikyudt
                    ' yutyo goes in the fifteenth argument, the slot that Case Else fills with the
                    ' recipient name. The full company block is passed alongside it.
                    prn_rtn = objDenPrint.DenpyoPrint(dentype_no, Yutyou, Ypri, maisu.ToString, x, y, niuke.id, niuke.name1, niukezipbuf, niuke.address1, niuke.address2, niuke.yagou, niuke.tel, "", yutyo, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", syohin.tanka, "1", daihyoname, companyname, zip, address1 & address2, ComTel, previewflg)

                Case 187
                    objDenPrint.kouza = bk
                    objDenPrint.kouza2 = ykname

                    objDenPrint.denban = syohin.denban
                    ' Only ykname2 is passed, in the companyname position. In this branch dentype
                    ' 187 gets no taxamount and no SeikyuDt, unlike in the hasovisi False branch.
                    prn_rtn = objDenPrint.DenpyoPrint(dentype_no, Yutyou, Ypri, maisu.ToString, x, y, niuke.id, niuke.name1, niukezipbuf, niuke.address1, niuke.address2, niuke.yagou, niuke.tel, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", syohin.tanka, "1", "", ykname2, "", "", "", previewflg)

                Case 52, 53, 54, 55, 97, 98, 142

                    objDenPrint.keisyo = niuke.keisyo
                    objDenPrint.OriginalAdd = OriginalAdd
                    objDenPrint.CustBarcodeFlg = CustBarcodeFlg
                    objDenPrint.g_tategaki = YokogakiFlg = False

                    ' Same setup as the False branch for this group, but with "1" and the company
                    ' block. For dentype 52 these company fields are the widened forms built
                    ' above.
                    prn_rtn = objDenPrint.DenpyoPrint(dentype_no, Yutyou, Ypri, maisu.ToString, x, y, niuke.id, niuke.name1, niukezipbuf, niuke.address1, niuke.address2, niuke.yagou, niuke.tel, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", syohin.tanka, "1", daihyoname, companyname, zip, address1 & address2, ComTel, previewflg)

                Case 108, 183, 186, 191, 222, 446

                    ' ZipYuupac is simply the company's two address lines joined together,
                    ' including the trailing space added to address1 for dentype 52. It fills the
                    ' ls_add column.
                    Dim ZipYuupac As String = ""
                    ZipYuupac = address1 & address2

                    Dim id_hassei_flg As Boolean = True '取引内で処理中かのフラグ
                    If con Is Nothing Then '取引内で処理中かのフラグをFalseにする
                        id_hassei_flg = False
                        con = New OleDb.OleDbConnection
                        ' Same connection handling as in the other table branches: a connection is
                        ' opened here only when the caller supplied none.
                        If MSSSqlConnect(con, True) = False Then Return False
                        Try
                            con.Open()
                        Catch ex As Exception
                            If con.State = ConnectionState.Open Then con.Close()
                            MessageBox.Show("接続に失敗しました。")
                            Return False
                        End Try
                        tx = con.BeginTransaction
                    Else
                    End If

                    Try
                        sql = ""
                        Dim S_Maisu As Integer = 2
                        If dentype_no = 183 Or dentype_no = 191 Then
                            S_Maisu = 1
                        End If
                        ' Same copy numbering as in the False branch: rows start at copy 2, or at
                        ' copy 1 for dentypes 183 and 191.
                        For intval = S_Maisu To maisu
                            sql = ""
                            sql = "INSERT INTO PrintKoguti" & Microsoft.VisualBasic.vbCrLf
                            sql &= " (yoteinen ,yoteituki ,yoteihi ,yoteij" & Microsoft.VisualBasic.vbCrLf
                            sql &= " ,hin2 ,kosu2 ,soryo ,denban" & Microsoft.VisualBasic.vbCrLf
                            sql &= " ,nosi ,tutis ,hin3  ,kosu3 ,irai_keisyo" & Microsoft.VisualBasic.vbCrLf
                            sql &= " ,denno ,irai_id ,irai_name1 ,irai_zip" & Microsoft.VisualBasic.vbCrLf
                            sql &= " ,irai_address1 ,irai_address2 ,irai_yagou" & Microsoft.VisualBasic.vbCrLf
                            sql &= " ,irai_tel ,niuke_id ,niuke_name1 ,niuke_zip" & Microsoft.VisualBasic.vbCrLf
                            sql &= " ,niuke_address1 ,niuke_address2 ,niuke_yagou" & Microsoft.VisualBasic.vbCrLf
                            sql &= " ,niuke_tel ,syohin_memo ,syohin_hinmei" & Microsoft.VisualBasic.vbCrLf
                            sql &= " ,syohin_suryo ,syohin_juryo ,ls_yy" & Microsoft.VisualBasic.vbCrLf
                            sql &= " ,ls_mm ,ls_dd ,syohin_lcd ,syohin_rcd" & Microsoft.VisualBasic.vbCrLf
                            sql &= " ,syohin_kikaku ,syohin_tanka ,CheckFlg" & Microsoft.VisualBasic.vbCrLf
                            sql &= " ,ls_daihyo ,ls_comname ,ls_zip" & Microsoft.VisualBasic.vbCrLf
                            sql &= " ,ls_add ,ls_tel ,print_maisu" & Microsoft.VisualBasic.vbCrLf
                            sql &= " ,print_kogutimaisu ,sort_no ,niuke_keisyo)" & Microsoft.VisualBasic.vbCrLf
                            sql &= " VALUES( '" & hasouyear & "','" & hasoumonth & "','" & hasouday & "','" & SqlStr(syohin.kiboyotei_time) & "'," & Microsoft.VisualBasic.vbCrLf
                            sql &= "'" & SqlStr(syohin.hinmei2) & "','" & SqlStr(syohin.suryo2) & "','" & SqlStr(syohin.soryo) & "','" & SqlStr(syohin.denban) & "'," & Microsoft.VisualBasic.vbCrLf
                            sql &= "'" & SqlStr(syohin.nosi) & "','" & SqlStr(syohin.tuti) & "','" & SqlStr(syohin.hinmei3) & "','" & SqlStr(syohin.suryo3) & "','" & SqlStr(irai.keisyo) & "'," & Microsoft.VisualBasic.vbCrLf
                            sql &= "'" & dentype_no.ToString & "','" & SqlStr(irai.id) & "', " & Microsoft.VisualBasic.vbCrLf
                            sql &= "'" & SqlStr(irai.name1) & "' ," & Microsoft.VisualBasic.vbCrLf
                            sql &= "'" & SqlStr(irai.zip) & "', " & Microsoft.VisualBasic.vbCrLf
                            sql &= "'" & SqlStr(irai.address1) & "','" & SqlStr(irai.address2) & "','" & SqlStr(irai.yagou) & "','" & SqlStr(irai.tel) & "','" & SqlStr(niuke.id) & "'," & Microsoft.VisualBasic.vbCrLf
                            sql &= "'" & SqlStr(niuke.name1) & "','" & SqlStr(niuke.zip) & "','" & SqlStr(niuke.address1) & "','" & SqlStr(niuke.address2) & "','" & SqlStr(niuke.yagou) & "', " & Microsoft.VisualBasic.vbCrLf
                            sql &= "'" & SqlStr(niuke.tel) & "','" & SqlStr(syohin.memo) & "','" & SqlStr(syohin.hinmei) & "','" & SqlStr(syohin.suryo) & "','" & SqlStr(syohin.juryo) & "','" & SqlStr(kiboyear) & "', " & Microsoft.VisualBasic.vbCrLf
                            sql &= "'" & SqlStr(kibomonth) & "','" & SqlStr(kiboday) & "','" & SqlStr(syohin.lcd) & "','" & SqlStr(syohin.rcd) & "', " & Microsoft.VisualBasic.vbCrLf
                            sql &= "'" & SqlStr(syohin.kikaku) & "','" & SqlStr(syohin.tanka) & "', " & Microsoft.VisualBasic.vbCrLf
                            ' CheckFlg is '1' here. The ls_ columns carry daihyoname, companyname,
                            ' the company zip with its hyphen removed again, ZipYuupac and ComTel.
                            ' For example, a company zip formatted as "123-4567" is stored as
                            ' "1234567".
                            sql &= "'1', '" & SqlStr(daihyoname) & "', '" & SqlStr(companyname) & "', '" & SqlStr(zip.Replace("-", "")) & "', '" & SqlStr(ZipYuupac) & "', '" & SqlStr(ComTel) & "', '0','" & maisu.ToString & "','" & intval.ToString & "','" & SqlStr(niuke.keisyo) & "');"

                            If MySqlInsertTransaction(sql, con, tx, True) = False Then
                                prn_rtn = "NG"
                                tx.Rollback()
                                Return prn_rtn
                            End If
                        Next
                        ' As in the other table branches, only a transaction opened here is
                        ' committed, and a failure rolls back whichever transaction is in use.
                        If id_hassei_flg = False Then tx.Commit()
                        prn_rtn = "ok"

                    Catch ex As Exception
                        tx.Rollback()
                        prn_rtn = ex.Message
                        Return prn_rtn
                    Finally
                        If id_hassei_flg = False Then
                            If con.State = ConnectionState.Open Then con.Close()
                        End If

                    End Try
                    If id_hassei_flg = False Then con.Dispose()

                Case 170 To 173
                    ' A record with no Denno writes nothing and is treated as success, not as an
                    ' error.
                    If niuke.Denno = Nothing OrElse niuke.Denno = "" Then
                        prn_rtn = "ok"
                    Else
                        Dim intval As Long = 1
                        Dim id_hassei_flg As Boolean = True '取引内で処理中かのフラグ
                        If con Is Nothing Then '取引内で処理中かのフラグをFalseにする
                            id_hassei_flg = False
                            con = New OleDb.OleDbConnection
                            If MSSSqlConnect(con, True) = False Then Return False
                            Try
                                con.Open()
                            Catch ex As Exception
                                If con.State = ConnectionState.Open Then con.Close()
                                MessageBox.Show("接続に失敗しました。")
                                Return False
                            End Try
                            tx = con.BeginTransaction
                        Else
                        End If
                        Try
                            Dim takuhaisentaku As String
                            Dim takuhaisentakusyo As String
                            Dim uketuketaisyo As String
                            Dim uketukesiteelement As String
                            Dim denknouHCTaisyo As String
                            Dim bakuMCTaisyo As String
                            Dim soryoTaisyo As String
                            Dim haitaTaisyo As String
                            Dim tekiyoTaisyo As String
                            Dim noshi As String
                            ' Same four-digit year and ukeyy override as in the False-branch
                            ' version.
                            Dim kiboydate As String = ""
                            If syohin.kibobi = Convert.ToDateTime("1900/01/01") Or syohin.kibobi = Nothing Then
                                kiboydate = "    "
                            Else
                                kiboydate = Microsoft.VisualBasic.Year(syohin.kibobi.Date).ToString
                            End If

                            If syohin.ukeyy = Nothing Then
                            Else
                                kiboydate = syohin.ukeyy
                            End If

                            ' Same flag mapping from joken as in every KronekoB2 branch.
                            If joken.HasouPrint = True Then
                                takuhaisentaku = "1"
                            Else
                                takuhaisentaku = "0"
                            End If
                            If joken.TakuhaiPrinting = cls.Cls_PrintJoken.TakuhaiPrint.TakuhaiPrint Then '起動時から印字ＯＮ
                                takuhaisentakusyo = "1"
                            ElseIf joken.TakuhaiPrinting = cls.Cls_PrintJoken.TakuhaiPrint.NonPrint Then '２回目までは毎回印字ＯＮ
                                takuhaisentakusyo = "2"
                            Else '印字ＯＦＦ
                                takuhaisentakusyo = "3"
                            End If
                            If joken.UketukeNonPrint = True Then '受付非印字
                                uketuketaisyo = "0"
                            Else
                                uketuketaisyo = "1"
                            End If
                            If joken.UketukeSitei = True Then '受付指定有り
                                uketukesiteelement = "1"
                            Else
                                uketukesiteelement = "0"
                            End If
                            If joken.DennoNonPrint = True Then '伝票HC非印字
                                denknouHCTaisyo = "0"
                            Else
                                denknouHCTaisyo = "1"
                            End If
                            If joken.CustNoPrint = True Then '得意先No印字
                                bakuMCTaisyo = "1"
                            Else
                                bakuMCTaisyo = "0"
                            End If
                            If joken.SoryoNonPrint = True Then '送料非印字
                                soryoTaisyo = "0"
                            Else
                                soryoTaisyo = "1"
                            End If
                            If joken.HaitatuNonPrint = True Then '配達希望時間帯非印字
                                haitaTaisyo = "0"
                            Else
                                haitaTaisyo = "1"
                            End If
                            If joken.TekiyoPrint = True Then '摘要印字
                                tekiyoTaisyo = "1"
                            Else
                                tekiyoTaisyo = "0"
                            End If
                            If joken.NoshiPrint = True Then 'のしを印字するＢＳは印字する
                                noshi = "1"
                            Else
                                noshi = "0"
                            End If

                            For intval = 1 To System.Convert.ToInt64(maisu)
                                sql = ""
                                sql = "INSERT INTO KronekoB2 " & Microsoft.VisualBasic.vbCrLf
                                sql &= "( company_cd, Denno, den_toroku_dt, row_no, dentype, " & Microsoft.VisualBasic.vbCrLf
                                sql &= "ukedt_yy, ukedt_mm, ukedt_dd, print_maisu, print_kogutimaisu, takuhai_print_kbn, " & Microsoft.VisualBasic.vbCrLf
                                sql &= "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, custno_print_kbn, " & Microsoft.VisualBasic.vbCrLf
                                sql &= "soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, nosi_print_kbn, haso_print_kbn ) " & Microsoft.VisualBasic.vbCrLf
                                ' This branch uses niuke.Denno, den_toroku_dt and row_no directly,
                                ' without the "0" and sentinel fallbacks of the False branch. An
                                ' empty row_no therefore makes SqlNum throw, and the Catch returns
                                ' the exception message.
                                sql &= "VALUES ( '" & SqlStr(compcd) & "', " & SqlNum(niuke.Denno) & ", '" & SqlStr(niuke.den_toroku_dt) & "', " & Microsoft.VisualBasic.vbCrLf
                                sql &= SqlNum(niuke.row_no) & ", '" & SqlStr(dentype) & "', " & Microsoft.VisualBasic.vbCrLf
                                sql &= "'" & SqlStr(kiboydate) & "', '" & SqlStr(kibomonth) & "', '" & SqlStr(kiboday) & "', " & maisu.ToString & ", " & Microsoft.VisualBasic.vbCrLf         '印字枚数
                                sql &= intval.ToString & ", '" & takuhaisentaku & "', '" & takuhaisentakusyo & "', " & Microsoft.VisualBasic.vbCrLf        '小口での半分しか使わない　混乱をさけるために４項目にしてある
                                sql &= "'" & uketuketaisyo & "', '" & uketukesiteelement & "', '" & denknouHCTaisyo & "', " & Microsoft.VisualBasic.vbCrLf
                                sql &= "'" & bakuMCTaisyo & "', '" & soryoTaisyo & "', '" & haitaTaisyo & "', " & Microsoft.VisualBasic.vbCrLf
                                ' haso_print_kbn is '1' here, the hasovisi counterpart of the '0'
                                ' written by the False branch.
                                sql &= "'" & tekiyoTaisyo & "', '" & noshi & "', '1' );"

                                If MySqlInsertTransaction(sql, con, tx, True) = False Then
                                    prn_rtn = "NG"
                                    tx.Rollback()
                                    Return prn_rtn
                                End If
                            Next
                            If id_hassei_flg = False Then tx.Commit()
                            prn_rtn = "ok"

                        Catch ex As Exception
                            tx.Rollback()
                            prn_rtn = ex.Message
                            Return prn_rtn
                        Finally
                            If id_hassei_flg = False Then
                                If con.State = ConnectionState.Open Then con.Close()
                            End If

                        End Try

                        If id_hassei_flg = False Then con.Dispose()
                    End If

                ' Same as the False-branch version, except for three things: the Denno check, the
                ' key values used directly, and '1' in haso_print_kbn. syorikin is also worked out
                ' once before the loop rather than on every copy.
                Case 143 To 168, 237 To 436
                    If niuke.Denno = Nothing OrElse niuke.Denno = "" Then
                        prn_rtn = "ok"
                    Else
                        Dim intval As Long = 1
                        Dim id_hassei_flg As Boolean = True '取引内で処理中かのフラグ
                        If con Is Nothing Then '取引内で処理中かのフラグをFalseにする
                            id_hassei_flg = False
                            con = New OleDb.OleDbConnection
                            If MSSSqlConnect(con, True) = False Then Return False
                            Try
                                con.Open()
                            Catch ex As Exception
                                If con.State = ConnectionState.Open Then con.Close()
                                MessageBox.Show("接続に失敗しました。")
                                Return False
                            End Try
                            tx = con.BeginTransaction
                        Else
                        End If
                        Try

                            'DRATAVIOテーブルにデータ追加
                            Dim bakuzips As String = ""
                            Dim takuhaisentaku As String
                            Dim takuhaisentakusyo As String
                            Dim uketuketaisyo As String
                            Dim uketukesiteelement As String
                            Dim denknouHCTaisyo As String
                            Dim bakuMCTaisyo As String
                            Dim soryoTaisyo As String
                            Dim haitaTaisyo As String
                            Dim tekiyoTaisyo As String
                            Dim noshi As String

                            'zipゆうぱっく場外対応
                            If niuke.zip <> Nothing Then
                                ' Same siwake lookup as in the False branch; an empty recipient
                                ' zip skips it.
                                Dim kawase_db As New DrataVio.Cls_siwake

                                If kawase_db.SearchKey(niuke.zip, dentype_no, Nothing, Nothing) = True Then
                                    bakuzips = kawase_db.siwake_cd
                                End If
                                kawase_db.Dispose()
                            End If

                            Dim kiboydate As String = ""
                            If syohin.kibobi = Convert.ToDateTime("1900/01/01") Or syohin.kibobi = Nothing Then
                                kiboydate = "    "
                            Else
                                kiboydate = Microsoft.VisualBasic.Year(syohin.kibobi.Date).ToString
                            End If

                            If syohin.ukeyy = Nothing Then
                            Else
                                kiboydate = syohin.ukeyy
                            End If

                            If joken.HasouPrint = True Then
                                takuhaisentaku = "1"
                            Else
                                takuhaisentaku = "0"
                            End If
                            If joken.TakuhaiPrinting = cls.Cls_PrintJoken.TakuhaiPrint.TakuhaiPrint Then '起動時から印字ＯＮ
                                takuhaisentakusyo = "1"
                            ElseIf joken.TakuhaiPrinting = cls.Cls_PrintJoken.TakuhaiPrint.NonPrint Then '２回目までは毎回印字ＯＮ
                                takuhaisentakusyo = "2"
                            Else '印字ＯＦＦ
                                takuhaisentakusyo = "3"
                            End If
                            If joken.UketukeNonPrint = True Then '受付非印字
                                uketuketaisyo = "0"
                            Else
                                uketuketaisyo = "1"
                            End If
                            If joken.UketukeSitei = True Then '受付指定有り
                                uketukesiteelement = "1"
                            Else
                                uketukesiteelement = "0"
                            End If
                            If joken.DennoNonPrint = True Then '伝票HC非印字
                                denknouHCTaisyo = "0"
                            Else
                                denknouHCTaisyo = "1"
                            End If
                            If joken.CustNoPrint = True Then '得意先No印字
                                bakuMCTaisyo = "1"
                            Else
                                bakuMCTaisyo = "0"
                            End If
                            If joken.SoryoNonPrint = True Then '送料非印字
                                soryoTaisyo = "0"
                            Else
                                soryoTaisyo = "1"
                            End If
                            If joken.HaitatuNonPrint = True Then '配達希望時間帯非印字
                                haitaTaisyo = "0"
                            Else
                                haitaTaisyo = "1"
                            End If
                            If joken.TekiyoPrint = True Then '摘要印字
                                tekiyoTaisyo = "1"
                            Else
                                tekiyoTaisyo = "0"
                            End If
                            If joken.NoshiPrint = True Then 'のしを印字するＢＳは印字する
                                noshi = "1"
                            Else
                                noshi = "0"
                            End If

                            Dim syorikin As String = "NULL"
                            If joken.Daihiki_Amount = "" Then
                                syorikin = "NULL"
                            Else
                                syorikin = SqlNum(joken.Daihiki_Amount)
                            End If

                            For intval = 1 To System.Convert.ToInt64(maisu)

                                Dim b_den_toiawase As String
                                Dim sollatecdentoiawase As New DrataVio.Cls_sollatecdentoiawase
                                ' The Den_toiawase lookup runs for each copy exactly as in the
                                ' False branch, and a failure rolls back everything written and
                                ' returns "NG".
                                If sollatecdentoiawase.SearchKey(compcd, dentype_no, niuke.Denno, niuke.den_toroku_dt, niuke.row_no, System.Convert.ToInt64(maisu), intval, con, tx) = False Then
                                    prn_rtn = "NG"
                                    tx.Rollback()
                                    Return prn_rtn
                                End If
                                b_den_toiawase = sollatecdentoiawase.Den_toiawase
                                sollatecdentoiawase.Dispose()

                                sql = ""
                                sql = "INSERT INTO KronekoB2 " & Microsoft.VisualBasic.vbCrLf
                                sql &= "( company_cd, Denno, den_toroku_dt, row_no, dentype, siwake_cd, Den_toiawase, " & Microsoft.VisualBasic.vbCrLf
                                sql &= "ukedt_yy, ukedt_mm, ukedt_dd, print_maisu, print_kogutimaisu, takuhai_print_kbn, " & Microsoft.VisualBasic.vbCrLf
                                sql &= "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, custno_print_kbn, " & Microsoft.VisualBasic.vbCrLf
                                sql &= "soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, nosi_print_kbn, haso_print_kbn, daihiki_Syoname1,daihiki_Syoname2,daihiki_Syoname3,daihiki_amount ) " & Microsoft.VisualBasic.vbCrLf
                                sql &= "VALUES ( '" & SqlStr(compcd) & "', " & SqlNum(niuke.Denno) & ", '" & SqlStr(niuke.den_toroku_dt) & "', " & Microsoft.VisualBasic.vbCrLf
                                sql &= SqlNum(niuke.row_no) & ", '" & SqlStr(dentype) & "', '" & SqlStr(bakuzips) & "', '" & SqlStr(b_den_toiawase) & "', " & Microsoft.VisualBasic.vbCrLf
                                sql &= "'" & SqlStr(kiboydate) & "', '" & SqlStr(kibomonth) & "', '" & SqlStr(kiboday) & "', " & maisu.ToString & ", " & Microsoft.VisualBasic.vbCrLf         '印字枚数
                                sql &= intval.ToString & ", '" & takuhaisentaku & "', '" & takuhaisentakusyo & "', " & Microsoft.VisualBasic.vbCrLf        '小口での半分しか使わない　混乱をさけるために４項目にしてある
                                sql &= "'" & uketuketaisyo & "', '" & uketukesiteelement & "', '" & denknouHCTaisyo & "', " & Microsoft.VisualBasic.vbCrLf
                                sql &= "'" & bakuMCTaisyo & "', '" & soryoTaisyo & "', '" & haitaTaisyo & "', " & Microsoft.VisualBasic.vbCrLf
                                sql &= "'" & tekiyoTaisyo & "', '" & noshi & "', '1','" & SqlStr(joken.Daihiki_SyoName1) & "','" & SqlStr(joken.Daihiki_SyoName2) & "','" & SqlStr(joken.Daihiki_SyoName3) & "'," & syorikin & " );"

                                ' A failed insert rolls back the whole transaction, including any
                                ' rows written for earlier copies, and returns "NG".
                                If MySqlInsertTransaction(sql, con, tx, True) = False Then
                                    prn_rtn = "NG"
                                    tx.Rollback()
                                    Return prn_rtn
                                End If

                            Next
                            If id_hassei_flg = False Then tx.Commit()
                            prn_rtn = "ok"

                        Catch ex As Exception
                            tx.Rollback()
                            prn_rtn = ex.Message
                            Return prn_rtn
                        Finally
                            If id_hassei_flg = False Then
                                If con.State = ConnectionState.Open Then con.Close()
                            End If

                        End Try

                        If id_hassei_flg = False Then con.Dispose()
                    End If

                ' Dentype 234 with hasovisi: it skips records without a Denno, uses the keys
                ' directly and writes empty siwake_cd and Den_toiawase values.
                Case 234
                    If niuke.Denno = Nothing OrElse niuke.Denno = "" Then
                        prn_rtn = "ok"
                    Else
                        Dim intval As Long = 1
                        Dim id_hassei_flg As Boolean = True '取引内で処理中かのフラグ
                        If con Is Nothing Then '取引内で処理中かのフラグをFalseにする
                            id_hassei_flg = False
                            con = New OleDb.OleDbConnection
                            If MSSSqlConnect(con, True) = False Then Return False
                            Try
                                con.Open()
                            Catch ex As Exception
                                If con.State = ConnectionState.Open Then con.Close()
                                MessageBox.Show("接続に失敗しました。")
                                Return False
                            End Try
                            tx = con.BeginTransaction
                        Else
                        End If
                        Try
                            Dim takuhaisentaku As String
                            Dim takuhaisentakusyo As String
                            Dim uketuketaisyo As String
                            Dim uketukesiteelement As String
                            Dim denknouHCTaisyo As String
                            Dim bakuMCTaisyo As String
                            Dim soryoTaisyo As String
                            Dim haitaTaisyo As String
                            Dim tekiyoTaisyo As String
                            Dim noshi As String
                            Dim kiboydate As String = ""
                            If syohin.kibobi = Convert.ToDateTime("1900/01/01") Or syohin.kibobi = Nothing Then
                                kiboydate = "    "
                            Else
                                kiboydate = Microsoft.VisualBasic.Year(syohin.kibobi.Date).ToString
                            End If

                            If syohin.ukeyy = Nothing Then
                            Else
                                kiboydate = syohin.ukeyy
                            End If

                            If joken.HasouPrint = True Then
                                takuhaisentaku = "1"
                            Else
                                takuhaisentaku = "0"
                            End If
                            If joken.TakuhaiPrinting = cls.Cls_PrintJoken.TakuhaiPrint.TakuhaiPrint Then '起動時から印字ＯＮ
                                takuhaisentakusyo = "1"
                            ElseIf joken.TakuhaiPrinting = cls.Cls_PrintJoken.TakuhaiPrint.NonPrint Then '２回目までは毎回印字ＯＮ
                                takuhaisentakusyo = "2"
                            Else '印字ＯＦＦ
                                takuhaisentakusyo = "3"
                            End If
                            If joken.UketukeNonPrint = True Then '受付非印字
                                uketuketaisyo = "0"
                            Else
                                uketuketaisyo = "1"
                            End If
                            If joken.UketukeSitei = True Then '受付指定有り
                                uketukesiteelement = "1"
                            Else
                                uketukesiteelement = "0"
                            End If
                            If joken.DennoNonPrint = True Then '伝票HC非印字
                                denknouHCTaisyo = "0"
                            Else
                                denknouHCTaisyo = "1"
                            End If
                            If joken.CustNoPrint = True Then '得意先No印字
                                bakuMCTaisyo = "1"
                            Else
                                bakuMCTaisyo = "0"
                            End If
                            If joken.SoryoNonPrint = True Then '送料非印字
                                soryoTaisyo = "0"
                            Else
                                soryoTaisyo = "1"
                            End If
                            If joken.HaitatuNonPrint = True Then '配達希望時間帯非印字
                                haitaTaisyo = "0"
                            Else
                                haitaTaisyo = "1"
                            End If
                            If joken.TekiyoPrint = True Then '摘要印字
                                tekiyoTaisyo = "1"
                            Else
                                tekiyoTaisyo = "0"
                            End If
                            If joken.NoshiPrint = True Then 'のしを印字するＢＳは印字する
                                noshi = "1"
                            Else
                                noshi = "0"
                            End If

                            Dim syorikin As String = "NULL"
                            If joken.Daihiki_Amount = "" Then
                                syorikin = "NULL"
                            Else
                                syorikin = SqlNum(joken.Daihiki_Amount)
                            End If

                            For intval = 1 To System.Convert.ToInt64(maisu)
                                sql = ""
                                sql = "INSERT INTO KronekoB2 " & Microsoft.VisualBasic.vbCrLf
                                sql &= "( company_cd, Denno, den_toroku_dt, row_no, dentype, siwake_cd, Den_toiawase, " & Microsoft.VisualBasic.vbCrLf
                                sql &= "ukedt_yy, ukedt_mm, ukedt_dd, print_maisu, print_kogutimaisu, takuhai_print_kbn, " & Microsoft.VisualBasic.vbCrLf
                                sql &= "irai_print_kbn, ukedt_print_kbn, ukedt_sitei_kbn, ukeno_print_kbn, custno_print_kbn, " & Microsoft.VisualBasic.vbCrLf
                                sql &= "soryo_print_kbn, haitatu_print_kbn, tekiyo_print_kbn, nosi_print_kbn, haso_print_kbn, daihiki_Syoname1,daihiki_Syoname2,daihiki_Syoname3,daihiki_amount ) " & Microsoft.VisualBasic.vbCrLf
                                sql &= "VALUES ( '" & SqlStr(compcd) & "', " & SqlNum(niuke.Denno) & ", '" & SqlStr(niuke.den_toroku_dt) & "', " & Microsoft.VisualBasic.vbCrLf
                                ' The two '' literals fill siwake_cd and Den_toiawase, as in the
                                ' False-branch version.
                                sql &= SqlNum(niuke.row_no) & ", '" & SqlStr(dentype) & "', '', '', " & Microsoft.VisualBasic.vbCrLf
                                sql &= "'" & SqlStr(kiboydate) & "', '" & SqlStr(kibomonth) & "', '" & SqlStr(kiboday) & "', " & maisu.ToString & ", " & Microsoft.VisualBasic.vbCrLf         '印字枚数
                                sql &= intval.ToString & ", '" & takuhaisentaku & "', '" & takuhaisentakusyo & "', " & Microsoft.VisualBasic.vbCrLf        '小口での半分しか使わない　混乱をさけるために４項目にしてある
                                sql &= "'" & uketuketaisyo & "', '" & uketukesiteelement & "', '" & denknouHCTaisyo & "', " & Microsoft.VisualBasic.vbCrLf
                                sql &= "'" & bakuMCTaisyo & "', '" & soryoTaisyo & "', '" & haitaTaisyo & "', " & Microsoft.VisualBasic.vbCrLf
                                sql &= "'" & tekiyoTaisyo & "', '" & noshi & "', '1','" & SqlStr(joken.Daihiki_SyoName1) & "','" & SqlStr(joken.Daihiki_SyoName2) & "','" & SqlStr(joken.Daihiki_SyoName3) & "'," & syorikin & " );"

                                If MySqlInsertTransaction(sql, con, tx, True) = False Then
                                    prn_rtn = "NG"
                                    tx.Rollback()
                                    Return prn_rtn
                                End If
                            Next
                            If id_hassei_flg = False Then tx.Commit()
                            prn_rtn = "ok"

                        Catch ex As Exception
                            tx.Rollback()
                            prn_rtn = ex.Message
                            Return prn_rtn
                        Finally
                            If id_hassei_flg = False Then
                                If con.State = ConnectionState.Open Then con.Close()
                            End If

                        End Try

                        If id_hassei_flg = False Then con.Dispose()
                    End If

                ' Same property setup as the False-branch Case Else, plus the three
                ' ComName_BETUMEI values. DenpyoPrint also gets "1" followed by daihyoname,
                ' companyname, the hyphenated company zip, the joined address and ComTel.
                Case Else
                    objDenPrint.yoteinen = hasouyear
                    objDenPrint.yoteituki = hasoumonth
                    objDenPrint.yoteihi = hasouday
                    objDenPrint.yoteij = syohin.kiboyotei_time
                    objDenPrint.hin2 = syohin.hinmei2
                    objDenPrint.kosu2 = syohin.suryo2
                    objDenPrint.soryo = syohin.soryo
                    objDenPrint.denban = syohin.denban
                    objDenPrint.nosi = syohin.nosi
                    objDenPrint.tutis = syohin.tuti
                    objDenPrint.hin3 = syohin.hinmei3
                    objDenPrint.kosu3 = syohin.suryo3
                    objDenPrint.keisyo = niuke.keisyo
                    objDenPrint.kouza = bk
                    objDenPrint.yubinmeiginame = yutyo
                    objDenPrint.kouza2 = ykname
                    objDenPrint.yubinmeiginame2 = ykname2
                    objDenPrint.amount1 = syohin.amount1
                    objDenPrint.amount2 = syohin.amount2
                    objDenPrint.amount3 = syohin.amount3
                    objDenPrint.hin_bun1 = hin_bun1
                    objDenPrint.hin_bun2 = hin_bun2
                    objDenPrint.hin_bun3 = hin_bun3
                    objDenPrint.syohinsize = syohin.yprisize
                    objDenPrint.totalamount = syohin.totalamount
                    objDenPrint.taxamount = Tesuryo
                    objDenPrint.coolchoice = syohin.coolkbn
                    objDenPrint.ComName_BETUMEI1 = Betsumei1
                    objDenPrint.ComName_BETUMEI2 = Betsumei2
                    objDenPrint.ComName_BETUMEI3 = Betsumei3
                    objDenPrint.bank_yutyo_kbn = bank_yutyo_kbn
                    objDenPrint.yubinaccount_no = yubinaccount_no
                    objDenPrint.bank_kbn = bank_kbn
                    objDenPrint.bank_name = bank_name
                    objDenPrint.bank_siten_name = bank_siten_name
                    objDenPrint.bank_cd = bank_cd
                    objDenPrint.bank_siten_cd = bank_siten_cd
                    objDenPrint.koza_kbn = koza_kbn
                    objDenPrint.bank_koza_no = bank_koza_no

                    objDenPrint.dai_yubin = dai_yubin
                    objDenPrint.dai_add1 = dai_add1
                    objDenPrint.dai_add2 = dai_add2
                    objDenPrint.dai_add3 = dai_add3
                    objDenPrint.dai_tel = dai_tel
                    objDenPrint.dai_name = dai_name
                    objDenPrint.dai_koza_name = dai_koza_name

                    prn_rtn = objDenPrint.DenpyoPrint(dentype_no, Yutyou, Ypri, maisu.ToString, x, y, irai.id, irai.name1, iraizipbuf, irai.address1, irai.address2, irai.yagou, irai.tel, niuke.id, niuke.name1, niukezipbuf, niuke.address1, niuke.address2, niuke.yagou, niuke.tel, syohin.memo, syohin.hinmei, syohin.suryo, syohin.juryo, kiboyear, kibomonth, kiboday, syohin.lcd, syohin.rcd, syohin.kikaku, syohin.tanka, "1", daihyoname, companyname, zip, address1 & address2, ComTel, previewflg)

            End Select

        End If

        ' prd_PRD is read before Dispose is called. The table-writing branches also reach this
        ' point, even though they made no DenpyoPrint call.
        If FixmodeFlg = True Then
            PrintSampledata = objDenPrint.prd_PRD
        End If
        objDenPrint.Dispose()        'FIX書き込み用プリンタドキュメントを渡す
        ' prn_rtn arrives here either as "ok" from a table branch or as DenpyoPrint's return
        ' value.
        Return prn_rtn

    End Function

    ''' <summary>
    ''' Prepares a value for placing between single quotes in SQL text by doubling each quote, so
    ''' it's becomes it''s. Nothing becomes "". It does not add the surrounding quotes; every caller
    ''' writes those itself.
    ''' </summary>
    Private Function SqlStr(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Parses the text with NumberStyles.Number and the invariant culture, which accept surrounding
    ''' spaces, a sign, thousands commas and a decimal point. It then writes the Decimal back in
    ''' invariant form, so " 1,234.50 " becomes "1234.50". Empty text throws FormatException and
    ''' Nothing throws ArgumentNullException, which the Catch blocks in the insert branches turn
    ''' into a rollback.
    ''' </summary>
    Private Function SqlNum(ByVal value As String) As String
        Return Decimal.Parse(value, System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function
End Module
