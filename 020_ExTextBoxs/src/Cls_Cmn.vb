' Wraps the format-release, format-restore and character-filtering routines as instance methods
' that take this class's own copy of the input-type enum. Each method converts that enum to
' Mod_Cmn.EnumAvailableType and forwards to the matching Get routine, so the class holds no state
' and its methods can be called in any order.
Option Strict On
Option Explicit On

Imports System.Windows.Forms

Public Class Cls_Cmn
    ''' <summary>
    ''' The conversions below keep the byte value, so each number here must match the member with
    ''' the same meaning in Mod_Cmn.EnumAvailableType.
    ''' </summary>
    Public Enum EnumAvailableType As Byte
        ''' <summary>利用可能扱いとされる文字列を定義しません</summary>
        None = 0
        ''' <summary>利用可能扱いとされる文字列を定義します</summary>
        UserDefine = 255
        ''' <summary>数字のみ</summary>
        Number = CByte(1)
        ''' <summary>符号なし数字</summary>
        UInt = CByte(2)
        ''' <summary>符号付き数字</summary>
        Int = CByte(4)
        ''' <summary>符号なし数字、コンマ、ピリオド</summary>
        UValue = CByte(8)
        ''' <summary>符号付き数字、コンマ、ピリオド</summary>
        Value = CByte(16)
        ''' <summary>半角仮名のみ</summary>
        HalfKana = CByte(32)
        ''' <summary>半角ローマ字のみ</summary>
        HalfRoma = CByte(64)
        ''' <summary>半角文字全部</summary>
        HalfChar = CByte(96)
        ''' <summary>全角文字全部</summary>
        FullChar = CByte(128)
        ''' <summary>日付書式(yyyy/mm/dd)</summary>
        [Date] = CByte(160)
    End Enum
    Public Function ReleaseFormatText(ByVal nText As String, ByVal nFormat As String, ByVal uType As EnumAvailableType) As String
        Return (GetReleaseFormatText(nText, nFormat, CType(uType, Mod_Cmn.EnumAvailableType)))
    End Function
    Public Function RestoreFormatText(ByVal nText As String, ByVal nFormat As String, ByVal uType As EnumAvailableType, ByVal iMaxLength As Int32) As String
        Return (GetRestoreFormatText(nText, nFormat, CType(uType, Mod_Cmn.EnumAvailableType), iMaxLength))
    End Function
    Public Function DeleteNotPermString(ByVal nText As String, ByVal uType As EnumAvailableType) As String
        ' The permitted set is computed from the type alone through GetPermString, so a caller
        ' cannot pass a custom character list here.
        Return (GetDeleteNotPermString(nText, GetPermString(CType(uType, Mod_Cmn.EnumAvailableType)), CType(uType, Mod_Cmn.EnumAvailableType)))
    End Function
 End Class
