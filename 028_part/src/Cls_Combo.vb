' Builds the fixed code/label lists that fill four combo boxes, and turns a code back into its
' label. Each Create function returns a fresh ArrayList of cmn.clsComboList entries: a blank entry
' first, then codes counting up from 1. GetComboName picks one of these builders through EnumCombo
' and scans the result for the first entry whose strValue equals the given text. Nothing is cached
' or shared, so a caller may change a returned list without affecting later calls.
Imports cmn.modMSSSql

Public Class Cls_Combo
    Public Shared Function CreateStatusSyagai() As ArrayList
        Dim ar As New ArrayList

        ' The blank leading entry gives each list an empty choice ahead of the numbered codes.
        ar.Add(New cmn.clsComboList("", ""))
        ar.Add(New cmn.clsComboList(1, "要連絡"))
        ar.Add(New cmn.clsComboList(2, "連絡中/回答待ち"))
        ar.Add(New cmn.clsComboList(3, "対応完了"))

        Return ar
    End Function
    Public Shared Function CreateStatusSyanai() As ArrayList
        Dim ar As New ArrayList

        ar.Add(New cmn.clsComboList("", ""))
        ar.Add(New cmn.clsComboList(1, "営→技 調査依頼中"))
        ar.Add(New cmn.clsComboList(2, "調査/対策検討中"))
        ar.Add(New cmn.clsComboList(3, "完了"))

        Return ar
    End Function

    ''' <summary>
    ''' GetComboName matches on these numbers, so renumbering or inserting an entry changes which
    ''' label an existing code yields.
    ''' </summary>
    Public Shared Function CreateOsFlg() As ArrayList
        Dim ar As New ArrayList

        ar.Add(New cmn.clsComboList("", ""))
        ar.Add(New cmn.clsComboList(1, "Windows95"))
        ar.Add(New cmn.clsComboList(2, "Windows98"))
        ar.Add(New cmn.clsComboList(3, "WindowsMe"))
        ar.Add(New cmn.clsComboList(4, "Windows2000"))
        ar.Add(New cmn.clsComboList(5, "WindowsXP 32bit"))
        ar.Add(New cmn.clsComboList(6, "WindowsXP 64bit"))
        ar.Add(New cmn.clsComboList(7, "WindowsVista 32bit"))
        ar.Add(New cmn.clsComboList(8, "WindowsVista 64bit"))
        ar.Add(New cmn.clsComboList(9, "Windows7 32bit"))
        ar.Add(New cmn.clsComboList(10, "Windows7 64bit"))
        ar.Add(New cmn.clsComboList(11, "Windows 2000 Server"))
        ar.Add(New cmn.clsComboList(12, "Windows 2003 Server"))
        ar.Add(New cmn.clsComboList(13, "Windows 2008 Foundation"))
        ar.Add(New cmn.clsComboList(14, "Windows 2008 Server"))
        ar.Add(New cmn.clsComboList(15, "不明"))

        Return ar
    End Function

    Public Shared Function CreateSpFlg() As ArrayList
        Dim ar As New ArrayList

        ar.Add(New cmn.clsComboList("", ""))
        ar.Add(New cmn.clsComboList(1, "適用なし"))
        ar.Add(New cmn.clsComboList(2, "SP1"))
        ar.Add(New cmn.clsComboList(3, "SP2"))
        ar.Add(New cmn.clsComboList(4, "SP3"))
        ar.Add(New cmn.clsComboList(5, "SP4"))
        ar.Add(New cmn.clsComboList(6, "SP5"))
        ar.Add(New cmn.clsComboList(7, "不明"))

        Return ar
    End Function

    ''' <summary>
    ''' Selects which of the four builders GetComboName uses; adding a list needs a new member here
    ''' and a matching Case below.
    ''' </summary>
    Public Enum EnumCombo
        StatusSyagai
        StatusSyanai
        OsFlg
        SpFlg
    End Enum


    ''' <summary>
    ''' Returns the label for val, or an empty string when no entry matches. It also returns an
    ''' empty string when ComboKbn is none of the listed members, because ar then stays empty. For
    ''' example, asking SpFlg for the code of the entry built with 3 yields "SP2".
    ''' </summary>
    Public Shared Function GetComboName(ByVal ComboKbn As Cls_Combo.EnumCombo, ByVal val As String) As String
        Dim ret As String = ""

        Dim ar As New ArrayList
        Select Case ComboKbn
            Case EnumCombo.StatusSyagai
                ar = CreateStatusSyagai()
            Case EnumCombo.StatusSyanai
                ar = CreateStatusSyanai()
            Case EnumCombo.OsFlg
                ar = CreateOsFlg()
            Case EnumCombo.SpFlg
                ar = CreateSpFlg()
        End Select

        Dim cls As New cmn.clsComboList("", "")
        For Each cls In ar
            If cls.strValue = val Then
                ret = cls.strDisplay
                Exit For
            End If
        Next

        Return ret
    End Function

End Class
