' Prepares the dispatch-schedule form when it loads. It sizes the grid columns from settings,
' applies the selection colours and stores today's date. It then calls InitialSetup and wires
' key-press and checked-changed handlers onto the controls in gb_hiduke, pnl_joken and Panel1.
' Last, it sets the query kind to "1" and runs ue_query, so the list is filled on opening.
Imports FarPoint.Win.Spread
Imports cmn

Partial Public Class FrmHassouYotei
    Inherits System.Windows.Forms.Form

#Region "メンバー変数定義"

#End Region
#Region "列幅設定"
    ''' <summary>
    ''' 列幅を設定する
    ''' </summary>
    Private Sub ColumnWidthSet()
        '列幅を設定する
        Dim strTagName() As String
        Dim strColumnWidth() As String
        '設定値を変数に代入
        strTagName = Split(My.Settings.tagname, ",")
        ' The two settings are parallel comma-separated lists paired by position. For example,
        ' tagname "a,b" with columnwidth "80,120" makes the column tagged "b" 120 wide. The width
        ' list needs an entry for every tag name.
        strColumnWidth = Split(My.Settings.columnwidth, ",")

        'タグ名をもとに該当する列の幅を設定する
        For i As Integer = 0 To strTagName.Length - 1
            For j As Integer = 0 To Me.fps_list.ColumnCount - 1
                ' Header cells without a Tag are skipped. Every column whose tag matches gets the
                ' width, so a duplicated tag sizes all of its columns.
                If IsNothing(Me.fps_list.ColumnHeader.Cells(0, j).Tag) = False Then
                    If Me.fps_list.ColumnHeader.Cells(0, j).Tag.ToString = strTagName(i) Then
                        ' Each width text must convert to Single, or CType throws and the load
                        ' stops here.
                        Me.fps_list.Columns(j).Width = CType(strColumnWidth(i), Single)
                    End If

                End If
            Next
        Next

    End Sub
#End Region
#Region "Loadイベント"
    ''' <summary>
    ''' 初期値設定
    ''' </summary>
    Private Sub FrmHassouYotei_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Me.ColumnWidthSet()
        '選択色設定
        Call GetSelectionColor(gs_selectbackcolor, gs_selectforecolor)

        ' SelectionColors style is what makes the back and fore colours below apply to selected
        ' cells.
        fps_list.SelectionStyle = SelectionStyles.SelectionColors
        fps_list.SelectionBackColor = gs_selectbackcolor
        fps_list.SelectionForeColor = gs_selectforecolor

        idt_date = Date.Today.Date

        ' Runs before any handler below is attached, so control changes made here do not reach
        ' those handlers.
        Call InitialSetup()

        Dim ctrl As Object
        For Each ctrl In Me.gb_hiduke.Controls
            ' Matching is on the exact runtime type name, so derived types with other names are
            ' not wired.
            Select Case ctrl.GetType.Name
                Case "ExTextBox"
                    '文字列が入力されたらフォーカス移動する
                    AddHandler CType(ctrl, ExTextBoxs.ExTextBox).KeyPress, AddressOf conKeyPress
                Case "DateTimePicker"
                    '文字列が入力されたらフォーカス移動する
                    AddHandler CType(ctrl, DateTimePicker).KeyPress, AddressOf conKeyPress
                Case "Button"
                    '文字列が入力されたらフォーカス移動する
                    AddHandler CType(ctrl, Button).KeyPress, AddressOf conKeyPress
            End Select
        Next

        For Each ctrl In Me.pnl_joken.Controls

            Select Case ctrl.GetType.Name

                Case "ComboBox"
                    AddHandler CType(ctrl, ComboBox).KeyPress, _
                    New KeyPressEventHandler(AddressOf SetSearchButton)
                Case "ExTextBox"
                    AddHandler CType(ctrl, TextBox).KeyPress, _
                    New KeyPressEventHandler(AddressOf SetSearchButton)
                Case "RadioButton"
                    AddHandler CType(ctrl, RadioButton).CheckedChanged, _
                    New EventHandler(AddressOf RbCheckedChange)
            End Select
        Next

        For Each ctrl In Me.Panel1.Controls

            Select Case ctrl.GetType.Name

                Case "ComboBox"
                    AddHandler CType(ctrl, ComboBox).KeyPress, _
                    New KeyPressEventHandler(AddressOf SetSearchButton)

            End Select
        Next

        ' These radio buttons get their own CheckedChanged handlers in addition to any wiring made
        ' in the loops above.
        AddHandler Me.rb_all.CheckedChanged, _
        New EventHandler(AddressOf Me.rb_all_CheckedChanged)

        AddHandler Me.rb_irai.CheckedChanged, _
        New EventHandler(AddressOf Me.rb_irai_CheckedChanged)

        AddHandler Me.rb_todoke.CheckedChanged, _
        New EventHandler(AddressOf Me.rb_todoke_CheckedChanged)

        AddHandler Me.rb_seikyu.CheckedChanged, _
        New EventHandler(AddressOf Me.rb_seikyu_CheckedChanged)

        AddHandler Me.rb_syohin.CheckedChanged, _
        New EventHandler(AddressOf Me.rb_syohin_CheckedChanged)

        AddHandler Me.rb_syobun.CheckedChanged, _
        New EventHandler(AddressOf Me.rb_syobun_CheckedChanged)

        ' Set before ue_query so the first query runs with kind "1".
        Me.is_querykbn = "1"

        Call ue_query()

    End Sub
#End Region

End Class
