''' <summary>
''' Runs the mail import on a timer. The constructor turns a minute count into a period, ImportStart
''' begins the ticks with no delay, and each tick receives mail and then imports the Amazon file.
''' The shared ImportMailFlg is set under a lock and makes a tick return at once while an earlier
''' run is still going. ImportStop or Dispose ends the timer.
''' </summary>
Public Class Cls_Thread
    Implements IDisposable

    ''' <summary>
    ''' クラス
    ''' </summary>
    ''' <remarks>オートマチックに実行するためのクラス</remarks>
    ''' 

    Dim tmr As Threading.Timer
    Dim intervl As Integer


    Public Sub New(ByVal clsg As cls.Cls_GlovalValiable, ByVal timeinter As Integer)
        ClsGloval = clsg
        ' Converts minutes to milliseconds for the timer period, so 5 gives 5 * 1000 * 60 =
        ' 300000. The product is an Integer, so values above 35791 minutes overflow.
        intervl = timeinter * 1000 * 60
    End Sub
    ''' <summary>
    ''' スレッド発動関数
    ''' </summary>
    ''' <remarks>timinterは、分単位で指定</remarks>
    Public Sub ImportStart()
        ' A due time of 0 fires the first import at once, then again every intervl ms on a
        ' thread-pool thread. Because ticks can overlap, ExecImport checks the flag.
        tmr = New Threading.Timer(AddressOf ExecImport, Nothing, 0, intervl)
    End Sub

    ''' <summary>
    ''' スレッド停止
    ''' </summary>
    Public Sub ImportStop()
        ' ImportStart must have run first, since tmr is Nothing until then. The schedule is halted
        ' before the timer is released.
        tmr.Change(Threading.Timeout.Infinite, Threading.Timeout.Infinite)
        tmr.Dispose()
    End Sub
    Private Sub FlgChange(flg As Boolean)
        SyncLock Me

            ImportMailFlg = flg

        End SyncLock

    End Sub

    Private disposedValue As Boolean = False        ' 重複する呼び出しを検出するには
    '実行処理
    ''' <param name="state">このパラメータは使わない</param>
    ''' <remarks></remarks>
    Private Sub ExecImport(ByVal state As Object)
        ' If a run from an earlier tick is still in progress, this tick is skipped instead of
        ' starting a second import.
        If ImportMailFlg = True Then
            Return
        End If
        FlgChange(True)
        Try
            'メール取込専用処理
            Dim clsimp As New cls_mailimport(ClsGloval.gs_company)
            ' The import runs only when the constructor left errflg False. Mail is received first,
            ' then the Amazon file is imported.
            If clsimp.errflg = False Then
                clsimp.auto = True
                clsimp.ReciveMailFullAuto()
                clsimp.AmazonImportFile()
            End If
        Catch ex As Exception
            ' An error in one run leaves later ticks free to run.
        Finally
            FlgChange(False)
        End Try
    End Sub


    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                If tmr IsNot Nothing Then
                    tmr.Dispose()
                End If
            End If

        End If
        ' This is set even when disposing is False, so later calls do nothing.
        Me.disposedValue = True
    End Sub


    ' Visual Basic によって追加されたコード。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(disposing As Boolean) に記述します。
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
End Class
