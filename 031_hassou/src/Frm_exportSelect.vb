' Dialog whose public fields hold the user's export choice after it closes, with OK copying the
' radio-button and checkbox states into them.
Imports cls.Sprd
Imports cmn.Spr
Imports MeCtrl = cmn.ControlManager.Controls
Imports CultureInfo = System.Globalization.CultureInfo
Imports cmn.StrFormatter
Imports System.Math
Imports cmn

Public Class Frm_exportSelect
    ''' <summary>
    ''' Only the OK handler sets this to True, so it tells a confirmed choice apart from a cancel.
    ''' </summary>
    Public ib_rt As Boolean = False
    Public is_kbn As String = "def"
    Public ib_midasi As Boolean = True
    Private Sub Frm_exportSelect_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        ib_rt = False
        Me.Close()
    End Sub

    Private Sub cb_ok_Click(sender As Object, e As EventArgs) Handles cb_ok.Click
        If rb_def.Checked = True Then
            is_kbn = "def"
        Else
            ' Whenever rb_def is not checked, including when no option is checked, the choice
            ' becomes "b2".
            is_kbn = "b2"
        End If
        ib_midasi = chk_auto.Checked
        ib_rt = True
        Me.Close()
    End Sub
End Class
