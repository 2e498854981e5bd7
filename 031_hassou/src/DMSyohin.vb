' Edits the print layout for product labels: four title texts, each with its own font, a left and
' top offset, three vertical margins and the slip type to print with. Load restores everything
' from My.Settings and fills the slip-type combo from the database. The confirm button checks the
' chosen type, copies the values into public fields, sets ib_rt, writes the same values back to
' My.Settings and closes. Closing any other way leaves ib_rt False.
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports Mod_variable
Public Class DMSyohin
    ''' <summary>
    ''' These defaults apply only until Load replaces all four fonts with the ones stored in
    ''' My.Settings.
    ''' </summary>
    Public font1 As Font = New Font("ＭＳ ゴシック", 12)
    Public font2 As Font = New Font("ＭＳ ゴシック", 12)
    Public font3 As Font = New Font("ＭＳ ゴシック", 12)
    Public font4 As Font = New Font("ＭＳ ゴシック", 12)
    Public title1 As String = ""
    Public title2 As String = ""
    Public title3 As String = ""
    Public title4 As String = ""
    Public dmx As Decimal = 0
    Public dmy As Decimal = 0
    Public dmymargin As Decimal = 0
    Public dmymargin2 As Decimal = 0
    Public dmymargin3 As Decimal = 0
    ''' <summary>
    ''' Slip type codes kept in the same order as the cbo_dentype items, so a combo index is also an
    ''' index into this list. SetOkurijo fills both together to keep them aligned.
    ''' </summary>
    Private DentypeList As New List(Of String)
    ''' <summary>
    ''' Set True only by the confirm button, after all values are stored, so it tells a confirmed
    ''' close from a cancelled one.
    ''' </summary>
    Public ib_rt As Boolean = False
    Public dmdentype As String = ""


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The dialog opens with the current font. Cancelling it leaves both the field and the text
        ' box unchanged. Buttons 2 to 4 do the same for the other titles.
        FontDialog1.Font = font1
        If FontDialog1.ShowDialog(Me) = DialogResult.OK Then
            font1 = FontDialog1.Font
            ExTextBox1.Font = font1
        End If

    End Sub


    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        FontDialog1.Font = font2
        If FontDialog1.ShowDialog(Me) = DialogResult.OK Then
            font2 = FontDialog1.Font
            ExTextBox2.Font = font2
        End If
    End Sub


    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        FontDialog1.Font = font3
        If FontDialog1.ShowDialog(Me) = DialogResult.OK Then
            font3 = FontDialog1.Font
            ExTextBox3.Font = font3
        End If
    End Sub


    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        FontDialog1.Font = font4
        If FontDialog1.ShowDialog(Me) = DialogResult.OK Then
            font4 = FontDialog1.Font
            ExTextBox4.Font = font4
        End If
    End Sub


    Private Sub DMSyohin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim fc As System.Drawing.FontConverter = New System.Drawing.FontConverter()
        ' Fonts are stored as FontConverter strings, and the confirm button writes them back in
        ' the same form.
        font1 = DirectCast(fc.ConvertFromString(My.Settings.SYO1FONT), Font)

        font2 = DirectCast(fc.ConvertFromString(My.Settings.SYO2FONT), Font)

        font3 = DirectCast(fc.ConvertFromString(My.Settings.SYO3FONT), Font)

        font4 = DirectCast(fc.ConvertFromString(My.Settings.SYO4FONT), Font)

        ExTextBox1.Text = My.Settings.denSYO1
        ExTextBox2.Text = My.Settings.denSyo2
        ExTextBox3.Text = My.Settings.denSYO3
        ExTextBox4.Text = My.Settings.denSYO4

        txt_top.Text = My.Settings.dm_top
        txt_left.Text = My.Settings.dm_left
        ExTextBox1.Font = font1
        ExTextBox2.Font = font2
        ExTextBox3.Font = font3
        ExTextBox4.Font = font4

        txt_ymargin.Text = My.Settings.dm_ymargin
        txt_ymargin2.Text = My.Settings.dm_ymargin2
        txt_ymargin3.Text = My.Settings.dm_ymargin3
        '送り状種類設定
        SetOkurijo()
    End Sub

    ''' <summary>
    ''' Fills the combo with the company's visible slip types, ordered by sort_no. The list and the
    ''' combo are always cleared first, so calling this again does not add duplicates.
    ''' </summary>
    Private Sub SetOkurijo()
        Dim strSQL As String = ""
        Dim ds As New DataSet
        Dim i As Integer = 0
        cbo_dentype.Items.Clear()
        DentypeList.Clear()
        strSQL = "SELECT dentype, denname FROM dentype WHERE ( hyoji_flg = '1' ) AND " & vbNewLine
        ' Single quotes in the company code are doubled, so the value stays inside its SQL string
        ' literal.
        strSQL = strSQL & "( company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' )  and ( dentype.denflg = '1' ) ORDER BY sort_no"

        ' If the query fails, the method returns here, leaving the combo empty with nothing
        ' selected.
        If MySqlSelect(strSQL, ds, True) = False Then
            Exit Sub
        End If
        If ds.Tables(0).Rows.Count > 0 Then
            For Each DR As DataRow In ds.Tables(0).Rows
                ' These are string comparisons, not numeric ones. For example, "150" falls in the
                ' "148" to "157" range and is skipped.
                If BlankCheckValue(DR("dentype"), TypeS.Str).ToString >= "143" _
                        AndAlso BlankCheckValue(DR("dentype"), TypeS.Str).ToString <= "145" _
                        OrElse (BlankCheckValue(DR("dentype"), TypeS.Str).ToString >= "148" _
                        AndAlso BlankCheckValue(DR("dentype"), TypeS.Str).ToString <= "157") Then
                    'スルー
                ElseIf BlankCheckValue(DR("dentype"), TypeS.Str).ToString >= "146" _
                        AndAlso BlankCheckValue(DR("dentype"), TypeS.Str).ToString <= "147" _
                        OrElse (BlankCheckValue(DR("dentype"), TypeS.Str).ToString >= "158" _
                        AndAlso BlankCheckValue(DR("dentype"), TypeS.Str).ToString <= "168") Then
                    ''コンビネーターは抜き
                Else

                    ' Each item is added to the list and to the combo at the same time, which
                    ' keeps the index pairing that the confirm button relies on.
                    DentypeList.Add(BlankCheckValue(DR("dentype"), TypeS.Str).ToString)
                    cbo_dentype.Items.Add(BlankCheckValue(DR("denname"), TypeS.Str) + " で印刷する")
                End If
            Next
            ' With no usable types, nothing is selected and the selected index stays -1. Otherwise
            ' the preset initial slip is chosen if it is in the list, and the first entry is
            ' chosen if it is not.
            If DentypeList.Count = 0 Then
            ElseIf DentypeList.IndexOf(ClsGloval.gs_inidenpyo) < 0 Then
                cbo_dentype.SelectedIndex = 0
            Else
                cbo_dentype.SelectedIndex = DentypeList.IndexOf(ClsGloval.gs_inidenpyo)
            End If

        End If
    End Sub
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' This guard covers an empty combo or no selection, so the list lookup below cannot go out
        ' of range.
        If cbo_dentype.SelectedIndex < 0 OrElse cbo_dentype.SelectedIndex >= DentypeList.Count Then
            Exit Sub
        End If
        Dim dentype As String = DentypeList(cbo_dentype.SelectedIndex)
        ' These codes are rejected with a message and the form stays open. Codes from 143 to 168
        ' are already removed from the list by SetOkurijo, so in practice only the other ranges
        ' can reach these checks.
        If dentype >= "146" AndAlso dentype <= "147" OrElse dentype >= "158" AndAlso dentype <= "168" OrElse dentype >= "337" AndAlso dentype <= "436" Then
            MessageBox.Show("シールタイプでの印刷はできません")
            Exit Sub
        End If

        If dentype = "801" OrElse dentype = "802" OrElse dentype = "803" OrElse dentype = "804" OrElse dentype = "805" Then
            MessageBox.Show("データ出力タイプの送り状は印刷できません。")
            Exit Sub
        End If

        If (dentype >= "143" AndAlso dentype <= "168") OrElse (dentype >= "237" AndAlso dentype <= "336") OrElse (dentype >= "337" AndAlso dentype <= "436") Then
            MessageBox.Show("シールタイプでの印刷はできません")
            Exit Sub
        End If
        If dentype >= "170" AndAlso dentype <= "173" Then
            MessageBox.Show("チェーンストアでの印刷はできません")
            Exit Sub
        End If
        If dentype = "999" Then
            MessageBox.Show("持ち帰りでの印刷はできません")
            Exit Sub
        End If
        dmdentype = DentypeList(cbo_dentype.SelectedIndex)

        Try
            ' Text that BlankCheckValue cannot turn into a number makes the value 0 instead of
            ' raising an error.
            dmx = BlankCheckValue(txt_left.Text, TypeS.Num)
        Catch ex As Exception
            dmx = 0
        End Try
        Try
            dmy = BlankCheckValue(txt_top.Text, TypeS.Num)
        Catch ex As Exception
            dmy = 0
        End Try
        Try
            dmymargin = BlankCheckValue(txt_ymargin.Text, TypeS.Num)
        Catch ex As Exception
            dmymargin = 0
        End Try
        Try
            ' Unlike the fields above, the two extra margins get no fallback. If parsing fails,
            ' they keep whatever value they had before.
            dmymargin2 = BlankCheckValue(txt_ymargin2.Text, TypeS.Num)
        Catch ex As Exception
        End Try
        Try
            dmymargin3 = BlankCheckValue(txt_ymargin3.Text, TypeS.Num)
        Catch ex As Exception
        End Try

        title1 = ExTextBox1.Text
        title2 = ExTextBox2.Text
        title3 = ExTextBox3.Text
        title4 = ExTextBox4.Text
        ib_rt = True
        Dim fc As System.Drawing.FontConverter = New System.Drawing.FontConverter()
        ' The settings are written only on confirm, so a cancelled dialog keeps the previous
        ' layout the next time the form loads.
        My.Settings.SYO1FONT = fc.ConvertToString(font1)
        My.Settings.SYO2FONT = fc.ConvertToString(font2)
        My.Settings.SYO3FONT = fc.ConvertToString(font3)
        My.Settings.SYO4FONT = fc.ConvertToString(font4)
        Try
            My.Settings.dm_left = BlankCheckValue(txt_left.Text, TypeS.Num)
        Catch ex As Exception
            My.Settings.dm_left = 0
        End Try
        Try
            My.Settings.dm_top = BlankCheckValue(txt_top.Text, TypeS.Num)
        Catch ex As Exception
            My.Settings.dm_top = 0
        End Try
        My.Settings.denSYO1 = ExTextBox1.Text
        My.Settings.denSyo2 = ExTextBox2.Text
        My.Settings.denSYO3 = ExTextBox3.Text
        My.Settings.denSYO4 = ExTextBox4.Text
        Try
            My.Settings.dm_ymargin = BlankCheckValue(txt_ymargin.Text, TypeS.Num)
        Catch ex As Exception
            My.Settings.dm_ymargin = 0
        End Try
        Try
            My.Settings.dm_ymargin2 = BlankCheckValue(txt_ymargin2.Text, TypeS.Num)
        Catch ex As Exception
            My.Settings.dm_ymargin2 = 0
        End Try
        Try
            My.Settings.dm_ymargin3 = BlankCheckValue(txt_ymargin3.Text, TypeS.Num)
        Catch ex As Exception
            My.Settings.dm_ymargin3 = 0
        End Try
        ' Save persists the settings so Load can restore them in a later session.
        My.Settings.Save()

        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without setting ib_rt, saving settings or changing the public fields.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Me.Close()
    End Sub
End Class
