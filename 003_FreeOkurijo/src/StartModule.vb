' Starts printing of free-form invoices (dentype "234"). Outside test mode it counts the current
' login's rows in KronekoB2 per dentype; in test mode it uses the dentype argument directly. For
' each type handled, InitialSetup first loads margins, paper and printer from the dentype table
' into instance fields. FrmExcelPreview is then opened, either as a preview or with direct
' printing. InitialSetup must succeed before any form opens, and ClsGloval must be set first
' because the query filters on its company code.
Imports System.Resources
Imports cmn
Imports cmn.modMSSSql

Public Class StartModule : Implements IDisposable
    Private obj
    ''' <summary>
    ''' Margins filled by InitialSetup. They persist on the instance between calls.
    ''' </summary>
    Dim left_m As Decimal = 0, top_m As Decimal = 0    '縦横マージン
    ''' <summary>
    ''' paperno and prtname are filled by InitialSetup. prtname is handed to every FrmExcelPreview
    ''' this class opens.
    ''' </summary>
    Dim paperno As String = "", prtname As String = ""
    Public Sub New()
    End Sub

    ''' <summary>
    ''' previewflg selects preview versus batch printing. test_flg skips the database count and acts
    ''' only on the dentype argument.
    ''' </summary>
    Public Sub start(ByVal dentype As String, ByVal cglobal As cls.Cls_GlovalValiable,
                     Optional ByVal test_flg As Boolean = False, Optional ByVal previewflg As Boolean = False)
        ' This must run before InitialSetup, which builds its WHERE clause from gs_company.
        ClsGloval = cglobal

        If previewflg Then
            '配達伝票のプレビュー表示
            If test_flg = False Then
                Dim wsql As String = ""
                Dim ds As New DataSet
                ds.Clear()

                ' SYSTEM_USER limits the counts to rows owned by the current SQL Server login, so
                ' each user prints only their own queued rows.
                wsql = "SELECT dentype, Count( * ) as c "
                wsql = wsql & "From KronekoB2 "
                wsql = wsql & "Where UserName = SYSTEM_USER "
                wsql = wsql & "Group By dentype "
                ' A failed query ends the call without any message, unlike InitialSetup.
                If MySqlSelect(wsql, ds, True) = False Then
                    ds.Dispose()
                    Exit Sub
                End If

                Dim cnt As Long = 0
                Dim selflg As Boolean = False
                For Each dr As DataRow In ds.Tables(0).Rows
                    cnt = dr("c")
                    If cnt > 0 Then
                        ' Only "234" opens a form. Any other dentype still sets selflg but does
                        ' nothing.
                        Select Case dr("dentype")
                            Case "234" '   フリー
                                ' A failed setup ends the whole call, so dentypes later in the
                                ' result set are not processed.
                                If InitialSetup("234") = False Then
                                    Exit Sub
                                End If

                                '入力フォーム表示
                                Dim frmPreview As New FrmExcelPreview With {
                            .prtname = prtname,
                            .w_title = "フリー伝票印刷",
                            .list_name = "free",
                            .test_flg = test_flg}
                                frmPreview.ShowDialog()
                                frmPreview.Dispose()

                        End Select
                        selflg = True
                    End If
                Next
                If selflg = False Then
                    ds.Dispose()
                End If
            Else
                ' Test mode opens the form with list_name "solrolin", while the database path
                ' above passes "free".
                Select Case dentype
                    Case "234" '   フリー
                        If InitialSetup("234") = False Then
                            Exit Sub
                        End If

                        '入力フォーム表示
                        Dim frmPreview As New FrmExcelPreview With {
                     .prtname = prtname,
                     .w_title = "フリー伝票印刷",
                     .list_name = "solrolin",
                     .test_flg = test_flg}
                        frmPreview.ShowDialog()
                        frmPreview.Dispose()
                End Select
            End If

        Else

            '一括印刷
            If test_flg = False Then
                Dim wsql As String = ""

                Dim ds As New DataSet
                ds.Clear()

                ' This is the same per-user grouped count as in the preview branch, but each match
                ' goes to ue_preview for direct printing.
                wsql = "SELECT dentype, Count( * ) as c "
                wsql = wsql & "From KronekoB2 "
                wsql = wsql & "Where UserName = SYSTEM_USER "
                wsql = wsql & "Group By dentype "
                If Not MySqlSelect(wsql, ds, True) Then
                    ds.Dispose()
                    Exit Sub
                End If

                Dim cnt As Long = 0
                Dim selflg As Boolean = False
                For Each dr As DataRow In ds.Tables(0).Rows
                    cnt = dr("c")
                    If cnt > 0 Then
                        Select Case dr("dentype")
                            Case "234" '   フリー
                                If InitialSetup(dr("dentype")) = False Then
                                    Exit Sub
                                End If


                                ue_preview("free", test_flg, dr("dentype"))
                            Case Else
                        End Select

                        selflg = True
                    End If
                Next

                If selflg = False Then
                    ds.Dispose()

                End If

            Else

                Select Case dentype
                    Case "234" '   フリー
                        If InitialSetup(dentype) = False Then
                            Exit Sub
                        End If

                        ue_preview("free", test_flg, dentype)

                    Case Else
                End Select

            End If

        End If

    End Sub

    '印刷
    Private Sub ue_preview(ByVal list_name As String, ByVal test_flg As Boolean, ByVal dentype As String)

        ' Only "free" is recognized. Any other list_name opens nothing.
        Select Case list_name

            Case "free"

                '入力フォーム表示
                Dim frmPreview As New FrmExcelPreview With {
                .prtname = prtname,
                .w_title = "フリー伝票印刷",
                .list_name = "solrolin",
                .test_flg = test_flg,
                .DirectPrintFlg = True}
                ' DirectPrintFlg = True is what distinguishes this call from the preview-mode
                ' forms in start.
                frmPreview.ShowDialog()
                frmPreview.Dispose()
        End Select

    End Sub

    ''' <summary>
    ''' Looks up the dentype row for the company and invoice type. On a query failure or no row, it
    ''' shows a message and returns False.
    ''' </summary>
    Private Function InitialSetup(ByVal dentype As String) As Boolean
        Dim W_sql As String = ""
        W_sql = " SELECT left_margin, top_margin, papersizeno, default_printer,prtname  "
        ' Doubling single quotes keeps a value such as O'Hara inside the SQL literal as O''Hara.
        ' Appending "" turns Nothing into an empty string.
        W_sql = W_sql & "FROM dentype  WHERE company_cd = '" & Replace(ClsGloval.gs_company & "", "'", "''") & "'"
        W_sql = W_sql & "and dentype = '" & Replace(dentype & "", "'", "''") & "'"
        Dim ds As New DataSet
        If Not modMSSSql.MySqlSelect(W_sql, ds, True) Then
            MessageBox.Show("検索失敗")
            Return False
        End If

        If ds.Tables(0).Rows.Count <= 0 Then
            MessageBox.Show("該当の送り状が見つかりません。")
            Return False
        End If

        ' If several rows match, later rows overwrite earlier ones, so the last non-empty value
        ' wins.
        For Each dr As DataRow In ds.Tables(0).Rows
            ' DBNull.ToString gives "", and VB treats "" as equal to Nothing. A null column
            ' therefore leaves the field at its previous value, possibly one from an earlier call.
            If dr("left_margin").ToString <> Nothing Then
                left_m = dr("left_margin")
            End If
            If dr("top_margin").ToString <> Nothing Then
                top_m = dr("top_margin")
            End If
            If dr("prtname").ToString <> Nothing Then
                paperno = dr("prtname").ToString
            End If
            If dr("default_printer").ToString <> Nothing Then
                prtname = dr("default_printer").ToString
            End If
        Next

        ' VB string comparison treats Nothing and "" alike, so either field being empty fails
        ' here.
        If paperno = Nothing Or prtname = Nothing Or prtname = "" Then
            MessageBox.Show("使用送り状登録で用紙又はプリンタの選択を行ってください。")
            Return False
        End If
        If paperno = "" Then
            MessageBox.Show("用紙が設定されていないか変更されています。")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Applies the stored printer name and paper size to obj.pd, then zeroes the margins. obj is
    ''' late-bound, so these members are resolved at run time.
    ''' </summary>
    Private Function PageSet(ByVal dentype As String) As Boolean
        ' The implicit conversion throws InvalidCastException for non-numeric text, e.g. "abc".
        ' "234" becomes 234.
        Dim N_dentype As Decimal = dentype
        If prtname <> "" Then obj.pd.PrinterSettings.PrinterName = prtname

        If paperno <> "" Then
            For Each paperSize As System.Drawing.Printing.PaperSize In obj.pd.PrinterSettings.PaperSizes
                ' Paper names match exactly and case-sensitively. With no match the page keeps its
                ' current size; with several, the last one wins.
                If paperSize.PaperName.Equals(paperno) Then
                    obj.pd.DefaultPageSettings.PaperSize = paperSize
                End If
            Next
        End If

        obj.pd.DefaultPageSettings.Margins = New Drawing.Printing.Margins(0, 0, 0, 0)
        Return True
    End Function

#Region " Dispose "

    ' 重複する呼び出しを検出するには
    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' disposedValue makes repeated Dispose calls do nothing after the first.
        If Not disposedValue Then
            If disposing Then
            End If
        End If
        disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(disposing As Boolean) に記述します。
        Dispose(True)
        ' Dispose has already run, so the finalizer call is skipped.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
