' Saves every order in list_order to a database in one transaction, finding the connection
' settings through the takuhai entry of portal.ini beside the executable. Insert either commits
' all the orders or rolls them all back and returns False.
Imports Plugin.cmnModule
Imports Plugin.modMSSSql
Imports System.Data.OleDb

Public Class cls_takuhai
    Dim inipath As String = ""
    ''' <summary>
    ''' Orders written by Insert; each one receives the same connection and transaction.
    ''' </summary>
    Dim list_order As New List(Of Cls_Order)
    Private Function Insert() As Boolean
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\portal.ini") = False Then
            Return False
        End If
        ' The path read here must be non-blank and name an existing file, otherwise False is
        ' returned before any connection is made.
        Call GetIniFile(My.Application.Info.DirectoryPath & "\portal.ini", "portal", "takuhai", inipath)
        If inipath = "" Then
            Return False
        End If
        If My.Computer.FileSystem.FileExists(inipath) = False Then
            Return False
        End If

        Dim LocalCon As New OleDbConnection

        ' Errors from connecting, opening or starting the transaction occur outside the Try, so
        ' they reach the caller rather than returning False.
        Call MSSSqlConnect(inipath, LocalCon)
        LocalCon.Open()
        Dim transact As OleDbTransaction = LocalCon.BeginTransaction
        Try
            ' An empty list commits nothing and returns True.
            For Each o In list_order
                ' The first order that fails ends the loop, and the rollback also undoes the
                ' orders already inserted.
                If o.Insert(LocalCon, transact) = False Then
                    transact.Rollback()
                    If LocalCon.State = ConnectionState.Open Then
                        LocalCon.Close()
                    End If
                    Return False
                End If
            Next
            transact.Commit()
        Catch ex As Exception
            transact.Rollback()
            If LocalCon.State = ConnectionState.Open Then
                LocalCon.Close()
            End If
            Return False
        Finally
            ' On success this is the only close, while the failure paths have already closed the
            ' connection.
            If LocalCon.State = ConnectionState.Open Then
                LocalCon.Close()
            End If
        End Try
        Return True
    End Function
End Class
