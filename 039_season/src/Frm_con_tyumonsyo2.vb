' Declares the controls and private state of a Windows Forms form that implements cls.If_plugin.
' The controls are Friend WithEvents, so Handles clauses can subscribe to their events, and the
' private fields hold search, filter and print settings at class level.
Imports cmn
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_con_tyumonsyo2
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a new control to a WithEvents field moves any Handles subscriptions to the new
    ''' instance.
    ''' </summary>
    Friend WithEvents cb_calendar_s_t As Button
    Friend WithEvents rb_dt_nasi As RadioButton
    Friend WithEvents lbl_dt_kara_t As Label
    Friend WithEvents txt_dts_t As ExTextBoxs.ExTextBox
    Friend WithEvents pnl_cust_joken As Panel
    Friend WithEvents rb_priority As RadioButton
    Friend WithEvents rb_tel As RadioButton
    Friend WithEvents rb_memo As RadioButton
    Friend WithEvents rb_name As RadioButton
    Friend WithEvents rb_all As RadioButton
    Friend WithEvents rb_add As RadioButton
    Friend WithEvents rb_bunrui As RadioButton
    Friend WithEvents rb_kana As RadioButton
    Friend WithEvents txt_con As ExTextBoxs.ExTextBox
    Friend WithEvents ckxlb_cust_bunrui As CheckedListBox
    Friend WithEvents ckxlb_syo_bunrui_t As CheckedListBox

    ''' <summary>
    ''' Tab page type from the GrapeCity containers library, not the standard TabControl.
    ''' </summary>
    Friend WithEvents tp_yohaku As GrapeCity.Win.Containers.GcTabPage
    Friend WithEvents gb_yohaku As GroupBox
    Friend WithEvents Button2 As Button
    Friend WithEvents Label18 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents txt_topmargin As ExTextBoxs.ExTextBox
    Friend WithEvents txt_leftmargin As ExTextBoxs.ExTextBox
    Friend WithEvents rb_bunrui2 As RadioButton
    Friend WithEvents ckxlb_cust_bunrui2 As CheckedListBox

    ''' <summary>
    ''' Booleans start as False until set.
    ''' </summary>
    Private bln_syohin_ As Boolean              '商品印字チェック用
    Private bln_suryo_ As Boolean               '数量印字チェック用
    Private is_dentype_ As String               '検索対象伝票種別
    ''' <summary>
    ''' An enum field starts at its zero value, not at any particular named member.
    ''' </summary>
    Private SyoKbn_ As EnumSyoKbn
    ''' <summary>
    ''' Both strings stay Nothing until assigned, so code that concatenates them must allow for
    ''' that.
    ''' </summary>
    Private is_addwhere_ As String                                                              'SQL文字列
    Private is_addwhereVer2_ As String                                                         'SQL文字列
    Private is_syohin1_ As String '商品
    Private is_syohin2_ As String '商品
    Private is_syohin3_ As String '商品

    ''' <summary>
    ''' Dates are kept as strings, so their format is not checked by type.
    ''' </summary>
    Private dt_s_ As String '伝票日付開始
    Private dt_e_ As String '伝票日付終了
    Private biko1_ As String '備考１
    Private biko2_ As String '備考２
    Private dbiko1_ As String '明細備考１
    Private dbiko2_ As String '明細備考２
    Private dbiko3_ As String '明細備考３
    Private dbiko4_ As String '明細備考４
    Private dbiko5_ As String '明細備考５
    Private dbiko6_ As String '明細備考６

    '商品->取引先絞込(追加)
    Private is_addwhere_t_ As String '伝票SQL
    ''' <summary>
    ''' Starts at the enum's zero value, like the two fields below it.
    ''' </summary>
    Private SearchKbn As kihon.EnumCustSearch
    Private SyoKbn_t As EnumSyoKbn
    Private DtKbn As EnumDtKbn

End Class
