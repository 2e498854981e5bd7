' Provides a side-menu plugin panel whose buttons either open modal forms or start an external
' program, brige.exe. The host first calls GetControl, which loads two shared values from
' portal.ini beside the running executable: gs_inipath, a configured file path, and gs_company,
' the company code, which defaults to "001". The form buttons create a dialog, block until it
' closes, then dispose it. The launcher buttons look for brige.exe in the folder of gs_inipath and
' pass it a fixed numeric code followed by the company code, so they rely on GetControl having run
' before any click.
Imports System.IO
Imports Plugin
''' <summary>
''' Implements the host's plugin contract, so the host works with this panel only through the
''' ISidePlugin members below.
''' </summary>
Public Class uc_takuhai
    Implements Plugin.ISidePlugin

    ''' <summary>
    ''' Loads the ini settings before returning this control, so gs_inipath and gs_company are
    ''' filled before any button can be clicked.
    ''' </summary>
    Public Function GetControl() As Object Implements Plugin.ISidePlugin.GetControl
        GetIni()
        Return Me
    End Function

    Public ReadOnly Property GetName As String Implements Plugin.ISidePlugin.GetName
        Get
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' OClose and Retrieve both return False without doing any work, and Run has an empty body.
    ''' </summary>
    Public Function OClose() As Boolean Implements Plugin.ISidePlugin.OClose
        Return False
    End Function

    Public Function Retrieve() As Boolean Implements Plugin.ISidePlugin.Retrieve
        Return False
    End Function

    Public Sub Run(Optional ag_o As Object = Nothing) Implements Plugin.ISidePlugin.Run
    End Sub

    Public Function GetButtonName() As String Implements Plugin.ISidePlugin.GetButtonName
        Return "宅配web連携"

    End Function

    Public Function SideMenuName() As String Implements Plugin.ISidePlugin.SideMenuName
        Return "ミライ産直webサービス"

    End Function

    ''' <summary>
    ''' When portal.ini is absent nothing is read, and gs_inipath and gs_company keep whatever
    ''' values they already held.
    ''' </summary>
    Private Sub GetIni() '設定ファイルからyparam設定値取込
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\portal.ini") = False Then
        Else
            ' Reads the takuhai key of the portal section into gs_inipath. Every brige.exe
            ' launcher below takes its folder from this path.
            GetIniFile(My.Application.Info.DirectoryPath & "\portal.ini", "portal", "takuhai", gs_inipath) '設定値('takuhai')
            GetIniFile(My.Application.Info.DirectoryPath & "\portal.ini", "portal", "company_cd", gs_company) '会社('company_cd')

            ' A blank company_cd falls back to "001", so a launch with code 3 then passes the
            ' argument string "3 001".
            If gs_company = "" Then
                gs_company = "001"
            End If

            'iniファイルの保存先フォルダとexeファイルを同じフォルダにする
            If gs_inipath = "" Then
            Else
                If My.Computer.FileSystem.FileExists(gs_inipath) = False Then
                Else

                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' ShowDialog blocks until the form closes, so Dispose runs only after the user has finished
    ''' with it.
    ''' </summary>
    Private Sub cb_torikomi_Click(sender As Object, e As EventArgs) Handles cb_torikomi.Click
        Dim fm = New Frm_web_torikomi()
        fm.ShowDialog()
        fm.Dispose()
    End Sub

    ''' <summary>
    ''' brige.exe is looked up in the directory that contains the gs_inipath file, not at gs_inipath
    ''' itself.
    ''' </summary>
    Private Sub cb_mail_syokai_Click(sender As Object, e As EventArgs) Handles cb_mail_syokai.Click
        Dim fullPath As String = "" '起動するexeへのパス
        fullPath = Path.GetDirectoryName(gs_inipath)

        ' If brige.exe is not found, the click does nothing and shows no message. The first
        ' argument is this button's code and the second is the company code.
        If My.Computer.FileSystem.FileExists(fullPath & "\brige.exe") = True Then
            'プログラムの起動
            System.Diagnostics.Process.Start(fullPath & "/brige.exe", "3 " & gs_company)
        End If
    End Sub

    Private Sub cb_syohin_Click(sender As Object, e As EventArgs) Handles cb_syohin.Click
        Dim fm = New Frm_syohin_upload()
        fm.ShowDialog()
        fm.Dispose()
    End Sub

    ''' <summary>
    ''' Uses the same launch steps as above with code 4. The handlers that follow differ only in
    ''' this leading number.
    ''' </summary>
    Private Sub cb_mail_setup_Click(sender As Object, e As EventArgs) Handles cb_mail_setup.Click
        Dim fullPath As String = "" '起動するexeへのパス
        fullPath = Path.GetDirectoryName(gs_inipath)

        If My.Computer.FileSystem.FileExists(fullPath & "\brige.exe") = True Then
            'プログラムの起動
            System.Diagnostics.Process.Start(fullPath & "/brige.exe", "4 " & gs_company)
        End If
    End Sub

    ''' <summary>
    ''' Codes 5 to 8 go to the _s buttons and codes 9 to 12 go to their plain partners, so each pair
    ''' differs by four; for example, cb_uketuke_s sends 5 and cb_uketuke sends 9.
    ''' </summary>
    Private Sub cb_uketuke_s_Click(sender As Object, e As EventArgs) Handles cb_uketuke_s.Click
        Dim fullPath As String = "" '起動するexeへのパス
        fullPath = Path.GetDirectoryName(gs_inipath)

        If My.Computer.FileSystem.FileExists(fullPath & "\brige.exe") = True Then
            'プログラムの起動
            System.Diagnostics.Process.Start(fullPath & "/brige.exe", "5 " & gs_company)
        End If
    End Sub

    Private Sub cb_yotei_s_Click(sender As Object, e As EventArgs) Handles cb_yotei_s.Click
        Dim fullPath As String = "" '起動するexeへのパス
        fullPath = Path.GetDirectoryName(gs_inipath)

        If My.Computer.FileSystem.FileExists(fullPath & "\brige.exe") = True Then
            'プログラムの起動
            System.Diagnostics.Process.Start(fullPath & "/brige.exe", "6 " & gs_company)
        End If
    End Sub

    Private Sub cb_hassou_s_Click(sender As Object, e As EventArgs) Handles cb_hassou_s.Click
        Dim fullPath As String = "" '起動するexeへのパス
        fullPath = Path.GetDirectoryName(gs_inipath)

        If My.Computer.FileSystem.FileExists(fullPath & "\brige.exe") = True Then
            'プログラムの起動
            System.Diagnostics.Process.Start(fullPath & "/brige.exe", "7 " & gs_company)
        End If
    End Sub

    Private Sub cb_nyukin_s_Click(sender As Object, e As EventArgs) Handles cb_nyukin_s.Click
        Dim fullPath As String = "" '起動するexeへのパス
        fullPath = Path.GetDirectoryName(gs_inipath)

        If My.Computer.FileSystem.FileExists(fullPath & "\brige.exe") = True Then
            'プログラムの起動
            System.Diagnostics.Process.Start(fullPath & "/brige.exe", "8 " & gs_company)
        End If
    End Sub

    ''' <summary>
    ''' This is the plain partner of cb_uketuke_s and sends 9.
    ''' </summary>
    Private Sub cb_uketuke_Click(sender As Object, e As EventArgs) Handles cb_uketuke.Click
        Dim fullPath As String = "" '起動するexeへのパス
        fullPath = Path.GetDirectoryName(gs_inipath)

        If My.Computer.FileSystem.FileExists(fullPath & "\brige.exe") = True Then
            'プログラムの起動
            System.Diagnostics.Process.Start(fullPath & "/brige.exe", "9 " & gs_company)
        End If
    End Sub

    Private Sub cb_yotei_Click(sender As Object, e As EventArgs) Handles cb_yotei.Click
        Dim fullPath As String = "" '起動するexeへのパス
        fullPath = Path.GetDirectoryName(gs_inipath)

        If My.Computer.FileSystem.FileExists(fullPath & "\brige.exe") = True Then
            'プログラムの起動
            System.Diagnostics.Process.Start(fullPath & "/brige.exe", "10 " & gs_company)
        End If
    End Sub

    Private Sub cb_hassou_Click(sender As Object, e As EventArgs) Handles cb_hassou.Click
        Dim fullPath As String = "" '起動するexeへのパス
        fullPath = Path.GetDirectoryName(gs_inipath)

        If My.Computer.FileSystem.FileExists(fullPath & "\brige.exe") = True Then
            'プログラムの起動
            System.Diagnostics.Process.Start(fullPath & "/brige.exe", "11 " & gs_company)
        End If
    End Sub

    ''' <summary>
    ''' Code 12 is the last of the paired range, matching cb_nyukin_s with 8.
    ''' </summary>
    Private Sub cb_nyukin_Click(sender As Object, e As EventArgs) Handles cb_nyukin.Click
        Dim fullPath As String = "" '起動するexeへのパス
        fullPath = Path.GetDirectoryName(gs_inipath)

        If My.Computer.FileSystem.FileExists(fullPath & "\brige.exe") = True Then
            'プログラムの起動
            System.Diagnostics.Process.Start(fullPath & "/brige.exe", "12 " & gs_company)
        End If
    End Sub

    ''' <summary>
    ''' Like cb_torikomi and cb_syohin, this opens its own form modally and disposes it afterwards,
    ''' without reading gs_inipath or gs_company here.
    ''' </summary>
    Private Sub cb_siharai_Click(sender As Object, e As EventArgs) Handles cb_siharai.Click
        Dim fm = New Frm_web_siharai()
        fm.ShowDialog()
        fm.Dispose()
    End Sub

    Private Sub cb_haiso_Click(sender As Object, e As EventArgs) Handles cb_haiso.Click
        Dim fm = New Frm_web_haiso()
        fm.ShowDialog()
        fm.Dispose()
    End Sub

    Private Sub cb_soryo_Click(sender As Object, e As EventArgs) Handles cb_soryo.Click
        Dim fm = New Frm_web_soryo()
        fm.ShowDialog()
        fm.Dispose()
    End Sub

    ''' <summary>
    ''' As in the other pairs, the _s variant uses the lower code, 13 against 14 here, but this pair
    ''' differs by one rather than four.
    ''' </summary>
    Private Sub cb_osirase_Click(sender As Object, e As EventArgs) Handles cb_osirase.Click
        Dim fullPath As String = "" '起動するexeへのパス
        fullPath = Path.GetDirectoryName(gs_inipath)

        If My.Computer.FileSystem.FileExists(fullPath & "\brige.exe") = True Then
            'プログラムの起動
            System.Diagnostics.Process.Start(fullPath & "/brige.exe", "14 " & gs_company)
        End If
    End Sub

    ''' <summary>
    ''' Sends 13, the code just below cb_osirase's 14, with the same silent skip when brige.exe is
    ''' missing.
    ''' </summary>
    Private Sub cb_osirase_s_Click(sender As Object, e As EventArgs) Handles cb_osirase_s.Click
        Dim fullPath As String = "" '起動するexeへのパス
        fullPath = Path.GetDirectoryName(gs_inipath)

        If My.Computer.FileSystem.FileExists(fullPath & "\brige.exe") = True Then
            'プログラムの起動
            System.Diagnostics.Process.Start(fullPath & "/brige.exe", "13 " & gs_company)
        End If
    End Sub
End Class
