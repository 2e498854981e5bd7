' Shows one day's sales slips for one register in a spread grid and exports the grid to an Excel
' file. The date box and register combo supply the filter, and Enter moves focus from the date to
' the register to the search button. ue_query validates the date, reads the matching header and
' detail rows, and fills the grid with one row per detail line, grouped by slip. It also stores
' the date and register it used in idt and ii_no. SaveExcel reads those fields for the export
' header, so a search should run before saving.
Option Explicit On
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports cmn.modMSSSql
Imports cmn.cmnModule


Public Class t_reg_consult

    ''' <summary>
    ''' Print header as it was at load. SaveExcel rebuilds the header from this value on each
    ''' export, so repeated exports do not keep appending the date and register text.
    ''' </summary>
    Dim is_header As String	'SfxgN
    ''' <summary>
    ''' Date used by the last successful ue_query call, printed in the export header.
    ''' </summary>
    Dim idt As DateTime	'ú
    ''' <summary>
    ''' Register number used by the last successful ue_query call, printed next to idt in the export
    ''' header.
    ''' </summary>
    Dim ii_no As Short	'[xãÌÞèÀÞ

    '*************************************************************************************
    ' @\bh          : t_reg_consult_Load
    ' @\¾          : tH[_[h
    ' @p^P  : sender		As System.Object
    ' @p^Q  : e				As System.EventArgs
    ' ßÆ^     : Void
    '*************************************************************************************
    Private Sub t_reg_consult_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'ú»Ý
        fps_list.RowCount = 0

        cbx_reg.Text = "1"
        ' Captured before any export changes PrintInfo.Header, so is_header holds the unmodified
        ' text.
        is_header = fps_list.PrintInfo.Header
        ' Defaults the filter to today so a search can run without typing a date.
        mtb_dt.Text = DateTime.Parse(DateTime.Today.Date.ToString)
        mtb_dt.Focus()
        mtb_dt.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter in the date box moves on to the register combo instead of triggering a search.
    ''' </summary>
    Private Sub mtb_dt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles mtb_dt.KeyPress
        'csÎbh
        If e.KeyChar = Chr(Keys.Enter) Then
            cbx_reg.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in the register combo moves focus to the search button, completing the keyboard path
    ''' from date to search.
    ''' </summary>
    Private Sub cbx_reg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbx_reg.KeyPress
        'csÎbh
        If e.KeyChar = Chr(Keys.Enter) Then
            b_search.Focus()
        End If
    End Sub

    '*************************************************************************************
    ' @\bh          : ue_query
    ' @\¾          : [U[êÂþèIuWFNgÌÀB
    '*************************************************************************************
    Private Sub ue_query()
        Dim dt As DateTime
        Dim ds_list As New DataSet
        Dim li_cnt As Int32
        Dim ls_sql As String
        Dim ls_reg As String
        Dim l_uriage_dt As String
        Dim li_denno_old As Int64,
            l_total_amount As Int64,
            l_deposit_amount As Int64,
            l_change_amount As Int64
        Dim dre As DataRow
        Dim lcol As Drawing.Color

        ' The slashes are stripped only to test for an empty box. When the box is empty,
        ' validation is skipped and dt keeps its DateTime default.
        l_uriage_dt = mtb_dt.Text.Replace("/", "").Trim		'/ÓÅÄ­Ì
        If l_uriage_dt <> "" Then
            Try
                dt = CDate(mtb_dt.Text)
                ' This is a string comparison of the box text, not a date comparison. It works as
                ' a lower bound because the text is in yyyy/MM/dd form.
                If mtb_dt.Text < "1900/01/01" Then
                    MessageBox.Show("日付の指定が間違っています。")
                    mtb_dt.Focus()
                    mtb_dt.SelectAll()
                    Exit Sub
                End If
            Catch ex As Exception
                MessageBox.Show("日付の指定が間違っています。")
                mtb_dt.Focus()
                mtb_dt.SelectAll()
                Exit Sub
            End Try
        End If

        ls_reg = cbx_reg.Text

        ' Selects header and detail columns for each line of a slip. hasou_kbn codes 1 to 3 become
        ' labels, and any other code yields NULL.
        ls_sql = "select h.denno, h.denno_time, d.syohin_cd, s.syohin_name, " & vbNewLine
        ls_sql = ls_sql & "case hasou_kbn when '1' then '当日' when '2' then '後日' when '3' then '持ち帰り' end as hasou_kbn, " & vbNewLine
        ls_sql = ls_sql & "d.intax_tanka, d.suryo, d.intax_amount, h.total_amount, " & vbNewLine
        ls_sql = ls_sql & "h.deposit_amount, h.change_amount, d.Den_toiawase, h.takuhai_denno " & vbNewLine
        ls_sql = ls_sql & "from t_uriage_h as h, " & vbNewLine
        ' The left outer join keeps detail lines whose product code is missing from m_syohin, so
        ' their name comes back NULL.
        ls_sql = ls_sql & "t_uriage_d as d left outer join m_syohin as s on d.syohin_cd = s.syohin_cd " & vbNewLine
        ls_sql = ls_sql & "where ( h.uriage_dt = d.uriage_dt ) and " & vbNewLine
        ls_sql = ls_sql & "( h.terminal_no = d.terminal_no ) and " & vbNewLine
        ls_sql = ls_sql & "( h.denno = d.denno ) and " & vbNewLine
        ' The date and register text are concatenated directly into the SQL. ls_reg must therefore
        ' be a number, or the query fails.
        ls_sql = ls_sql & "( ( h.uriage_dt = '" & dt.ToString("yyyy/MM/dd") & "' ) and ( h.terminal_no = " & ls_reg.ToString & " ) ) " & vbNewLine
        ' Ordering by slip and then row number keeps each slip's lines adjacent. The grouping,
        ' totals and colouring below rely on this order.
        ls_sql = ls_sql & "order by d.denno, d.row_no "

        ' When the select reports failure, the grid and the stored idt and ii_no are left
        ' unchanged.
        If MySqlSelect(ls_sql, ds_list, True) = False Then
            Exit Sub
        End If

        fps_list.RowCount = 0
        li_cnt = 0
        If ds_list.Tables(0).Rows.Count > 0 Then
            lcol = Color.White

            fp_list.ResumeLayout(False)

            ' Each result row becomes one grid row. Slip number, issue time and delivery slip
            ' number go only on a slip's first row, and its totals go on its last row. Example
            ' with denno 5, 5, 7: row 0 shows slip 5. Row 2 is the last row, so it shows slip 7
            ' and its own totals, and also writes slip 5's totals on row 1.
            For Each dre In ds_list.Tables(0).Rows
                fps_list.AddRows(li_cnt, 1)
                ' The first row always starts a slip. Its totals are written here only when it is
                ' also the last row. Otherwise they are written later, when the next slip starts
                ' or the loop ends.
                If li_cnt = 0 Then
                    fps_list.Cells(CInt(li_cnt), 0).Value = BlankCheckValue(dre("denno"))	'`[Ô
                    fps_list.Cells(CInt(li_cnt), 1).Value = BlankCheckValue(dre("denno_time"))	'­sÔ
                    fps_list.Cells(CInt(li_cnt), 11).Value = BlankCheckValue(dre("takuhai_denno"))	'za
                    If ds_list.Tables(0).Rows.Count = 1 Then
                        fps_list.Cells(CInt(li_cnt), 8).Value = BlankCheckValue(dre("total_amount"), TypeS.Num)	'v
                        fps_list.Cells(CInt(li_cnt), 9).Value = BlankCheckValue(dre("deposit_amount"), TypeS.Num)	'ô©èA¿
                        fps_list.Cells(CInt(li_cnt), 10).Value = BlankCheckValue(dre("change_amount"), TypeS.Num)	'Ê è
                    End If
                ElseIf li_cnt = ds_list.Tables(0).Rows.Count - 1 Then		'ÅèÌs
                    If li_denno_old <> CLng(dre("denno")) Then '[xãÌÞèÀÞ
                        fps_list.Cells(CInt(li_cnt), 0).Value = BlankCheckValue(dre("denno"))		'`[Ô
                        fps_list.Cells(CInt(li_cnt), 1).Value = BlankCheckValue(dre("denno_time"))	'­sÔ
                        fps_list.Cells(CInt(li_cnt), 11).Value = BlankCheckValue(dre("takuhai_denno"))	'za
                        fps_list.Cells(CInt(li_cnt - 1), 8).Value = l_total_amount	'v
                        fps_list.Cells(CInt(li_cnt - 1), 9).Value = l_deposit_amount	'ô©èA¿
                        fps_list.Cells(CInt(li_cnt - 1), 10).Value = l_change_amount	'Ê è
                    End If
                    fps_list.Cells(CInt(li_cnt), 8).Value = BlankCheckValue(dre("total_amount"), TypeS.Num)	'v
                    fps_list.Cells(CInt(li_cnt), 9).Value = BlankCheckValue(dre("deposit_amount"), TypeS.Num)	'ô©èA¿
                    fps_list.Cells(CInt(li_cnt), 10).Value = BlankCheckValue(dre("change_amount"), TypeS.Num)	'Ê è
                    fps_list.Cells(CInt(li_cnt), 11).Value = BlankCheckValue(dre("takuhai_denno"))	'za
                Else
                    ' When a new slip starts on a middle row, the totals saved from the previous
                    ' row are written to row li_cnt - 1, the last line of the previous slip.
                    If li_denno_old <> CLng(dre("denno")) Then '[xãÌÞèÀÞ
                        fps_list.Cells(CInt(li_cnt), 0).Value = BlankCheckValue(dre("denno"))		'`[Ô
                        fps_list.Cells(CInt(li_cnt), 1).Value = BlankCheckValue(dre("denno_time"))	'­sÔ
                        fps_list.Cells(CInt(li_cnt), 11).Value = BlankCheckValue(dre("takuhai_denno"))	'za
                        fps_list.Cells(CInt(li_cnt - 1), 8).Value = l_total_amount	'v
                        fps_list.Cells(CInt(li_cnt - 1), 9).Value = l_deposit_amount	'ô©èA¿
                        fps_list.Cells(CInt(li_cnt - 1), 10).Value = l_change_amount	'Ê è
                    End If
                End If
                fps_list.Cells(CInt(li_cnt), 2).Value = BlankCheckValue(dre("hasou_kbn"))		'­[
                fps_list.Cells(CInt(li_cnt), 3).Value = BlankCheckValue(dre("Den_toiawase"))	'â¢í¹Ô

                ' This product code is shown with a fixed shipping label instead of a master name.
                If dre("syohin_cd").ToString = "9999999999" Then
                    fps_list.Cells(CInt(li_cnt), 4).Value = "送料"
                Else
                    fps_list.Cells(CInt(li_cnt), 4).Value = BlankCheckValue(dre("syohin_name"))	'¤i¼
                End If

                fps_list.Cells(CInt(li_cnt), 5).Value = BlankCheckValue(dre("intax_tanka"), TypeS.Num)	'Ì
                fps_list.Cells(CInt(li_cnt), 6).Value = BlankCheckValue(dre("suryo"), TypeS.Num)	'ÊÔ
                fps_list.Cells(CInt(li_cnt), 7).Value = BlankCheckValue(dre("intax_amount"), TypeS.Num)	'àz
                '[XÇ
                If li_denno_old <> CLng(dre("denno")) Then '[xãÌÞèÀÞ
                    If lcol = Color.White Then
                        fps_list.Rows.Get(li_cnt).BackColor = Color.LavenderBlush
                        lcol = Color.LavenderBlush
                    Else
                        fps_list.Rows.Get(li_cnt).BackColor = Color.White
                        lcol = Color.White
                    End If
                Else
                    fps_list.Rows.Get(li_cnt).BackColor = lcol
                End If
                '[XÇ
                li_denno_old = CLng(dre("denno")) '[xãÌÞèÀÞ
                l_total_amount = CLng(BlankCheckValue(dre("total_amount"), TypeS.Num))	'v
                l_deposit_amount = CLng(BlankCheckValue(dre("deposit_amount"), TypeS.Num))	'ô©èA¿
                l_change_amount = CLng(BlankCheckValue(dre("change_amount"), TypeS.Num))	'Ê è
                li_cnt = li_cnt + 1
            Next
            fp_list.ResumeLayout(True)
        End If

        ' Runs even when no rows came back, so an export after an empty search is still labelled
        ' with the searched date and register.
        idt = dt	'ú
        ii_no = CShort(ls_reg)		'[xãÌÞèÀÞ

    End Sub

    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub b_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b_search.Click
        ue_query()
    End Sub

    Private Sub cb_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_save.Click
        SaveExcel()
    End Sub

    '*************************************************************************************
    '| @\        : Spread¾×GNZ[uÙ
    '*************************************************************************************
    Private Sub SaveExcel()
        Dim li_cnt_r As Int32
        Dim li_cnt_c As Integer
        Dim sfd = New SaveFileDialog()

        sfd.DefaultExt = ("xls")
        sfd.Filter = "エクセルファイル|*.xls|すべてのファイル|*.*"
        sfd.InitialDirectory = My.Application.Info.DirectoryPath
        sfd.FileName = Me.Text
        If sfd.ShowDialog() = DialogResult.Cancel Then
            sfd.Dispose()
            Exit Sub
        End If

        '}ü
        'ú
        fps_list.PrintInfo.Header = is_header & "日付: " & idt.ToString("yyyy/MM/dd") & "　　レジ番号: " & ii_no.ToString
        ' Inserts one sheet row per column-header row. The loop below then copies each header
        ' cell's value, spans, alignment and cell type into them.
        fp_list.ActiveSheet.AddRows(0, fp_list.ActiveSheet.ColumnHeader.Rows.Count)

        For li_cnt_r = 0 To fp_list.ActiveSheet.ColumnHeader.Rows.Count - 1
            For li_cnt_c = 0 To fp_list.ActiveSheet.ColumnHeader.Columns.Count - 1
                fp_list.ActiveSheet.Cells(li_cnt_r, li_cnt_c).Value = fp_list.ActiveSheet.ColumnHeader.Cells(li_cnt_r, li_cnt_c).Value
                fp_list.ActiveSheet.Cells(li_cnt_r, li_cnt_c).ColumnSpan = fp_list.ActiveSheet.ColumnHeader.Cells(li_cnt_r, li_cnt_c).ColumnSpan
                fp_list.ActiveSheet.Cells(li_cnt_r, li_cnt_c).RowSpan = fp_list.ActiveSheet.ColumnHeader.Cells(li_cnt_r, li_cnt_c).RowSpan
                fp_list.ActiveSheet.Cells(li_cnt_r, li_cnt_c).HorizontalAlignment = fp_list.ActiveSheet.ColumnHeader.Cells(li_cnt_r, li_cnt_c).HorizontalAlignment
                fp_list.ActiveSheet.Cells(li_cnt_r, li_cnt_c).VerticalAlignment = fp_list.ActiveSheet.ColumnHeader.Cells(li_cnt_r, li_cnt_c).VerticalAlignment
                fp_list.ActiveSheet.Cells(li_cnt_r, li_cnt_c).CellType = fp_list.ActiveSheet.ColumnHeader.Cells(li_cnt_r, li_cnt_c).CellType
            Next li_cnt_c
        Next li_cnt_r
        ' Freezes the copied header rows so they stay in place in the file. This is cleared again
        ' after saving.
        fp_list.ActiveSheet.FrozenRowCount = fp_list.ActiveSheet.ColumnHeader.Rows.Count
        'CAEgÏX {GNZ[ÌqCâù}ü
        Call SpreadLayout()

        'GNZ[UÛ
        Try
            ' The finally block undoes the inserted rows, the freeze and the borders even when
            ' saving throws, so the grid keeps its on-screen layout.
            fp_list.SaveExcel(sfd.FileName)
        Finally

        'SfxgN
            fp_list.ActiveSheet.RemoveRows(0, fp_list.ActiveSheet.ColumnHeader.Rows.Count)
            fp_list.ActiveSheet.FrozenRowCount = 0
            Call SpreadLayoutReset()
            sfd.Dispose()
        End Try
    End Sub

    Private Sub SpreadLayout()
        'wèÍÍÉrðè
        fps_list.Cells(0, 0, fps_list.RowCount - 1, fps_list.ColumnCount - 1).Border = New FarPoint.Win.LineBorder(Color.Black, 1)
    End Sub

    Private Sub SpreadLayoutReset()
        'wèÍÍÌrðãü
        fps_list.Cells(0, 0, fps_list.RowCount - 1, fps_list.ColumnCount - 1).ResetBorder()
    End Sub
End Class
