Namespace My

    Partial Friend NotInheritable Class MySettings

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("https://inter-consistent2.sollatecyamato.co.jp/consistent2/cts")> _
        Public ReadOnly Property DrataVio_jp_co_sollatecyamato_inter_consistent2_ClientReceptionService() As String
            Get
                Return CType(Me("DrataVio_jp_co_sollatecyamato_inter_consistent2_ClientReceptionService"), String)
            End Get
        End Property
    End Class
End Namespace
