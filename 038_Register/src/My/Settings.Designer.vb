Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("58mm")> _
        Public Property Receptmode() As String
            Get
                Return CType(Me("Receptmode"), String)
            End Get
            Set(ByVal value As String)
                Me("Receptmode") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("PREV")> _
        Public Property Recceipt() As String
            Get
                Return CType(Me("Recceipt"), String)
            End Get
            Set(ByVal value As String)
                Me("Recceipt") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("PREV")> _
        Public Property Syogo() As String
            Get
                Return CType(Me("Syogo"), String)
            End Get
            Set(ByVal value As String)
                Me("Syogo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property regno() As String
            Get
                Return CType(Me("regno"), String)
            End Get
            Set(ByVal value As String)
                Me("regno") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property xmagin() As Decimal
            Get
                Return CType(Me("xmagin"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("xmagin") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property ymargin() As Decimal
            Get
                Return CType(Me("ymargin"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("ymargin") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property comment1() As String
            Get
                Return CType(Me("comment1"), String)
            End Get
            Set(ByVal value As String)
                Me("comment1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property comment2() As String
            Get
                Return CType(Me("comment2"), String)
            End Get
            Set(ByVal value As String)
                Me("comment2") = value
            End Set
        End Property

    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.Register.My.MySettings
            Get
                Return Global.Register.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
