' Shows the details of one slip line and opens a carrier tracking page in an embedded browser,
' with the line's inquiry number filled in. On load, ue_query reads the line chosen by il_no,
' idt_uketuke and il_row into the text boxes and passes its carrier code and slip type to
' ValueSet, which navigates WebBrowser1. ue_todokeQuery then lists the slip's other lines in
' fps_list. Each time a page finishes loading, WebBrowser1_DocumentCompleted uses the shared gyo,
' dentype and submitbtn fields: the first load fills and submits the page's form, and later loads
' are treated as result pages. Clicking a list button switches il_row and reruns both queries.
Imports System.Data.SqlClient
Imports cmn.NtCommon
Imports cmn.NtCommon.cX
Imports ExTextBoxs
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports HtmlAgilityPack
Imports cmn
Imports System.Runtime.InteropServices
Imports GrapeCity.Win.MultiRow

Public Class Frm_tuiseki
    Implements cls.If_plugin

    ''' <summary>
    ''' Carrier code of the current line, taken from the dentype table's gyosya_cd column; it picks
    ''' the page ValueSet opens and the form fields DocumentCompleted fills.
    ''' </summary>
    Dim gyo As String = ""
    ''' <summary>
    ''' Slip type of the current line; for carrier codes "10" and "2" it separates types 118 and 140
    ''' from all others.
    ''' </summary>
    Dim dentype As String = ""
    ''' <summary>
    ''' Key of the line to show; the caller sets it before the form loads, because Load runs both
    ''' queries from these public fields. il_row starts at 1.
    ''' </summary>
    Public il_no As Long
    Public idt_uketuke As DateTime
    Public il_row As Long = 1
    ''' <summary>
    ''' Filled by GetSelectionColor in Load and used as the list's selection colors.
    ''' </summary>
    Dim gs_selectforecolor As Color = New Color
    Dim gs_selectbackcolor As Color = New Color
    ''' <summary>
    ''' False after each navigation started by ValueSet and True once the search form has been
    ''' filled, so the next completed page is handled as a result page rather than filled again.
    ''' </summary>
    Dim submitbtn As Boolean = False

    Private Sub Frm_tuiseki_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Window resizing by GcResize1 follows the global zoom setting.
        If (ClsGloval.gs_zoom = True) Then
            GcResize1.AllowResize = True
        Else
            GcResize1.AllowResize = False
        End If

        Me.WindowState = FormWindowState.Maximized

        '選択色情報取得
        GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        fps_list.SelectionStyle = SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        ' GroupBox2 is hidden when ClsGloval.ClsUnit.Seikyu is False.
        If (ClsGloval.ClsUnit.Seikyu = False) Then
            GroupBox2.Visible = False
        End If

        ' ue_query runs first because it also starts the browser navigation; the list then shows
        ' every other line of the same slip.
        ue_query()
        ue_todokeQuery()

    End Sub

    ''' <summary>
    ''' Resets all detail boxes before each query. Quantity, unit price and amount boxes get "0"
    ''' rather than blank, so they read 0 when no row is found.
    ''' </summary>
    Private Sub InitialSetup()

        txt_den_toiawase.Text = ""
        txt_den_toroku_dt.Text = ""
        txt_denno.Text = ""
        txt_hasou_dt.Text = ""
        txt_irai_add1.Text = ""
        txt_irai_add2.Text = ""
        txt_irai_name.Text = ""
        txt_irai_tel.Text = ""
        txt_kibo_dt.Text = ""
        txt_kibo_jikan.Text = ""
        txt_noshi.Text = ""
        txt_nyukin_dt.Text = ""
        txt_nyukin_hoho.Text = ""
        txt_nyukin_jokyo.Text = ""
        txt_okuri.Text = ""
        txt_print_dt.Text = ""
        txt_soryo.Text = ""
        txt_syoamount1.Text = "0"
        txt_syoamount2.Text = "0"
        txt_syoamount3.Text = "0"
        txt_syoname1.Text = ""
        txt_syoname2.Text = ""
        txt_syoname3.Text = ""
        txt_syosu1.Text = "0"
        txt_syosu2.Text = "0"
        txt_syosu3.Text = "0"
        txt_syotanka1.Text = "0"
        txt_syotanka2.Text = "0"
        txt_syotanka3.Text = "0"
        txt_tekiyo.Text = ""
        txt_todoke_add1.Text = ""
        txt_todoke_add2.Text = ""
        txt_todoke_name.Text = ""
        txt_todoke_tel.Text = ""


    End Sub

    ''' <summary>
    ''' Loads one slip line into the detail boxes, then hands its carrier code and slip type to
    ''' ValueSet to open the tracking page.
    ''' </summary>
    Private Sub ue_query()

        InitialSetup()

        Dim sql As String = "" '// SQL文
        Dim ds As New DataSet '// データセット
        '伝票データ取得
        sql = " SELECT Print_status.Kanri_no,   "
        sql += " Print_status.den_toiawase,   "
        sql += " Print_status.print_dt,   "
        sql += " Buy.Denno, Buy.den_toroku_dt, Buy.company_cd, Buy.Customer_name as irai_name, Buy_detail.Customer_name as todoke_name, " & vbCrLf
        sql += " Buy_detail.syohin_id1, Buy_detail.Syohin_su1, Buy_detail.hasou_dt, Buy_detail.syohin_name1, Buy_detail.row_no, " & vbCrLf
        sql += " Buy_detail.syohin_id2, Buy_detail.Syohin_su2, Buy_detail.syohin_id3, Buy_detail.Syohin_su3, " & vbCrLf
        sql += " Buy_detail.syohin_name2, Buy_detail.syohin_name3, Buy.Customer_kana as irai_kana, " & vbCrLf
        sql += " Buy_detail.Customer_kana as todoke_kana, buy_detail.haitatsu_kibo_dt, Buy.biko, " & vbCrLf
        sql += " buy.customer_add1 irai_add1, buy.customer_add2 irai_add2, buy_detail.customer_add1 todoke_add1, buy_detail.customer_add2 todoke_add2,  " & vbCrLf
        sql += " buy_detail.sort_no, buy.seikyu_no, buy.seikyu_reg_dt, buy_detail.kibo_jikan, "
        sql += " buy.customer_tel irai_tel, buy_detail.customer_tel todoke_tel, "
        sql += " buy_detail.print_flg, buy.seikyu_print_flg, buy_detail.print_su, " & vbCrLf
        sql += " (select Customer.Customer_name from Customer where Customer.Customer_id = Buy.seikyu_cd and Customer.company_cd = Buy.company_cd) as seikyu_name, " & vbCrLf
        sql += " (Select denname from dentype Where company_cd = buy_detail.company_cd and buy_detail.dentype = dentype.dentype ) den_name, buy_detail.tekiyo_cd, Buy.seikyu_cd , "
        sql += " (Select gyosya_cd from dentype Where company_cd = buy_detail.company_cd and buy_detail.dentype = dentype.dentype ) gyosya , "
        sql += " t_seikyu.nyukin_cd, buy_detail.soryo, buy_detail.dentype, "
        sql += " t_seikyu.nyukin_dt, buy_detail.syohin_amount1, buy_detail.syohin_tanka1, "
        sql += " m_noshi.noshi_name, buy_detail.syohin_amount2, buy_detail.syohin_tanka2,  "
        sql += " nyukin.nyukin_name, buy_detail.syohin_amount3, buy_detail.syohin_tanka3,  "
        sql += " t_seikyu.nyukin_kakutei_flg"
        sql += " FROM Buy LEFT OUTER JOIN t_seikyu ON Buy.company_cd = t_seikyu.company_cd AND Buy.seikyu_no = t_seikyu.seikyu_no AND Buy.seikyu_reg_dt = t_seikyu.seikyu_reg_dt "
        sql += " left outer join nyukin ON t_seikyu.company_cd = nyukin.company_cd AND t_seikyu.nyukin_cd = nyukin.nyukin_cd, "
        sql += " Buy_detail LEFT OUTER JOIN m_noshi ON Buy_detail.nosi = m_noshi.noshi_cd AND Buy_detail.company_cd = m_noshi.company_cd,   "
        sql += " Print_status "
        sql += "  WHERE ( Buy_detail.Denno = Buy.Denno ) and  "
        sql += " ( Buy_detail.den_toroku_dt = Buy.den_toroku_dt ) and  "
        sql += " ( Buy_detail.company_cd = Buy.company_cd ) and  "
        sql += " ( Print_status.Denno = Buy_detail.Denno ) and  "
        sql += " ( Print_status.den_toroku_dt = Buy_detail.den_toroku_dt ) and  "
        sql += " ( Print_status.row_no = Buy_detail.row_no ) and  "
        sql += " ( Print_status.company_cd = Buy_detail.company_cd ) and "
        ' Filters to the chosen line. The date is sent as yyyy/MM/dd and quotes in the company
        ' code are doubled, so a code of O'K becomes 'O''K'.
        sql += " ( buy_detail.denno = " & il_no.ToString & " ) and "
        sql += " ( buy_detail.den_toroku_dt = '" & (idt_uketuke.ToString("yyyy/MM/dd")) & "' ) and "
        sql += " ( buy_detail.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) and "
        sql += " ( buy_detail.row_no = " & il_row.ToString & " ) "

        ' If MySqlSelect reports failure, the boxes stay as InitialSetup left them and no page is
        ' opened.
        If Not (MySqlSelect(sql, ds, True)) Then
            Exit Sub
        End If
        Dim row As DataRow

        ' Normally one row comes back. With several, the last row's values remain. With none, the
        ' boxes stay blank and gyo and dentype keep their earlier values for ValueSet.
        For Each row In ds.Tables(0).Rows
            Me.txt_den_toiawase.Text = row("Den_toiawase").ToString
            Me.txt_den_toroku_dt.Text = Convert.ToDateTime(row("den_toroku_dt")).ToString("yyyy/MM/dd")
            ' Slip number 123 shows as 000123.
            Me.txt_denno.Text = row("denno").ToString.PadLeft(6, "0"c)
            ' A null date gives "" from ToString, so Convert.ToDateTime, which would throw on
            ' DBNull, is reached only for real values.
            If Not (row("hasou_dt").ToString = Nothing) Then
                If Not (row("hasou_dt").ToString = "") Then
                    Me.txt_hasou_dt.Text = Convert.ToDateTime(row("hasou_dt")).ToString("yyyy/MM/dd")
                End If
            End If
            Me.txt_irai_add1.Text = row("irai_add1").ToString
            Me.txt_irai_add2.Text = row("irai_add2").ToString
            Me.txt_irai_name.Text = row("irai_name").ToString
            Me.txt_irai_tel.Text = row("irai_tel").ToString
            If Not (row("haitatsu_kibo_dt").ToString = Nothing) Then
                If Not (row("haitatsu_kibo_dt").ToString = "") Then
                    Me.txt_kibo_dt.Text = Convert.ToDateTime(row("haitatsu_kibo_dt")).ToString("yyyy/MM/dd")
                End If
            End If
            Me.txt_kibo_jikan.Text = row("kibo_jikan").ToString
            Me.txt_noshi.Text = row("noshi_name").ToString
            If Not (row("nyukin_dt").ToString = Nothing) Then
                If Not (row("nyukin_dt").ToString = "") Then
                    Me.txt_nyukin_dt.Text = Convert.ToDateTime(row("nyukin_dt")).ToString("yyyy/MM/dd")
                End If
            End If
            Me.txt_nyukin_hoho.Text = row("nyukin_name").ToString
            ' Payment confirmation flag: "0" shows as not yet paid and "1" as paid. Any other
            ' value, including null when no billing row joined, leaves the box empty.
            Select Case row("nyukin_kakutei_flg").ToString
                Case "0"
                    Me.txt_nyukin_jokyo.Text = "未入金"
                Case "1"
                    Me.txt_nyukin_jokyo.Text = "入金済"
                Case Else
                    Me.txt_nyukin_jokyo.Text = ""
            End Select
            Me.txt_okuri.Text = row("den_name").ToString
            If Not (row("print_dt").ToString = Nothing) Then
                If Not (row("print_dt").ToString = "") Then
                    Me.txt_print_dt.Text = Convert.ToDateTime(row("print_dt")).ToString("yyyy/MM/dd HH:mm:ss")
                End If
            End If
            ' Convert.ToInt64 throws on DBNull or non-numeric text, and the box then falls back to
            ' "0". A value of 1234567 shows as 1,234,567. The same pattern repeats for every
            ' quantity, unit price and amount below.
            Try
                Me.txt_soryo.Text = Convert.ToInt64(row("soryo")).ToString("#,##0")
            Catch ex As Exception
                Me.txt_soryo.Text = "0"
            End Try
            Try
                Me.txt_syoamount1.Text = Convert.ToInt64(row("syohin_amount1")).ToString("#,##0")
            Catch ex As Exception
                Me.txt_syoamount1.Text = "0"
            End Try
            Try
                Me.txt_syoamount2.Text = Convert.ToInt64(row("syohin_amount2")).ToString("#,##0")
            Catch ex As Exception
                Me.txt_syoamount2.Text = "0"
            End Try
            Try
                Me.txt_syoamount3.Text = Convert.ToInt64(row("syohin_amount3")).ToString("#,##0")
            Catch ex As Exception
                Me.txt_syoamount3.Text = "0"
            End Try
            Me.txt_syoname1.Text = row("syohin_name1").ToString
            Me.txt_syoname2.Text = row("syohin_name2").ToString
            Me.txt_syoname3.Text = row("syohin_name3").ToString
            Try
                Me.txt_syosu1.Text = Convert.ToInt64(row("Syohin_su1")).ToString("#,##0")
            Catch ex As Exception
                Me.txt_syosu1.Text = "0"
            End Try
            Try
                Me.txt_syosu2.Text = Convert.ToInt64(row("Syohin_su2")).ToString("#,##0")
            Catch ex As Exception
                Me.txt_syosu2.Text = "0"
            End Try
            Try
                Me.txt_syosu3.Text = Convert.ToInt64(row("Syohin_su3")).ToString("#,##0")
            Catch ex As Exception
                Me.txt_syosu3.Text = "0"
            End Try
            Try
                Me.txt_syotanka1.Text = Convert.ToInt64(row("syohin_tanka1")).ToString("#,##0")
            Catch ex As Exception
                Me.txt_syotanka1.Text = "0"
            End Try
            Try
                Me.txt_syotanka2.Text = Convert.ToInt64(row("syohin_tanka2")).ToString("#,##0")
            Catch ex As Exception
                Me.txt_syotanka2.Text = "0"
            End Try
            Try
                Me.txt_syotanka3.Text = Convert.ToInt64(row("syohin_tanka3")).ToString("#,##0")
            Catch ex As Exception
                Me.txt_syotanka3.Text = "0"
            End Try
            Me.txt_tekiyo.Text = row("tekiyo_cd").ToString
            Me.txt_todoke_add1.Text = row("todoke_add1").ToString
            Me.txt_todoke_add2.Text = row("todoke_add2").ToString
            Me.txt_todoke_name.Text = row("todoke_name").ToString
            Me.txt_todoke_tel.Text = row("todoke_tel").ToString
            ' Kept in the fields so ValueSet and DocumentCompleted can use them after the dataset
            ' is disposed.
            gyo = row("gyosya").ToString
            dentype = row("dentype").ToString
        Next

        ds.Dispose()

        ' Focuses and selects the inquiry number so it can be copied straight away.
        txt_den_toiawase.Select()
        txt_den_toiawase.SelectAll()

        Call ValueSet(gyo, dentype)

    End Sub

    ''' <summary>
    ''' Lists the slip's other lines (same number, date and company, different row_no) in fps_list,
    ''' ordered by sort_no.
    ''' </summary>
    Private Sub ue_todokeQuery()

        Dim sql As String = "" '// SQL文
        Dim ds As New DataSet '// データセット


        ' The row count is cleared first, because the list is rebuilt after every button click and
        ' would otherwise keep the old rows.
        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        fps_list.RowCount = 0

        '伝票データ取得
        sql = " SELECT Print_status.Kanri_no,   "
        sql += " Print_status.Denno,   "
        sql += " Print_status.Den_toiawase,   "
        sql += " Print_status.den_toroku_dt,   "
        sql += " Print_status.row_no,   "
        sql += " Buy_detail.Customer_name as todoke_name, buy_detail.customer_tel, buy_detail.sort_no, " & vbCrLf
        ' Both address parts are joined into one column. Under SQL Server's default null handling,
        ' a null in either part makes jusyo null, and the cell then shows empty.
        sql += " buy_detail.customer_add1 + buy_detail.customer_add2 jusyo "
        sql += " FROM    "
        sql += " Buy_detail,   "
        sql += " Print_status "
        sql += "  WHERE ( Print_status.Denno = Buy_detail.Denno ) and  "
        sql += " ( Print_status.den_toroku_dt = Buy_detail.den_toroku_dt ) and  "
        sql += " ( Print_status.row_no = Buy_detail.row_no ) and  "
        sql += " ( Print_status.company_cd = Buy_detail.company_cd ) and "
        sql += " ( print_status.denno = " & il_no.ToString & " ) and "
        sql += " ( print_status.den_toroku_dt = '" & (idt_uketuke.ToString("yyyy/MM/dd")) & "' ) and "
        sql += " ( Print_status.company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) and "
        ' Leaves out the line already shown in the detail boxes.
        sql += " ( Print_status.row_no <> '" & il_row.ToString & "' ) "
        sql += " Order by sort_no "

        If Not (MySqlSelect(sql, ds, True)) Then
            Exit Sub
        End If
        Dim row As DataRow

        Dim ln As Integer = 0
        For Each row In ds.Tables(0).Rows
            ' Grows the sheet by one row per record, with ln as the zero-based row index. Column 0
            ' is not filled here. Column 5 holds row_no, which the button click reads back.
            fps_list.RowCount += 1


            fps_list.Cells(ln, 1).Value = row("todoke_name").ToString
            fps_list.Cells(ln, 2).Value = row("customer_tel").ToString
            fps_list.Cells(ln, 3).Value = row("den_toiawase").ToString
            fps_list.Cells(ln, 4).Value = row("jusyo").ToString
            fps_list.Cells(ln, 5).Value = row("row_no").ToString

            ln = ln + 1 'ラインカウントアップ
        Next

        ds.Dispose()

    End Sub

    ''' <summary>
    ''' Hands the shared global object to the plugin host.
    ''' </summary>
    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    ''' <summary>
    ''' Replaces the global object; the company code and zoom flag used by Load and the queries come
    ''' from the object given here.
    ''' </summary>
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub

    ''' <summary>
    ''' Maps the carrier code to a tracking page and starts navigation. For example, gyo "10" with
    ''' dentype "140" opens one page, while gyo "10" with dentype "125" opens the other. An unlisted
    ''' code starts no navigation.
    ''' </summary>
    Private Sub ValueSet(gyosya As String, den As String)

        gyo = gyosya
        dentype = den

        Select Case gyo
            Case "1"
                WebBrowser1.Navigate(New Uri("http://toi.sollatecyamato.co.jp/cgi-bin/tneko"))
            Case "9"
                WebBrowser1.Navigate(New Uri("http://k2k.sagawa-exp.co.jp/p/sagawa/web/okurijoinput.jsp"))
            Case "10", "2"
                Select Case dentype
                    Case "118", "140"
                        WebBrowser1.Navigate(New Uri("http://www20.nittsu.co.jp/sora/tracetop.htm"))
                    Case Else
                        '日本郵便(かんたん検索)  追跡出来る物【郵便物 ・レターパック  ・パケットポスト】
                        WebBrowser1.Navigate(New Uri("https://trackings.post.japanpost.jp/services/srv/search/input"))
                End Select

            Case "5"
                WebBrowser1.Navigate(New Uri("http://track.seino.co.jp/kamotsu/GempyoNoShokai.do"))
            Case "3"
                WebBrowser1.Navigate(New Uri("http://www2.fukutsu.co.jp/inq/INQJJ120.html"))
            Case "4"
                WebBrowser1.Navigate(New Uri("http://ap.meitetsuunyu.co.jp/webtrace/webtsuiseki/webtsuiseki.aspx"))
            Case "6"
                WebBrowser1.Navigate(New Uri("http://www.chuetsu-group.co.jp/"))
            Case "7"
                WebBrowser1.Navigate(New Uri("http://www1.tonami.co.jp/inq4.htm"))
            Case "8"
                WebBrowser1.Navigate(New Uri("http://www.daiichi-kamotsu.co.jp/chase/contact_num/contact_num_index.html"))
        End Select

        ' Reset so that the DocumentCompleted call from this navigation fills in the search form.
        submitbtn = False
    End Sub

    ''' <summary>
    ''' Runs after each page load, in two phases chosen by submitbtn: first fill and submit the
    ''' search, then read the result.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

        Try
            ' Result phase: in DEBUG builds, matching table cells are written to the debug output;
            ' other builds do nothing here.
            If (submitbtn = True) Then
                Select Case gyo
                    Case "1"
