' Shows every product of the current company in a grid with a tick-box column, so the user can
' pick several, and returns the picked codes, names and unit prices through the Click_Syohin
' event. On load the grid gets the selection colors, Enter is switched off inside the grid, and
' ue_query fills the rows. Codes already in is_cd come up ticked, so a caller can fill that list
' first to restore an earlier choice. Button1 runs ue_select, which gathers the ticked rows,
' raises the event, sets ib_rtc and closes the form; Button2 only closes it.
Option Strict Off
Option Explicit On
Imports cmn.cmnModule
Imports cmn.modMSSqlPrc
Imports cmn.modMSSSql
Imports FarPoint.Win.Spread

Public Class Frm_lookup_syohin_multi
    Implements cls.If_plugin
    ''' <summary>
    ''' Set to True only by ue_select, after the event is raised, so it stays False when the form is
    ''' closed with Button2.
    ''' </summary>
    Public ib_rtc As Boolean = False                                     ' 帰り値
    Public ag_joken As String = ""                                       ' 条件

    ''' <summary>
    ''' The three lists are kept index-aligned: entry i in each comes from the same ticked row.
    ''' is_cd is also read by ue_query to pre-tick rows.
    ''' </summary>
    Public Shadows is_cd As New List(Of String)
    Public Shadows is_name As New List(Of String)
    Public Shadows idc_tanka As New List(Of Decimal)
    Private gs_selectforecolor As Color = New Color
    Private gs_selectbackcolor As Color = New Color

    ''' <summary>
    ''' Passes the same list instances held in the fields, plus the form itself.
    ''' </summary>
    Public Event Click_Syohin(ByVal syohincd As List(Of String), ByVal syohinname As List(Of String), ByVal syohintanka As List(Of Decimal), ByVal frm As Frm_lookup_syohin_multi)
    Private Sub Frm_lookup_syohin_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Call GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)  ' 選択された行の画面色を取得
        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        ' Run before the grid is filled, so Enter never triggers a grid action.
        Call EnterKeyOff()

        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        fps_list.RowCount = 0

        Call ue_query()


    End Sub

    ''' <summary>
    ''' On Enter, moves focus to the next tab-stop control, wrapping at the end, and selects all the
    ''' text when that control is a TextBox.
    ''' </summary>
    Private Sub conKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If e.KeyChar = ChrW(13) Then
            Dim objCtl As Boolean
            objCtl = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            Dim s_ctrl As String = Me.ActiveControl.GetType.Name
            Select Case s_ctrl
                Case "TextBox"
                    CType(Me.ActiveControl, TextBox).SelectAll()
                    Exit Sub
            End Select

        End If

    End Sub

    Private Sub txt_joken_TextChanged(sender As Object, e As EventArgs)
        Call ue_query("1")

    End Sub

    ''' <summary>
    ''' Loads every product of the company in gs_company, with single quotes doubled for the SQL
    ''' literal. The left join to m_hinsyu keeps products that have no matching category row. Rows
    ''' are sorted by serchcd, then syohin_cd.
    ''' </summary>
    Private Sub ue_query(Optional ByVal yusen_flg As String = "1")

        Dim ds As New DataSet
        Dim sql As String
        Dim wherestring As String = ""

        sql = "SELECT syohin_cd, syohin_name, serchcd, yusen_flg, syo_flg, tanka, kumiawase_flg, juryo, soryo_group, colorcd,coolsoryo, bgcolorcd  " & vbCrLf
        sql = sql & "FROM m_syohin left outer join m_hinsyu on m_syohin.company_cd = m_hinsyu.company_cd and m_syohin.hinsyu_cd = m_hinsyu.hinsyu_cd " & vbCrLf
        sql = sql & " WHERE m_syohin.company_cd = '" & Replace(Mod_variable.ClsGloval.gs_company, "'", "''") & "' " & vbCrLf

        sql = sql & "ORDER BY serchcd, syohin_cd" & vbCrLf

        ' On a failed select this returns before clearing, so the rows already shown stay in
        ' place.
        If Not MySqlSelect(sql, ds, True) Then
            Exit Sub
        End If

        ''ｽﾌﾟﾚｯﾄﾞ一旦クリア
        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        ' A successful query with no rows leaves the grid empty.
        fps_list.RowCount = 0

        Dim rowcnt As Integer = 0
        Dim pos_hyouji As Integer = 0
        If ds.Tables(0).Rows.Count > 0 Then
            fp_list.ResumeLayout(False)
            For Each sr As DataRow In ds.Tables(0).Rows
                ''ｽﾌﾟﾚｯﾄﾞにデータを表示
                fps_list.AddRows(rowcnt, 1)
                Dim bgcolor = ""

                ' Column layout: 0 tick box, 1 serchcd, 2 name, 3 code, 4 unit price.
                fps_list.Cells(rowcnt, 0).Value = False

                '絞込みCD
                If sr.Item("serchcd").ToString <> vbNullString Then
                    fps_list.Cells(rowcnt, 1).Value = BlankCheckValue(sr.Item("serchcd")).ToString
                End If


                '商品名
                If sr.Item("syohin_name").ToString <> vbNullString Then
                    fps_list.Cells(rowcnt, 2).Value = BlankCheckValue(sr.Item("syohin_name")).ToString
                End If
                Try
                    ' Full-width characters count as 2 bytes in Shift_JIS. For example, 23
                    ' full-width characters give 46 bytes and an 8 pt font, while 22 give 44 bytes
                    ' and 12 pt. Any exception leaves the cell's default font.
                    Dim ba As Long = System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(BlankCheckValue(BlankCheckValue(sr.Item("syohin_name")).ToString))

                    fp_list.SuspendLayout()
                    If ba >= 45 Then
                        fps_list.Cells(rowcnt, 2).Font = New System.Drawing.Font("ＭＳ ゴシック", CType(8, Single), System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
                    Else
                        fps_list.Cells(rowcnt, 2).Font = New System.Drawing.Font("ＭＳ ゴシック", CType(12, Single), System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
                    End If
                    fp_list.ResumeLayout()
                Catch ex As Exception

                End Try


                '商品CD
                If sr.Item("syohin_cd").ToString <> vbNullString Then
                    fps_list.Cells(rowcnt, 3).Value = sr.Item("syohin_cd").ToString
                End If


                '単価
                If sr.Item("tanka").ToString <> vbNullString Then
                    fps_list.Cells(rowcnt, 4).Value = sr.Item("tanka")
                Else
                    ' A missing price is stored as 0, so CDec in ue_select always gets a number.
                    fps_list.Cells(rowcnt, 4).Value = 0
                End If

                If BlankCheckValue(sr.Item("colorcd")) <> "" Then
                    Dim forecolor As String = ""
                    forecolor = sr.Item("colorcd").ToString
                    Try
                        ' FromHtml accepts forms such as "#RRGGBB" or a color name. Text it cannot
                        ' parse resets the row to the default color.
                        fps_list.Rows(rowcnt).ForeColor = System.Drawing.ColorTranslator.FromHtml(forecolor)
                    Catch exh As Exception
                        '変換失敗
                        fps_list.Rows(rowcnt).ResetForeColor()
                    End Try
                End If
                If BlankCheckValue(sr.Item("bgcolorcd")) <> "" Then
                    Dim c As String = ""
                    c = sr.Item("bgcolorcd").ToString
                    Try
                        fps_list.Rows(rowcnt).BackColor = System.Drawing.ColorTranslator.FromHtml(c)
                    Catch exh As Exception
                        '変換失敗
                        fps_list.Rows(rowcnt).ResetBackColor()
                    End Try
                End If

                ' A linear search for each row, so already chosen products come back ticked.
                If is_cd.IndexOf(sr.Item("syohin_cd").ToString) >= 0 Then
                    fps_list.Cells(rowcnt, 0).Value = True
                End If


                rowcnt = rowcnt + 1

            Next

            fp_list.ResumeLayout(True)
            fp_list.Select()

            ' pos_hyouji is never changed, so the first row becomes active.
            fps_list.ActiveRowIndex = pos_hyouji

        End If

    End Sub

    ''' <summary>
    ''' Clears the lists before rebuilding them from the ticked rows. An empty grid does nothing and
    ''' the form stays open. A filled grid with nothing ticked still raises the event with empty
    ''' lists and closes the form.
    ''' </summary>
    Private Sub ue_select()

        is_cd.Clear()
        is_name.Clear()
        idc_tanka.Clear()

        If fps_list.RowCount > 0 Then
            For i As Integer = 0 To fps_list.RowCount - 1
                If CBool(fps_list.Cells(i, 0).Value) = True Then
                    is_cd.Add(CStr(fps_list.Cells(i, 3).Value))
                    is_name.Add(CStr(fps_list.Cells(i, 2).Value))
                    idc_tanka.Add(CDec(fps_list.Cells(i, 4).Value))
                End If
            Next

            RaiseEvent Click_Syohin(is_cd, is_name, idc_tanka, Me)
            ib_rtc = True
            Close()
        End If


    End Sub

    Private Sub cb_search_Click(sender As Object, e As EventArgs)
        Call ue_query("0")

    End Sub

    Private Sub EnterKeyOff()
        Dim Map As New FarPoint.Win.Spread.InputMap

        Map = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        Map.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)

    End Sub


    ''' <summary>
    ''' Header clicks are ignored. A click on a body cell makes its row the active row.
    ''' </summary>
    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        If e.RowHeader = True Then Exit Sub
        If e.ColumnHeader = True Then Exit Sub
        fps_list.ActiveRowIndex = e.Row
    End Sub

    Public ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue
        Get
            Return Mod_variable.ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ' DirectCast throws if val is not a Cls_GlovalValiable. This needs to run before the form
        ' loads, because ue_query reads gs_company from this object.
        Mod_variable.ClsGloval = DirectCast(val, cls.Cls_GlovalValiable)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Call Me.Close
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Call ue_select
    End Sub
End Class
