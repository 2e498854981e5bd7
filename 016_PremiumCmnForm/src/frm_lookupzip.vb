' Popup lookup that searches a ZIP table and returns the chosen postal code and address parts to
' its caller. On load it copies is_zip and is_add1 into the search boxes, wires Enter-key
' navigation for the panel's inputs, and runs ue_query, which rebuilds the grid from LIKE-filtered
' rows. Selecting a row with Enter in the grid or its column 0 button calls ue_select, which
' raises SelectZip and closes the form. Button1 reruns the search with edited criteria. The form
' also closes whenever it loses activation.
Imports cmn.cmnModule

Public Class frm_lookupzip
    Implements cls.If_plugin
    Public is_zip As String
    Public is_ken As String
    Public is_add1 As String

    Public isFirstTime As Boolean = False
    Private gs_selectforecolor As System.Drawing.Color = New System.Drawing.Color
    Private gs_selectbackcolor As System.Drawing.Color = New System.Drawing.Color

    Public Event SelectZip(zip As String, add1 As String, add2 As String, add3 As String)

    ''' <summary>
    ''' Closing on deactivation means clicking outside the popup dismisses it without raising
    ''' SelectZip.
    ''' </summary>
    Private Sub frm_lookupzip_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        Close()
    End Sub

    Private Sub frm_lookupzip_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Call GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)

        fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        '初回表示用フラグを立てる
        Me.isFirstTime = True

        '入力フィールドのイベント定義
        Me.fp_list.EditModePermanent = True
        txt_Customer_zip.Text = Me.is_zip
        txt_Customer_add2.Text = Me.is_add1

        Dim subobj As Object
        Dim tyname As String
        ' Controls are matched by their exact runtime type name, so a subclass with a different
        ' name gets no Enter handler. Only direct children of Panel1 are hooked.
        For Each subobj In Panel1.Controls
            tyname = subobj.GetType.Name
            Select Case tyname
                Case "ExTextBox"
                    AddHandler DirectCast(subobj, ExTextBoxs.ExTextBox).KeyPress, AddressOf conKeyPress
                Case "CheckBox"
                    AddHandler DirectCast(subobj, CheckBox).KeyPress, AddressOf conKeyPress
                Case "ComboBox"
                    AddHandler DirectCast(subobj, ComboBox).KeyPress, AddressOf conKeyPress
                Case "RadioButton"
                    AddHandler DirectCast(subobj, RadioButton).KeyPress, AddressOf conKeyPress
            End Select
        Next

        ' This must run before the grid takes focus so that Enter reaches fp_list_KeyDown instead
        ' of being consumed by the grid.
        Call EnterKeyOff()

        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0

        '行数を0に
        fps_list.RowCount = 0

        '検索実行
        Call Me.ue_query()

        ' Focusing the grid's first cell lets the first Enter pick the first result straight away.
        fp_list.Select()
        fps_list.SetActiveCell(0, 0)
    End Sub

    Private Sub conKeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Return) Then
            ' The arguments move forward through tab stops, include nested controls and wrap
            ' around. The newly active box then has its text fully selected so typing replaces it.
            Dim btmp As Boolean = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            Select Case Me.ActiveControl.GetType.Name
                Case "ExTextBox"
                    CType(Me.ActiveControl, System.Windows.Forms.TextBox).SelectAll()
                Case "MaskedTextBox"
                    CType(Me.ActiveControl, System.Windows.Forms.MaskedTextBox).SelectAll()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' 選択処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ue_select()
        Dim ls_zip As String = ""
        Dim ls_ken As String = ""
        Dim ls_add1 As String = ""
        Dim ls_add2 As String = ""

        ' With no result rows there is nothing to return, so the form stays open.
        If (fps_list.RowCount <= 0) Then
            Exit Sub
        End If

        Dim ll_row As Integer = fps_list.ActiveRowIndex

        ' Column 4 holds city and column 5 holds town as written by ue_query, so those are what go
        ' out as add1 and add2. Column 3 is not read.
        ls_zip = fps_list.Cells(ll_row, 1).Value
        ls_ken = fps_list.Cells(ll_row, 2).Value
        ls_add1 = fps_list.Cells(ll_row, 4).Value
        ls_add2 = fps_list.Cells(ll_row, 5).Value

        ' The displayed hyphen is removed, so a grid value of 123-4567 is sent as 1234567.
        RaiseEvent SelectZip(ls_zip.Replace("-", ""), ls_ken, ls_add1, ls_add2)
        Close()
    End Sub

    ''' <summary>
    ''' データ抽出処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ue_query()
        Dim ls_sql As String
        ' Hyphens are stripped to match stored codes, so an input of 123-45 becomes the prefix
        ' pattern 12345%. Both fields are written back, so later reads see the last criteria
        ' searched.
        Me.is_zip = txt_Customer_zip.Text.Replace("-", "")
        Me.is_add1 = txt_Customer_add2.Text

        ls_sql = "SELECT zip, ken, city, town, address1 FROM ZIP " & vbCrLf
        ls_sql = ls_sql & "WHERE ( zip like ? ) AND " & vbCrLf
        ls_sql = ls_sql & "( ken like ? ) AND ( address1 like ? ) " & vbCrLf
        ls_sql = ls_sql & "ORDER BY zip"

        Dim dbcon As New OleDb.OleDbConnection
        ' If no connection can be made, the method returns before the grid is cleared, so earlier
        ' results remain.
        If cmn.modMSSSql.MSSSqlConnect(dbcon, True) = False Then
            Return
        End If
        Try
        Using dbcmd As New OleDb.OleDbCommand
            dbcmd.Connection = dbcon
            dbcon.Open()
            dbcmd.CommandText = ls_sql
            ' OleDb binds the ? placeholders by position, not by name, so these three calls must
            ' stay in the same order as the WHERE clause.
            dbcmd.Parameters.AddWithValue("@zip", is_zip & "%")
            dbcmd.Parameters.AddWithValue("@ken", "%" & Me.is_ken & "%")
            dbcmd.Parameters.AddWithValue("@add1", "%" & Me.is_add1 & "%")

            fps_list.ActiveRowIndex = 0
            fps_list.ActiveColumnIndex = 0

            '行数を0に
            fps_list.RowCount = 0
            Using dr As OleDb.OleDbDataReader = dbcmd.ExecuteReader
                Dim w_row As Integer = 0

                If (dr.HasRows) Then

                    ' Layout is suspended so the grid is not redrawn after every added row.
                    ' ResumeLayout below restores it.
                    fp_list.SuspendLayout()
                    Dim model As FarPoint.Win.Spread.Model.DefaultSheetDataModel = CType(fp_list.ActiveSheet.Models.Data, FarPoint.Win.Spread.Model.DefaultSheetDataModel)
                    Do While dr.Read
                        ' Because the grid was reset to zero rows, w_row always equals the current
                        ' row count, so each row is added at the end.
                        model.AddRows(w_row, 1)
                        Dim strzip As String = BlankCheckValue(dr("zip"), TypeS.Str)
                        If strzip <> "" Then
                            ' Codes are split after the third character, for example 1234567
                            ' becomes 123-4567. A two-character code such as 12 becomes 12-
                            ' because Mid returns an empty string past the end.
                            strzip = Mid(strzip, 1, 3) & "-" & Mid(strzip, 4, 4)
                        End If

                        model.SetValue(w_row, 1, strzip)                            '郵便番号
                        model.SetValue(w_row, 2, BlankCheckValue(dr("ken"), TypeS.Str))                          '県
                        model.SetValue(w_row, 3, BlankCheckValue(dr("address1"), TypeS.Str))                  '住所
                        model.SetValue(w_row, 4, BlankCheckValue(dr("city"), TypeS.Str))                       '市
                        model.SetValue(w_row, 5, BlankCheckValue(dr("town"), TypeS.Str))                       '町名

                        w_row += 1
                    Loop
                    fp_list.ResumeLayout(True)

                    fps_list.ActiveRowIndex = 0
                    fps_list.SetActiveCell(0, 0)
                End If
            End Using
        End Using
        Finally
        ' The Finally block closes and disposes the connection even when the query or the reader
        ' throws.
        If (dbcon.State = ConnectionState.Open) Then
            dbcon.Close()
        End If
        dbcon.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' キーマップを初期化
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub EnterKeyOff()
        Dim inputmap As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        inputmap = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        ' Enter is mapped to no action while the grid or one of its editors has focus, so the grid
        ' no longer moves the active cell on Enter.
        inputmap.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
    End Sub

    ''' <summary>
    ''' スプレッドセルをクリックした場合
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub fp_list_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        ' Header clicks are ignored, so the active row ue_select reads only changes on data rows.
        If (e.RowHeader = True) Then
            Exit Sub
        End If
        If (e.ColumnHeader = True) Then
            Exit Sub
        End If
        fps_list.ActiveRowIndex = e.Row
    End Sub

    Private Sub fp_list_KeyDown(sender As Object, e As KeyEventArgs) Handles fp_list.KeyDown
        Select Case e.KeyData
            Case Keys.Enter
                Call ue_select()
        End Select
    End Sub

    ''' <summary>
    ''' 選択ボタン押下時
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub fp_list_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        Dim i_col As Integer = e.Column
        Select Case i_col
            ' Only button clicks in column 0 choose the row; buttons in other columns do nothing.
            Case 0
                Call ue_select()
        End Select
    End Sub

    Private Sub fp_list_EditModeOn(sender As Object, e As EventArgs) Handles fp_list.EditModeOn
        Dim liRow, liCol As Integer

        liRow = fp_list.ActiveSheet.ActiveRowIndex
        liCol = fp_list.ActiveSheet.ActiveColumnIndex

        ' ボタンのカレント時にボタンにフォーカス設定する
        If (Me.isFirstTime = True) Then
            If TypeOf fp_list.ActiveSheet.GetCellType(liRow, liCol) Is FarPoint.Win.Spread.CellType.ButtonCellType Then
                DirectCast(fp_list.EditingControl, FarPoint.Win.FpButton).Select()
            End If
        End If
        Me.isFirstTime = False
    End Sub

    Public ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue
        Get
            ' Exposes ClsGloval through the plugin interface. SetValue below replaces it.
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Reruns the search using the current contents of the zip and address boxes.
        Call ue_query()
    End Sub
End Class
