Imports Xunit

''' <summary>The web shop link (Cls_takuhai) against the shop stand-in, reached through WebTakuhai.ini.</summary>
Public Class WebOrderTest
    Implements IDisposable

    Private server As Process
    Private data As String
    Private ini As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "WebTakuhai.ini")
    Private TakuhaiIni As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "takuhai.ini")

    Public Sub New()
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim port = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        data = IO.Path.Combine(IO.Path.GetTempPath(), "webshop" & Guid.NewGuid().ToString("N"))
        server = Process.Start(New ProcessStartInfo("dotnet", String.Format("""{0}"" --port {1} --data ""{2}"" --user shop --pass secret", IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "webshop", "webshop.dll"), port, data)) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        server.StandardOutput.ReadLine()
        Plugin.cmnModule.SetIniFile(ini, "web", "url", "http://127.0.0.1:" & port)
        Plugin.cmnModule.SetIniFile(ini, "web", "logid", "shop")
        Plugin.cmnModule.SetIniFile(ini, "web", "pass", "secret")
        Cls_takuhai.Cls_SetGsIni.SetGsini()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Kill()
    End Sub

    Private Sub PutOrder(orderno As Integer)
        IO.File.WriteAllText(IO.Path.Combine(data, "getOrder.xml"),
            "<orders><order><orderno>" & orderno & "</orderno><orderdate>2024-05-01 10:20:30</orderdate><irainame>山田花子</irainame><iraipref>長野県</iraipref>" &
            "<todokename>山田太郎</todokename><todokepref>東京都</todokepref><siharaihoho>代金引換</siharaihoho><hasouhoho>宅配便</hasouhoho><goukeiamount>3200</goukeiamount>" &
            "<item><syocd>0000000101</syocd><syoname>りんご 5kg</syoname><suryo>2</suryo><tanka>1500</tanka></item>" &
            "<item><syocd>0000000102</syocd><syoname>ジュース</syoname><suryo>1</suryo><tanka>200</tanka></item></order></orders>")
    End Sub

    <Fact>
    Public Sub OpeningTheImportScreenFetchesWebOrdersOnce()
        Dim orderno = 900000 + New Random().Next(99999)
        PutOrder(orderno)
        For i = 1 To 2
            Using frm As New Cls_takuhai.Frm_web_torikomi
                frm.Show()
                Application.DoEvents()
                frm.Close()
            End Using
        Next
        Dim h = Db.Rows("SELECT irainame, todokepref, siharaihoho, torikomi_flg FROM t_weborder_h WHERE orderno = @p0", orderno)
        Assert.Equal(1, h.Rows.Count)
        Assert.Equal("山田花子", h.Rows(0)("irainame"))
        Assert.Equal("東京都", h.Rows(0)("todokepref"))
        Assert.Equal("0", h.Rows(0)("torikomi_flg").ToString)
        Dim d = Db.Rows("SELECT row, syocd, suryo FROM t_weborder_d WHERE orderno = @p0 ORDER BY row", orderno)
        Assert.Equal(2, d.Rows.Count)
        Assert.Equal("0000000102", d.Rows(1)("syocd"))
    End Sub

    <Fact>
    Public Sub AWrongLoginFetchesNothing()
        Dim orderno = 900000 + New Random().Next(99999)
        PutOrder(orderno)
        Plugin.cmnModule.SetIniFile(ini, "web", "pass", "wrong")
        Assert.ThrowsAny(Of Net.WebException)(Sub() Call New Cls_takuhai.cls_takuhai().ImportOrder())
        Assert.Equal(0, CInt(Db.Scalar("SELECT COUNT(*) FROM t_weborder_h WHERE orderno = @p0", orderno)))
    End Sub

    <Fact>
    Public Sub WebNamesMapToPremiumCodes()
        Dim name = "web払" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Db.Exec("INSERT INTO Nyukin (nyukin_cd, company_cd, nyukin_name, web_siharai) VALUES ('W' + RIGHT(@p0, 2), '001', 'テスト入金', @p0)", name)
        Dim m As New Cls_takuhai.Cls_Master
        Assert.True(m.SearchKeyNyukin(TakuhaiIni, name, "001"))
        Assert.Equal("W" & Right(name, 2), m.nyukin_cd)
        Assert.True(m.SearchKeyNyukin(TakuhaiIni, "存在しない支払", "001"))
        Assert.Equal("", m.nyukin_cd)
        Assert.False(m.SearchKeySyohin(TakuhaiIni, "0000999999", "001"))
    End Sub

End Class
