<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Frm_con_tyumonsyo2Free
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents rb_kana As RadioButton
    Friend WithEvents txt_con As ExTextBoxs.ExTextBox
    Friend WithEvents ckxlb_cust_bunrui As CheckedListBox
    Friend WithEvents ckxlb_syo_bunrui_t As CheckedListBox
    Friend WithEvents tp_yohaku As GrapeCity.Win.Containers.GcTabPage
    Friend WithEvents Button2 As Button
    Friend WithEvents Label18 As Label
    Friend WithEvents txt_OneRow As ExTextBoxs.ExTextBox
    Friend WithEvents rb_bunrui2 As RadioButton
    Friend WithEvents ckxlb_cust_bunrui2 As CheckedListBox
    Friend WithEvents Label24 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents txt_twoSrow As ExTextBoxs.ExTextBox
    Friend WithEvents txt_twoRow As ExTextBoxs.ExTextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents txt_OneSRow As ExTextBoxs.ExTextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents txt_RowSu As ExTextBoxs.ExTextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents txt_filename As ExTextBoxs.ExTextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Button3 As Button
    Friend WithEvents Label12 As Label
    Friend WithEvents txt_footer As ExTextBoxs.ExTextBox
    Friend WithEvents Label28 As Label

    '品種と商品なしのラジオボタン選択時にチェックボックス保存用ローカル変数
    Dim bln_syohin_ As Boolean
    ''' <summary>
    ''' Both flags start False, so restoring before any save leaves the boxes unchecked.
    ''' </summary>
    Dim bln_suryo_ As Boolean
    '伝票種別
    Dim is_dentype_ As String
    '商品分類リストID保存
    '商品リストID保存()
    '選択商品区分
    Dim SyoKbn_ As EnumSyoKbn
    '納品先検索用
    Dim is_addwhere_ As String
    '納品先検索用Ver2 正しく完成版
    Dim is_addwhereVer2_ As String
    '商品区分:その他 商品検索用追加条件WHERE
    Dim is_syohin1_ As String
    '商品区分:Ｈ２０５１ 商品検索用追加条件WHERE
    Dim is_syohin2_ As String
    '商品区分:Ｈ２０６７ 商品検索用追加条件WHERE
    Dim is_syohin3_ As String
    '選択商品区分が発注書の場合に手入力の商品CDを入れるコレクション
    '品種CDコレクション

    '納品先印刷区分
    ''' <summary>
    ''' The dates are held as strings, so nothing checks their format or that the start is not after
    ''' the end when they are assigned.
    ''' </summary>
    Private dt_s_ As String
    Private dt_e_ As String
    Private biko1_ As String
    Private biko2_ As String
    '納品先のコメント記入用に20190904
    Private dbiko1_ As String
    ''' <summary>
    ''' There are six separate fields rather than an array, so adding another comment line needs a
    ''' new field and every place that reads them.
    ''' </summary>
    Private dbiko2_ As String
    Private dbiko3_ As String
    Private dbiko4_ As String
    Private dbiko5_ As String
    Private dbiko6_ As String

#Region "環境設定"
    '顧客選択波カシ区分
    Private SearchKbn As kihon.EnumCustSearch
    '環境設定の選択画面を閉じれないように..EnumSyoKbn
    Private SyoKbn_t As EnumSyoKbn
    '20161014追加
    '納品先選択時の日付区分
    Private DtKbn As EnumDtKbn
    '顧客の入力が可能になるよう変数を用意
    ''' <summary>
    ''' This is kept apart from is_addwhere_ and is_addwhereVer2_, so setting one of them never
    ''' changes this one.
    ''' </summary>
    Private is_addwhere_t_ As String
    '並び順格納リスト 20190830
    '20210605
#End Region


End Class
