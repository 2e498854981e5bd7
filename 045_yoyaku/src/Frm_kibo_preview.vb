' Shows two remark texts, delivery desired date and desired time, in a small form. The caller
' assigns is_kibobiko and is_jikanbiko before the form is shown. Load then calls ue_query, which
' copies both through BlankCheckValue into the text boxes.
Imports cmn.cmnModule
Imports ExTextBoxs
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports GrapeCity.Win.PlusPak
Imports System.Drawing
Imports System.Windows.Forms

Public Class Frm_kibo_preview
    Implements cls.If_plugin

    ''' <summary>備考 配達希望日</summary>
    Public is_kibobiko As String = ""
    ''' <summary>備考 配達希望時間</summary>
    Public is_jikanbiko As String = ""

#Region "インターフェース"
    Public ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property
    ''' <summary>
    ''' Stores the passed object in ClsGloval, which GetValue returns.
    ''' </summary>
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub
#End Region
    Private Sub Frm_SagyoYotei_Load(sender As Object, e As EventArgs) Handles Me.Load
        ue_query()
    End Sub
    Public Sub ue_query()
        ' Values set after Load appear only if ue_query is called again.
        txt_kibobiko.Text = BlankCheckValue(is_kibobiko).ToString
        txt_jikanbiko.Text = BlankCheckValue(is_jikanbiko).ToString
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        ' 画面を閉じる
        Me.Close()

    End Sub
End Class
