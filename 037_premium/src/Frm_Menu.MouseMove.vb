' Drives the main menu form's buttons in two ways. MouseMove handlers write a fixed Japanese help
' text for the button under the pointer into lbl_helpmsg. Click handlers open the matching child
' form as a modal dialog. Each child form receives the shared settings object
' GlovalValiable.ClsGloval through SetValue before ShowDialog. Some handlers copy the form's
' GetValue result back into that object before Dispose, then call CloseWindows. Several click
' handlers first call GetIniFile to refresh entry-type, zoom or barcode settings, so the child
' form sees the values read at click time.
Imports System.Data.SqlClient
Imports System.ServiceProcess
Imports Microsoft.Win32
Imports cmn.Module_Input_Output
Imports cmn.cmnModule
Imports cls.InputOutput
Imports cal.CalendarInformation
Imports cls

Imports GrapeCity.Win.PlusPak.v80

Partial Public Class Frm_Menu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every MouseMove handler in this file follows one pattern: while the pointer moves over its
    ''' button, it replaces lbl_helpmsg.Text with a fixed description of that button, so one label
    ''' serves as the help area for the whole menu. The event fires on each movement, not only on
    ''' entry, so the same string is reassigned many times while hovering. The assignment has no
    ''' other effect in these handlers.
    ''' </summary>
    Private Sub cb_denprint_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_denprint.MouseMove
        lbl_helpmsg.Text = "まだ、印刷を行っていない送り状を一括で印刷します。"
    End Sub

    ''' <summary>
    ''' Two-line messages join two literals with vbCrLf so the label breaks the text. This one
    ''' points the user to the plain print function for slips that have not been printed yet.
    ''' </summary>
    Private Sub cb_re_denprint_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_re_denprint.MouseMove
        lbl_helpmsg.Text = "すでに印刷を行った送り状を再印刷します。" & vbCrLf & _
                            "まだ、印刷を行っていない送り状に関しては、送り状印刷を使用してください。"
    End Sub

    ''' <summary>
    ''' The text warns that nothing is shown when no count of small slips was given at order entry,
    ''' or when no such slip is set up in the slip settings.
    ''' </summary>
    Private Sub cb_koguti_print_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_koguti_print.MouseMove
        lbl_helpmsg.Text = "小口伝票を印刷します。" & vbCrLf & _
                            "注文受付登録で、小口伝票枚数を指定していない場合や送り状伝票設定で、小口伝票の設定を行っていない場合は、表示がされません。"
    End Sub

    ''' <summary>
    ''' One handler serves both cb_toiawase and cb_toiawase2 through its Handles list, so both
    ''' buttons show the same text; the Click handler below is shared the same way.
    ''' </summary>
    Private Sub cb_toiawase_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_toiawase.MouseMove, cb_toiawase2.MouseMove
        lbl_helpmsg.Text = "送り状の問い合わせ番号の登録を行います。" & vbCrLf & _
                            "読み込んだ問い合わせ番号は、発送完了登録で再度読み込むことで発送日の登録を簡単・確実に行うことができます。"
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is attached to cb_hasouyotei_list, the planned-shipment list
    ''' button; cb_hasou_list gets its text from cb_hasou_list_MouseMove1 further down.
    ''' </summary>
    Private Sub cb_hasou_list_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_hasouyotei_list.MouseMove
        lbl_helpmsg.Text = "発送する商品の一覧のリストを表示します。" & vbCrLf & _
                            "送り状印刷が完了した注文受付データが表示されます。"
    End Sub

    Private Sub cb_hasoubi_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_hasoubi.MouseMove
        lbl_helpmsg.Text = "発送が完了した送り状の登録を行います。" & vbCrLf & _
                            "発送完了登録で、発送日の管理を行うことができ、請求書などに利用されます。"
    End Sub

    ''' <summary>
    ''' Single-line text: the button shows counts of registered, printed and shipped goods.
    ''' </summary>
    Private Sub cb_hasou_syokai_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_hasou_syokai.MouseMove
        lbl_helpmsg.Text = "登録済み・印刷済み・発送済みの商品の数量を把握できます。"
    End Sub

    ''' <summary>
    ''' The second line mentions that carrier pages can be consulted when inquiry numbers have been
    ''' registered.
    ''' </summary>
    Private Sub cb_dentuiseki_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_dentuiseki.MouseMove
        lbl_helpmsg.Text = "商品を追跡します。" & vbCrLf & _
                            "問い合わせ番号登録を行っている場合は、各運送会社のページも一緒に参照することができます"
    End Sub

    Private Sub cb_hasou_tyui_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_hasou_tyui.MouseMove
        lbl_helpmsg.Text = "注文受付登録で注意にチェックを入れた一覧を印刷します。"
    End Sub


    ''' <summary>
    ''' The _v3 buttons have texts of their own; cb_re_denprint_v3 describes correcting the sales
    ''' data created when slips were printed, not reprinting.
    ''' </summary>
    Private Sub cb_denprint_v3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_denprint_v3.MouseMove
        lbl_helpmsg.Text = "送り状の印刷を行います。"
    End Sub

    Private Sub cb_re_denprint_v3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_re_denprint_v3.MouseMove
        lbl_helpmsg.Text = "送り状を印刷する際に作成した、売上データの修正を行います。"
    End Sub

    Private Sub cb_irai_list_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_irai_list.MouseMove
        lbl_helpmsg.Text = "依頼主一覧表の印刷を行います。"
    End Sub

    Private Sub cb_hassou_keikaku_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_hassou_keikaku.MouseMove
        lbl_helpmsg.Text = "発送予定日を設定しながら、商品ごとの予定数などの管理を行います。"
    End Sub

    ''' <summary>
    ''' Mail buttons come in pairs: one sends mail, and a _hina partner describes building template
    ''' data for it. The same pairing appears for completion, payment, notice and reservation mail.
    ''' </summary>
    Private Sub cb_yotei_mail_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_yotei_mail.MouseMove
        lbl_helpmsg.Text = "発送予定日が設定された内容をもとに、注文された方にメールを送信します。"
    End Sub

    Private Sub cb_yotei_mail_hina_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_yotei_mail_hina.MouseMove
        lbl_helpmsg.Text = "発送予定のメール送信するためのひな形データを作成します。"
    End Sub

    ''' <summary>
    ''' Handles cb_hasou_list; the 1 suffix only keeps the name distinct from the handler above that
    ''' serves cb_hasouyotei_list.
    ''' </summary>
    Private Sub cb_hasou_list_MouseMove1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_hasou_list.MouseMove
        lbl_helpmsg.Text = "発送した方の一覧表を印刷します。"
    End Sub

    Private Sub cb_kanryo_mail_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_kanryo_mail.MouseMove
        lbl_helpmsg.Text = "発送日が設定された内容をもとに、注文された方にメールを送信します。"
    End Sub

    Private Sub cb_kanryo_mail_hina_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_kanryo_mail_hina.MouseMove
        lbl_helpmsg.Text = "発送完了のメール送信するためのひな形データを作成します。"
    End Sub
    Private Sub cb_seikyusyo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_seikyusyo.MouseMove
        lbl_helpmsg.Text = "請求書や郵便取扱票の印刷します。"
    End Sub

    Private Sub cb_seikyu_itiran_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_seikyu_itiran.MouseMove
        lbl_helpmsg.Text = "請求書の印刷を行った請求書を確認します。" & vbCrLf & _
                            "請求書の再発行や請求書の明細を確認する場合に使用します。"
    End Sub

    ''' <summary>
    ''' The text explains that billing data from invoice printing is deleted here, for example after
    ''' a wrong date range or the wrong invoice was printed.
    ''' </summary>
    Private Sub cb_seikyubi_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_seikyubi.MouseMove
        lbl_helpmsg.Text = "請求書印刷を行った請求データを削除します。" & vbCrLf & _
                            "請求書の印刷において日付の範囲や請求書を間違った場合などに請求データを削除する必要があるために、この機能を使用します。"
    End Sub

    Private Sub cb_m_nyukin_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_m_nyukin.MouseMove
        lbl_helpmsg.Text = "入金入力を行います。" & vbCrLf & _
                            "請求書に対して、お客様から入金があった場合に使用します。"
    End Sub

    Private Sub cb_minyukin_list_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_minyukin_list.MouseMove
        lbl_helpmsg.Text = "未入金のお客様の一覧を印刷します。"
    End Sub

    Private Sub cb_nyukin_gokei_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_nyukin_gokei.MouseMove
        lbl_helpmsg.Text = "入金方法ごとの請求金額を集計し印刷を行います。"
    End Sub

    ''' <summary>
    ''' The second line suggests the monthly totals as source material around tax filing time.
    ''' </summary>
    Private Sub cb_nyukin_gokei_month_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_nyukin_gokei_month.MouseMove
        lbl_helpmsg.Text = "月別の入金方法ごとに集計し印刷を行います。" & vbCrLf & _
                            "確定申告の時期などに元資料としてお使いいただけると便利です。"
    End Sub

    Private Sub cb_nyukin_mail_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_nyukin_mail.MouseMove
        lbl_helpmsg.Text = "入金完了のお知らせメールを、入金された方に送信します。"
    End Sub

    Private Sub cb_nyukin_mail_hina_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_nyukin_mail_hina.MouseMove
        lbl_helpmsg.Text = "入金完了のメール送信するためのひな形データを作成します。"
    End Sub

    Private Sub cb_syukei_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_syukei.MouseMove
        lbl_helpmsg.Text = "注文受付登録を行ったデータを集計します。" & vbCrLf & _
                            "商品分類や商品ごとといった形での集計が可能です。"
    End Sub

    Private Sub cb_zennenhi_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_zennenhi.MouseMove
        lbl_helpmsg.Text = "商品単位で月別・日別に売上金額・数量を確認することができます。"
    End Sub

    Private Sub cb_kenbetuhasou_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_kenbetuhasou.MouseMove
        lbl_helpmsg.Text = "県別にお客様の人数や売上金額などの確認をできます。" & vbCrLf & _
                            "また、グラフなどで傾向を表示することができます。"
    End Sub

    Private Sub cb_tyumonsyo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_tyumonsyo.MouseMove
        lbl_helpmsg.Text = "注文書を印刷します。" & vbCrLf & _
                            "購入してくださったお客様に、再度ダイレクトメールを送付したい場合などにご使用ください。"
    End Sub

    ''' <summary>
    ''' The second line is identical to the order-form button's, since both are aimed at sending
    ''' direct mail again to past buyers.
    ''' </summary>
    Private Sub cb_hagaki_label_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_hagaki_label.MouseMove
        lbl_helpmsg.Text = "はがきやラベルを印刷します。" & vbCrLf & _
                            "購入してくださったお客様に、再度ダイレクトメールを送付したい場合などにご使用ください。"
    End Sub

    Private Sub cb_toriatukai_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_toriatukai.MouseMove
        lbl_helpmsg.Text = "郵便取扱票を印刷します。" & vbCrLf & _
                            "※金額などは印刷されず、住所・氏名などのみ印刷を行うことができます。"
    End Sub

    Private Sub cb_kokyaku_meibo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_kokyaku_meibo.MouseMove
        lbl_helpmsg.Text = "登録されているお客様を名簿形式で印刷を行います。"
    End Sub

    ''' <summary>
    ''' Hover text for GcShapeButton1, which describes printing purchase history as a roster.
    ''' </summary>
    Private Sub GcShapeButton1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GcShapeButton1.MouseMove
        lbl_helpmsg.Text = "購入履歴を名簿形式で印刷を行います。"
    End Sub

    Private Sub cb_info_mail_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_info_mail.MouseMove
        lbl_helpmsg.Text = "お知らせや、ダイレクトメールなどのメール送信を行います。"
    End Sub

    Private Sub cb_info_mail_hina_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_info_mail_hina.MouseMove
        lbl_helpmsg.Text = "お知らせ連絡のメール送信するためのひな形データを作成します。"
    End Sub

    Private Sub cb_taisyo_kanri_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_taisyo_kanri.MouseMove
        lbl_helpmsg.Text = ""
    End Sub

    Private Sub cb_customer_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_customer.MouseMove
        lbl_helpmsg.Text = "あらかじめお客様を登録しておきたい場合に使用します。"
    End Sub

    Private Sub cb_cust_bunrui_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_cust_bunrui.MouseMove
        lbl_helpmsg.Text = "お客様登録で使用するお客様の分類を登録します。"
    End Sub

    Private Sub cb_kensaku_taisyo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_kensaku_taisyo.MouseMove
        lbl_helpmsg.Text = "注文受付登録や注文書一括印刷などでお客様の表示をしたくないお客様がある場合などに使用します。"
    End Sub

    Private Sub cb_syohin_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_syohin.MouseMove
        lbl_helpmsg.Text = "注文受付登録で使用する商品を登録します。" & vbCrLf & _
                            "通常は、販売している商品を登録しておきます。"
    End Sub

    Private Sub cb_syo_bunrui_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_syo_bunrui.MouseMove
        lbl_helpmsg.Text = "商品登録で使用する、商品の分類を登録します。"
    End Sub

    Private Sub cb_soryo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_soryo.MouseMove
        lbl_helpmsg.Text = "注文受付登録で使用する送料を登録します。"
    End Sub

    Private Sub cb_ken_soryo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_ken_soryo.MouseMove
        ' The text reminds the user to go back to product registration and set a shipping group
        ' after entering per-carrier fees here.
        lbl_helpmsg.Text = "宅配業者ごとの送料を登録することができます。" & vbCrLf & _
                            "ここで登録を行った場合は、登録後に商品登録に戻り送料グループを設定する必要があります。"
    End Sub

    Private Sub cb_priority_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_priority.MouseMove
        lbl_helpmsg.Text = "お客様登録で使用する、重要度の登録をします。"
    End Sub

    Private Sub cb_company_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_company.MouseMove
        lbl_helpmsg.Text = "宅配管理者の登録を行います。" & vbCrLf & _
                            "また、送り状の発送元や郵便取扱票の口座番号などの設定もここで行います。"
    End Sub

    Private Sub cb_denpyo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_denpyo.MouseMove
        lbl_helpmsg.Text = "使用したい送り状（宅配伝票）の印字位置の設定などを行います。"
    End Sub

    Private Sub cb_option_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_option.MouseMove
        lbl_helpmsg.Text = "送り状印刷時の初期値の設定や請求書の備考といった初期値の設定を行います。"
    End Sub

    Private Sub cb_import_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_import.MouseMove
        ' The second line names CSV customer data as one of the importable sources.
        lbl_helpmsg.Text = "お客様のデータ取り込みを行います。" & vbCrLf & _
                            "CSV形式のお客様データや宅配管理V3のお客様データがある場合に使用します。"
    End Sub

    Private Sub cb_nyukin_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_nyukin.MouseMove
        lbl_helpmsg.Text = "入金入力で使用する入金方法を登録します。"
    End Sub


    Private Sub cb_tekiyo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_tekiyo.MouseMove
        lbl_helpmsg.Text = "注文受付登録で使用する、摘要の登録を行います。"
    End Sub

    Private Sub cb_nosi_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_nosi.MouseMove
        lbl_helpmsg.Text = "注文受付登録で使用する、のし名称の設定を行います。"
    End Sub

    Private Sub cb_mail_settei_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_mail_settei.MouseMove
        lbl_helpmsg.Text = "メール送信をするための、送信設定を行います。"
    End Sub


    Private Sub cb_yoyaku_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_yoyaku.MouseMove
        lbl_helpmsg.Text = "予約入力を行います。"
    End Sub


    Private Sub cb_kikan_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_kikan.MouseMove
        lbl_helpmsg.Text = "予約データ作成の際の、祝日期間の設定を行います。"
    End Sub

    Private Sub cb_yoyaku_mail_hina_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_yoyaku_mail_hina.MouseMove
        lbl_helpmsg.Text = "予約確認のメール送信するためのひな形データを作成します。"
    End Sub

    ''' <summary>
    ''' GcShapeButton2 and GcShapeButton4 have texts for importing order data from spreadsheet or
    ''' CSV files and for copying an order from existing customer data.
    ''' </summary>
    Private Sub GcShapeButton2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GcShapeButton2.MouseMove
        lbl_helpmsg.Text = "エクセルやCSVの注文データを取り込みます。"
    End Sub

    Private Sub GcShapeButton4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GcShapeButton4.MouseMove
        lbl_helpmsg.Text = "既に登録されているお客様データを使用して、同じ注文データを作成します。"
    End Sub

    Private Sub cb_yoyaku_mail_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_yoyaku_mail.MouseMove
        lbl_helpmsg.Text = "予約確認のメールを送信します。"
    End Sub

    Private Sub cb_mailimport_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_mailimport.MouseMove
        lbl_helpmsg.Text = "メールを受信し注文データを作成します。"
    End Sub

    Private Sub cb_mailimportconf_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_mailimportconf.MouseMove
        lbl_helpmsg.Text = "メールを受信し注文データを作成する際の設定を行います。"
    End Sub

    Private Sub cb_ypriimport_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_ypriimport.MouseMove
        lbl_helpmsg.Text = "郵便仕分けデータの取り込みを行います。"
    End Sub

    Private Sub cb_yprikihon_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_yprikihon.MouseMove
        lbl_helpmsg.Text = "ゆうパックプリントの基本設定を行います。"
    End Sub

    ''' <summary>
    ''' The B2-prefixed buttons have texts about sorting data and inquiry numbers needed when
    ''' printing on A4 laser or inkjet paper.
    ''' </summary>
    Private Sub cb_b2import_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_b2import.MouseMove
        lbl_helpmsg.Text = "A4レーザー用紙やｲﾝｸｼﾞｪｯﾄ用紙に印刷する際に必要な仕分けデータの取り込みを行います。"
    End Sub

    Private Sub cb_b2toiawase_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_b2toiawase.MouseMove
        lbl_helpmsg.Text = "A4レーザー用紙やｲﾝｸｼﾞｪｯﾄ用紙に印刷する際に必要な問合せ番号の設定を行います。"
    End Sub

    Private Sub cb_b2memebers_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_b2memebers.MouseMove
        lbl_helpmsg.Text = "基本項目の設定を行います。設定を行うことで発送完了登録の簡略化を行えます。"
    End Sub

    ''' <summary>
    ''' Creating shipment plan data depends on the size settings described by the next button's
    ''' text.
    ''' </summary>
    Private Sub cb_createyotei_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_createyotei.MouseMove
        lbl_helpmsg.Text = "出荷予定データの作成/再作成を行います。"
    End Sub


    Private Sub cb_size_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cb_size.MouseMove
        lbl_helpmsg.Text = "出荷予定データの作成に必要な、サイズの設定を行います。"
    End Sub


    ''' <summary>
    ''' Opens the repeat-order selector after refreshing two settings from the TYUMONSYO section.
    ''' </summary>
    Private Sub cb_repeater_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_repeater.Click
        Dim sl_sec As String = "TYUMONSYO"
        Dim sl_key As String = "entrytype"
        ' The entrytype value is read straight into gs_tyumonsyoentryflg on the shared settings,
        ' so the selector gets the value current at click time.
        Call GetIniFile(sl_sec, sl_key, GlovalValiable.ClsGloval.gs_tyumonsyoentryflg)
        ' resize starts at "0", so if GetIniFile leaves it unchanged, zoom stays off.
        Dim resize As String = "0"

        GetIniFile("TYUMONSYO", "resize", resize)
        ' Only the exact string "0" turns zoom off; any other value, for example "1", sets gs_zoom
        ' to True.
        If resize = "0" Then
            GlovalValiable.ClsGloval.gs_zoom = False
        Else
            GlovalValiable.ClsGloval.gs_zoom = True
        End If

        ' SetValue must come before ShowDialog so the form starts from the shared settings.
        ' ShowDialog blocks until the form closes, and GetValue is read before Dispose so that
        ' changes made inside the form replace GlovalValiable.ClsGloval.
        Dim w_Frm_SelectRepeat As New hassou.Frm_SelectRepeat
        w_Frm_SelectRepeat.SetValue(GlovalValiable.ClsGloval)
        w_Frm_SelectRepeat.ShowDialog()
        GlovalValiable.ClsGloval = w_Frm_SelectRepeat.GetValue
        w_Frm_SelectRepeat.Dispose()
        ' CloseWindows runs once per click, after the child form has been disposed.
        CloseWindows()
    End Sub



    ''' <summary>
    ''' Prepares the entry type and zoom settings the same way as the repeat-order handler, then
    ''' opens the order entry form for a new order.
    ''' </summary>
    Private Sub cb_tyumon_new_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_tyumon_new.Click
        Dim sl_sec As String = "TYUMONSYO"
        Dim sl_key As String = "entrytype"
        Call GetIniFile(sl_sec, sl_key, GlovalValiable.ClsGloval.gs_tyumonsyoentryflg)
        Dim resize As String = "0"

        GetIniFile("TYUMONSYO", "resize", resize)
        If resize = "0" Then
            GlovalValiable.ClsGloval.gs_zoom = False
        Else
            GlovalValiable.ClsGloval.gs_zoom = True
        End If

        ' The settings reach frm_uketuke twice, through its constructor and through setvalue.
        ' ue_new is called before the form is shown, whereas the edit path below uses ue_query.
        Dim w_uketukeEntry As New hassou.frm_uketuke(GlovalValiable.ClsGloval)
        w_uketukeEntry.setvalue(GlovalValiable.ClsGloval)
        w_uketukeEntry.ue_new()
        w_uketukeEntry.ShowDialog()
        ' The entry form's settings are copied back before Dispose, so later forms start from
        ' them.
        GlovalValiable.ClsGloval = w_uketukeEntry.getvalue
        w_uketukeEntry.Dispose()
        CloseWindows()

    End Sub

    ''' <summary>
    ''' Edits an existing order: a selector chooses how the order is found, then the matching form
    ''' opens.
    ''' </summary>
    Private Sub cb_tyumon_modify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_tyumon_modify.Click
        Dim sl_sec As String = "TYUMONSYO"
        Dim sl_key As String = "entrytype"
        Call GetIniFile(sl_sec, sl_key, GlovalValiable.ClsGloval.gs_tyumonsyoentryflg)
        Dim resize As String = "0"

        GetIniFile("TYUMONSYO", "resize", resize)
        If resize = "0" Then
            GlovalValiable.ClsGloval.gs_zoom = False
        Else
            GlovalValiable.ClsGloval.gs_zoom = True
        End If

        Dim w_sel As New hassou.frm_SelectUketuke
        w_sel.SetValue(GlovalValiable.ClsGloval)
        w_sel.ShowDialog()
        ' The selector's settings are copied back whether or not a choice was made.
        GlovalValiable.ClsGloval = w_sel.GetValue
        ' Nothing more opens unless ib_rt is True. For example, with ib_rt True and is_kbn "no",
        ' the entry form is loaded through ue_query with the selector's il_no, idt_dt and
        ' gs_company. "lookup" opens the lookup form instead, and any other value opens nothing.
        If w_sel.ib_rt = True Then
            Select Case w_sel.is_kbn
                Case "no"
                    Dim w_uketukeEntry As New hassou.frm_uketuke(GlovalValiable.ClsGloval)
                    w_uketukeEntry.setvalue(GlovalValiable.ClsGloval)
                    w_uketukeEntry.ue_query(w_sel.il_no, w_sel.idt_dt, GlovalValiable.ClsGloval.gs_company)
                    w_uketukeEntry.ShowDialog()
                    ' On this path only the selector's GetValue result is kept; the entry form's
                    ' settings are not read back before Dispose.
                    w_uketukeEntry.Dispose()
                    CloseWindows()
                Case "lookup"
                    Dim w_lookup As New hassou.FrmLookupUketukeEntry
                    w_lookup.SetValue(GlovalValiable.ClsGloval)
                    w_lookup.ShowDialog()
                    w_lookup.Dispose()
                    CloseWindows()
            End Select
        End If

        ' w_sel is disposed last on every path, after any follow-up form has been built from its
        ' il_no and idt_dt.
        w_sel.Dispose()
    End Sub

    ''' <summary>
    ''' frm_denprint serves both printing and reprinting. is_querykbn is set after SetValue and
    ''' before ShowDialog: "0" here for cb_denprint, "1" in cb_re_denprint_Click below.
    ''' </summary>
    Private Sub cb_denprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_denprint.Click

        Dim w_denprint As New hassou.frm_denprint
        w_denprint.SetValue(GlovalValiable.ClsGloval)
        w_denprint.is_querykbn = "0"
        w_denprint.ShowDialog()
        w_denprint.Dispose()
        CloseWindows()
    End Sub

    ''' <summary>
    ''' Same form and steps as cb_denprint_Click; only is_querykbn differs, "1" instead of "0".
    ''' </summary>
    Private Sub cb_re_denprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_re_denprint.Click

        Dim w_denprint As New hassou.frm_denprint
        w_denprint.SetValue(GlovalValiable.ClsGloval)
        w_denprint.is_querykbn = "1"
        w_denprint.ShowDialog()
        w_denprint.Dispose()
        CloseWindows()

    End Sub

    ''' <summary>
    ''' Shared by cb_toiawase and cb_toiawase2, so both open the same inquiry-number form; its
    ''' settings are not read back.
    ''' </summary>
    Private Sub cb_toiawase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_toiawase.Click, cb_toiawase2.Click
        Dim w_toiawase As New hassou.frm_toiawase_set
        w_toiawase.SetValue(GlovalValiable.ClsGloval)
        w_toiawase.ShowDialog()
        w_toiawase.Dispose()
        CloseWindows()
    End Sub

    ''' <summary>
    ''' The variable is named w_denprint but holds a frm_koguti_print.
    ''' </summary>
    Private Sub cb_koguti_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_koguti_print.Click
        Dim w_denprint As New hassou.frm_koguti_print
        w_denprint.SetValue(GlovalValiable.ClsGloval)
        w_denprint.ShowDialog()
        w_denprint.Dispose()
        CloseWindows()
    End Sub

    ''' <summary>
    ''' FrmListPreview is reused for different lists. w_title receives a Japanese title string and
    ''' list_name picks the list, "YoteiList" here versus "HassouCheckList" in
    ''' cb_hasou_list_Click_1. Both are set before SetValue and ShowDialog.
    ''' </summary>
    Private Sub cb_hasouyotei_list_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_hasouyotei_list.Click
        Dim w_frmlist As New hassou.FrmListPreview
        w_frmlist.w_title = "発送予定一覧表"
        w_frmlist.list_name = "YoteiList"
        w_frmlist.SetValue(GlovalValiable.ClsGloval)
        w_frmlist.ShowDialog()
        w_frmlist.Dispose()
        CloseWindows()
    End Sub

    ''' <summary>
    ''' Opens one of two shipment-completion forms, chosen by the HASSOU barcode setting.
    ''' </summary>
    Private Sub cb_hasoubi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_hasoubi.Click
        Dim sl_sec As String = "TYUMONSYO"
        Dim sl_key As String = "entrytype"
        Call GetIniFile(sl_sec, sl_key, GlovalValiable.ClsGloval.gs_tyumonsyoentryflg)
        ' barcode defaults to "te". Only the exact value "ka" chooses Frm_sakusei_kanryo; an
        ' unchanged value or any other value opens frm_hassou.
        Dim barcode As String = "te"
        GetIniFile("HASSOU", "barcode", barcode)
        If barcode = "ka" Then
            Dim w_hassoums As New hassou.Frm_sakusei_kanryo
            w_hassoums.SetValue(GlovalValiable.ClsGloval)
            ' Both branches pass Me to ShowDialog, making the menu the dialog's owner; most other
            ' handlers here call ShowDialog without an owner.
            w_hassoums.ShowDialog(Me)
            GlovalValiable.ClsGloval = w_hassoums.GetValue
            w_hassoums.Dispose()
            CloseWindows()
        Else
            Dim w_hassou As New hassou.frm_hassou
            w_hassou.SetValue(GlovalValiable.ClsGloval)
            w_hassou.ShowDialog(Me)
            GlovalValiable.ClsGloval = w_hassou.GetValue
            w_hassou.Dispose()
            CloseWindows()
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the entry type flag, then opens the shipment status form and copies its settings
    ''' back before Dispose.
    ''' </summary>
    Private Sub cb_hasou_syokai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_hasou_syokai.Click
        Dim sl_sec As String = "TYUMONSYO"
        Dim sl_key As String = "entrytype"
        Call GetIniFile(sl_sec, sl_key, GlovalValiable.ClsGloval.gs_tyumonsyoentryflg)
        Dim w_haso_jokyo As New hassou.frm_haso_jokyo
        w_haso_jokyo.SetValue(GlovalValiable.ClsGloval)
        w_haso_jokyo.ShowDialog()
        GlovalValiable.ClsGloval = w_haso_jokyo.GetValue
        w_haso_jokyo.Dispose()
        CloseWindows()
    End Sub

    ''' <summary>
    ''' Shared by cb_dentuiseki and cb_seal_tuiseki. A selector decides whether tracking opens
    ''' directly or through a list.
    ''' </summary>
    Private Sub cb_dentuiseki_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_dentuiseki.Click, cb_seal_tuiseki.Click
        Dim w_sel As New hassou.frm_SelectToiawase
        w_sel.SetValue(GlovalValiable.ClsGloval)
        w_sel.ShowDialog()
        GlovalValiable.ClsGloval = w_sel.GetValue
        If w_sel.ib_rt Then
            ' Case Is = "etc" compares for equality just as Case "etc" would. With "etc", the
            ' tracking form is filled straight from the selector's il_denno, idt_dt and il_row.
            ' With "lookup", a list form is shown first, and tracking opens only if that list
            ' returns ib_rt True. Any other mode opens nothing.
            Select Case w_sel.ib_mode
                Case Is = "etc"
                    Dim w_tuiseki As New hassou.Frm_tuiseki
                    w_tuiseki.SetValue(GlovalValiable.ClsGloval)
                    w_tuiseki.il_no = w_sel.il_denno
                    w_tuiseki.idt_uketuke = w_sel.idt_dt
                    ' il_no, idt_uketuke and il_row are assigned after SetValue and before
                    ' ShowDialog, so the form has them before it is displayed.
                    w_tuiseki.il_row = w_sel.il_row

                    w_tuiseki.ShowDialog()
                    w_tuiseki.Dispose()
                    CloseWindows()
                Case Is = "lookup"
                    Dim w_sel_tuiseki As New hassou.Frm_tuiseki_itiran
                    w_sel_tuiseki.SetValue(GlovalValiable.ClsGloval)
                    w_sel_tuiseki.ShowDialog()
                    ' The values now come from the list form, whose date field is idt_uke rather
                    ' than the selector's idt_dt.
                    If w_sel_tuiseki.ib_rt = True Then
                        Dim w_tuiseki As New hassou.Frm_tuiseki
                        w_tuiseki.SetValue(GlovalValiable.ClsGloval)
                        w_tuiseki.il_no = w_sel_tuiseki.il_denno
                        w_tuiseki.idt_uketuke = w_sel_tuiseki.idt_uke
                        w_tuiseki.il_row = w_sel_tuiseki.il_row
                        w_tuiseki.ShowDialog()
                        w_tuiseki.Dispose()
                    End If
                    ' The list form is disposed only after any tracking form has closed. On the
                    ' lookup path, CloseWindows runs even when the list returned False.
                    w_sel_tuiseki.Dispose()
                    CloseWindows()
            End Select
        End If

        ' As in the order edit handler, the selector is disposed last, after its values have been
        ' used.
        w_sel.Dispose()
    End Sub

    ''' <summary>
    ''' Refreshes the entry type flag, then opens the shipment planning form from the yoyaku
    ''' namespace. Settings go in through SetValue but are not read back, and the handler ends at
    ''' Dispose without calling CloseWindows.
    ''' </summary>
    Private Sub cb_hassou_keikaku_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_hassou_keikaku.Click
        Dim sl_sec As String = "TYUMONSYO"
        Dim sl_key As String = "entrytype"
        Call GetIniFile(sl_sec, sl_key, GlovalValiable.ClsGloval.gs_tyumonsyoentryflg)
        Dim w_yotei As New yoyaku.FrmSyukkaYotei
        w_yotei.SetValue(GlovalValiable.ClsGloval)
        w_yotei.ShowDialog()
        w_yotei.Dispose()
    End Sub

    ''' <summary>
    ''' Same FrmListPreview steps as the planned-shipment list, with list_name "HassouCheckList" and
    ''' its own title string.
    ''' </summary>
    Private Sub cb_hasou_list_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_hasou_list.Click
        Dim w_frmlist As New hassou.FrmListPreview
        w_frmlist.w_title = "発送一覧表"
        w_frmlist.list_name = "HassouCheckList"
        w_frmlist.SetValue(GlovalValiable.ClsGloval)
        w_frmlist.ShowDialog()
        w_frmlist.Dispose()
        CloseWindows()
    End Sub

    ''' <summary>
    ''' Frm_HassouTyuiList takes the same w_title and list_name pair as FrmListPreview, set before
    ''' SetValue; here it opens the shipping caution list.
    ''' </summary>
    Private Sub cb_hasou_tyui_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_hasou_tyui.Click
        Dim w_frm As New hassou.Frm_HassouTyuiList
        w_frm.w_title = "発送時リスト"
        w_frm.list_name = "HassouTyuiList"
        w_frm.SetValue(GlovalValiable.ClsGloval)
        w_frm.ShowDialog()
        w_frm.Dispose()
        CloseWindows()
    End Sub


End Class
