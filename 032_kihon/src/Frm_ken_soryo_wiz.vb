' Wizard dialog that collects the key of a shipping-fee row (invoice type, fee group, weight) and
' hands it back to the caller through public fields and DialogResult. In new-entry mode, step 1 is
' validated and the form closes at once. In copy mode, step 1 sets the target key, and step 2
' lists the existing group and weight pairs for a chosen source invoice type so the user can pick
' one row as the copy source. CheckRequired puts the target key in the _c fields, and ue_ok then
' overwrites the plain fields with the source when copying. Both database queries filter on
' ClsGloval.gs_company, which the host supplies through SetValue.
Option Strict On
Option Explicit On

Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports cmn.TabPageManager
Imports ClsData
Imports FarPoint.Win.Spread

Public Class Frm_ken_soryo_wiz
    Implements cls.If_plugin
    ''' <summary>
    ''' Wizard steps. CurentTabPage holds the step on screen and decides whether cb_next advances or
    ''' finishes.
    ''' </summary>
    Enum EnumTabPage
        Step1
        Step2
    End Enum
    '--------------------------------------------------------------------------------
    ' *   変数定義
    '--------------------------------------------------------------------------------
    Dim tpman As cmn.TabPageManager
    ''' <summary>
    ''' Only Step1 and Step2 are used, and cb_next_Click and cb_back_Click keep this in step with
    ''' the visible tab page.
    ''' </summary>
    Dim CurentTabPage As EnumTabPage

    ''' <summary>
    ''' InitialSetup and cb_next_Click branch on NewEntry, and ue_ok reads the grid only for
    ''' CopyEntry, so this must be set before the form loads.
    ''' </summary>
    Public EntryKbn As EnumEntry

    ''' <summary>
    ''' Invoice type codes in the same order as ListDenName. A combo's SelectedIndex picks the code
    ''' here, so both lists need the same order and length. It is never created in this class.
    ''' </summary>
    Public ListDentype As List(Of String)
    Public ListDenName As New List(Of String)
    Public ListGroup As New List(Of String)
    Public ListJuryo As New List(Of String)

    Private gs_selectforecolor As Drawing.Color = New Drawing.Color
    Private gs_selectbackcolor As Drawing.Color = New Drawing.Color

    ''' <summary>
    ''' 新規登録時：sender＝コピー元の送り状
    ''' コピー登録時：sender＝新規登録する送り状
    ''' </summary>
    ''' <remarks></remarks>
    Public is_dentype_c As String
    Public is_group_c As String
    Public idc_juryo_c As Decimal

    ''' <summary>
    ''' After OK these equal the _c fields in new mode. In copy mode ue_ok overwrites them with the
    ''' source row chosen in step 2.
    ''' </summary>
    Public is_dentype As String
    Public is_group As String
    Public idc_juryo As Decimal

    '#Region "If_plugin"
    ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    ''' <summary>
    ''' Receives the shared settings object from the host. Its gs_company value scopes every query
    ''' in this form.
    ''' </summary>
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = CType(val, cls.Cls_GlovalValiable)
    End Sub

    '#End Region
    '-------------------------------------------------------------------------------
    ' フォームロード時の処理
    '-------------------------------------------------------------------------------
    Private Sub Frm_ken_soryo_wiz_Load(
            sender As Object,
            e As System.EventArgs) Handles Me.Load
        '--------------------------------------------------------------------------------
        ' *   初期処理
        '--------------------------------------------------------------------------------
        Call InitialSetup()
    End Sub
    ''' <summary>
    ''' Enter moves focus along invoice type, group, weight and then the next button.
    ''' </summary>
    Private Sub cbo_dentype_KeyDown(
            sender As Object,
            e As System.Windows.Forms.KeyEventArgs) Handles cbo_dentype.KeyDown
        If e.KeyCode = Keys.Enter Then
            cbo_group.Select()
        End If
    End Sub
    Private Sub cbo_group_KeyDown(
            sender As Object,
            e As System.Windows.Forms.KeyEventArgs) Handles cbo_group.KeyDown
        If e.KeyCode = Keys.Enter Then
            cbo_juryo.Select()
        End If
    End Sub
    Private Sub cbo_juryo_KeyDown(
            sender As Object,
            e As System.Windows.Forms.KeyEventArgs) Handles cbo_juryo.KeyDown
        If e.KeyCode = Keys.Enter Then
            cb_next.Select()
        End If
    End Sub
    Private Sub cbo_juryo_Validated(
            sender As Object,
            e As System.EventArgs) Handles cbo_juryo.Validated
        If cbo_juryo.Text = "" Then Exit Sub
        Try
            ' This local shadows the idc_juryo field, so validating here never stores a value;
            ' CheckRequired parses the text again.
            Dim idc_juryo As Decimal = CType(cbo_juryo.Text, Decimal)
            ' Out-of-range input such as 1000 shows a message and keeps focus in the box, leaving
            ' the text unchanged.
            If idc_juryo > 999.9 Or idc_juryo < -999.9 Then
                MessageBox.Show("商品重量は「-999.9 以上 999.9 以下」で入力して下さい。", "確認")
                cbo_juryo.Select()
                Exit Sub
            End If
            ' Normalises the display to one decimal, so an entry of 5 becomes 5.0.
            cbo_juryo.Text = idc_juryo.ToString("##0.0")
        Catch ex As Exception
            MessageBox.Show("入力された商品重量に誤りがあります。" & vbCrLf &
                            "確認して入力し直して下さい。", "確認")
            cbo_juryo.Select()
        End Try
    End Sub
    Private Sub cbo_dentype_c_SelectedIndexChanged(
            sender As Object,
            e As System.EventArgs)
        ue_query()
    End Sub
    Private Sub ue_query()
        Dim sql As String
        Dim ds As DataSet = New DataSet

        ' The source combo's index maps into ListDentype to get the code used in the query.
        is_dentype_c = ListDentype(cbo_dentype_c.SelectedIndex)

        sql = "SELECT soryo_group, juryo FROM m_ken_soryo " & vbCrLf
        sql = sql & "WHERE company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' AND " & vbCrLf
        sql = sql & "dentype = '" & Replace(is_dentype_c, "'", "''") & "' " & vbCrLf
        ' Grouping by every selected column returns each group and weight pair once, even when
        ' several rows share it.
        sql = sql & "GROUP BY company_cd, dentype, soryo_group, juryo " & vbCrLf
        sql = sql & "ORDER BY soryo_group, juryo"

        If MySqlSelect(sql, ds, True) = False Then Exit Sub

        'キー情報が同じ時に列位置を保持するため、ここで初期位置設定する
        fps_list.ActiveRowIndex = 0
        fps_list.ActiveColumnIndex = 0
        ' Clearing rows first keeps a new source type from appending to the previous list. If
        ' nothing is found the grid stays empty, and ue_ok reports that.
        fps_list.RowCount = 0
        Dim i As Integer = 0
        If ds.Tables(0).Rows.Count > 0 Then
            fp_list.ResumeLayout(False)
            '行数分
            For Each dtr As DataRow In ds.Tables(0).Rows
                fps_list.AddRows(i, 1)
                fps_list.Cells(i, 0).Value = BlankCheckValue(dtr.Item("soryo_group"), TypeS.Str)
                fps_list.Cells(i, 1).Value = BlankCheckValue(dtr.Item("juryo"), TypeS.Str)
                ' Third column is a fixed unit label, so each row reads as a weight bracket up to
                ' that value.
                fps_list.Cells(i, 2).Value = "kg以下"
                i = i + 1
            Next
            fp_list.ResumeLayout(True)

            fps_list.ActiveRowIndex = 0
            ' Highlights the three cells of the first row, matching ActiveRowIndex, which ue_ok
            ' reads as the chosen source.
            fps_list.AddSelection(0, 0, 1, 3)

            fp_list.Select()
        End If
    End Sub
    Private Sub InitialSetup()
        tpman = New cmn.TabPageManager(TabControl1)
        tpman.ChangeTabPageVisible(0, True)
        tpman.ChangeTabPageVisible(1, False)

        CurentTabPage = EnumTabPage.Step1
        cb_back.Visible = False
        If EntryKbn = EnumEntry.NewEntry Then
            cb_next.Text = "完了"
            Label10.Text = "4．[完了]ボタンを押します。"
        End If

        '--------------------------------------------------------------------------------
        ' *   各コントロールの初期設定
        '--------------------------------------------------------------------------------
        'cbo_dentype----------------------------------------
        '選択リスト作成
        For Each strVal As String In ListDenName
            cbo_dentype.Items.Add(strVal)
            cbo_dentype_c.Items.Add(strVal)
        Next
        ' Setting index 0 throws if a list has no items, so the caller must fill ListDenName,
        ' ListGroup and ListJuryo.
        cbo_dentype.SelectedIndex = 0
        cbo_dentype_c.SelectedIndex = 0

        'cbo_group-----------------------------------------
        '選択リスト作成
        For Each str As String In ListGroup
            cbo_group.Items.Add(str)
        Next
        cbo_group.SelectedIndex = 0

        'cbo_juryo-----------------------------------------
        '数値選択リスト作成
        For Each str As String In ListJuryo
            ' Blank entries stay strings so the list can offer an empty choice. Any other entry
            ' must parse as Decimal or CType throws here.
            If str = "" Then
                cbo_juryo.Items.Add(str)
            Else
                cbo_juryo.Items.Add(CType(str, Decimal))
            End If
        Next
        cbo_juryo.SelectedIndex = 0

        ' Applies the shared selection colours to the grid so the active source row stands out.
        Call GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)
        Me.fps_list.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        Me.fps_list.SelectionBackColor = gs_selectbackcolor
        Me.fps_list.SelectionForeColor = gs_selectforecolor

        cbo_dentype.Select()
    End Sub
    Private Sub ue_ok()
        If CheckRequired() = False Then Exit Sub

        '(コピーの場合
        If EntryKbn = EnumEntry.CopyEntry Then
            ' In copy mode the plain fields switch to the source: the type comes from the step 2
            ' combo, and the group and weight come from the active grid row.
            is_dentype = ListDentype(cbo_dentype_c.SelectedIndex)
            If fps_list.RowCount <= 0 Then
                MessageBox.Show("コピー元の送料が選択されていません。", "確認")
                Exit Sub
            Else
                Dim li_row As Integer = fps_list.ActiveRowIndex
                is_group = CStr(fps_list.Cells(li_row, 0).Value)
                ' The weight cell holds the text set by ue_query, so a row showing "2.5" yields
                ' 2.5.
                idc_juryo = CType(fps_list.Cells(li_row, 1).Value, Decimal)
            End If
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    '--------------------------------------------------------------------------------
    ' *   必須チェック
    '--------------------------------------------------------------------------------
    Private Function CheckRequired() As Boolean
        Try
            ' A missing selection or a short ListDentype lands in the catch and is reported as no
            ' invoice type chosen.
            is_dentype = ListDentype(cbo_dentype.SelectedIndex)
            ' The _c fields take the step 1 values as the target key that CheckDuplicated tests.
            is_dentype_c = is_dentype
        Catch ex As Exception
            is_dentype = ""
        End Try

        If is_dentype = "" Then
            MessageBox.Show("送り状を選択して下さい。", "確認")
            cbo_dentype.Select()
            Return False
        End If

        If cbo_group.Text <> "" Then
            is_group = cbo_group.Text
            is_group_c = is_group
        Else
            is_group = ""
        End If
        If is_group = "" Then
            MessageBox.Show("送料グループを選択するか、入力して下さい。", "確認")
            cbo_group.Select()
            Return False
        End If

        If cbo_juryo.Text <> "" Then
            Try
                idc_juryo = CType(cbo_juryo.Text, Decimal)
                idc_juryo_c = idc_juryo
            Catch ex As Exception
                MessageBox.Show("商品重量の入力に誤りがあります。" & vbCrLf &
                                "確認して入力し直して下さい。", "確認")
                cbo_juryo.Select()
                Return False
            End Try
        Else
            idc_juryo = Nothing
        End If
        ' For Decimal, Nothing is 0, so both an empty box and an entered 0 end here.
        If idc_juryo = Nothing Then
            MessageBox.Show("商品重量を選択するか、入力して下さい。", "確認")
            cbo_juryo.Select()
            Return False
        End If

        ' Runs last, so the duplicate query only sees a complete target key.
        If CheckDuplicated() = False Then Return False

        Return True
    End Function

    '--------------------------------------------------------------------------------
    ' *   重複登録チェック
    '--------------------------------------------------------------------------------
    Private Function CheckDuplicated() As Boolean
        Dim sql As String
        Dim ds As DataSet = New DataSet

        sql = "SELECT count(*) as count FROM m_ken_soryo " & vbCrLf
        sql = sql & "WHERE ( company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' ) AND " & vbCrLf
        sql = sql & "( dentype = '" & Replace(is_dentype_c, "'", "''") & "' ) AND " & vbCrLf
        ' The weight is placed in the SQL as a number, while the text values have their quotes
        ' doubled.
        sql = sql & "( juryo = " & idc_juryo_c.ToString & " ) AND " & vbCrLf
        sql = sql & "( m_ken_soryo.soryo_group = '" & Replace(is_group_c, "'", "''") & "' )"

        ' A failed query returns False so the dialog stays open. A count above 0 means the target
        ' key is already registered.
        If MySqlSelect(sql, ds, True) Then
            If ds.Tables(0).Rows.Count > 0 Then
                For Each dtr As DataRow In ds.Tables(0).Rows
                    If CInt(dtr("count")) > 0 Then
                        MessageBox.Show("入力された送料は既に登録済みです。", "確認")
                        Return False
                    End If
                Next
            End If
            Return True
        Else
            Return False
        End If
    End Function
    '--------------------------------------------------------------------------------
    ' *   閉じるボタンの処理
    '--------------------------------------------------------------------------------
    Private Sub cb_close_Click(
            sender As System.Object,
            e As System.EventArgs) Handles cb_close.Click
        ' Cancel tells the caller that nothing was chosen and the public fields should not be
        ' used.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    '--------------------------------------------------------------------------------
    ' *   戻るボタンの処理
    '--------------------------------------------------------------------------------
    Private Sub cb_back_Click(
            sender As System.Object,
            e As System.EventArgs) Handles cb_back.Click
        tpman.ChangeTabPageVisible(0, True)
        tpman.ChangeTabPageVisible(1, False)

        CurentTabPage = EnumTabPage.Step1
        cb_back.Visible = False
        cb_next.Text = "次へ"

        ' Detaching here pairs with the AddHandler in cb_next_Click, so repeated back and next
        ' leaves a single subscription and each source change runs one query.
        RemoveHandler cbo_dentype_c.SelectedIndexChanged, AddressOf cbo_dentype_c_SelectedIndexChanged
    End Sub
    '--------------------------------------------------------------------------------
    ' *   次へ／完了ボタンの処理
    '--------------------------------------------------------------------------------
    Private Sub cb_next_Click(
            sender As System.Object,
            e As System.EventArgs) Handles cb_next.Click
        Select Case CurentTabPage
            Case EnumTabPage.Step1
                ' New entries need no source, so the first press validates and closes.
                If EntryKbn = EnumEntry.NewEntry Then
                    ue_ok()
                    Exit Sub
                End If
                If CheckRequired() = False Then Exit Sub

                tpman.ChangeTabPageVisible(0, False)
                tpman.ChangeTabPageVisible(1, True)

                CurentTabPage = EnumTabPage.Step2
                cb_back.Visible = True
                cb_next.Text = "完了"

                ' The handler is attached only now and not through Handles, so the SelectedIndex
                ' set in InitialSetup does not query. ue_query then fills the grid for the current
                ' source.
                AddHandler cbo_dentype_c.SelectedIndexChanged, AddressOf cbo_dentype_c_SelectedIndexChanged
                ue_query()
            Case EnumTabPage.Step2
                ' Step 2 finishing reruns the full step 1 validation before the source row is
                ' read.
                ue_ok()
        End Select
    End Sub
End Class
