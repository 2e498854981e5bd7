' Writes picking-list rows for the order on screen into the kronekob2 table, then opens a preview
' form that is loaded at run time from a DLL in the application folder. cb_picking_click calls
' pickingprint first and stops with a message if it fails, so the preview is only opened after the
' rows were written without error. pickingprint clears the current login's rows and then inserts
' one row per detail returned by gettotal. Each row is keyed by the company, the order number and
' the registration date taken from the form.
Imports cls
Imports cmn.modMSSSql
Imports hassou.ClsGloval
Imports cmn.cmnModule
Imports System.Data.OleDb

Partial Public Class frm_uketuke
    Private Sub cb_picking_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_picking.Click
        If pickingprint() = False Then
            MessageBox.Show("ピッキングリストのデータ作成に失敗しました。")
            Exit Sub
        End If
        Dim assm As System.Reflection.Assembly
        ' galvodor.dll is preferred over yohojo.dll. The same check below picks the type name, so
        ' the assembly and the type stay paired.
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\galvodor.dll") Then
            assm = System.Reflection.Assembly.LoadFrom(Application.StartupPath & "\galvodor.dll")
        Else
            assm = System.Reflection.Assembly.LoadFrom(Application.StartupPath & "\yohojo.dll")
        End If

        Dim obj_type As System.Type
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\galvodor.dll") Then
            obj_type = assm.GetType("galvodor.frm_preview")
        Else
            obj_type = assm.GetType("yohojo.frm_preview")
        End If

        ' The preview is late-bound through Object, so setvalue, list_name, w_title and showdialog
        ' are resolved only at run time. The value "picking" is passed to the preview as its list
        ' name.
        Dim frmb As Object = Activator.CreateInstance(obj_type)
        frmb.setvalue(ClsGloval)
        frmb.list_name = "picking"
        frmb.w_title = "ピッキングリスト印刷"


        ' ShowDialog blocks until the preview is closed. A form shown modally is not disposed when
        ' it closes, so it is disposed explicitly here.
        frmb.showdialog()
        frmb.dispose()
    End Sub
    Private Function pickingprint() As Boolean
        Dim strsql As String = ""
        ' Only rows whose username equals the current SQL Server login (system_user) are deleted.
        ' This clears this login's earlier rows before the new ones are inserted.
        strsql = "delete from kronekob2 where username = system_user"

        If MySqlDelete(strsql, True) = False Then
            MessageBox.Show("b2データの初期化に失敗しました。")
            Return False
        End If

        ' The one-element array is replaced by whatever gettotal returns. Each element becomes one
        ' inserted row.
        Dim buydetail(0) As str_buydetail
        buydetail = gettotal()

        Dim cn As New OleDbConnection
        If MSSSqlConnect(cn, True) = False Then
            MessageBox.Show("b2データの初期化に失敗しました。")
            Return False
        End If

        Try
            ' One connection serves every insert, and Finally closes it whether the loop ends,
            ' returns False or throws. Nothing is passed as the transaction, so each insert stands
            ' on its own.
            cn.Open()
            For Each buydetail_tmp In buydetail
                strsql = "insert into kronekob2 " & vbCrLf
                strsql = strsql & "( company_cd, denno, den_toroku_dt, row_no, dentype ) " & vbCrLf
                strsql = strsql & "values ( ?, ?, ?, " & vbCrLf
                strsql = strsql & "?, ? );"

                ' Values bind in the order of the ? markers: company, the order number parsed from
                ' txt_no as Int64, the date text, the row number and the detail type. If txt_no is
                ' not numeric, Convert.ToInt64 throws and the Catch turns that into False.
                If ue_exec_param(strsql, cn, Nothing, ClsGloval.gs_company, Convert.ToInt64(txt_no.Text), txt_uke_dt.Text, _
                                 buydetail_tmp.row_no, buydetail_tmp.dentype) = False Then
                    MessageBox.Show("b2データの初期化に失敗しました。")
                    Return False
                End If
            Next
        Catch ex As Exception
            MessageBox.Show("b2データの初期化に失敗しました。")
            Return False
        Finally
            If cn.State = ConnectionState.Open Then cn.Close()
        End Try

        Return True

    End Function

End Class
