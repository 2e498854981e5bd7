' Reads the current login's pending print requests from the PrintKoguti table, grouped by denno,
' and opens a label print preview dialog for each number that has rows. For most numbers it
' deserializes an array of KogutiInfo from KogutiInfo.xml in the application directory. It then
' passes the element at a fixed position to Frm_Preview_Free together with a layout name. For 191,
' a selection dialog supplies the entry instead. start sets the shared gs_dentype and ClsGloval
' first, and SetLabelInfo must run before loadClasses is indexed.
Imports cls
Imports System.IO
Imports System.Data.SqlClient
Imports cmn.modMSSSql

Public Class StartModule
    Implements IDisposable

    ''' <summary>
    ''' Filled only by SetLabelInfo. It stays Nothing if the first read fails, so indexing it then
    ''' throws and is caught in start.
    ''' </summary>
    Dim loadClasses() As KogutiInfo
    Public Sub start(ByVal dentype As String, ByVal cglobal As Cls_GlovalValiable)
        gs_dentype = dentype
        ClsGloval = cglobal

        Dim w_sql As String = ""
        Dim dt As New DataSet
        dt.Clear()

        ' SYSTEM_USER is the SQL Server login of the connection, so only rows queued under that
        ' login are counted, giving one result row per denno with its count in c.
        w_sql = "SELECT denno, Count( * ) as c From PrintKoguti Where UserName = SYSTEM_USER Group By denno "
        ' If the query fails, the dataset is released and nothing is printed.
        If Not MySqlSelect(w_sql, dt, True) Then
            dt.Dispose()
            Exit Sub
        End If

        Dim hit As Long = 0
        Dim openform As Boolean = False
        For Each w_dr As DataRow In dt.Tables(0).Rows
            hit = w_dr("c")
            ' gs_dentype is overwritten by each row's denno, so after the loop it holds the last
            ' number processed.
            gs_dentype = w_dr("denno")
            ' With GROUP BY, every returned group has at least one row, so c is at least 1 here.
            If hit > 0 Then
                Select Case gs_dentype
                    Case 108 'はがき・ラベル印刷
                        Dim label As New KogutiInfo
                        ' The XML file is reread for every case, so edits to it take effect on the
                        ' next request.
                        SetLabelInfo() ' ラベル情報読込み
                        Try
                            ' Positions map as 108→0, 183→1, 186→2, 222→3 and 446→4, so the file
                            ' needs at least five entries for 446. A shorter array throws here,
                            ' and Exit Sub then abandons all remaining denno rows, not just this
                            ' one.
                            label = loadClasses(0)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                            Exit Sub
                        End Try
                        Dim FrmP As New Frm_Preview_Free
                        FrmP.w_title = "はがき・ラベル印刷"
                        FrmP.list_name = "LabelPrint"
                        FrmP.ag_label = label
                        ' ShowDialog blocks, so previews for several numbers appear one after
                        ' another in query order.
                        FrmP.ShowDialog()
                        FrmP.Dispose()

                    Case 183 'はがき・ラベル印刷
                        Dim label As New KogutiInfo
                        SetLabelInfo() ' ラベル情報読込み
                        Try
                            label = loadClasses(1)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                            Exit Sub
                        End Try
                        Dim FrmP As New Frm_Preview_Free
                        FrmP.w_title = "はがき・ラベル印刷"
                        FrmP.list_name = "LabelPrint_ZALRIDOR"
                        FrmP.ag_label = label
                        FrmP.ShowDialog()
                        FrmP.Dispose()

                    Case 186 'はがき・ラベル印刷
                        Dim label As New KogutiInfo
                        SetLabelInfo() ' ラベル情報読込み
                        Try
                            label = loadClasses(2)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                            Exit Sub
                        End Try
                        Dim FrmP As New Frm_Preview_Free
                        FrmP.w_title = "はがき・ラベル印刷"
                        FrmP.list_name = "LabelPrint_YP"
                        FrmP.ag_label = label
                        FrmP.ShowDialog()
                        FrmP.Dispose()

                    Case 191 'はがき・ラベル印刷
                        ' No XML is read for this number; the entry comes from the selection
                        ' dialog.
                        Dim FrmS As New Frm_labelSelect
                        FrmS.ShowDialog()
                        ' The preview opens only when ib_rt is True after the selection dialog
                        ' closes.
                        If FrmS.ib_rt Then
                            Dim FrmP As New Frm_Preview_Free
                            FrmP.w_title = "はがき・ラベル印刷"
                            FrmP.list_name = "LabelPrint_or"
                            FrmP.ag_label = FrmS.CurrentClass
                            FrmP.ShowDialog()
                            FrmP.Dispose()
                        End If
                        FrmS.Dispose()

                    Case 222
                        Dim label As New KogutiInfo
                        SetLabelInfo() ' ラベル情報読込み
                        Try
                            label = loadClasses(3)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                            Exit Sub
                        End Try
                        Dim FrmP As New Frm_Preview_Free
                        FrmP.w_title = "はがき・ラベル印刷"
                        FrmP.list_name = "LabelPrint_seino"
                        FrmP.ag_label = label
                        FrmP.ShowDialog()
                        FrmP.Dispose()

                    Case 446
                        Dim label As New KogutiInfo
                        SetLabelInfo() ' ラベル情報読込み
                        Try
                            label = loadClasses(4)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                            Exit Sub
                        End Try
                        Dim FrmP As New Frm_Preview_Free
                        FrmP.w_title = "はがき・ラベル印刷"
                        FrmP.list_name = "LabelPrint_UNOMATI"
                        FrmP.ag_label = label
                        FrmP.ShowDialog()
                        FrmP.Dispose()

                    ' Unrecognised numbers open nothing but still set openform.
                    Case Else
                End Select
                openform = True
            End If
        Next
        ' The dataset is released here only when no group row reached the Select.
        If Not openform Then dt.Dispose()
    End Sub

    Private Sub SetLabelInfo()
        Dim LablePath As String
        Try
            ' The file is expected next to the running application.
            LablePath = My.Application.Info.DirectoryPath + "\KogutiInfo.xml"
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
        Dim xmlSerializer As New System.Xml.Serialization.XmlSerializer(GetType(KogutiInfo()))
        Try
            ' FileMode.Open throws if the file is missing. The error is shown, and loadClasses
            ' keeps whatever value it had before this call.
            Using fs As New FileStream(LablePath, FileMode.Open)
                'ファイルを逆シリアル化する
                loadClasses = CType(xmlSerializer.Deserialize(fs), KogutiInfo())
                '閉じる
                fs.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

#Region " IDisposable Support "
    ' 重複する呼び出しを検出するには
    Private disposedValue As Boolean = False

    ' IDisposable は、オーバーライドするためにここに Overridable が置かれました。
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' No resources are released; the flag only records that Dispose has run.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' Visual Basic のコードは、このコードで正しく実装された Dispose デリゲートを追加します。  
    ' このコードは Visual Basic に追加されました。 
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(disposing As Boolean) に記述します。
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
