Imports System.Data.OleDb

Partial Public Class Frm_import_mail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the mapping of the chosen filter to t_import_mail (one row per grid row: its key, the item name,
    ''' the fixed flag or mode and the fixed value), then the Amazon or EC-CUBE settings of that filter.
    ''' </summary>
    Private Function ue_save() As Boolean
        If cmb_filter.Items.Count <= 0 Then Return False
        Dim filter As String = CType(cmb_filter.SelectedValue, String)

        Dim con As New OleDbConnection
        If MSSSqlConnect(con, True) = False Then Return False
        con.Open()
        Dim tx As OleDbTransaction = con.BeginTransaction
        Try
            Dim delName() As String = {"@company_cd", "@maifilter"}
            Dim delVal() As String = {ClsGloval.gs_company, filter}
            If ParmExecuteTranSaction("DELETE FROM t_import_mail WHERE company_cd = ? AND maifilter = ?", delName, delVal, con, tx, True) = False Then
                tx.Rollback()
                Return False
            End If
            For row As Integer = 0 To fps_import_Sheet1.RowCount - 1
                Dim flg As Object = fps_import_Sheet1.Cells(row, 0).Value
                Dim kotei_flg As String
                If TypeOf flg Is Boolean Then
                    kotei_flg = If(CBool(flg), "1", "0")
                Else
                    kotei_flg = BlankCheckValue(flg, TypeS.Str).ToString
                End If
                Dim name() As String = {"@rowno", "@col_name", "@item_name", "@kotei_flg", "@kotei_val", "@company_cd", "@maifilter"}
                Dim val() As String = {row.ToString, fps_import_Sheet1.Cells(row, 6).Value.ToString,
                    BlankCheckValue(fps_import_Sheet1.Cells(row, 1).Value, TypeS.Str).ToString, kotei_flg,
                    BlankCheckValue(fps_import_Sheet1.Cells(row, 2).Value, TypeS.Str).ToString, ClsGloval.gs_company, filter}
                If ParmExecuteTranSaction("INSERT INTO t_import_mail (rowno, col_name, item_name, kotei_flg, kotei_val, company_cd, maifilter) VALUES (?, ?, ?, ?, ?, ?, ?)", name, val, con, tx, True) = False Then
                    tx.Rollback()
                    Return False
                End If
            Next
            tx.Commit()
        Catch ex As Exception
            tx.Rollback()
            MessageBox.Show(ex.Message)
            Return False
        Finally
            If con.State = ConnectionState.Open Then con.Close()
        End Try

        If filter = "Amazon" AndAlso SaveAmazonFilepath() = False Then Return False
        If filter = "EC-CUBE" AndAlso SaveECCubeFotter() = False Then Return False

        ibl_modflg = False
        Return True
    End Function

End Class