#If DEBUG Then
                        For Each element As HtmlElement In WebBrowser1.Document.GetElementsByTagName("td")
                            ' Like with no wildcard is an exact class-name match.
                            If (element.GetAttribute("className") Like "denpyo") Then
                                Debug.WriteLine(element.InnerText)
                            End If
                            If (element.GetAttribute("className") Like "number") Then
                                Debug.WriteLine(element.InnerText)
                            End If
                            If (element.GetAttribute("className") Like "input") Then
                                Debug.WriteLine(element.InnerText)
                            End If
                            If (element.GetAttribute("className") Like "hiduke") Then
                                Debug.WriteLine(element.InnerText)
                            End If
                            If (element.GetAttribute("className") Like "ct") Then
                                Debug.WriteLine(element.InnerText)
                            End If
                        Next
#End If
                    Case "9"
#If DEBUG Then
                        For Each element As HtmlElement In WebBrowser1.Document.GetElementsByTagName("td")
                            ' The leading * matches any class name that ends in ichiran-table.
                            If (element.GetAttribute("className") Like "*ichiran-table") Then
                                Debug.WriteLine(element.InnerText)
                            End If
                        Next
#End If
                End Select
            Else
                ' With no inquiry number nothing is entered, and submitbtn stays False.
                If txt_den_toiawase.Text = "" Then
                    Exit Sub
                End If

                Select Case (gyo)
                    Case "1"
                        ' Carrier "1": puts the number into the first element named number01, then
                        ' submits the first form on the page.
                        Dim myElementCollection As HtmlElementCollection = WebBrowser1.Document.All
                        Dim MyElement As HtmlElementCollection = myElementCollection.GetElementsByName("number01")
                        MyElement(0).SetAttribute("value", txt_den_toiawase.Text)
                        WebBrowser1.Document.Forms(0).InvokeMember("submit")

                    Case "9"
                        ' These branches write the number into a page-specific field and click the
                        ' search button. The resulting page load comes back here with submitbtn
                        ' True.
                        WebBrowser1.Document.All("main:no1").InnerText() = txt_den_toiawase.Text
                        WebBrowser1.Document.GetElementById("main:toiStart").InvokeMember("Click")

                    Case "10", "2"
                        Select Case dentype
                            Case "118", "140"
                                WebBrowser1.Document.All("genpyo_no_0").InnerText() = txt_den_toiawase.Text
                                WebBrowser1.Document.GetElementById("btnSearch").InvokeMember("Click")
                            Case Else
                                WebBrowser1.Document.All("requestNo1").InnerText() = txt_den_toiawase.Text
                                WebBrowser1.Document.GetElementById("search").InvokeMember("Click")
                        End Select

                    Case "5"
                        WebBrowser1.Document.All("GNPNO1").InnerText() = txt_den_toiawase.Text
                        WebBrowser1.Document.GetElementById("action").InvokeMember("Click")
                    ' Codes "3" and "6" enter nothing, so the page is only displayed.
                    Case "3"

                    Case "4"
                        WebBrowser1.Document.All("Repeater_Okurijo$ctl00$TextBox_g").InnerText = txt_den_toiawase.Text
                        WebBrowser1.Document.GetElementById("Button_Okuri").InvokeMember("Click")
                    Case "6"

                    Case "7"
                        WebBrowser1.Document.All("P2").InnerText() = txt_den_toiawase.Text
                        WebBrowser1.Document.Forms(0).InvokeMember("SUBMIT")

                    ' Code "8" fills KEY1 and invokes no submit.
                    Case "8"
                        WebBrowser1.Document.All("KEY1").InnerText() = txt_den_toiawase.Text

                End Select
                ' Set for every code that reaches this point, so the next page load is read as a
                ' result.
                submitbtn = True
            End If

        Catch ex As Exception
            ' Any failure, such as a missing element giving Nothing or an empty collection, is
            ' swallowed. submitbtn then stays False, so a later load of the page tries the fill
            ' again.
            Return
        End Try
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Call Me.Close()
    End Sub

    ''' <summary>
    ''' Reads the row_no stored in column 5 of the clicked row, makes it the current line and reruns
    ''' both queries. The detail boxes and browser switch to that line, and the list then includes
    ''' the line shown before.
    ''' </summary>
    Private Sub fp_list_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles fp_list.ButtonClicked

        '検索コールバック
        il_row = Convert.ToInt64(fps_list.Cells(e.Row, 5).Value)
        ue_query()
        ue_todokeQuery()
    End Sub

    ''' <summary>
    ''' Header clicks are ignored; a click on a cell makes that row the active row.
    ''' </summary>
    Private Sub fp_list_CellClick(sender As Object, e As CellClickEventArgs) Handles fp_list.CellClick
        '行ヘッダークリック
        If (e.RowHeader = True) Then
            Exit Sub
        End If
        '見出しクリック
        If (e.ColumnHeader = True) Then
            Exit Sub
        End If
        fps_list.ActiveRowIndex = e.Row

    End Sub

End Class
