''' <summary>
''' Holds register state shared across forms: structures for a receipt header and its detail lines,
''' the list of pending lines, settings copied from Mod_variable.ClsGloval when the module
''' initializes, and the deposit flag, time and amount that Frm_tounyu writes.
''' </summary>
Module Global_val

<System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential)> Public Structure Reg_Header
    ''伝票番号（レシート）
    Dim DENNO As String
    ''時刻
    Dim JIKOKU As System.DateTime
    ''金額合計
    Dim TOTAL As Integer
    ''投入金額
    Dim AZUKARI As Integer
    ''行数
    Dim LINE_SU As Integer
    Dim REG_DETAIL() As Reg_detail

End Structure

<System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential)> Public Structure Reg_detail
    ''商品コード
    Public SYOCD As String
    Public SYONAME As String
    Public SU As Decimal
    Public TANKA As Decimal
    Public KINGAKU As Int64


    Public RegInsertKbn As String

End Structure


    Public gs_regdetail As New List(Of Reg_detail)

    ''' <summary>
    ''' These settings are read once at module initialization, so later reassignments in ClsGloval
    ''' do not reach them.
    ''' </summary>
    Public gstrSyogo As String = Mod_variable.ClsGloval.gs_Syogo
    Public gstrRecceipt As String = Mod_variable.ClsGloval.gs_Recceipt


    Public gstrDenban_Prefix As String = Mod_variable.ClsGloval.gs_denban_prefix
    Public gintKyakusu As Integer = 0 '客数
    Public gintRegNo As Integer = Mod_variable.ClsGloval.gs_regno

    Public gintUriTotal As Integer = 0
    Public gintTounyugaku As Integer


    ''' <summary>
    ''' Frm_tounyu's FormClosing cancels the close while this is False.
    ''' </summary>
    Public gblnTounyuuSumi As Boolean = False
    Public gtimTounyuuJikoku As Date

    Public gblnDisp As Boolean = Mod_variable.ClsGloval.gs_disp
    Public gclsLCD As New clsLCD
    Public gblnEnd As Boolean = False

    ''status finish or start の記録
    Public gs_finish As String = "start"


End Module
