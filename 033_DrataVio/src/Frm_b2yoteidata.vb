''' <summary>
''' 出荷予定データ作成: the same screen as Frm_ypriyoteidata, writing the Yamato rows' B2YOTEI.CSV
''' through Cls_createB2Yotei.
''' </summary>
Public Class Frm_b2yoteidata
    Inherits Frm_ypriyoteidata

    Public Sub New()
        MyBase.New()
        Me.Name = "Frm_b2yoteidata"
        Me.Text = "出荷予定データ作成"
    End Sub

    Protected Overrides Function CreateDat(directoryname As String, hasoudt As String, hasouflg As Boolean, saihakoflg As Boolean, saihakodt As String) As Boolean
        Using b2 As New Cls_createB2Yotei
            Return b2.Ue_CreateDat(directoryname, hasoudt, hasouflg, saihakoflg, saihakodt)
        End Using
    End Function

End Class
