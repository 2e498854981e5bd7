' Holds state for the order-entry form frm_uketuke and for the whole program. The two private
' fields carry the current order between the form's partial files. The module exposes one shared
' settings object and a fixed table of slip-type codes. Every file that imports the module reaches
' both without naming the module.
Imports cmn.cmnModule
Imports cls
Partial Public Class frm_uketuke
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    ''' <summary>
    ''' Number of the order on screen. ue_check_div re-queries with it and puts it into the subject
    ''' of the mail rows it copies.
    ''' </summary>
    Private il_no As Long
    ''' <summary>
    ''' ue_check_div turns this into the yyyy/MM/dd registration date of the split-off order.
    ''' </summary>
    Private idt_dt As Date



End Class

''' <summary>
''' Public module members are visible throughout the project without a prefix, so everything here is
''' effectively global state.
''' </summary>
Module Mod_variable
    ''' <summary>
    ''' One instance is created when the module is first used, and every caller shares it, so a
    ''' change made by one form is seen by all.
    ''' </summary>
    Public ClsGloval As New cls.Cls_GlovalValiable
    ''' <summary>
    ''' The table holds 36 codes stored as strings, and they are not in numeric order ("81" comes
    ''' after "192"), so a lookup must match by string value and cannot rely on sorting.
    ''' </summary>
    Public DaihikiDenType() As String = {"148", _
                                         "149", _
                                         "150", _
                                         "152", _
                                         "154", _
                                         "162", _
                                         "163", _
                                         "158", _
                                         "159", _
                                         "166", _
                                         "223", _
                                         "224", _
                                         "225", _
                                         "226", _
                                         "227", _
                                         "228", _
                                         "229", _
                                         "230", _
                                         "231", _
                                         "232", _
                                         "176", _
                                         "184", _
                                         "192", _
                                         "81", _
                                         "181", _
                                         "182", _
                                         "219", _
                                         "235", _
                                         "238", _
                                         "240", _
                                         "440", _
                                         "449", _
                                         "250", _
                                         "251", _
                                         "252", _
                                         "253"}

End Module
