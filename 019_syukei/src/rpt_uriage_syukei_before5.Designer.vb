Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel

Public Class rpt_uriage_syukei_before5
    Inherits ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rpt_uriage_syukei_before5.rpt"
        End Get
        Set
            '何もしません。
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            '何もしません
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "syukei.rpt_uriage_syukei_before5.rpt"
        End Get
        Set
            '何もしません。
        End Set
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section1() As Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section2() As Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property GroupHeaderSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section3() As Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property GroupFooterSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property GroupFooterSection2() As Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section4() As Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section5() As Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

End Class


<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")>  _
Public Class Cachedrpt_uriage_syukei_before5
    Inherits Component
    Implements ICachedReport

    Public Sub New()
        MyBase.New
    End Sub


    ''' <summary>
    ''' キャッシュした生成済みのレポートドキュメントを使用できる場合、CacheManagerはこのメソッドを呼び出します。レポートドキュメントがキャッシュからロードされなかった場合、CacheSourceはこのプロパティを無視します。
    ''' </summary>
    Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
        End Set
    End Property

    ''' <summary>
    ''' すべてのユーザーでデータベースのログオン情報を共有する場合は、ShareDBLOnInfoはTrueです。
    ''' </summary>
    Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
        End Set
    End Property

    ''' <summary>
    ''' レポートドキュメントがキャッシュに残る時間はデフォルトで15分となります。CacheTimeOutプロパティをオーバーライドすることにより、各レポートに対するタイムアウト値を設定することができます。
    ''' </summary>
    Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property

    ''' <summary>
    ''' このメソッドは新しいレポートドキュメントが必要であるときにCacheManagerによって呼び出されます。
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim Report as rpt_uriage_syukei_before5 = New rpt_uriage_syukei_before5
        Report.Site  = Site
        Return Report
    End Function

    Public Overridable Function GetCustomizedCacheKey(request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' デフォルトの実装では、nullを返します。つまりレポートは
        ' CacheManagerのコーディングに基づいて、キャッシュの中にキーを保有することになります。
        ' もしget_ShareDBLogonInfoがfalseであれば、キーはCachedRptName + ユーザーID + Passwordとなります。
        ' もしShareDBLogonInfoがtrueであれば、キーはCachedRptNameとなります。
        ' キーをカスタマイズしたい場合は、下記の指示に従います。
        ' requestオブジェクトを使用して、データベースのログオン情報に基づいてキーを作成し、
        ' 例として"MyRptName:user=userid;pwd=password"の形をそれの返り値とします。
        ' 結果の文字列はCRキャッシュキーとして使用されます。もしレポートパラメータに基づいたキーを
        ' 作成した場合、そのキーは次のような形となります。
        ' FoxReports.rpt [ CRCachePara_City = London ] [ CRUserID = sa]
        ' キーへのパラメータの追加は、下記のフォーマットに従います。
        ' [ CRCachePar_<parametername> = <parametervalue> ]
        ' キーを生成する際のロジックが同じになるように注意してください。
        ' 上述された"CachedReport_<reportname>_<EnglishCultureName>"というキーを使用する方が良策です。
        ' カスタムキーをGetCachedReportDocument(request, cacheKey)に渡します。
        Dim cacheKey as String = Nothing
        Return cacheKey
    End Function
End Class
