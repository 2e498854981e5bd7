' Looks up a sort code for a postal-code key and keeps it on the instance, readable through
' siwake_cd. SearchKey picks the table from the numeric range of denno, runs the query alone or on
' the caller's connection and transaction, and stores the column value; False means the query or
' read failed or no row matched.
Imports System.Data.OleDb
Imports cmn.modMSSSql

Public Class Cls_siwake
    Implements IDisposable

    ''' <summary>
    ''' Keeps its previous value, Nothing at first, when a search returns False.
    ''' </summary>
    Private siwake_cd_ As String

    ''' <summary>
    ''' 出荷明細マスター検索
    ''' </summary>
    ''' <param name="zip">検索キー（郵便番号）</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SearchKey(ByVal zip As String, _
                              ByVal denno As String, _
                     Optional ByRef con As OleDbConnection = Nothing, _
                     Optional ByRef tx As OleDbTransaction = Nothing) As Boolean
        Dim sqlstr As String
        Dim ds As New DataSet()
        ' denno is a String compared with numeric ranges, so VB converts it to a number, and a
        ' non-numeric value throws here, outside the Try. For example, 146 or 160 read
        ' Shiwake_ypri, while 150 or 170 read Shiwake.
        Select Case denno
            Case 143 To 145, 148 To 157
                sqlstr = "SELECT sort_code_taku FROM Shiwake where key_code = '" & Replace(zip, "'", "''") & "'"
            Case 146 To 147, 158 To 168
                sqlstr = "SELECT sort_code_taku FROM Shiwake_ypri where key_code = '" & Replace(zip, "'", "''") & "'"
            Case Else
                sqlstr = "SELECT sort_code_taku FROM Shiwake where key_code = '" & Replace(zip, "'", "''") & "'"
        End Select

        ' With no connection, the query runs on its own; otherwise it uses the caller's connection
        ' and transaction.
        If con Is Nothing Then
            If Not MySqlSelect(sqlstr, ds, True) Then
                Return False
            End If
        Else
            If Not MySqlSelectTransaction(sqlstr, ds, con, tx, True) Then
                Return False
            End If
        End If

        Try
            If ds.Tables(0).Rows.Count = 0 Then
                Return False
            End If

            ' If several rows share the key, each overwrites the field, so the last row wins.
            For Each dr As DataRow In ds.Tables(0).Rows
                If dr("sort_code_taku").ToString <> vbNullString Then
                    siwake_cd_ = dr("sort_code_taku").ToString
                Else
                    siwake_cd_ = ""
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try

        Return True

    End Function


#Region " IDisposable Support "
    Private disposedValue As Boolean = False        ' 重複する呼び出しを検出するには

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        ' No resources are held, so this only sets the flag, and repeat calls change nothing.
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' このコードは、破棄可能なパターンを正しく実装できるように Visual Basic によって追加されました。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(ByVal disposing As Boolean) ルーチンに記述します。
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#End Region

    Public Property siwake_cd As String
        Get
            Return siwake_cd_
        End Get
        Set(ByVal Value As String)
            siwake_cd_ = Value
        End Set
    End Property

End Class
