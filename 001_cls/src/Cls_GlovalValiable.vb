''' <summary>
''' The session's shared settings, handed from form to form through If_plugin.SetValue/GetValue.
''' </summary>
Public Class Cls_GlovalValiable

    Public Enum EnumTaxKbn
        sotosei = 0
        uchisei = 1
    End Enum

    '会社・ライセンス
    Public gs_company As String = ""
    Public ClsUnit As New Cls_Unit
    Public gb_svr As Boolean = False
    Public gs_taiken As Boolean = False

    '会社の既定値
    Public gdt_season As Date
    Public gdt_kijun As Date
    Public gde_tax As Decimal = 0
    Public gs_taxkbn As EnumTaxKbn = EnumTaxKbn.sotosei
    Public gs_inidenpyo As String = ""
    Public gs_inidenpyoName As String = ""
    Public gs_iniKoguti As String = ""
    Public gs_nyukin As String = ""
    Public gs_nyukinName As String = ""

    '設定ファイルの値
    Public gs_zoom As Boolean = False
    Public gs_autohasou As Boolean = False
    Public gs_autohasou_uke As Boolean = False
    Public gl_relativeday As Long = 0
    Public gs_bankflg As String = ""
    Public gs_tyumonsyoentryflg As String = ""
    Public gs_tyumonsyoflg As String = ""
    Public gs_tyumon_entry As String = ""
    Public gs_seidt_kbn As String = ""
    Public gs_shrink As String = ""
    Public gs_rowcopy As Boolean = False
    Public gs_allSyoVisi As Boolean = False
    Public gs_syotankaCopy As Boolean = False

    'レジ
    Public gs_regno As Integer = 0
    Public gs_denban_prefix As String = ""
    Public gs_Recceipt As String = ""
    Public gs_Syogo As String = ""
    Public gs_portno As String = ""
    Public gs_disp As Boolean = False

    '画面間で引き継ぐ検索条件
    Public gs_data As String = ""
    Public gs_hinmei As String = ""
    Public gs_syocd As String = ""
    Public gs_suryo As String = ""
    Public rb_joken As Integer = 0
    Public rb_custkbn As Integer = 0
    Public ukes As Date
    Public ukee As Date
    Public kaisu As Long = 0
    Public kingaku As Long = 0
    Public beforyear As Integer = 0
    Public gskbn As String
    Public syo_kbn As String = "0"
    Public dt_kbn As String = "0"
    Public gs_falmily As Boolean = False
    Public tag1 As String = "0"
    Public tag2 As String = "0"
    Public tag3 As String = "0"
    Public gs_tagkbn1 As String
    Public gs_tagkbn2 As String
    Public gs_tagkbn3 As String
    Public syohin_cd As New List(Of String)
    Public hinsyu_cd As New List(Of String)
    Public cust_bunrui As New List(Of String)
    Public cust_bunrui2 As New List(Of String)
    Public priority As New List(Of String)

    Public Sub SetClsUnit(ByVal unit As Cls_Unit)
        ClsUnit = unit
    End Sub

End Class
