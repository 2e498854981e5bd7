Imports System.Data.OleDb
Imports cmn

''' <summary>
''' Helpers shared by the order screens: a set product's breakdown, and requester/recipient pairs.
''' </summary>
Public Class Cls_cmnV3
    Implements IDisposable

    ''' <summary>
    ''' 組合せ商品の内訳をutiwakeに追加し、内訳の合計金額をamountに返す
    ''' </summary>
    Public Function GetSyohinUtiwake(ByVal syo_cd As String, ByVal row_no As String, ByVal kbn As String, ByRef utiwake As List(Of buy_detail_utiwake), ByRef amount As Decimal, ByVal compcd As String) As Boolean
        Dim sho(0) As syohin_detail
        Dim sdb As New Cls_syohin_detail
        If sdb.SearchKey(sho, compcd, syo_cd) = False Then
            sdb.Dispose()
            Return False
        End If
        sdb.Dispose()

        Dim num_ As Integer = 0
        For Each d As syohin_detail In sho
            Dim sdd As New buy_detail_utiwake
            sdd.syohin_id = d.syohin_detail_cd
            sdd.syohin_name = d.syohin_name
            sdd.tani = If(d.tani, "")
            sdd.juryo = If(d.juryo, "")
            sdd.syohin_su = If(d.suryo, "0")
            sdd.syohin_tanka = If(d.tanka, "0")
            Dim amou As Decimal = CDec(sdd.syohin_su) * CDec(sdd.syohin_tanka)
            sdd.syohin_amount = amou.ToString
            sdd.syo_flg = d.syo_flg
            sdd.sort_no = row_no
            sdd.row_no = row_no
            sdd.kbn = kbn
            sdd.narabi_jun = num_.ToString
            utiwake.Add(sdd)
            amount += amou
            num_ += 1
        Next
        Return True
    End Function

    ''' <summary>
    ''' 依頼人と届け先の組合せを登録（既にあれば何もしない）
    ''' </summary>
    Public Function CreateCombination(ByVal iraiid As Long, ByVal todoke As List(Of StrCustomer), ByVal compcd As String) As Boolean
        Dim con As New OleDbConnection
        If modMSSSql.MSSSqlConnect(con, True) = False Then
            Return False
        End If
        Dim tx As OleDbTransaction = Nothing
        Try
            con.Open()
            tx = con.BeginTransaction
            For Each t As StrCustomer In todoke
                Using cmd As New OleDbCommand("SELECT count(*) FROM Combination WHERE Irainin_id = ? AND Todoke_id = ? AND company_cd = ?", con, tx)
                    cmd.Parameters.AddWithValue("@Irainin_id", iraiid)
                    cmd.Parameters.AddWithValue("@Todoke_id", t.Customer_id)
                    cmd.Parameters.AddWithValue("@company_cd", compcd)
                    If Convert.ToInt32(cmd.ExecuteScalar()) > 0 Then Continue For
                End Using
                Dim names() As String = {"@Irainin_id", "@Todoke_id", "@company_cd"}
                Dim vals() As String = {iraiid.ToString, t.Customer_id.ToString, compcd}
                If modMSSSql.ParmExecuteTranSaction("INSERT INTO Combination ( Irainin_id, Todoke_id, company_cd ) VALUES ( ?, ?, ? )", names, vals, con, tx, True) = False Then
                    tx.Rollback()
                    Return False
                End If
            Next
            tx.Commit()
        Catch ex As Exception
            If tx IsNot Nothing Then tx.Rollback()
            MessageBox.Show(ex.Message)
            Return False
        Finally
            con.Close()
        End Try
        Return True
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        GC.SuppressFinalize(Me)
    End Sub

End Class
