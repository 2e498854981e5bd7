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

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString), _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=127.0.0.1,14330;Initial Catalog=TAKUHAI2008;User ID=sa;Password=takuhai")> _
        Public ReadOnly Property TAKUHAIPConnectionString() As String
            Get
                Return CType(Me("TAKUHAIPConnectionString"), String)
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property columnwidth() As String
            Get
                Return CType(Me("columnwidth"), String)
            End Get
            Set
                Me("columnwidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tagname() As String
            Get
                Return CType(Me("tagname"), String)
            End Get
            Set
                Me("tagname") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property visikbn() As String
            Get
                Return CType(Me("visikbn"), String)
            End Get
            Set
                Me("visikbn") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property columnwidth_print() As String
            Get
                Return CType(Me("columnwidth_print"), String)
            End Get
            Set
                Me("columnwidth_print") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tagname_print() As String
            Get
                Return CType(Me("tagname_print"), String)
            End Get
            Set
                Me("tagname_print") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property visikbn_print() As String
            Get
                Return CType(Me("visikbn_print"), String)
            End Get
            Set
                Me("visikbn_print") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property columnwidth_hassou() As String
            Get
                Return CType(Me("columnwidth_hassou"), String)
            End Get
            Set
                Me("columnwidth_hassou") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tagname_hassou() As String
            Get
                Return CType(Me("tagname_hassou"), String)
            End Get
            Set
                Me("tagname_hassou") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property visikbn_hassou() As String
            Get
                Return CType(Me("visikbn_hassou"), String)
            End Get
            Set
                Me("visikbn_hassou") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property columnwidth_koguti() As String
            Get
                Return CType(Me("columnwidth_koguti"), String)
            End Get
            Set
                Me("columnwidth_koguti") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tagname_koguti() As String
            Get
                Return CType(Me("tagname_koguti"), String)
            End Get
            Set
                Me("tagname_koguti") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property visikbn_koguti() As String
            Get
                Return CType(Me("visikbn_koguti"), String)
            End Get
            Set
                Me("visikbn_koguti") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property columnwidth_toi() As String
            Get
                Return CType(Me("columnwidth_toi"), String)
            End Get
            Set
                Me("columnwidth_toi") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tagname_toi() As String
            Get
                Return CType(Me("tagname_toi"), String)
            End Get
            Set
                Me("tagname_toi") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property visikbn_toi() As String
            Get
                Return CType(Me("visikbn_toi"), String)
            End Get
            Set
                Me("visikbn_toi") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property columnwidth_tuiseki() As String
            Get
                Return CType(Me("columnwidth_tuiseki"), String)
            End Get
            Set
                Me("columnwidth_tuiseki") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tagname_tuiseki() As String
            Get
                Return CType(Me("tagname_tuiseki"), String)
            End Get
            Set
                Me("tagname_tuiseki") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property visikbn_tuiseki() As String
            Get
                Return CType(Me("visikbn_tuiseki"), String)
            End Get
            Set
                Me("visikbn_tuiseki") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property columnwidth_v3_i() As String
            Get
                Return CType(Me("columnwidth_v3_i"), String)
            End Get
            Set
                Me("columnwidth_v3_i") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tagname_v3_i() As String
            Get
                Return CType(Me("tagname_v3_i"), String)
            End Get
            Set
                Me("tagname_v3_i") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property visikbn_v3_i() As String
            Get
                Return CType(Me("visikbn_v3_i"), String)
            End Get
            Set
                Me("visikbn_v3_i") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property columnwidth_v3_t() As String
            Get
                Return CType(Me("columnwidth_v3_t"), String)
            End Get
            Set
                Me("columnwidth_v3_t") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tagname_v3_t() As String
            Get
                Return CType(Me("tagname_v3_t"), String)
            End Get
            Set
                Me("tagname_v3_t") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property visikbn_v3_t() As String
            Get
                Return CType(Me("visikbn_v3_t"), String)
            End Get
            Set
                Me("visikbn_v3_t") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property denSYO1() As String
            Get
                Return CType(Me("denSYO1"), String)
            End Get
            Set
                Me("denSYO1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property denSyo2() As String
            Get
                Return CType(Me("denSyo2"), String)
            End Get
            Set
                Me("denSyo2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property denSYO3() As String
            Get
                Return CType(Me("denSYO3"), String)
            End Get
            Set
                Me("denSYO3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property denSYO4() As String
            Get
                Return CType(Me("denSYO4"), String)
            End Get
            Set
                Me("denSYO4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("ＭＳ ゴシック, 12pt")> _
        Public Property SYO1FONT() As String
            Get
                Return CType(Me("SYO1FONT"), String)
            End Get
            Set
                Me("SYO1FONT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("ＭＳ ゴシック, 12pt")> _
        Public Property SYO2FONT() As String
            Get
                Return CType(Me("SYO2FONT"), String)
            End Get
            Set
                Me("SYO2FONT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("ＭＳ ゴシック, 12pt")> _
        Public Property SYO3FONT() As String
            Get
                Return CType(Me("SYO3FONT"), String)
            End Get
            Set
                Me("SYO3FONT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("ＭＳ ゴシック, 12pt")> _
        Public Property SYO4FONT() As String
            Get
                Return CType(Me("SYO4FONT"), String)
            End Get
            Set
                Me("SYO4FONT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property dm_left() As Integer
            Get
                Return CType(Me("dm_left"), Integer)
            End Get
            Set
                Me("dm_left") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property dm_top() As Integer
            Get
                Return CType(Me("dm_top"), Integer)
            End Get
            Set
                Me("dm_top") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property dm_ymargin() As Integer
            Get
                Return CType(Me("dm_ymargin"), Integer)
            End Get
            Set
                Me("dm_ymargin") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property dm_ymargin2() As Integer
            Get
                Return CType(Me("dm_ymargin2"), Integer)
            End Get
            Set
                Me("dm_ymargin2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property dm_ymargin3() As Integer
            Get
                Return CType(Me("dm_ymargin3"), Integer)
            End Get
            Set
                Me("dm_ymargin3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("800, 600")> _
        Public Property looksize() As Global.System.Drawing.Size
            Get
                Return CType(Me("looksize"), Global.System.Drawing.Size)
            End Get
            Set
                Me("looksize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property toiawaseChecked() As Boolean
            Get
                Return CType(Me("toiawaseChecked"), Boolean)
            End Get
            Set
                Me("toiawaseChecked") = value
            End Set
        End Property

    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.hassou.My.MySettings
            Get
                Return Global.hassou.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
