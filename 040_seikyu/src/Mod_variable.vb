''' <summary>
''' One shared instance, handed to each screen through SetValue; the screens that import
''' Mod_variable.ClsGloval read its members by their bare names.
''' </summary>
Module Mod_variable
    '引渡用値
    Public ClsGloval As New cls.Cls_GlovalValiable

    '最後に選んだ葉書・ラベルの種類
    Public gs_finalseikyulabel As String = ""

    Public ReadOnly Property gs_company As String
        Get
            Return ClsGloval.gs_company
        End Get
    End Property

    Public ReadOnly Property gs_nyukin As String
        Get
            Return ClsGloval.gs_nyukin
        End Get
    End Property

    Public ReadOnly Property gdt_season As Date
        Get
            Return ClsGloval.gdt_season
        End Get
    End Property

    Public ReadOnly Property gb_svr As Boolean
        Get
            Return ClsGloval.gb_svr
        End Get
    End Property

    Public ReadOnly Property gs_seidt_kbn As String
        Get
            Return ClsGloval.gs_seidt_kbn
        End Get
    End Property

    Public ReadOnly Property gde_tax As Decimal
        Get
            Return ClsGloval.gde_tax
        End Get
    End Property
End Module
