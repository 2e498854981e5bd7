Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports System.Data.OleDb

''' <summary>
''' サイズ設定: the weight-to-size table m_b2size that order entry picks the parcel size from
''' (the smallest weight at or above the order's), and m_company.default_b2size for heavier orders.
''' Sizes 60 to 160 are stored as codes 0101 to 0106.
''' </summary>
Public Class Frm_b2size : Implements cls.If_plugin

    Private Shared ReadOnly SizeNames() As String = {"60", "80", "100", "120", "140", "160"}

    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub

    Private Shared Function ToCode(name As String) As String
        Dim i As Integer = Array.IndexOf(SizeNames, name)
        If i < 0 Then Return ""
        Return "010" & (i + 1).ToString
    End Function

    Private Shared Function ToName(code As String) As String
        For i As Integer = 0 To SizeNames.Length - 1
            If code = "010" & (i + 1).ToString Then Return SizeNames(i)
        Next
        Return ""
    End Function

    Private Sub Frm_b2size_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ue_query()
    End Sub

    Private Sub ue_query()
        Dim ds As New DataSet
        If Not MySqlSelect("SELECT juryo, size_cd FROM m_b2size ORDER BY juryo", ds, True) Then Exit Sub
        dgv_size.Rows.Clear()
        For Each dr As DataRow In ds.Tables(0).Rows
            dgv_size.Rows.Add(Convert.ToDecimal(dr("juryo")).ToString("0.##"), ToName(BlankCheckValue(dr("size_cd")).ToString))
        Next
        Dim code As String = ""
        If Not ParmExecuteScalar("SELECT isnull(default_b2size, '') FROM m_company WHERE company_cd = ?", {"@company_cd"}, {ClsGloval.gs_company}, code, True) Then Exit Sub
        cmb_default.SelectedItem = ToName(code)
    End Sub

    Private Sub ue_update()
        Dim rows As New List(Of String())
        For Each r As DataGridViewRow In dgv_size.Rows
            If r.IsNewRow Then Continue For
            Dim juryo As String = BlankCheckValue(r.Cells(0).Value).ToString.Trim
            Dim size As String = BlankCheckValue(r.Cells(1).Value).ToString
            If juryo = "" AndAlso size = "" Then Continue For
            Dim w As Decimal
            If Not Decimal.TryParse(juryo, w) OrElse w <= 0 OrElse w >= 1000 Then
                MessageBox.Show((r.Index + 1).ToString & "行目の重量が正しくありません。")
                Exit Sub
            End If
            If size = "" Then
                MessageBox.Show((r.Index + 1).ToString & "行目のサイズが選択されていません。")
                Exit Sub
            End If
            If rows.Exists(Function(x) Decimal.Parse(x(0)) = w) Then
                MessageBox.Show((r.Index + 1).ToString & "行目の重量は既に登録されています。")
                Exit Sub
            End If
            rows.Add({w.ToString, ToCode(size)})
        Next

        Dim cn As New OleDbConnection
        If Not MSSSqlConnect(cn, True) Then Exit Sub
        cn.Open()
        Dim tx As OleDbTransaction = cn.BeginTransaction
        Dim ok As Boolean = MySqlDeleteTransaction("DELETE FROM m_b2size", cn, tx, True)
        For Each row As String() In rows
            If Not ok Then Exit For
            ok = ParmExecuteTranSaction("INSERT INTO m_b2size (juryo, size_cd) VALUES (?, ?)", {"@juryo", "@size_cd"}, row, cn, tx, True)
        Next
        If ok Then
            ok = ParmExecuteTranSaction("UPDATE m_company SET default_b2size = ? WHERE company_cd = ?", {"@default_b2size", "@company_cd"},
                                        {ToCode(BlankCheckValue(cmb_default.SelectedItem).ToString), ClsGloval.gs_company}, cn, tx, True)
        End If
        If ok Then tx.Commit() Else tx.Rollback()
        cn.Close()
        cn.Dispose()
        If Not ok Then Exit Sub

        ue_query()
        Call sWaitTime(1000, "保存しました")
    End Sub

    Private Sub cb_update_Click(sender As Object, e As EventArgs) Handles cb_update.Click
        Call ue_update()
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

End Class
