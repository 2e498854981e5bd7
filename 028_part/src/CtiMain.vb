''' <summary>
''' CTIClient.exe's start: stays resident with the call history and opens the caller's screen on each
''' incoming call the phone system reports.
''' </summary>
Public Module CtiMain

    Public WithEvents CtiClient As TcpCtiClientLibrary.TcpCtiClient
    Public Rireki As Frm_rireki

    <STAThread()>
    Public Sub Main()
        System.Environment.CurrentDirectory = My.Application.Info.DirectoryPath
        Application.EnableVisualStyles()

        Rireki = New Frm_rireki
        Start(Rireki)
        Application.Run(Rireki)
        CtiClient.Close()
    End Sub

    ''' <summary>Reads the company and the phone system's address ([CTI] server, port) and starts listening.</summary>
    Public Sub Start(ByVal owner As Form)
        Dim comdt As New cls.Cls_company
        If comdt.SearchKey(My.Settings.comcd) Then
            ClsGloval.gs_company = My.Settings.comcd
            ClsGloval.gde_tax = comdt.tax_rates
        End If
        ' The customer panel is built in kihon and reads kihon's ClsGloval: hand the same one over.
        Using k As New kihon.Frm_cust
            k.SetValue(ClsGloval)
        End Using

        Dim ls_cti As String = "0"
        Dim ls_server As String = "127.0.0.1"
        Dim ls_port As String = "0"
        cmn.cmnModule.GetIniFile("CTI", "CTI", ls_cti)
        cmn.cmnModule.GetIniFile("CTI", "server", ls_server)
        cmn.cmnModule.GetIniFile("CTI", "port", ls_port)
        CTIPACK = (ls_cti = "1")

        CtiClient = New TcpCtiClientLibrary.TcpCtiClient
        CtiClient.SynchronizingObject = owner
        CtiClient.Open(ls_server, CInt(ls_port))
    End Sub

    Private Sub CtiClient_Incoming(ByVal sender As Object, ByVal e As ctiClientLibrary.CallEventArgs) Handles CtiClient.Incoming
        If cmn.modMSSSql.ParmExecute("INSERT INTO TelRireki (dt, num) VALUES (?, ?)", {"dt", "num"}, {DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss"), e.TelNo}, True) = False Then
            Exit Sub
        End If
        Rireki.RirekiGet()

        If CTIPACK = True Then
            Dim Frm_Mading As New Frm_Cti
            Frm_Mading.SetValue(ClsGloval)
            Frm_Mading.Location = New System.Drawing.Point(0, 0)
            Frm_Mading.is_num = e.TelNo
            Frm_Mading.Text = e.TelNo
            Frm_Mading.Show(Rireki)
        Else
            Dim Frm_Mading As New hassou.Frm_SelectRepeat
            Frm_Mading.SetValue(ClsGloval)
            Frm_Mading.CtiFlg = True
            Frm_Mading.Location = New System.Drawing.Point(0, 0)
            Frm_Mading.is_num = e.TelNo
            Frm_Mading.Text = e.TelNo
            Frm_Mading.Show(Rireki)
        End If
    End Sub

End Module
