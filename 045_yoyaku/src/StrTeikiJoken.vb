''' <summary>
''' Groups flag and text settings in one value type; being a Structure, assigning it copies every
''' field, so changing a copy leaves the original untouched, and its string fields stay Nothing
''' until set.
''' </summary>
Public Structure StrTeikiJoken
    Public TodokeDouIrai As Boolean
    Public IraiSitei As Boolean
    Public IraiId As String
    Public TodokeDouSeikyu As Boolean
    Public SeikyuSitei As Boolean
    Public SeikyuCd As String
    Public SeikyuPrint As String
    Public Memo As String
    Public HassouKaisu As Boolean      '発送回数初期表示の有無
    Public DenType As String
    Public ColorNum As String
    Public print_su As String               '伝票印字部数
    Public meiboid As String                '選択定期_定期名簿ID
End Structure
