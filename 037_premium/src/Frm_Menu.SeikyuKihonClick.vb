' Each click handler opens one dialog modally and hands it the shared ClsGloval object through
' SetValue. Most handlers then replace ClsGloval with the dialog's GetValue result, dispose the
' form and call CloseWindows. The mail-related handlers work differently: they first reload
' gs_tyumonsyoentryflg from the INI file, and most of them neither read state back nor call
' CloseWindows. Some form classes are reused by several handlers, which choose a variant by
' setting is_kbn, w_title, list_name or MenuKbn before ShowDialog. The company and option handlers
' do extra work after their dialogs close, because those settings affect the menu itself.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports cmn.cmnModule
Imports season
Partial Public Class Frm_Menu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Frm_hrenraku is opened in mode "3". ClsGloval is not reassigned afterwards, so the dialog's
    ''' changes to it are not read back here, and CloseWindows is not called.
    ''' </summary>
    Private Sub cb_kanryo_mail_Click(sender As System.Object, e As System.EventArgs) Handles cb_kanryo_mail.Click
        ' Loads section TYUMONSYO, key entrytype, into ClsGloval.gs_tyumonsyoentryflg. This runs
        ' before SetValue so the dialog receives the refreshed flag, and every yoyaku handler
        ' below repeats the same step first.
        Call cmn.cmnModule.GetIniFile("TYUMONSYO", "entrytype", ClsGloval.gs_tyumonsyoentryflg)

        Dim Frmn_Seikyusyo_mail As New yoyaku.Frm_hrenraku
        Frmn_Seikyusyo_mail.is_kbn = "3"
        Frmn_Seikyusyo_mail.SetValue(ClsGloval)
        Frmn_Seikyusyo_mail.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is released
        ' explicitly once it is no longer needed.
        Frmn_Seikyusyo_mail.Dispose()

    End Sub

    ''' <summary>
    ''' Uses the same is_kbn value "3" as cb_kanryo_mail_Click, but passes it to the FrmtestMail
    ''' form instead. cb_info_mail_hina_Click reuses FrmtestMail with "5".
    ''' </summary>
    Private Sub cb_kanryo_mail_hina_Click(sender As System.Object, e As System.EventArgs) Handles cb_kanryo_mail_hina.Click
        Call cmn.cmnModule.GetIniFile("TYUMONSYO", "entrytype", ClsGloval.gs_tyumonsyoentryflg)

        Dim frmTest As New yoyaku.FrmtestMail

        ' is_kbn is set before SetValue and ShowDialog, so it is in place by the time the form
        ' loads.
        frmTest.is_kbn = "3"

        frmTest.SetValue(ClsGloval)

        frmTest.ShowDialog()

        frmTest.Dispose()

    End Sub

    ''' <summary>
    ''' The hassou forms are not read back with GetValue, but CloseWindows still runs after the
    ''' dialog closes.
    ''' </summary>
    Private Sub cb_denprint_v3_Click(sender As System.Object, e As System.EventArgs) Handles cb_denprint_v3.Click
        Dim FrmHassouDenpyouNew As New hassou.Frm_irai
        FrmHassouDenpyouNew.SetValue(ClsGloval)
        FrmHassouDenpyouNew.ShowDialog()
        FrmHassouDenpyouNew.Dispose()
        CloseWindows()
    End Sub

    Private Sub cb_re_denprint_v3_Click(sender As System.Object, e As System.EventArgs) Handles cb_re_denprint_v3.Click
        Dim FrmHassouDenpyouNew As New hassou.Frm_irai_reprint
        FrmHassouDenpyouNew.SetValue(ClsGloval)
        FrmHassouDenpyouNew.ShowDialog()
        FrmHassouDenpyouNew.Dispose()
        CloseWindows()
    End Sub

    ''' <summary>
    ''' Wired to two buttons, cb_irai_list and cb_seal_iraiList, so both open the same request list.
    ''' </summary>
    Private Sub cb_irai_list_Click(sender As System.Object, e As System.EventArgs) Handles cb_irai_list.Click, cb_seal_iraiList.Click
        Dim FrmHassouDenpyouNew As New hassou.Frm_irai_list
        FrmHassouDenpyouNew.SetValue(ClsGloval)
        FrmHassouDenpyouNew.ShowDialog()
        FrmHassouDenpyouNew.Dispose()
        CloseWindows()
    End Sub

    ''' <summary>
    ''' The seikyu forms follow the full round trip: SetValue, then ShowDialog, then GetValue, then
    ''' Dispose, then CloseWindows.
    ''' </summary>
    Private Sub cb_seikyusyo_Click(sender As System.Object, e As System.EventArgs) Handles cb_seikyusyo.Click
        Dim frmc1101f1 As New seikyu.Frm_search_seikyu
        frmc1101f1.SetValue(ClsGloval)
        frmc1101f1.ShowDialog()
        ' GetValue is read after the modal dialog returns and before Dispose, while the form is
        ' still usable. Changes the dialog made to the shared state therefore reach later
        ' handlers.
        ClsGloval = frmc1101f1.GetValue
        frmc1101f1.Dispose()
        CloseWindows()

    End Sub

    Private Sub cb_seikyu_itiran_Click(sender As System.Object, e As System.EventArgs) Handles cb_seikyu_itiran.Click
        Dim frmc1102f1 As New seikyu.Frm_seikyu_syokai
        frmc1102f1.SetValue(ClsGloval)
        frmc1102f1.ShowDialog()
        ClsGloval = frmc1102f1.GetValue
        frmc1102f1.Dispose()
        CloseWindows()
    End Sub

    ''' <summary>
    ''' Opens Frm_delete_seikyu, the same form that cb_seikyu_delete_Click opens.
    ''' </summary>
    Private Sub cb_seikyubi_Click(sender As System.Object, e As System.EventArgs) Handles cb_seikyubi.Click
        Dim frmc1302f2 As New seikyu.Frm_delete_seikyu
        frmc1302f2.SetValue(ClsGloval)
        frmc1302f2.ShowDialog()
        ClsGloval = frmc1302f2.GetValue
        frmc1302f2.Dispose()
        CloseWindows()
    End Sub

    Private Sub cb_nyukin_Click(sender As System.Object, e As System.EventArgs) Handles cb_nyukin.Click
        Dim frmc1201f1 As New seikyu.Frm_entry_nyukin
        frmc1201f1.SetValue(ClsGloval)
        frmc1201f1.ShowDialog()
        ClsGloval = frmc1201f1.GetValue
        frmc1201f1.Dispose()
        CloseWindows()
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so no event is bound to it here. Its body matches
    ''' cb_seikyubi_Click.
    ''' </summary>
    Private Sub cb_seikyu_delete_Click(sender As System.Object, e As System.EventArgs)
        Dim frmc1302f1 As New seikyu.Frm_delete_seikyu
        frmc1302f1.SetValue(ClsGloval)
        frmc1302f1.ShowDialog()
        ClsGloval = frmc1302f1.GetValue
        frmc1302f1.Dispose()
        CloseWindows()
    End Sub

    ''' <summary>
    ''' Frm_nyukin_list backs three reports, chosen by list_name. This handler passes
    ''' "MinyukinList", the next passes "NyukinGokei", and the one after passes "NyukinGokeiMonth".
    ''' </summary>
    Private Sub cb_minyukin_list_Click(sender As System.Object, e As System.EventArgs) Handles cb_minyukin_list.Click
        Dim frmc1303f1 As New seikyu.Frm_nyukin_list
        frmc1303f1.SetValue(ClsGloval)
        ' w_title and list_name are assigned after SetValue but before ShowDialog, so the form has
        ' both values when it is displayed.
        frmc1303f1.w_title = "未入金一覧表"
        frmc1303f1.list_name = "MinyukinList"
        frmc1303f1.ShowDialog()
        ClsGloval = frmc1303f1.GetValue
        frmc1303f1.Dispose()
        Call CloseWindows()
    End Sub

    Private Sub cb_nyukin_gokei_Click(sender As System.Object, e As System.EventArgs) Handles cb_nyukin_gokei.Click
        Dim frmc1304f1 As New seikyu.Frm_nyukin_list
        frmc1304f1.SetValue(ClsGloval)
        frmc1304f1.w_title = "入金方法別合計表"
        frmc1304f1.list_name = "NyukinGokei"
        frmc1304f1.ShowDialog()
        ClsGloval = frmc1304f1.GetValue
        frmc1304f1.Dispose()
        Call CloseWindows()
    End Sub

    Private Sub cb_nyukin_gokei_month_Click(sender As System.Object, e As System.EventArgs) Handles cb_nyukin_gokei_month.Click
        Dim frmc1304f2 As New seikyu.Frm_nyukin_list
        frmc1304f2.SetValue(ClsGloval)
        frmc1304f2.w_title = "月別入金方法別合計表"
        frmc1304f2.list_name = "NyukinGokeiMonth"
        frmc1304f2.ShowDialog()
        ClsGloval = frmc1304f2.GetValue
        frmc1304f2.Dispose()
        Call CloseWindows()
    End Sub

    ''' <summary>
    ''' Unlike the other notification handlers, this one sets no is_kbn on Frm_nrenraku.
    ''' </summary>
    Private Sub cb_nyukin_mail_Click(sender As System.Object, e As System.EventArgs) Handles cb_nyukin_mail.Click
        Call cmn.cmnModule.GetIniFile("TYUMONSYO", "entrytype", ClsGloval.gs_tyumonsyoentryflg)

        Dim Frmn_Seikyusyo_mail As New yoyaku.Frm_nrenraku
        Frmn_Seikyusyo_mail.SetValue(ClsGloval)
        Frmn_Seikyusyo_mail.ShowDialog()
        Frmn_Seikyusyo_mail.Dispose()

    End Sub

    ''' <summary>
    ''' The payment-notice test form gets is_kbn "4". The other test forms in this class use "3" and
    ''' "5".
    ''' </summary>
    Private Sub cb_nyukin_mail_hina_Click(sender As System.Object, e As System.EventArgs) Handles cb_nyukin_mail_hina.Click
        Call cmn.cmnModule.GetIniFile("TYUMONSYO", "entrytype", ClsGloval.gs_tyumonsyoentryflg)

        Dim frmTestNyukin As New yoyaku.FrmtestMail_nyukin

        frmTestNyukin.is_kbn = "4"

        frmTestNyukin.SetValue(ClsGloval)

        frmTestNyukin.ShowDialog()

        frmTestNyukin.Dispose()

    End Sub

    ''' <summary>
    ''' The syukei forms use the standard round trip and refresh ClsGloval from the dialog.
    ''' </summary>
    Private Sub pb_zennenhi_Click(sender As System.Object, e As System.EventArgs) Handles cb_zennenhi.Click
        Dim Frmago As New syukei.frm_zennen

        Frmago.SetValue(ClsGloval)
        Frmago.ShowDialog()

        ClsGloval = Frmago.GetValue

        Frmago.Dispose()
        Call CloseWindows()
    End Sub

    Private Sub pb_kenbetuhasou_Click(sender As System.Object, e As System.EventArgs) Handles cb_kenbetuhasou.Click
        Dim Frm As New syukei.frm_kenbetu_syukei

        Frm.SetValue(ClsGloval)
        Frm.ShowDialog()

        ClsGloval = Frm.GetValue

        Frm.Dispose()
        Call CloseWindows()
    End Sub

    Private Sub pb_syukei_Click(sender As System.Object, e As System.EventArgs) Handles cb_syukei.Click

        Dim zenNen As New syukei.Frm_uriage_syukei

        zenNen.SetValue(ClsGloval)

        ' Only a title is supplied to Frm_uriage_syukei. No list_name or MenuKbn is set.
        zenNen.w_title = "売上集計表"

        zenNen.ShowDialog()

        ClsGloval = zenNen.GetValue

        zenNen.Dispose()
        Call CloseWindows()
    End Sub

    ''' <summary>
    ''' Frm_season_print is shared by several handlers, which differ only in w_title and MenuKbn.
    ''' MenuKbn takes its value from season.EnumMenuKbn.
    ''' </summary>
    Private Sub cb_tyumonsyo_Click(sender As System.Object, e As System.EventArgs) Handles cb_tyumonsyo.Click
        Dim frmSeasonPrint As New Frm_season_print

        frmSeasonPrint.SetValue(ClsGloval)

        frmSeasonPrint.w_title = "注文書一括印刷"

        ' MenuKbn must be set before ShowDialog; here Tyumonsyo selects the order-form variant.
        frmSeasonPrint.MenuKbn = season.EnumMenuKbn.Tyumonsyo

        frmSeasonPrint.ShowDialog()

        ClsGloval = frmSeasonPrint.GetValue

        frmSeasonPrint.Dispose()

        Call CloseWindows()
    End Sub

    ''' <summary>
    ''' Uses the same form as cb_tyumonsyo_Click, with MenuKbn set to Hagaki.
    ''' </summary>
    Private Sub cb_hagaki_label_Click(sender As System.Object, e As System.EventArgs) Handles cb_hagaki_label.Click
        Dim frmSeasonPrint As New Frm_season_print

        frmSeasonPrint.SetValue(ClsGloval)

        frmSeasonPrint.w_title = "はがき･ラベル印刷"

        frmSeasonPrint.MenuKbn = season.EnumMenuKbn.Hagaki

        frmSeasonPrint.ShowDialog()

        ClsGloval = frmSeasonPrint.GetValue

        frmSeasonPrint.Dispose()
        Call CloseWindows()
    End Sub

    ''' <summary>
    ''' Uses the same form as cb_tyumonsyo_Click, with MenuKbn set to Toriatukai.
    ''' </summary>
    Private Sub cb_toriatukai_Click(sender As System.Object, e As System.EventArgs) Handles cb_toriatukai.Click
        Dim frmSeasonPrint As New Frm_season_print

        frmSeasonPrint.SetValue(ClsGloval)

        frmSeasonPrint.w_title = "郵便取扱票印刷"

        frmSeasonPrint.MenuKbn = season.EnumMenuKbn.Toriatukai

        frmSeasonPrint.ShowDialog()

        ClsGloval = frmSeasonPrint.GetValue

        frmSeasonPrint.Dispose()
        Call CloseWindows()
    End Sub

    ''' <summary>
    ''' Wired to two buttons, cb_kokyaku_meibo and cb_Seal_meibo. The unqualified EnumMenuKbn
    ''' resolves through Imports season to the same enum the other print handlers name in full.
    ''' </summary>
    Private Sub cb_kokyaku_meibo_Click(sender As System.Object, e As System.EventArgs) Handles cb_kokyaku_meibo.Click, cb_Seal_meibo.Click
        Dim FrmCustomer As New Frm_season_print

        FrmCustomer.SetValue(ClsGloval)

        FrmCustomer.w_title = "お客様名簿印刷"

        FrmCustomer.MenuKbn = EnumMenuKbn.CustMeibo

        FrmCustomer.ShowDialog()

        ClsGloval = FrmCustomer.GetValue

        FrmCustomer.Dispose()

        CloseWindows()
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause. GcShapeButton1_Click opens the same SyohinMeibo variant.
    ''' </summary>
    Private Sub cb_syohin_meibo_Click(sender As System.Object, e As System.EventArgs)
        Dim frmSyohinPrint As New Frm_season_print

        frmSyohinPrint.SetValue(ClsGloval)

        frmSyohinPrint.w_title = "購入商品名簿印刷"

        frmSyohinPrint.MenuKbn = season.EnumMenuKbn.SyohinMeibo

        frmSyohinPrint.ShowDialog()

        ClsGloval = frmSyohinPrint.GetValue

        frmSyohinPrint.Dispose()
        Call CloseWindows()
    End Sub

    ''' <summary>
    ''' Frm_print_taisyo is opened without any variant selector and uses the standard round trip.
    ''' </summary>
    Private Sub cb_taisyo_kanri_Click(sender As System.Object, e As System.EventArgs) Handles cb_taisyo_kanri.Click
        Dim frmPrintTaisyo As New Frm_print_taisyo

        frmPrintTaisyo.SetValue(ClsGloval)

        frmPrintTaisyo.ShowDialog()

        ClsGloval = frmPrintTaisyo.GetValue

        frmPrintTaisyo.Dispose()
        Call CloseWindows()
    End Sub

    ''' <summary>
    ''' Matches cb_syohin_meibo_Click except that it does not call CloseWindows after the dialog
    ''' closes.
    ''' </summary>
    Private Sub GcShapeButton1_Click(sender As System.Object, e As System.EventArgs) Handles GcShapeButton1.Click
        Dim frmSyohinPrint As New Frm_season_print

        frmSyohinPrint.SetValue(ClsGloval)

        frmSyohinPrint.w_title = "購入商品名簿印刷"

        frmSyohinPrint.MenuKbn = season.EnumMenuKbn.SyohinMeibo

        frmSyohinPrint.ShowDialog()

        ClsGloval = frmSyohinPrint.GetValue

        frmSyohinPrint.Dispose()
    End Sub

    ''' <summary>
    ''' Frm_orenraku takes its MenuKbn from yoyaku.EnumMenuKbn, which is a separate enum from
    ''' season.EnumMenuKbn. Unlike the other mail handlers, this one reads ClsGloval back with
    ''' GetValue, but it still skips CloseWindows.
    ''' </summary>
    Private Sub cb_info_mail_Click(sender As System.Object, e As System.EventArgs) Handles cb_info_mail.Click
        Call cmn.cmnModule.GetIniFile("TYUMONSYO", "entrytype", ClsGloval.gs_tyumonsyoentryflg)

        Dim Frmn_Orenraku As New yoyaku.Frm_orenraku
        Frmn_Orenraku.SetValue(ClsGloval)

        Frmn_Orenraku.MenuKbn = yoyaku.EnumMenuKbn.others


        Frmn_Orenraku.ShowDialog()

        ClsGloval = Frmn_Orenraku.GetValue

        Frmn_Orenraku.Dispose()
    End Sub

    ''' <summary>
    ''' Reuses FrmtestMail in mode "5", compared with "3" in cb_kanryo_mail_hina_Click.
    ''' </summary>
    Private Sub cb_info_mail_hina_Click(sender As System.Object, e As System.EventArgs) Handles cb_info_mail_hina.Click
        Call cmn.cmnModule.GetIniFile("TYUMONSYO", "entrytype", ClsGloval.gs_tyumonsyoentryflg)

        Dim frmTest As New yoyaku.FrmtestMail

        frmTest.is_kbn = "5"

        frmTest.SetValue(ClsGloval)

        frmTest.ShowDialog()

        frmTest.Dispose()
    End Sub

    ''' <summary>
    ''' The kihon master-data forms follow the standard round trip: SetValue, then ShowDialog, then
    ''' GetValue, then Dispose, then CloseWindows.
    ''' </summary>
    Private Sub cb_customer_Click(sender As System.Object, e As System.EventArgs) Handles cb_customer.Click
        Dim FrmCustomer As New kihon.Frm_search_cust

        FrmCustomer.SetValue(ClsGloval)

        FrmCustomer.ShowDialog()

        ClsGloval = FrmCustomer.GetValue

        FrmCustomer.Dispose()
        Call CloseWindows()
    End Sub

    Private Sub cb_cust_bunrui_Click(sender As System.Object, e As System.EventArgs) Handles cb_cust_bunrui.Click
        Dim FrmcustBunrui As New kihon.Frm_cust_bunrui

        FrmcustBunrui.SetValue(ClsGloval)

        FrmcustBunrui.ShowDialog()

        ClsGloval = FrmcustBunrui.GetValue

        FrmcustBunrui.Dispose()
        Call CloseWindows()
    End Sub

    Private Sub cb_kensaku_taisyo_Click(sender As System.Object, e As System.EventArgs) Handles cb_kensaku_taisyo.Click
        Dim FrmcustSearch As New kihon.Frm_cust_search_flg

        FrmcustSearch.SetValue(ClsGloval)

        FrmcustSearch.ShowDialog()

        ClsGloval = FrmcustSearch.GetValue

        FrmcustSearch.Dispose()
        Call CloseWindows()
    End Sub

    Private Sub cb_priority_Click(sender As System.Object, e As System.EventArgs) Handles cb_priority.Click
        Dim FrmPriority As New kihon.Frm_priority

        FrmPriority.SetValue(ClsGloval)

        FrmPriority.ShowDialog()

        ClsGloval = FrmPriority.GetValue

        FrmPriority.Dispose()
        Call CloseWindows()
    End Sub

    Private Sub cb_syohin_Click(sender As System.Object, e As System.EventArgs) Handles cb_syohin.Click
        Dim FrmSyohin As New kihon.Frm_syohin

        FrmSyohin.SetValue(ClsGloval)

        FrmSyohin.ShowDialog()

        ClsGloval = FrmSyohin.GetValue

        FrmSyohin.Dispose()
        Call CloseWindows()
    End Sub

    Private Sub cb_syo_bunrui_Click(sender As System.Object, e As System.EventArgs) Handles cb_syo_bunrui.Click
        Dim Frmsyo_bunrui As New kihon.Frm_syo_bunrui

        Frmsyo_bunrui.SetValue(ClsGloval)

        Frmsyo_bunrui.ShowDialog()

        ClsGloval = Frmsyo_bunrui.GetValue

        Frmsyo_bunrui.Dispose()
        Call CloseWindows()
    End Sub

    ''' <summary>
    ''' The soryo and ken_soryo handlers open separate forms and share no state beyond ClsGloval.
    ''' </summary>
    Private Sub cb_soryo_Click(sender As System.Object, e As System.EventArgs) Handles cb_soryo.Click
        Dim Frmkanri_retmaster As New kihon.Frm_soryo

        Frmkanri_retmaster.SetValue(ClsGloval)

        Frmkanri_retmaster.ShowDialog()

        ClsGloval = Frmkanri_retmaster.GetValue

        Frmkanri_retmaster.Dispose()
        Call CloseWindows()
    End Sub

    Private Sub cb_ken_soryo_Click(sender As System.Object, e As System.EventArgs) Handles cb_ken_soryo.Click
        Dim FrmKen_retmaster As New kihon.Frm_ken_soryo

        FrmKen_retmaster.SetValue(ClsGloval)

        FrmKen_retmaster.ShowDialog()

        ClsGloval = FrmKen_retmaster.GetValue

        FrmKen_retmaster.Dispose()
        Call CloseWindows()
    End Sub

    ''' <summary>
    ''' After this dialog, ChangeCompany runs before CloseWindows.
    ''' </summary>
    Private Sub cb_company_Click(sender As System.Object, e As System.EventArgs) Handles cb_company.Click
        Dim FrmCompany As New syoki.Frm_company

        FrmCompany.SetValue(ClsGloval)

        FrmCompany.ShowDialog()

        ClsGloval = FrmCompany.GetValue

        FrmCompany.Dispose()
        ' Runs only after ClsGloval has been replaced by the dialog's result, so anything it reads
        ' from ClsGloval reflects the company settings just edited.
        Call ChangeCompany()
        Call CloseWindows()
    End Sub

    Private Sub cb_denpyo_Click(sender As System.Object, e As System.EventArgs) Handles cb_denpyo.Click
        Dim FrmSiyoDenpyo As New syoki.Frm_siyodenpyo

        FrmSiyoDenpyo.SetValue(ClsGloval)

        FrmSiyoDenpyo.ShowDialog()

        ClsGloval = FrmSiyoDenpyo.GetValue

        FrmSiyoDenpyo.Dispose()
        Call CloseWindows()
    End Sub

    ''' <summary>
    ''' Option changes can affect which menus apply, so the menu is rebuilt after the dialog closes.
    ''' </summary>
    Private Sub cb_option_Click(sender As System.Object, e As System.EventArgs) Handles cb_option.Click
        Dim FrmOption As New syoki.Frm_option

        FrmOption.SetValue(ClsGloval)

        FrmOption.ShowDialog()

        ClsGloval = FrmOption.GetValue

        FrmOption.Dispose()
        ' SuspendLayout and ResumeLayout bracket MenuControl and the tab changes so they are laid
        ' out together rather than once per change.
        Call Me.SuspendLayout()
        Call MenuControl()
        ' These assignments come after MenuControl, so they win over whatever MenuControl sets for
        ' these tabs. Only tp_kihon and tp_syoki remain visible.
        tp_kihon.Visible = True
        tp_syoki.Visible = True
        tp_etc.Visible = False
        tp_hassou.Visible = False
        tp_hassou_v3.Visible = False
        tp_kanri.Visible = False
        tp_season.Visible = False
        tp_seikyu.Visible = False
        tp_syukei.Visible = False
        Call Me.ResumeLayout()
        Call CloseWindows()
    End Sub

    ''' <summary>
    ''' The import and the remaining syoki setting forms use the standard round trip, each with its
    ''' own form class.
    ''' </summary>
    Private Sub cb_import_Click(sender As System.Object, e As System.EventArgs) Handles cb_import.Click
        Dim Frmcust_torikomi As New syoki.Frm_cust_torikomi

        Frmcust_torikomi.SetValue(ClsGloval)

        Frmcust_torikomi.ShowDialog()

        ClsGloval = Frmcust_torikomi.GetValue

        Frmcust_torikomi.Dispose()
        Call CloseWindows()
    End Sub

    Private Sub cb_m_nyukin_Click(sender As System.Object, e As System.EventArgs) Handles cb_m_nyukin.Click
        Dim FrmNyukin As New syoki.Frm_nyukin

        FrmNyukin.SetValue(ClsGloval)

        FrmNyukin.ShowDialog()

        ClsGloval = FrmNyukin.GetValue

        FrmNyukin.Dispose()
        Call CloseWindows()
    End Sub

    Private Sub cb_tekiyo_Click(sender As System.Object, e As System.EventArgs) Handles cb_tekiyo.Click
        Dim FrmTekiyo As New syoki.Frm_tekiyo

        FrmTekiyo.SetValue(ClsGloval)

        FrmTekiyo.ShowDialog()

        ClsGloval = FrmTekiyo.GetValue

        FrmTekiyo.Dispose()
        Call CloseWindows()
    End Sub

    Private Sub cb_nosi_Click(sender As System.Object, e As System.EventArgs) Handles cb_nosi.Click
        Dim FrmNosi As New syoki.Frm_nosi

        FrmNosi.SetValue(ClsGloval)

        FrmNosi.ShowDialog()

        ClsGloval = FrmNosi.GetValue

        FrmNosi.Dispose()
        Call CloseWindows()
    End Sub


    ''' <summary>
    ''' Mail settings are edited in yoyaku.frmmail after the INI flag is refreshed. No state is read
    ''' back and CloseWindows is not called.
    ''' </summary>
    Private Sub cb_mail_settei_Click(sender As System.Object, e As System.EventArgs) Handles cb_mail_settei.Click
        Call cmn.cmnModule.GetIniFile("TYUMONSYO", "entrytype", ClsGloval.gs_tyumonsyoentryflg)

        Dim Frm As New yoyaku.frmmail

        Frm.SetValue(ClsGloval)

        Frm.ShowDialog()

        Frm.Dispose()

    End Sub


    ''' <summary>
    ''' FrmReservation follows the mail-handler pattern: refresh the INI flag, then SetValue,
    ''' ShowDialog and Dispose, without GetValue or CloseWindows.
    ''' </summary>
    Private Sub cb_yoyaku_Click(sender As System.Object, e As System.EventArgs) Handles cb_yoyaku.Click
        Call cmn.cmnModule.GetIniFile("TYUMONSYO", "entrytype", ClsGloval.gs_tyumonsyoentryflg)

        Dim frm As New yoyaku.FrmReservation

        frm.SetValue(ClsGloval)

        frm.ShowDialog()

        frm.Dispose()
    End Sub

    ''' <summary>
    ''' FrmUerOption is opened the same way as FrmReservation, after the entry-type flag is
    ''' reloaded.
    ''' </summary>
    Private Sub cb_kikan_Click(sender As System.Object, e As System.EventArgs) Handles cb_kikan.Click
        Call cmn.cmnModule.GetIniFile("TYUMONSYO", "entrytype", ClsGloval.gs_tyumonsyoentryflg)

        Dim frm As New yoyaku.FrmUerOption

        frm.SetValue(ClsGloval)

        frm.ShowDialog()

        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Frm_create_tyumon also gets the reloaded entry-type flag through SetValue. Nothing is read
    ''' back, and the menu's windows are left as they are.
    ''' </summary>
    Private Sub GcShapeButton4_Click(sender As System.Object, e As System.EventArgs) Handles GcShapeButton4.Click
        Call cmn.cmnModule.GetIniFile("TYUMONSYO", "entrytype", ClsGloval.gs_tyumonsyoentryflg)

        Dim frmInput As New yoyaku.Frm_create_tyumon


        frmInput.SetValue(ClsGloval)

        frmInput.ShowDialog()

        frmInput.Dispose()
    End Sub

End Class
