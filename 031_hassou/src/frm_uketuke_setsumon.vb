' Starts the cls_start class from dordatra.exe, loaded by reflection from the application folder.
' ClsGloval is passed to its constructor and the customer ID of the order on screen is passed to
' its start method.
Imports cls
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports hassou.ClsGloval
Partial Public Class frm_uketuke
    Private Sub button1_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim assm As System.Reflection.Assembly = _
                     System.Reflection.Assembly.LoadFrom(Application.StartupPath & "\dordatra.exe")

        Dim customer_id As String = ""

        'データ取得

        '画面から取得
        ue_header_getdata()


        ' The ID is normalised through Int64, so "00123" becomes "123". A value of 0, or one that
        ' cannot be converted, becomes an empty string.
        Try
            customer_id = Convert.ToInt64(buy_.Customer_id)
            If customer_id = "0" Then
                customer_id = ""
            End If
        Catch ex As Exception
            customer_id = ""
        End Try


        '呼び出す クラス名取得
        Dim obj_type As System.Type = assm.GetType("dordatra.cls_start")
        ' CreateInstance picks the constructor that matches the one-element argument array. start
        ' is then late-bound on Object.
        Dim frmb As Object = Activator.CreateInstance(obj_type, New Object() {ClsGloval})

        '呼び出したフォームのプロパティに値設定
        frmb.start(customer_id)

    End Sub
End Class
