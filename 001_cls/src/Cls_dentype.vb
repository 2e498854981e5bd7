Imports System.Data.OleDb
Imports cmn

''' <summary>
''' One DenType row (slip type): its name, its small-parcel slip type and flag, and its carrier.
''' </summary>
Public Class Cls_dentype
    Implements IDisposable

    Private DenName_ As String = ""
    Private Koguti_ As String = ""
    Private KogutiFlg_ As String = ""
    Private Gyosya_ As String = ""

    Public ReadOnly Property DenName() As String
        Get
            Return DenName_
        End Get
    End Property
    '小口電種
    Public ReadOnly Property Koguti() As String
        Get
            Return Koguti_
        End Get
    End Property
    '小口用かどうか
    Public ReadOnly Property KogutiFlg() As String
        Get
            Return KogutiFlg_
        End Get
    End Property
    '業者
    Public ReadOnly Property Gyosya() As String
        Get
            Return Gyosya_
        End Get
    End Property

    ''' <summary>
    ''' 伝票設定の検索。見つからなければFalse。
    ''' </summary>
    Public Function SearchKeyDenpyo(ByVal dentype As String, ByVal compcd As String, Optional ByRef con As OleDbConnection = Nothing, Optional ByRef tx As OleDbTransaction = Nothing) As Boolean
        Dim cn As OleDbConnection = con
        If cn Is Nothing AndAlso modMSSSql.MSSSqlConnect(cn, True) = False Then
            Return False
        End If
        Dim found As Boolean = False
        Try
            If cn.State <> ConnectionState.Open Then cn.Open()
            Using cmd As New OleDbCommand("select denname, dentype_koguti, koguti_flg, gyosya_cd from DenType where company_cd = ? and dentype = ?", cn, tx)
                cmd.Parameters.AddWithValue("@company_cd", compcd)
                cmd.Parameters.AddWithValue("@dentype", dentype)
                Using dr As OleDbDataReader = cmd.ExecuteReader()
                    If dr.Read() Then
                        DenName_ = dr("denname").ToString
                        Koguti_ = dr("dentype_koguti").ToString
                        KogutiFlg_ = dr("koguti_flg").ToString
                        Gyosya_ = dr("gyosya_cd").ToString
                        found = True
                    End If
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        Finally
            If con Is Nothing Then cn.Close()
        End Try
        Return found
    End Function

    ''' <summary>
    ''' 伝票名などを取得
    ''' </summary>
    Public Function SearchKeyDenpyoName(ByVal dentype As String, ByVal compcd As String) As Boolean
        Return SearchKeyDenpyo(dentype, compcd)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        GC.SuppressFinalize(Me)
    End Sub

End Class
