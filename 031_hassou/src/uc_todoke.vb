' Edits one delivery-destination customer on a fixed-layout Spread sheet, fps_list, whose cells
' hold the customer id, phone, name, address, fax, mobile and, when belvoto.dll sits beside the
' executable, a parcel size. The host reads and writes the record through CustData, which calls
' ue_getData and ue_setData. To save, it calls ue_PreUpdate, then ue_update inside its
' transaction, then ue_after_update, and it listens to events such as ib_Change, ChangeKen and
' NextFocus. Typed input is resolved when a cell leaves edit mode: an id loads a registered
' customer, a phone number or its last digits searches the Customer table and a phone dictionary,
' and a zip fills the address. ib_Newcust_mode selects between two states: new-customer entry,
' with open cells that ue_insertCustomer will insert, and a registered customer shown in locked
' cells. modchangeflg records edits made since the last save.
Imports cls
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports cmn
Imports PremiumCmnForm


''' <summary>
''' Cells are addressed as (row, column) on fps_list, and the same coordinates are hard-coded in
''' every handler below, so moving a cell in the designer means updating each of them. Layout: (0,3)
''' id, (0,6) phone, (0,7) last-digits search, (1,3) name, (1,8) keisyo, (2,3) name2, (3,3) zip,
''' (3,6) prefecture, (4,3) city, (5,3) town, (6,3) fax, (6,6) mobile, (6,8) size.
''' </summary>
Public Class uc_todoke

    ''' <summary>
    ''' Sort number of this block within the host, starting at 1. SetSortNo changes it, ue_getData
    ''' copies it into cust_.sort_no, and AddNewCust passes it to the host.
    ''' </summary>
    Private il_row_ As Long = 1
    ''' <summary>
    ''' Filled by SearchTel with one column per dictionary hit. Row 0 is the phone number, row 1
    ''' name2, and rows 2 to 5 go to the zip, prefecture, city and town cells. Column i matches
    ''' combo item i, which fp_list_ComboSelChange relies on.
    ''' </summary>
    Private TelData(,) As String
    ''' <summary>
    ''' Phone dictionary that SearchTel opens before each lookup.
    ''' </summary>
    Private m_TelDB As New GallaNo.TalsaNex.TelDB

    ''' <summary>
    ''' Record behind the control. Email, kana and tel2 have no cell, so their values live only
    ''' here; Ue_QueryCust and ue_new set them, and ue_getData leaves them untouched.
    ''' </summary>
    Private cust_ As New str_buydetail

    ''' <summary>
    ''' True while the cells are open for a customer not yet in the Customer table.
    ''' ue_insertCustomer inserts only in this mode, and ue_PreUpdate checks the name instead of the
    ''' id in it.
    ''' </summary>
    Public ib_Newcust_mode As Boolean = False
    ''' <summary>
    ''' Passed to the lookup form by ue_LookupCust only when it is nonzero.
    ''' </summary>
    Public il_iraiid As Long

    ''' <summary>
    ''' Raised together with setting modchangeflg to True after any edit or lookup that changes the
    ''' shown data.
    ''' </summary>
    Public Event ib_Change()
    ''' <summary>
    ''' Set by every edit path and cleared only by ue_after_update. ue_insertCustomer returns True
    ''' without writing when it is False.
    ''' </summary>
    Public modchangeflg As Boolean = False

    ''' <summary>
    ''' Raised when Enter is pressed on the last cell of the input path, so the host can move focus
    ''' out of this control.
    ''' </summary>
    Public Event NextFocus()
    Private ib_currentRow_ As Boolean
    Public Event SpreadFocus()
    ''' <summary>
    ''' Carries the prefecture cell value whenever it changes; ue_new sends "".
    ''' </summary>
    Public Event ChangeKen(kenname As String)
    ''' <summary>
    ''' Raised with il_row_ when the edit button is pressed while the id cell is empty, so the host
    ''' can create the customer.
    ''' </summary>
    Public Event AddNewCust(row As Long)
    ''' <summary>
    ''' Forwards the wheel delta to the host, since fp_list_MouseWheel leaves edit mode.
    ''' </summary>
    Public Event Wheel(delta As Long)

    ''' <summary>
    ''' This control only ever sets the flag to False, each time a different customer is chosen, and
    ''' raises ChangeIraiDou right after.
    ''' </summary>
    Public ib_iraidou As Boolean = False

    Public Event ChangeIraiDou()

    ''' <summary>
    ''' The EditModeOn handler is attached here with AddHandler rather than a Handles clause.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\belvoto.dll") Then
            ' With belvoto.dll present, the mobile cell stops spanning columns 7 and 8, so those
            ' columns can hold the size label and the size combo.
            fps_list.Cells(6, 6).ColumnSpan = 1
            Dim labelCellType As New FarPoint.Win.Spread.CellType.TextCellType
            fps_list.Cells.Get(6, 7).BackColor = Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            fps_list.Cells.Get(6, 7).CellType = labelCellType
            fps_list.Cells.Get(6, 7).Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            fps_list.Cells.Get(6, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            fps_list.Cells.Get(6, 7).Value = "サイズ"
            fps_list.Cells.Get(6, 7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
            fps_list.Cells(6, 7).Locked = True
            Dim sizeCellType As New FarPoint.Win.Spread.CellType.ComboBoxCellType
            sizeCellType.ButtonAlign = FarPoint.Win.ButtonAlign.Left
            ' Items and ItemData hold the same strings and EditorValue is ItemData, so the cell
            ' value is the visible text: picking "100" stores "100". Editable lets a size outside
            ' the list be typed.
            sizeCellType.ItemData = New String() {"", "60", "80", "100", "120", "140", "160", "170"}
            sizeCellType.Items = New String() {"", "60", "80", "100", "120", "140", "160", "170"}
            sizeCellType.Editable = True
            sizeCellType.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
            fps_list.Cells.Get(6, 8).CellType = sizeCellType
            fps_list.Cells.Get(6, 8).Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            fps_list.Cells.Get(6, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            ' A fresh control shows size "60" until ue_GetSize, SetSize or ue_setData replaces it.
            fps_list.Cells.Get(6, 8).Value = "60"
            fps_list.Cells.Get(6, 8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        End If
        AddHandler fp_list.EditModeOn, AddressOf fp_list_EditModeOn
    End Sub

    ''' <summary>
    ''' Returns the prefecture cell (3,6) as text, or "" when it holds nothing.
    ''' </summary>
    ReadOnly Property Ken As String
        Get
            Ken = ""
            If fps_list.Cells(3, 6).Value Is Nothing Then
                Return ""
            Else
                Ken = fps_list.Cells(3, 6).Value.ToString
                Return Ken
            End If
        End Get
    End Property
    ''' <summary>
    ''' Marks this block as the one being edited: True paints the caption (0,0) and sort number
    ''' (0,1) yellow and keeps the sheet in edit mode; False reverts both.
    ''' </summary>
    Public Property CurrentRow As Boolean
        Get
            Return ib_currentRow_
        End Get
        Set(value As Boolean)
            ib_currentRow_ = value
            If value Then
                fps_list.Cells(0, 0).BackColor = Color.FromArgb(255, 255, 128)

                fps_list.Cells(0, 1).BackColor = Color.FromArgb(255, 255, 128)
                fp_list.EditModePermanent = True
            Else
                fps_list.Cells(0, 0).BackColor = Color.White

                fps_list.Cells(0, 1).BackColor = Color.White
                fp_list.EditModePermanent = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' The getter runs ue_getData first, so every read copies the cells into cust_ and stamps
    ''' koshin_dt with the current time. The setter repaints the cells from the new record but
    ''' changes neither the lock state nor ib_Newcust_mode.
    ''' </summary>
    Property CustData As str_buydetail
        Get
            ue_getData()

            Return cust_
        End Get
        Set(val As str_buydetail)
            cust_ = val
            ue_setData()
        End Set
    End Property
    ''' <summary>
    ''' Writes the number into cell (0,1) as well as il_row_, so the shown sort number and the saved
    ''' sort_no stay equal.
    ''' </summary>
    Property SetSortNo As Long
        Get
            Return il_row_

        End Get
        Set(value As Long)
            fps_list.Cells(0, 1).Value = value
            il_row_ = value
        End Set
    End Property
    Property SetSize As String
        Get

            ' Reads the size cell as text, giving "" when it is empty or Nothing.
            Return (BlankCheckValue(fps_list.Cells(6, 8).Value, TypeS.Str)).ToString
        End Get
        Set(value As String)
            ' Cell (6,8) is a size combo only when the constructor found belvoto.dll; otherwise
            ' the mobile cell's span covers it.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\belvoto.dll") Then
                fps_list.Cells(6, 8).Value = value
            End If

        End Set
    End Property
    ''' <summary>
    ''' Suggests a parcel size from a total weight. The m_b2size row with the smallest juryo not
    ''' below TotalJuryo wins, and the company default is used when no row qualifies. The size code
    ''' is then mapped to a label: a code of "0103" sets "100".
    ''' </summary>
    Public Sub ue_GetSize(TotalJuryo As Decimal)
        'サイズマスタより該当サイズ検索
        Dim strSQL As String
        ' TOP 1 with Order By juryo picks the lowest qualifying threshold. With rows at 2, 5 and
        ' 10 and a weight of 4.2, the row at 5 is chosen.
        strSQL = "select TOP 1 juryo , size_cd From m_b2size Where juryo >= " & TotalJuryo.ToString & " Order By juryo"
        Dim SizeCD As String = ""
        Dim ds As New DataSet
        ' On a failed query nothing is written and the current size stays.
        If modMSSSql.MySqlSelect(strSQL, ds, True) = False Then Exit Sub
        If ds.Tables(0).Rows.Count > 0 Then
            With ds.Tables(0)
                For Each r As DataRow In .Rows
                    SizeCD = cmnModule.BlankCheckValue(r.Item("size_cd"), cmnModule.TypeS.Str).ToString
                Next

            End With
        Else
            '会社マスターから標準サイズを取得
            ds.Dispose()
            ' The fallback reads default_b2size of the logged-in company, so its code goes through
            ' the same mapping below.
            ds = New DataSet
            strSQL = "select default_b2size  From m_company where company_cd = '" & EscapeSql(ClsGloval.gs_company) & "'"
            If modMSSSql.MySqlSelect(strSQL, ds, True) = False Then Exit Sub
            With ds.Tables(0)
                For Each r As DataRow In .Rows
                    SizeCD = cmnModule.BlankCheckValue(r.Item("default_b2size"), cmnModule.TypeS.Str).ToString
                Next

            End With

        End If
        ds.Dispose()

        ' Only the six codes listed map to a label. Any other code, or an empty one, becomes "",
        ' which clears the size cell.
        Select Case SizeCD
            Case "0101"
                SizeCD = "60"
            Case "0102"
                SizeCD = "80"
            Case "0103"
                SizeCD = "100"
            Case "0104"
                SizeCD = "120"
            Case "0105"
                SizeCD = "140"
            Case "0106"
                SizeCD = "160"
            Case Else
                SizeCD = ""

        End Select
        ' SetSize writes only when belvoto.dll is present; without it the suggestion is dropped.
        SetSize = SizeCD
    End Sub
    ''' <summary>
    ''' Scales the sheet by 1.5 and grows the control to match, from the 498 x 154 baseline of
    ''' ZoomReset to 742 x 234.
    ''' </summary>
    Public Sub ZoomIn()
        Me.ResumeLayout(False)
        fp_list.ZoomFactor = 1.5
        Me.Size = New Size(742, 234)
        Me.ResumeLayout(True)
        Me.Update()

    End Sub
    Public Sub ZoomReset()
        Me.ResumeLayout(False)
        fp_list.ZoomFactor = 1
        Me.Size = New Size(498, 154)
        Me.ResumeLayout(True)
        Me.Update()
    End Sub
    ''' <summary>
    ''' Shrinks the sheet to 0.55 and resizes the control to 275 x 234.
    ''' </summary>
    Public Sub ZoomOut()
        Me.ResumeLayout(False)
        fp_list.ZoomFactor = 0.55
        Me.Size = New Size(275, 234)
        Me.ResumeLayout(True)
        Me.Update()
    End Sub
    ''' <summary>
    ''' Sets up keys, the first active cell and the balloon tip once the control is loaded.
    ''' </summary>
    Private Sub uc_todoke_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' Must run before the user types, so that Enter and F4 are left to fp_list_KeyDown instead
        ' of the sheet's own actions.
        EnterKeyOff()
        'フォーカスセット

        If ClsGloval.gs_tyumonsyoentryflg = "bar" Then
            ' When gs_tyumonsyoentryflg is "bar", focus starts on the id cell (0,3); otherwise it
            ' starts on the last-digits cell (0,7). ue_new makes the same choice again.
            fps_list.SetActiveCell(0, 3)
        Else
            fps_list.SetActiveCell(0, 7)
        End If

        ' ballon Tipの設定
        Dim captionFont As Font = New System.Drawing.Font("ＭＳ ゴシック", 12, FontStyle.Bold)
        Dim textFont As Font = New System.Drawing.Font("ＭＳ ゴシック", 12)

        ' Balloon settings shared by every later tip. ShowBalloonTip changes only the caption,
        ' text and back color.
        myTipInfo.Delay = 5000
        myTipInfo.MaxWidth = 250
        myTipInfo.CaptionFont = captionFont
        myTipInfo.TextFont = textFont
        myTipInfo.AutoClose = True

        ' evbemex.dll makes the name cell editable even for registered customers, and
        ' ue_EnableSet keeps it that way.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\evbemex.dll") Then
            fps_list.Cells(1, 3).BackColor = Color.White
            fps_list.Cells(1, 3).Locked = False
        End If
    End Sub

    ''' <summary>
    ''' Every user edit marks the block changed and tells the host.
    ''' </summary>
    Private Sub fp_list_Change(sender As Object, e As ChangeEventArgs) Handles fp_list.Change
        RaiseEvent ib_Change()
        modchangeflg = True
    End Sub

    ''' <summary>
    ''' Enter moves the active cell along a fixed path that depends on ib_Newcust_mode. F4 opens the
    ''' address dictionary menus. Both keys reach this handler because EnterKeyOff removed their
    ''' default sheet actions.
    ''' </summary>
    Private Sub fp_list_KeyDown(sender As Object, e As KeyEventArgs) Handles fp_list.KeyDown
        Select Case e.KeyData
            Case Keys.Enter

                Dim aRow As Integer
                Dim aColumn As Integer

                ' Leaves edit mode so the typed value is committed before the active cell changes.
                fp_list.EditMode = False
                aRow = fps_list.ActiveRowIndex
                aColumn = fps_list.ActiveColumnIndex
                ' The starting cell is kept so the recursive skip below can tell when a move went
                ' nowhere.
                Dim sRow As Integer = aRow
                Dim sColumn As Integer = aColumn

                'フォーカス移動
                If ib_Newcust_mode = False Then
                    ' Registered-customer path: on row 0, Enter steps right one column at a time.
                    ' Columns 7 and 8 of row 6 end the path.
                    With fp_list.ActiveSheet
                        Select Case .ActiveRowIndex
                            Case 0
                                Select Case .ActiveColumnIndex
                                    ' From the last-digits cell, focus jumps to the size cell
                                    ' (6,8) when belvoto.dll is present.
                                    Case 7
                                        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\belvoto.dll") Then
                                            aRow = 6
                                            aColumn = 8
                                        Else
                                            ' Without belvoto.dll, Enter on the last-digits cell
                                            ' passes focus to the host only when the value equals
                                            ' maevalue.
                                            If maevalue = fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value.ToString Then
                                                RaiseEvent NextFocus()

                                            End If
                                        End If
                                    ' Any other column of row 0 moves one step right. Locked or
                                    ' button cells are then passed over by the recursion below.
                                    Case Else
                                        'スルー
                                        aColumn = aColumn + 1
                                End Select
                            ' On the size cell, Enter hands focus to the host. aRow and aColumn
                            ' stay put, so the active cell does not move.
                            Case 6
                                Select Case .ActiveColumnIndex
                                    Case 8

                                        RaiseEvent NextFocus()
                                    Case Else


                                End Select
                        End Select
                    End With

                Else
                    ' New-customer path: (0,6) phone goes to (0,7), then to the name (1,3), keisyo
                    ' (1,8), name2 (2,3) and zip (3,3). The zip steps right to the prefecture
                    ' (3,6), which goes to the city (4,3), town (5,3), fax (6,3) and mobile (6,6),
                    ' and ends at the size cell or NextFocus.
                    With fp_list.ActiveSheet
                        Select Case .ActiveRowIndex
                            Case 0
                                Select Case .ActiveColumnIndex
                                    Case 7

                                        aRow = aRow + 1
                                        aColumn = 3

                                    Case Else
                                        aColumn = 7
                                End Select
                            Case 1
                                Select Case .ActiveColumnIndex
                                    Case 8
                                        aRow = aRow + 1
                                        aColumn = 3
                                    Case 3
                                        aColumn = 8

                                End Select
                            Case 2
                                Select Case .ActiveColumnIndex
                                    Case 3
                                        aRow = aRow + 1
                                        aColumn = 3
                                End Select
                            Case 3
                                Select Case .ActiveColumnIndex

                                    Case 6
                                        aRow = aRow + 1
                                        aColumn = 3

                                    ' From the zip cell, columns advance one by one until the
                                    ' prefecture cell (3,6) is reached, so cells between them are
                                    ' skipped if locked.
                                    Case Else
                                        aColumn = aColumn + 1
                                End Select
                            Case 4
                                Select Case .ActiveColumnIndex

                                    Case 3
                                        aRow = aRow + 1
                                        aColumn = 3

                                End Select
                            Case 5
                                Select Case .ActiveColumnIndex

                                    Case 3
                                        aRow = aRow + 1
                                        aColumn = 3

                                End Select
                            Case 6
                                Select Case .ActiveColumnIndex
                                    Case 3
                                        aColumn = 6

                                    Case 6
                                        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\belvoto.dll") Then
                                            aColumn = 8
                                        Else
                                            RaiseEvent NextFocus()

                                        End If

                                    Case 8
                                        RaiseEvent NextFocus()

                                End Select

                        End Select
                    End With

                End If
                'フォーカスセット
                fps_list.SetActiveCell(aRow, aColumn)

                ' With no editor, Locked alone decides whether to skip. With an editor, a button
                ' cell is skipped too, recognised by the editor's type name.
                If fps_list.Cells(aRow, aColumn).Editor Is Nothing Then

                    If fps_list.Cells(aRow, aColumn).Locked AndAlso (aRow <> sRow OrElse aColumn <> sColumn) Then

                        ' The recursive call repeats the Enter handling from the cell just
                        ' activated, so locked cells and button cells are passed over. A target
                        ' that is the cell Enter was pressed on stays active, so the recursion
                        ' ends. Example outside new-customer mode: Enter on column 3 steps
                        ' to 4 and 5 (buttons), then 6 (locked), and lands on column 7.
                        fp_list_KeyDown(sender, e)

                    End If

                Else

                    ' Example in new-customer mode: Enter on the zip cell (3,3) targets (3,4). If
                    ' that cell is locked, the handler runs again from (3,4) and continues until
                    ' it reaches an open cell such as (3,6).
                    If (fps_list.Cells(aRow, aColumn).Locked Or fps_list.Cells(aRow, aColumn).Editor.ToString = "ButtonCellType") AndAlso (aRow <> sRow OrElse aColumn <> sColumn) Then
                        fp_list_KeyDown(sender, e)

                    End If
                End If

            ' F4 offers dictionary choices for prefecture, city and town. Each requires a phone
            ' number and an empty zip, because the dictionary is searched by the phone cell's
            ' digits.
            Case Keys.F4

                With fp_list.ActiveSheet
                    Select Case .ActiveRowIndex
                        Case 3
                            Select Case .ActiveColumnIndex

                                Case 6
                                    ' And evaluates both conditions; the menu is built only when a
                                    ' phone is present and no zip has been entered.
                                    If BlankCheckValue(fps_list.Cells(0, 6).Value, TypeS.Str).ToString <> "" And BlankCheckValue(fps_list.Cells(3, 3).Value, TypeS.Str).ToString = "" Then
                                        cm_ken.Items.Clear()
                                        Dim kan As Short = 1
                                        Get_kenzip(kan)
                                        ' m_KenList is redimensioned to k - 1 columns, so
                                        ' GetLength(1) = 1 means exactly one prefecture matched.
                                        ' That single prefecture is filled in directly, with no
                                        ' menu.
                                        If m_KenList.GetLength(1) = 1 Then
                                            If cm_ken.Items.Count > 0 Then
                                                If cm_ken.Items(0).Text.Split(" ")(0) <> "" Then


                                                    ' Menu text has the form "NN : name", so splitting
                                                    ' on spaces gives the list index at 0 and the name
                                                    ' at 2. The index is kept in is_ken for the city
                                                    ' search.
                                                    is_ken = cm_ken.Items(0).Text.Split(" ")(0)
                                                    fps_list.Cells(3, 6).Value = cm_ken.Items(0).Text.Split(" ")(2)
                                                    ' mae_ken remembers the chosen name. F4 on the city
                                                    ' cell proceeds only while the prefecture cell still
                                                    ' equals it.
                                                    mae_ken = BlankCheckValue(fps_list.Cells(3, 6).Value, TypeS.Str).ToString

                                                    RaiseEvent ChangeKen(fps_list.Cells(3, 6).Value.ToString)
                                                    RaiseEvent ib_Change()
                                                    modchangeflg = True
                                                End If
                                            End If
                                        Else
                                            ' The menu opens just under the prefecture cell.
                                            Dim rect As Rectangle = fp_list.GetCellRectangle(0, 0, 3, 6)
                                            cm_ken.Show(fp_list, New Point(rect.X, rect.Bottom))

                                        End If

                                    End If


                            End Select
                        Case 4
                            Select Case .ActiveColumnIndex

                                Case 3
                                    If BlankCheckValue(fps_list.Cells(0, 6).Value, TypeS.Str).ToString <> "" And BlankCheckValue(fps_list.Cells(3, 3).Value, TypeS.Str).ToString = "" And BlankCheckValue(fps_list.Cells(3, 6).Value, TypeS.Str).ToString <> "" Then
                                        cm_city.Items.Clear()
                                        ' The city list is fetched only when the prefecture came
                                        ' from the dictionary and has not been retyped. The first
                                        ' two characters of the stored prefecture code become the
                                        ' integer key, so a code starting "07" passes 7.
                                        If is_ken <> "" And mae_ken = BlankCheckValue(fps_list.Cells(3, 6).Value, TypeS.Str).ToString Then
                                            Dim kan As Short = 1
                                            Get_City(CType(Mid(m_KenList(0, CType(is_ken, Integer)), 1, 2), Integer), kan)

                                            Dim rect As Rectangle = fp_list.GetCellRectangle(0, 0, 4, 3)
                                            cm_city.Show(fp_list, New Point(rect.X, rect.Bottom))
                                        End If

                                    End If


                            End Select
                        Case 5
                            Select Case .ActiveColumnIndex

                                Case 3
                                    ' While no town has been picked (is_town is ""), F4 searches
                                    ' the dictionary. After a town pick it opens the zip lookup
                                    ' form instead.
                                    If is_town = "" Then
                                        If BlankCheckValue(fps_list.Cells(0, 6).Value, TypeS.Str).ToString <> "" And BlankCheckValue(fps_list.Cells(3, 3).Value, TypeS.Str).ToString = "" And BlankCheckValue(fps_list.Cells(3, 6).Value, TypeS.Str).ToString <> "" And BlankCheckValue(fps_list.Cells(4, 3).Value, TypeS.Str).ToString <> "" Then

                                            cm_town.Items.Clear()


                                            Dim kan As Short = 1
                                            ' The town search needs a city picked from the city
                                            ' menu; a typed city gives no dictionary code and ends
                                            ' the handler.
                                            If is_city = "" Then Exit Sub
                                            Dim iri As String = m_CityList(0, CType(is_city, Integer))
                                            Get_Town(iri, kan)
                                            ' A single town result is applied without a menu: its
                                            ' name goes to the town cell and m_TownList(0, 0), the
                                            ' town's zip, goes to the zip cell.
                                            If m_TownList.GetLength(1) = 1 Then
                                                If cm_town.Items.Count > 0 Then
                                                    fps_list.Cells(5, 3).Value = cm_town.Items(0).Text.Split(" ")(2)

                                                    fps_list.Cells(3, 3).Value = Trim(m_TownList(0, 0))
                                                    RaiseEvent ib_Change()
                                                    modchangeflg = True
                                                End If
                                            ElseIf m_TownList.GetLength(1) > 1 Then

                                                Dim rect As Rectangle = fp_list.GetCellRectangle(0, 0, 5, 3)
                                                cm_town.Show(fp_list, New Point(rect.X, rect.Bottom))
                                            End If
                                        End If
                                    Else
                                        ' The lookup form is prefilled with the zip, prefecture
                                        ' and city plus town joined together, e.g. city "A" and
                                        ' town "B" give "AB". A city cell that is Nothing or ""
                                        ' sends "". The user's choice returns through SelectZip.
                                        If BlankCheckValue(fps_list.Cells(0, 6).Value, TypeS.Str).ToString <> "" And BlankCheckValue(fps_list.Cells(3, 3).Value, TypeS.Str).ToString = "" And BlankCheckValue(fps_list.Cells(3, 6).Value, TypeS.Str).ToString <> "" And BlankCheckValue(fps_list.Cells(4, 3).Value, TypeS.Str).ToString <> "" Then
                                            Dim frm As New frm_lookupzip
                                            frm.SetValue(ClsGloval)
                                            frm.is_zip = fps_list.Cells(3, 3).Value
                                            frm.is_ken = fps_list.Cells(3, 6).Value.ToString
                                            If fps_list.Cells(4, 3).Value Is Nothing OrElse fps_list.Cells(4, 3).Value.ToString = "" Then
                                                frm.is_add1 = ""
                                            Else
                                                frm.is_add1 = BlankCheckValue(fps_list.Cells(4, 3).Value, TypeS.Str).ToString + BlankCheckValue(fps_list.Cells(5, 3).Value, TypeS.Str).ToString
                                            End If
                                            AddHandler frm.SelectZip, AddressOf SelectZip
                                            frm.Show()

                                        End If
                                    End If


                            End Select
                    End Select
                End With

        End Select
    End Sub

    ''' <summary>
    ''' Acts on the value just committed, comparing it with maevalue so that an unchanged cell
    ''' triggers no search. Only the id, phone, last-digits, zip and prefecture cells react.
    ''' </summary>
    Private Sub fp_list_EditModeOff(sender As Object, e As EventArgs) Handles fp_list.EditModeOff
        ' Detaches fp_list_KeyDown from the editor control's KeyDown.
        RemoveHandler fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown
        With fp_list.ActiveSheet
            Select Case .ActiveRowIndex
                Case 0
                    Select Case .ActiveColumnIndex

                        Case 3
                            If fps_list.Cells(0, 3).Value Is Nothing Then Exit Sub
                            ' Ids are shown as six digits: "42" becomes "000042". An empty cell
                            ' exits first, since Nothing has no text to pad.
                            fps_list.Cells(0, 3).Value = CType(fps_list.Cells(0, 3).Value.ToString.PadLeft(6, "0"c), String)
                            If maevalue = fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value.ToString Then
                            Else

                                ' A different id invalidates ib_iraidou before loading.
                                ' Ue_QueryCust blanks the block when the id does not exist.
                                ib_iraidou = False
                                RaiseEvent ChangeIraiDou()

                                Ue_QueryCust(Convert.ToInt64(fps_list.Cells(0, 3).Value))


                            End If


                        Case 6
                            If maevalue = fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value Then
                            Else
                                ' A changed phone starts SearchTel, which acts only in
                                ' new-customer mode.
                                SearchTel()

                            End If
                        Case 7
                            If maevalue = fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value Then
                            Else
                                ib_iraidou = False
                                RaiseEvent ChangeIraiDou()
                                ' A new digit string starts Serch4Tel. The cell is then emptied
                                ' every time, so it works as a one-shot search box.
                                Serch4Tel()
                            End If
                            fps_list.Cells(0, 7).Value = ""

                    End Select

                Case 3
                    Select Case .ActiveColumnIndex

                        Case 3
                            If maevalue = fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value Then
                            Else
                                ' A changed zip fills the address from the ZIP table.
                                SearchZip()
                            End If

                        Case 6
                            If maevalue = fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value Then
                            Else
                                ' A typed prefecture is passed to the host as is; no dictionary
                                ' pick is involved.
                                RaiseEvent ChangeKen(CType(fps_list.Cells(3, 6).Value, String))


                            End If


                    End Select

            End Select
        End With
    End Sub
    ''' <summary>
    ''' Maps Enter and F4 to SpreadActions.None in the WhenAncestorOfFocused map, so the sheet does
    ''' no navigation of its own on those keys and fp_list_KeyDown decides.
    ''' </summary>
    Private Sub EnterKeyOff()
        Dim targetSpreadMap As New InputMap

        targetSpreadMap = fp_list.GetInputMap(InputMapMode.WhenAncestorOfFocused)
        targetSpreadMap.Put(New Keystroke(Keys.Enter, Keys.None), SpreadActions.None)
        targetSpreadMap.Put(New Keystroke(Keys.F4, Keys.None), SpreadActions.None)

    End Sub

    ''' <summary>
    ''' Dispatches sheet button clicks by cell. Each button either switches mode, opens a customer
    ''' or address form, or shows a menu built from the Customer table.
    ''' </summary>
    Private Sub fp_list_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        Select Case e.Row
            Case 0
                Select Case e.Column
                    ' New-customer button: clears the fields, blanks and greys the id cell, makes
                    ' the phone a 15-character text cell, unlocks the entry cells, drops the
                    ' priority tip and puts focus on the phone.
                    Case 4
                        ue_new()
                        fps_list.Cells(0, 3).Value = ""
                        fps_list.Cells(0, 3).Locked = True
                        fps_list.Cells(0, 3).BackColor = Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                        Dim ct2 As New FarPoint.Win.Spread.CellType.TextCellType
                        ct2.MaxLength = 15
                        ct2.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllInput
                        fps_list.Cells(0, 6).CellType = ct2
                        ib_Newcust_mode = True
                        ib_iraidou = False
                        RaiseEvent ChangeIraiDou()
                        ue_EnableSet(False)
                        ResetBalloonTip()
                        fps_list.SetActiveCell(0, 6)

                    Case 2
                        ' With an empty id the host is asked to add a customer. Otherwise the
                        ' customer form opens modally in update mode, and any saved customer comes
                        ' back through Addcustomer.
                        If fps_list.Cells(e.Row, 3).Value = "" Then
                            RaiseEvent AddNewCust(il_row_)
                        Else
                            Dim frmcust As New kihon.Frm_cust
                            frmcust.SetValue(ClsGloval)
                            frmcust.RowStatus = kihon.EnumRowStatus.UPDATE_MODE
                            frmcust.il_custid = Convert.ToInt64(fps_list.Cells(e.Row, 3).Value)
                            frmcust.ParentFrm = kihon.EnumParentFrm.Denpyo
                            frmcust.CustKbn = kihon.EnumCustomerKbn.届け先
                            AddHandler frmcust.Add_After_Customer, AddressOf Addcustomer
                            frmcust.ShowDialog()
                            frmcust.Dispose()

                        End If

                    ' Phone-menu button: needs a registered id and lists that customer's phone,
                    ' mobile and other number under the button.
                    Case 5
                        If fps_list.Cells(0, 3).Value Is Nothing Then
                            Exit Sub

                        End If
                        If fps_list.Cells(0, 3).Value.ToString = "" Then
                            Exit Sub
                        End If
                        ue_queryKeitai(Convert.ToInt64(fps_list.Cells(0, 3).Value))

                        Dim re As Rectangle = fp_list.GetCellRectangle(0, 0, e.Row, e.Column)
                        cms_tel.Show(CType(sender, FpSpread), New Point(re.X, re.Bottom))

                    ' Lookup button: returns to registered-customer mode and opens the customer
                    ' search. The customer picked there arrives in Select_Customer.
                    Case 8
                        fps_list.Cells(0, 3).Locked = False
                        fps_list.Cells(0, 3).BackColor = Color.White
                        Dim ct2 As New FarPoint.Win.Spread.CellType.TextCellType
                        ct2.MaxLength = 15
                        ct2.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllInput
                        fps_list.Cells(0, 6).CellType = ct2
                        ib_Newcust_mode = False
                        ue_EnableSet(True)
                        ue_LookupCust()
                    ' Clickable only while ShowBalloonTip has made (0,0) a button. It shows the
                    ' priority tip centred on the id cell.
                    Case 0
                        Dim re As Rectangle = fp_list.GetCellRectangle(0, 0, 0, 3)
                        GcBalloonTip1.Show(fp_list, re, GrapeCity.Win.Components.TipPosition.CenterCenter, myTipInfo)


                End Select
            Case 1
                Select Case e.Column
                    ' Family button: lists customers sharing the shown customer's setai_cd;
                    ' nothing happens without an id.
                    Case 2
                        If fps_list.Cells(0, 3).Value Is Nothing Then
                            Exit Sub

                        End If
                        If fps_list.Cells(0, 3).Value.ToString = "" Then
                            Exit Sub
                        End If
                        ue_queryKazoku(Convert.ToInt64(fps_list.Cells(0, 3).Value))

                        Dim re As Rectangle = fp_list.GetCellRectangle(0, 0, e.Row, e.Column)
                        cms_kazoku.Show(CType(sender, FpSpread), New Point(re.X, re.Bottom))

                End Select

            Case 3
                Select Case e.Column
                    ' Reverse-zip button beside the prefecture cell; ue_EnableSet locks it while a
                    ' registered customer is shown.
                    Case 7
                        SearchReverseZip()

                End Select


        End Select
    End Sub
    ''' <summary>
    ''' Callback from the customer form. Only the first entry is used and an empty list is ignored.
    ''' The id is padded to six digits before ue_Copy repaints the cells and replaces cust_.
    ''' </summary>
    Private Sub Addcustomer(c As List(Of StrCustomer))
        If c.Count <= 0 Then Exit Sub

        cust_.Customer_id = cmnModule.BlankCheckValue(c(0).Customer_id, cmnModule.TypeS.Str).ToString.PadLeft(6, "0"c)
        cust_.Customer_name = cmnModule.BlankCheckValue(c(0).Customer_name, cmnModule.TypeS.Str).ToString
        cust_.keisyo = cmnModule.BlankCheckValue(c(0).keisyo, cmnModule.TypeS.Str).ToString
        cust_.Customer_name2 = cmnModule.BlankCheckValue(c(0).Customer_name2, cmnModule.TypeS.Str).ToString
        cust_.Customer_zip = cmnModule.BlankCheckValue(c(0).Customer_zip, cmnModule.TypeS.Str).ToString
        cust_.Customer_add1 = cmnModule.BlankCheckValue(c(0).Customer_add1, cmnModule.TypeS.Str).ToString
        cust_.Customer_add2 = cmnModule.BlankCheckValue(c(0).Customer_add2, cmnModule.TypeS.Str).ToString
        cust_.Customer_add3 = cmnModule.BlankCheckValue(c(0).Customer_add3, cmnModule.TypeS.Str).ToString
        cust_.Customer_fax = cmnModule.BlankCheckValue(c(0).Customer_fax, cmnModule.TypeS.Str).ToString
        cust_.Customer_keitai = cmnModule.BlankCheckValue(c(0).Customer_keitai, cmnModule.TypeS.Str).ToString
        cust_.Customer_tel = cmnModule.BlankCheckValue(c(0).Customer_tel, cmnModule.TypeS.Str).ToString

        cust_.Customer_email = cmnModule.BlankCheckValue(c(0).Customer_email, cmnModule.TypeS.Str).ToString
        cust_.Customer_tel2 = cmnModule.BlankCheckValue(c(0).Customer_tel2, cmnModule.TypeS.Str).ToString
        cust_.Customer_kana = cmnModule.BlankCheckValue(c(0).Customer_kana, cmnModule.TypeS.Str).ToString

        ue_Copy(cust_)
        RaiseEvent ib_Change()
        modchangeflg = True

    End Sub

    Private Sub fp_list_GotFocus(sender As Object, e As EventArgs) Handles fp_list.GotFocus
    End Sub

    ''' <summary>
    ''' Entering the sheet makes this block current (yellow caption, permanent edit mode) and tells
    ''' the host.
    ''' </summary>
    Private Sub fp_list_Enter(sender As Object, e As EventArgs) Handles fp_list.Enter
        CurrentRow = True
        RaiseEvent SpreadFocus()
    End Sub

    Private Sub fp_list_Leave(sender As Object, e As EventArgs) Handles fp_list.Leave
    End Sub
    ''' <summary>
    ''' Finds customers whose phone, tel2 or mobile ends with the digits typed in (0,7). It counts
    ''' the matches first: exactly one is loaded, several open the customer search, and none gives a
    ''' message.
    ''' </summary>
    Private Sub Serch4Tel()
        Dim tel As String = ""
        If fps_list.Cells(0, 7).Value Is Nothing Then
            tel = ""
        Else
            tel = fps_list.Cells(0, 7).Value.ToString
        End If
        If tel = "" Then Exit Sub
        '電話番号下4桁での検索
        Dim ii_line As Long
        Dim strSQL As String = ""
        strSQL = ""

        strSQL = " SELECT count(*) as kensu "
        strSQL = strSQL & " FROM Customer "

        ' The comparison length follows the input: with "5678", right(replace(tel,'-',''), 4)
        ' turns "03-1234-5678" into "5678", which matches.
        strSQL = strSQL & "WHERE (right(replace(Customer.Customer_tel,'-',''), " & tel.Length.ToString & ") = '" & EscapeSql(tel) & "' or "
        strSQL = strSQL & " right(replace(Customer.Customer_tel2,'-',''), " & tel.Length.ToString & ") = '" & EscapeSql(tel) & "' or "
        strSQL = strSQL & " right(replace(Customer.Customer_keitai,'-',''), " & tel.Length.ToString & ") = '" & EscapeSql(tel) & "' ) and"
        ' Matches are limited to the logged-in company.
        strSQL = strSQL & " customer.company_cd = '" & EscapeSql(ClsGloval.gs_company) & "'  ;"

        Dim ds As New DataSet
        If modMSSSql.MySqlSelect(strSQL, ds, True) = False Then
            ds.Dispose()
            Return
        End If

        ' The count query returns one row; an empty result is treated as zero matches.
        If ds.Tables(0).Rows.Count >= 1 Then
            With ds.Tables(0)
                For Each r As DataRow In .Rows
                    ii_line = Convert.ToInt64(r.Item("kensu"))
                Next
            End With
        Else
            ii_line = 0

        End If
        '該当件数が1件であればそれをセット
        If ii_line = 1 Then
            ' Same conditions as the count, now fetching the single matching Customer_id.
            strSQL = " SELECT Customer.Customer_id "
            strSQL = strSQL & " FROM Customer "
            strSQL = strSQL & "WHERE (right(replace(Customer.Customer_tel,'-',''), " & tel.Length.ToString & ") = '" & EscapeSql(tel) & "'  or "
            strSQL = strSQL & " right(replace(Customer.Customer_tel2,'-',''), " & tel.Length.ToString & ") = '" & EscapeSql(tel) & "' or "
            strSQL = strSQL & " right(replace(Customer.Customer_keitai,'-',''), " & tel.Length.ToString & ") = '" & EscapeSql(tel) & "' ) and "
            strSQL = strSQL & " customer.company_cd = '" & EscapeSql(ClsGloval.gs_company) & "'  ;"

            If modMSSSql.MySqlSelect(strSQL, ds, True) = False Then
                ds.Dispose()
                Exit Sub
            End If

            Dim kid As Int64
            With ds.Tables(0)
                For Each r As DataRow In .Rows
                    kid = Convert.ToInt64(r.Item("Customer_id"))

                Next
            End With


            'メッセージ追加
            Dim msg As String
            ' A non-empty id cell means another customer is shown, so the user must confirm the
            ' replacement; answering No keeps it.
            If fps_list.Cells(0, 3).Value Is Nothing Then
                msg = ""
            Else
                msg = fps_list.Cells(0, 3).Value.ToString
            End If
            If msg <> "" Then
                If MessageBox.Show("届け先を置き換えますか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                    ds.Dispose()
                    Exit Sub
                End If
            End If

            'データセット
            Ue_QueryCust(kid)
            ' After loading, the block is in registered-customer mode: the id cell is open, the
            ' entry cells are locked and the phone cell is plain text.
            fps_list.Cells(0, 3).Locked = False
            fps_list.Cells(0, 3).BackColor = Color.White
            Dim ct2 As New FarPoint.Win.Spread.CellType.TextCellType
            ct2.MaxLength = 15
            ct2.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllInput
            fps_list.Cells(0, 6).CellType = ct2
            ib_Newcust_mode = False
            ue_EnableSet(True)
        ElseIf ii_line > 1 Then
            'お客検索画面起ち上げ
            ue_LookupCust(tel, EnumSearchType.届け先下4桁)
        Else

            ' No customer matched the digits.
            MessageBox.Show("電話番号下4桁" & "【" & tel & "】の" & "届け先は登録されていません。")
            ds.Dispose()
            Exit Sub


        End If


    End Sub
    ''' <summary>
    ''' Checks a typed phone against the Customer table before the dictionary is used. It returns 1
    ''' when the user took the match (select or copy), 0 when there was no match or the user
    ''' answered no, and -1 on query failure or cancel. In VB, "" = Nothing is True, so empty input
    ''' returns 0.
    ''' </summary>
    Private Function ue_checkCust(data As String) As Long

        If data = Nothing Then Return 0
        If data = "" Then Return 0
        Dim kid As Long
        'フォーカスアウトされた時にデータが変わっていれば
        Dim strSQL As String = ""
        'お客様の登録確認
        strSQL = ""

        strSQL = " SELECT TOP 1 Customer.Customer_id,   "
        strSQL = strSQL & "  Customer.Customer_name, non_search_flg  "
        strSQL = strSQL & " FROM Customer "

        ' Hyphens are removed on both sides and LIKE '%…%' matches anywhere in the number, so
        ' "1234" also matches "0312345678".
        strSQL = strSQL & " WHERE ( replace( Customer.Customer_tel,'-','') like '%" & EscapeSql(data.Replace("-", "")) & "%' or "
        strSQL = strSQL & " replace( Customer.Customer_keitai,'-','') like '%" & EscapeSql(data.Replace("-", "")) & "%' or "
        strSQL = strSQL & " replace( Customer.Customer_tel2,'-','') like '%" & EscapeSql(data.Replace("-", "")) & "%' )  and "
        ' Only one candidate is offered: the first after ordering by non_search_flg and then
        ' customer_id.
        strSQL = strSQL & " customer.company_cd = '" & EscapeSql(ClsGloval.gs_company) & "' Order By non_search_flg, customer_id ASC ;"


        Dim ds As New DataSet
        If modMSSSql.MySqlSelect(strSQL, ds, True) = False Then
            Return -1
        End If
        If ds.Tables(0).Rows.Count > 0 Then
            Dim KName As String = ""
            Dim kaiyakuF As Boolean = False
            With ds.Tables(0)
                For Each r As DataRow In .Rows
                    kid = Convert.ToInt64(r.Item("Customer_id"))
                    KName = r.Item("Customer_name").ToString

                    ' A non_search_flg other than "" or "0" marks the candidate as excluded, and
                    ' the dialog is told so through ib_taisyogai.
                    If cmnModule.BlankCheckValue(r.Item("non_search_flg"), cmnModule.TypeS.Str).ToString = "" Or cmnModule.BlankCheckValue(r.Item("non_search_flg"), cmnModule.TypeS.Str).ToString = "0" Then
                        kaiyakuF = False
                    Else
                        kaiyakuF = True
                    End If

                Next
            End With
            ' The dialog shows the candidate's id and name and returns the user's choice in
            ' is_kbn.
            Dim frm As New frm_uketukeCopy
            frm.il_id = kid
            frm.is_name = KName
            frm.ib_taisyogai = kaiyakuF
            frm.ShowDialog()
            ' Closing the dialog without a result counts as -1.
            If frm.ib_rt = False Then
                frm.Dispose()
                Return -1
            End If
            Dim s As String = frm.is_kbn
            frm.Dispose()

            Select Case s

                ' "select" loads the matching customer in registered-customer mode.
                Case "select"
                    ue_new()
                    fps_list.Cells(0, 3).Locked = False
                    fps_list.Cells(0, 3).BackColor = Color.White
                    Dim ct2 As New FarPoint.Win.Spread.CellType.TextCellType
                    ct2.MaxLength = 15
                    ct2.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllInput
                    fps_list.Cells(0, 6).CellType = ct2
                    ib_Newcust_mode = False
                    ue_EnableSet(True)

                    Ue_QueryCust(kid)
                    Return 1

                ' "copy" loads the match into new-customer mode and then blanks its id, so saving
                ' inserts a new customer with the copied details.
                Case "copy"
                    fps_list.Cells(0, 3).Value = ""
                    fps_list.Cells(0, 3).Locked = True
                    fps_list.Cells(0, 3).BackColor = Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
                    Dim ct2 As New FarPoint.Win.Spread.CellType.TextCellType
                    ct2.MaxLength = 15
                    ct2.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllInput
                    fps_list.Cells(0, 6).CellType = ct2
                    ib_Newcust_mode = True
                    ue_EnableSet(False)

                    Ue_QueryCust(kid)
                    fps_list.Cells(0, 3).Value = ""
                    Return 1

                ' "no" returns 0, so SearchTel goes on to the phone dictionary.
                Case "no"

                    frm.Dispose()
                    Return 0

                Case Else


                    frm.Dispose()
                    Return -1
            End Select


        End If
        Return 0
    End Function
    ''' <summary>
    ''' Fills a new customer's name and address from the phone number. The Customer table is offered
    ''' first through ue_checkCust; only if no customer is taken from it is the phone dictionary
    ''' searched. It does nothing in registered-customer mode.
    ''' </summary>
    Private Sub SearchTel()
        If ib_Newcust_mode = False Then
            Exit Sub
        End If
        Dim stel As String = ""
        If fps_list.Cells(0, 6).Value Is Nothing Then
        Else
            stel = fps_list.Cells(0, 6).Value.ToString
        End If

        ' Only a positive result (a customer taken from the table) ends the search. 0 and -1 both
        ' continue to the dictionary.
        If ue_checkCust(stel) > 0 Then Exit Sub

        ' An open failure only shows a message; the search below still runs.
        Select Case m_TelDB.Open
            Case GallaNo.TalsaNex.TdbOpenStatus.KeyOrSerialError
                MsgBox("シリアルNoまたはライセンスキーが正しくありません", MsgBoxStyle.Critical)
            Case GallaNo.TalsaNex.TdbOpenStatus.OpenError
                MsgBox("電話番号辞書がオープンできませんでした", MsgBoxStyle.Critical)
        End Select
        Dim i As Int32 = 0  ' ループカウンター
        Dim k As Int32 = 0  ' 該当電話番号辞書数

        ' 出力用変数定義
        Dim s_Line As String = ""
        Dim s_TelNo As String = ""
        Dim s_Soc As String = ""
        Dim s_Orgname As String = ""
        Dim s_Add1 As String = ""
        Dim s_Add2 As String = ""
        Dim s_Add3 As String = ""
        Dim s_Add4 As String = ""
        Dim s_Add5 As String = ""
        Dim s_Add6 As String = ""
        Dim s_Add7 As String = ""

        ' データ検索
        k = m_TelDB.FindTelNo2(stel.Replace("-", ""))
        If k = 0 Then Exit Sub
        ' One column per hit, indexed from 0 to k - 1 like the dictionary entries.
        ReDim TelData(5, k - 1)


        Dim soc(k - 1) As String

        For i = 0 To k - 1
            m_TelDB.GetInfo2(i, s_Line, s_TelNo, s_Soc, s_Orgname, s_Add1,
                                   s_Add2, s_Add3, s_Add4, s_Add5, s_Add6,
                                   s_Add7)
            TelData(0, i) = s_TelNo
            TelData(1, i) = s_Orgname

            soc(i) = s_Soc
            TelData(2, i) = s_Add1
            TelData(3, i) = s_Add2
            TelData(4, i) = s_Add3 + s_Add4
            TelData(5, i) = s_Add5 + s_Add6


        Next

        ' With several hits the name cell becomes an editable combo of the soc values, and the
        ' first hit is applied. fp_list_ComboSelChange applies another hit when the user picks it.
        If k > 1 Then
            Dim gokeiti As New FarPoint.Win.Spread.CellType.ComboBoxCellType
            gokeiti.CharacterSet = FarPoint.Win.ComboCharacterSet.KanaHalf
            gokeiti.MaxLength = 50
            gokeiti.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.String
            For i = 0 To k - 1
                gokeiti.Items = soc
            Next
            gokeiti.Editable = True
            fps_list.Cells(1, 3).CellType = gokeiti
            fps_list.Cells(1, 3).Value = soc(0)
            fps_list.Cells(2, 3).Value = TelData(1, 0)
            fps_list.Cells(3, 3).Value = TelData(2, 0)
            fps_list.Cells(3, 6).Value = TelData(3, 0)
            fps_list.Cells(4, 3).Value = TelData(4, 0)
            fps_list.Cells(5, 3).Value = TelData(5, 0)
            Try
                ' The dictionary's number replaces the typed phone only when the typed value has
                ' no hyphen, so "03-1234-5678" is kept as typed while "0312345678" is replaced.
                If BlankCheckValue(fps_list.Cells(0, 6).Value, TypeS.Str).ToString.IndexOf("-") < 0 Then

                    fps_list.Cells(0, 6).Value = TelData(0, 0)
                End If
            Catch ex As Exception

            End Try

            ' Fax and mobile are cleared, since the dictionary supplies neither.
            fps_list.Cells(6, 6).Value = ""
            fps_list.Cells(6, 3).Value = ""
            RaiseEvent ChangeKen(fps_list.Cells(3, 6).Value.ToString)


        Else

            ' A single hit needs no choice, so the name cell gets a plain half-width-kana text
            ' type of up to 50 characters.
            Dim gokeiti As New FarPoint.Win.Spread.CellType.TextCellType
            gokeiti.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.KanaHalf
            gokeiti.MaxLength = 50
            fps_list.Cells(1, 3).CellType = gokeiti
            fps_list.Cells(1, 3).Value = soc(0)
            fps_list.Cells(2, 3).Value = TelData(1, 0)
            fps_list.Cells(3, 3).Value = TelData(2, 0)
            fps_list.Cells(3, 6).Value = TelData(3, 0)
            fps_list.Cells(4, 3).Value = TelData(4, 0)
            fps_list.Cells(5, 3).Value = TelData(5, 0)
            Try
                If BlankCheckValue(fps_list.Cells(0, 6).Value, TypeS.Str).ToString.IndexOf("-") < 0 Then

                    fps_list.Cells(0, 6).Value = TelData(0, 0)
                End If
            Catch ex As Exception

            End Try

            fps_list.Cells(6, 6).Value = ""
            fps_list.Cells(6, 3).Value = ""
            RaiseEvent ChangeKen(fps_list.Cells(3, 6).Value.ToString)

        End If


    End Sub
    ''' <summary>
    ''' Looks up the zip cell in the ZIP table and fills prefecture, city and town. It does not
    ''' change the customer id or mode.
    ''' </summary>
    Private Sub SearchZip()
        'キー変更せず

        '郵便番号
        Dim strSQL As String
        Dim ds As New DataSet

        Dim zip As String = ""
        If fps_list.Cells(3, 3).Value Is Nothing Then
            zip = ""

        Else
            zip = fps_list.Cells(3, 3).Value.ToString
        End If
        ' Hyphens are removed before the lookup: "123-4567" is searched as "1234567".
        zip = zip.Replace("-", "")
        strSQL = " SELECT zip, ken, city, town FROM ZIP where zip = '" & EscapeSql(zip) & "'"

        If modMSSSql.MySqlSelect(strSQL, ds, True) = False Then Exit Sub
        Dim r As Long
        r = ds.Tables(0).Rows.Count
        ' Exactly one row fills the three address cells and notifies the host of the prefecture.
        If r = 1 Then

            With ds.Tables(0)
                For Each row As DataRow In .Rows
                    fps_list.Cells(3, 6).Value = cmnModule.BlankCheckValue(row.Item("ken"), cmnModule.TypeS.Str)
                    fps_list.Cells(4, 3).Value = cmnModule.BlankCheckValue(row.Item("city"), cmnModule.TypeS.Str)

                    fps_list.Cells(5, 3).Value = cmnModule.BlankCheckValue(row.Item("town"), cmnModule.TypeS.Str)

                Next
            End With
            RaiseEvent ChangeKen(fps_list.Cells(3, 6).Value.ToString)

        ElseIf r > 1 Then
            ' Several rows open frm_lookupzip without blocking, and the chosen address returns
            ' through SelectZip. No row leaves the cells unchanged.
            Dim frm As New frm_lookupzip
            frm.SetValue(ClsGloval)
            frm.is_zip = zip
            frm.is_ken = ""
            frm.is_add1 = ""
            AddHandler frm.SelectZip, AddressOf SelectZip
            frm.Show()
        End If
    End Sub
    ''' <summary>
    ''' Opens frm_lookupzip from the prefecture and city already entered, so the zip can be found
    ''' from the address. Without a prefecture it shows a message and moves focus to that cell.
    ''' </summary>
    Private Sub SearchReverseZip()
        '逆引き
        If fps_list.Cells(3, 6).Value Is Nothing OrElse fps_list.Cells(3, 6).Value.ToString = "" Then
            MessageBox.Show("県を指定してください。")

            fps_list.SetActiveCell(3, 6)
            Exit Sub
        End If
        Dim frm As New frm_lookupzip

        frm.SetValue(ClsGloval)
        frm.is_zip = fps_list.Cells(3, 3).Value
        frm.is_ken = fps_list.Cells(3, 6).Value.ToString
        frm.is_add1 = fps_list.Cells(4, 3).Value
        AddHandler frm.SelectZip, AddressOf SelectZip
        frm.Show()

    End Sub
    ''' <summary>
    ''' Callback from frm_lookupzip: add1 is the prefecture, add2 the city and add3 the town. All
    ''' four cells are overwritten and the block is marked changed.
    ''' </summary>
    Private Sub SelectZip(zip As String, add1 As String, add2 As String, add3 As String)
        fps_list.Cells(3, 3).Value = zip
        fps_list.Cells(3, 6).Value = add1
        fps_list.Cells(4, 3).Value = add2
        fps_list.Cells(5, 3).Value = add3
        RaiseEvent ChangeKen(fps_list.Cells(3, 6).Value.ToString)


        RaiseEvent ib_Change()
        modchangeflg = True
    End Sub
    'お客様選択
    Private Sub ue_LookupCust(Optional data As String = "", Optional kbn As EnumSearchType = EnumSearchType.IraiTodokeSearch)
        ' Opens the customer search modally. data and kbn choose the search; Serch4Tel passes the
        ' typed digits with EnumSearchType.届け先下4桁. The pick arrives through Select_Customer before
        ' ShowDialog returns.
        Dim frm As New FrmLookupCust
        frm.SetValue(ClsGloval)
        frm.ii_custkbn = kbn
        frm.is_search = data

        ' A Long compared with Nothing is compared with 0, so the id is passed only when it is
        ' nonzero.
        If il_iraiid <> Nothing Then

            frm.il_irai_id = il_iraiid
        End If
        AddHandler frm.Select_Customer, AddressOf Select_Customer

        frm.ShowDialog()
        frm.Dispose()


    End Sub
    ''' <summary>
    ''' Loads the chosen customer into a cleared block and switches to registered-customer mode;
    ''' ib_iraidou is dropped as with any new choice.
    ''' </summary>
    Private Sub Select_Customer(id As String, name As String, add1 As String)
        'キー変更
        ue_new()
        Ue_QueryCust(Convert.ToInt64(id))

        fps_list.Cells(0, 3).Locked = False
        fps_list.Cells(0, 3).BackColor = Color.White
        Dim ct2 As New FarPoint.Win.Spread.CellType.TextCellType
        ct2.MaxLength = 15
        ct2.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllInput
        fps_list.Cells(0, 6).CellType = ct2
        ib_Newcust_mode = False

        ib_iraidou = False
        RaiseEvent ChangeIraiDou()

        ue_EnableSet(True)

    End Sub
    ''' <summary>
    ''' Fills the block from the Customer row with this id in the logged-in company. An unknown id
    ''' shows a message, empties the id cell and clears the block.
    ''' </summary>
    Private Sub Ue_QueryCust(id As Long)
        Dim com As New cls.Cls_customer

        If Not com.SearchKeyCustomer(id, ClsGloval.gs_company, Nothing, Nothing) Then
            MessageBox.Show("入力されたお客様番号は存在しません。")
            fps_list.Cells(0, 3).Value = ""
            ue_new()


        Else
            ' The id is shown padded to six digits: 42 becomes "000042".
            fps_list.Cells(0, 3).Value = id.ToString.PadLeft(6, "0"c)

            fps_list.Cells(1, 3).Value = com.Cname
            fps_list.Cells(1, 8).Value = com.Ckeisyo
            fps_list.Cells(2, 3).Value = com.Cname2
            fps_list.Cells(3, 3).Value = com.Czip

            fps_list.Cells(3, 6).Value = com.Cadd1
            fps_list.Cells(4, 3).Value = com.Cadd2
            fps_list.Cells(5, 3).Value = com.Cadd3
            fps_list.Cells(6, 3).Value = com.Cfax
            fps_list.Cells(6, 6).Value = com.Ckeitai
            fps_list.Cells(0, 6).Value = com.Ctel
            ' Email, kana and tel2 have no cells, so they go straight into cust_ for ue_getData to
            ' keep.
            cust_.Customer_email = com.Cemail
            cust_.Customer_kana = com.Ckana
            cust_.Customer_tel2 = com.Ctel2

            ' The host gets the new prefecture, the priority tip is set from the same record, and
            ' the block is marked changed.
            RaiseEvent ChangeKen(com.Cadd1)
            '優先マップ
            ShowBalloonTip(com)
            com.Dispose()
            RaiseEvent ib_Change()
            modchangeflg = True
        End If

    End Sub
    ''' <summary>
    ''' Builds the family menu from customers of the same company sharing the given customer's
    ''' setai_cd. A customer whose setai_cd is null matches nothing, so the menu stays empty.
    ''' </summary>
    Private Sub ue_queryKazoku(id As Long)
        If ib_Newcust_mode = False Then
            If id = 0 Then
                Exit Sub
            End If
            cms_kazoku.Items.Clear()
            Dim strSQL As String = ""
            strSQL = ""
            strSQL = " SELECT Customer_name, customer_id   "
            strSQL = strSQL & " FROM Customer "
            strSQL = strSQL & " WHERE ( Customer.company_cd = '" & EscapeSql(ClsGloval.gs_company) & "' ) AND  "
            strSQL = strSQL & " ( Customer.setai_cd in "
            strSQL = strSQL & " (select a.setai_cd from customer a "
            strSQL = strSQL & " where a.company_cd = '" & EscapeSql(ClsGloval.gs_company) & "' and "
            strSQL = strSQL & " a.customer_id = " & id.ToString & ") ) AND  "
            strSQL = strSQL & " ( Customer.setai_cd is not null ) "


            Dim ds2 As New DataSet
            If modMSSSql.MySqlSelect(strSQL, ds2, True) = False Then Exit Sub
            Dim itemlist As New List(Of ToolStripMenuItem)
            With ds2.Tables(0)
                For Each r As DataRow In .Rows
                    Dim itemKinmu As New ToolStripMenuItem
                    ' Item text is "000042 : name". ToolStripKazoku_Click reads the id back from
                    ' the part before the first space, and the shown customer's item is checked.
                    itemKinmu.Text = r.Item("customer_id").ToString.PadLeft(6, "0"c) & " : " & r.Item("Customer_name").ToString
                    AddHandler itemKinmu.Click, AddressOf ToolStripKazoku_Click
                    If Convert.ToInt64(r.Item("customer_id")) = id Then
                        itemKinmu.Checked = True
                    End If
                    itemlist.Add(itemKinmu)
                Next
            End With
            cms_kazoku.Items.AddRange(itemlist.ToArray())

        End If
    End Sub
    ''' <summary>
    ''' Builds a menu of the customer's phone, mobile and other number; picking one copies it into
    ''' the phone cell. It works only for a registered customer with a nonzero id.
    ''' </summary>
    Private Sub ue_queryKeitai(id As Long)
        If ib_Newcust_mode = False Then
            If id = 0 Then
                Exit Sub
            End If
            cms_tel.Items.Clear()
            Dim strSQL As String = ""
            strSQL = ""
            ' Each UNION branch carries its own sortno (1, 2, 3), so no row is merged away, and
            ' Order By 1 keeps the order phone, mobile, other.
            strSQL += " SELECT 1 sortno,'電話' as name,Customer.Customer_tel  "
            strSQL += " FROM Customer "
            strSQL += "  WHERE ( Customer.company_cd = '" & EscapeSql(ClsGloval.gs_company) & "' ) AND  "
            strSQL += " ( Customer.Customer_id = " & id.ToString & " )   "
            strSQL += " UNION "
            strSQL += " SELECT 2, '携帯',Customer.Customer_keitai  "
            strSQL += " FROM Customer "
            strSQL += " WHERE ( Customer.company_cd = '" & EscapeSql(ClsGloval.gs_company) & "' ) AND  "
            strSQL += " ( Customer.Customer_id = " & id.ToString & " )"
            strSQL += " UNION "
            strSQL += " SELECT 3, 'その他',Customer.Customer_tel2  "
            strSQL += " FROM Customer "
            strSQL += " WHERE ( Customer.company_cd = '" & EscapeSql(ClsGloval.gs_company) & "' ) AND  "
            strSQL += " ( Customer.Customer_id = " & id.ToString & " )"
            strSQL += " Order By 1"

            Dim ds2 As New DataSet
            If modMSSSql.MySqlSelect(strSQL, ds2, True) = False Then Exit Sub
            Dim ib_chk As Boolean = False
            With ds2.Tables(0)
                For Each r As DataRow In .Rows
                    Dim itemKinmu As New ToolStripMenuItem
                    itemKinmu.Text = r.Item("name").ToString & " : " & r.Item("Customer_tel").ToString
                    AddHandler itemKinmu.Click, AddressOf ToolStripTel_Click
                    ' Only the first number equal to the phone cell is checked, so when phone and
                    ' mobile are identical only the phone item is marked.
                    If r.Item("Customer_tel").ToString = fps_list.Cells(0, 6).Value.ToString Then
                        If ib_chk = True Then

                        Else
                            itemKinmu.Checked = True
                            ib_chk = True
                        End If
                    End If
                    cms_tel.Items.Add(itemKinmu)

                Next
            End With


        End If
    End Sub
    ''' <summary>
    ''' Paints the cells from cust_ and notifies the host of the prefecture. Lock state and mode are
    ''' left as they are.
    ''' </summary>
    Private Sub ue_setData()
        fp_list.SuspendLayout()
        ' In VB, "" = Nothing is True for strings, so an empty id also leaves the id cell blank.
        If cust_.Customer_id = Nothing Then
            fps_list.Cells(0, 3).Value = Nothing
        Else
            fps_list.Cells(0, 3).Value = cust_.Customer_id.PadLeft(6, "0"c)
        End If
        fps_list.Cells(1, 3).Value = cust_.Customer_name
        fps_list.Cells(1, 8).Value = cust_.keisyo
        fps_list.Cells(2, 3).Value = cust_.Customer_name2
        fps_list.Cells(3, 3).Value = cust_.Customer_zip
        fps_list.Cells(3, 6).Value = cust_.Customer_add1
        fps_list.Cells(4, 3).Value = cust_.Customer_add2
        fps_list.Cells(5, 3).Value = cust_.Customer_add3
        fps_list.Cells(6, 3).Value = cust_.Customer_fax
        fps_list.Cells(6, 6).Value = cust_.Customer_keitai
        fps_list.Cells(0, 6).Value = cust_.Customer_tel
        ' The size is restored only when belvoto.dll provides the size cell.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\belvoto.dll") Then
            fps_list.Cells(6, 8).Value = cmnModule.BlankCheckValue(cust_.yprisize, cmnModule.TypeS.Str).ToString
        End If




        RaiseEvent ChangeKen(CType(fps_list.Cells(3, 6).Value, String))
        fp_list.ResumeLayout(True)
    End Sub
    ''' <summary>
    ''' Copies the cells into cust_ and stamps company, sort number and update time. Fields without
    ''' a cell keep their current values in cust_.
    ''' </summary>
    Private Sub ue_getData()
        cust_.company_cd = ClsGloval.gs_company
        cust_.sort_no = il_row_.ToString
        ' The update time is written as "yyyy/MM/dd HH:mm:ss" text, e.g. "2020/01/05 09:03:00".
        cust_.koshin_dt = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
        ' An empty id cell is still padded, so it becomes "000000".
        cust_.Customer_id = cmnModule.BlankCheckValue(fps_list.Cells(0, 3).Value, cmnModule.TypeS.Str).ToString.PadLeft(6, "0"c)
        cust_.Customer_name = cmnModule.BlankCheckValue(fps_list.Cells(1, 3).Value, cmnModule.TypeS.Str).ToString
        cust_.keisyo = cmnModule.BlankCheckValue(fps_list.Cells(1, 8).Value, cmnModule.TypeS.Str).ToString
        cust_.Customer_name2 = cmnModule.BlankCheckValue(fps_list.Cells(2, 3).Value, cmnModule.TypeS.Str).ToString
        Try
            ' The zip is stored without hyphens: "123-4567" is saved as "1234567".
            cust_.Customer_zip = cmnModule.BlankCheckValue(fps_list.Cells(3, 3).Value, cmnModule.TypeS.Str).ToString.Replace("-", "")
        Catch ex As Exception
            cust_.Customer_zip = ""
        End Try
        cust_.Customer_add1 = cmnModule.BlankCheckValue(fps_list.Cells(3, 6).Value, cmnModule.TypeS.Str).ToString
        cust_.Customer_add2 = cmnModule.BlankCheckValue(fps_list.Cells(4, 3).Value, cmnModule.TypeS.Str).ToString
        cust_.Customer_add3 = cmnModule.BlankCheckValue(fps_list.Cells(5, 3).Value, cmnModule.TypeS.Str).ToString
        cust_.Customer_fax = cmnModule.BlankCheckValue(fps_list.Cells(6, 3).Value, cmnModule.TypeS.Str).ToString
        cust_.Customer_keitai = cmnModule.BlankCheckValue(fps_list.Cells(6, 6).Value, cmnModule.TypeS.Str).ToString
        cust_.Customer_tel = cmnModule.BlankCheckValue(fps_list.Cells(0, 6).Value, cmnModule.TypeS.Str).ToString

        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\belvoto.dll") Then
            cust_.yprisize = cmnModule.BlankCheckValue(fps_list.Cells(6, 8).Value, cmnModule.TypeS.Str).ToString
        End If
    End Sub
    ''' <summary>
    ''' True locks and greys the entry cells, as when a registered customer is shown. False unlocks
    ''' and whitens them for new-customer entry. The name cell stays unlocked whenever evbemex.dll
    ''' is present.
    ''' </summary>
    Private Sub ue_EnableSet(bol As Boolean)
        fps_list.Cells(0, 6).Locked = bol
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\evbemex.dll") Then
            fps_list.Cells(1, 3).Locked = False
        Else
            fps_list.Cells(1, 3).Locked = bol
        End If
        fps_list.Cells(1, 8).Locked = bol
        fps_list.Cells(2, 3).Locked = bol
        fps_list.Cells(3, 3).Locked = bol
        fps_list.Cells(3, 6).Locked = bol
        ' The reverse-zip button (3,7) is locked along with the entry cells, so it cannot be used
        ' while a registered customer is shown.
        fps_list.Cells(3, 7).Locked = bol
        fps_list.Cells(4, 3).Locked = bol
        fps_list.Cells(5, 3).Locked = bol
        fps_list.Cells(6, 3).Locked = bol
        fps_list.Cells(6, 6).Locked = bol

        If bol = True Then
            fps_list.Cells(0, 6).BackColor = Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\evbemex.dll") Then
                fps_list.Cells(1, 3).BackColor = Color.White
            Else
                fps_list.Cells(1, 3).BackColor = Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            End If

            fps_list.Cells(1, 8).BackColor = Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            fps_list.Cells(2, 3).BackColor = Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            fps_list.Cells(3, 3).BackColor = Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            fps_list.Cells(3, 6).BackColor = Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            fps_list.Cells(4, 3).BackColor = Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            fps_list.Cells(5, 3).BackColor = Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            fps_list.Cells(6, 3).BackColor = Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            fps_list.Cells(6, 6).BackColor = Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))


        Else
            fps_list.Cells(0, 6).BackColor = Color.White
            fps_list.Cells(1, 3).BackColor = Color.White
            fps_list.Cells(1, 8).BackColor = Color.White
            fps_list.Cells(2, 3).BackColor = Color.White
            fps_list.Cells(3, 3).BackColor = Color.White
            fps_list.Cells(3, 6).BackColor = Color.White
            fps_list.Cells(4, 3).BackColor = Color.White
            fps_list.Cells(5, 3).BackColor = Color.White
            fps_list.Cells(6, 3).BackColor = Color.White
            fps_list.Cells(6, 6).BackColor = Color.White

        End If

    End Sub
    ''' <summary>
    ''' Clears every customer cell and the cust_ fields that have no cell, resets the dictionary
    ''' picks and their menus, and moves focus back to the first cell. The mode and lock state are
    ''' left to the caller.
    ''' </summary>
    Public Sub ue_new()

        Dim ct2 As New FarPoint.Win.Spread.CellType.TextCellType
        ct2.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.KanaHalf
        ct2.MaxLength = 50
        ' The name cell goes back to plain half-width-kana text, replacing any combo SearchTel
        ' installed.
        fps_list.Cells(1, 3).CellType = ct2

        fps_list.Cells(1, 3).Value = ""
        fps_list.Cells(0, 6).Value = ""
        ' keisyo starts as "001" for a cleared block.
        fps_list.Cells(1, 8).Value = "001"
        fps_list.Cells(2, 3).Value = ""
        fps_list.Cells(3, 3).Value = ""
        fps_list.Cells(3, 6).Value = ""
        fps_list.Cells(4, 3).Value = ""
        fps_list.Cells(5, 3).Value = ""
        fps_list.Cells(6, 3).Value = ""
        fps_list.Cells(6, 6).Value = ""
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\belvoto.dll") Then
            fps_list.Cells(6, 8).Value = ""
        End If
        cust_.Customer_email = ""
        cust_.Customer_kana = ""
        cust_.Customer_tel2 = ""
        If ClsGloval.gs_tyumonsyoentryflg = "bar" Then
            fps_list.SetActiveCell(0, 3)
        Else
            fps_list.SetActiveCell(0, 7)
        End If
        ' The stored indexes would point into old lists, so they are reset along with the menus
        ' that produced them.
        is_ken = ""
        is_town = ""
        is_city = ""
        cm_ken.Items.Clear()
        cm_town.Items.Clear()
        cm_city.Items.Clear()
        RaiseEvent ChangeKen("")
    End Sub

    ''' <summary>
    ''' Shows a record supplied by the caller and makes it cust_. The optional con and tx let a
    ''' caller inside a transaction run the priority lookup on its own connection. Lock state and
    ''' mode are not changed.
    ''' </summary>
    Public Sub ue_Copy(detail As str_buydetail, Optional ByRef con As OleDb.OleDbConnection = Nothing, Optional ByRef tx As OleDb.OleDbTransaction = Nothing)
        fp_list.SuspendLayout()
        ' Without an id only the cells are filled; no lookup is made and the priority tip is left
        ' as it was.
        If detail.Customer_id = Nothing Then
            fps_list.Cells(0, 3).Value = Nothing

            fps_list.Cells(1, 3).Value = detail.Customer_name
            fps_list.Cells(1, 8).Value = detail.keisyo
            fps_list.Cells(2, 3).Value = detail.Customer_name2
            fps_list.Cells(3, 3).Value = detail.Customer_zip
            fps_list.Cells(3, 6).Value = detail.Customer_add1
            fps_list.Cells(4, 3).Value = detail.Customer_add2
            fps_list.Cells(5, 3).Value = detail.Customer_add3
            fps_list.Cells(6, 3).Value = detail.Customer_fax
            fps_list.Cells(6, 6).Value = detail.Customer_keitai
            fps_list.Cells(0, 6).Value = detail.Customer_tel

        Else

            fps_list.Cells(0, 3).Value = detail.Customer_id.PadLeft(6, "0"c)

            fps_list.Cells(1, 3).Value = detail.Customer_name
            fps_list.Cells(1, 8).Value = detail.keisyo
            fps_list.Cells(2, 3).Value = detail.Customer_name2
            fps_list.Cells(3, 3).Value = detail.Customer_zip
            fps_list.Cells(3, 6).Value = detail.Customer_add1
            fps_list.Cells(4, 3).Value = detail.Customer_add2
            fps_list.Cells(5, 3).Value = detail.Customer_add3
            fps_list.Cells(6, 3).Value = detail.Customer_fax
            fps_list.Cells(6, 6).Value = detail.Customer_keitai
            fps_list.Cells(0, 6).Value = detail.Customer_tel
            ' The cells come from detail; the lookup only refreshes the priority tip for that
            ' customer.
            Dim ecom As New cls.Cls_customer
            If con Is Nothing Then
                If ecom.SearchKeyCustomer(detail.Customer_id, ClsGloval.gs_company, Nothing, Nothing) = True Then
                    '優先マップセット
                    ShowBalloonTip(ecom)
                    ecom.Dispose()
                End If
            Else
                If ecom.SearchKeyCustomer(detail.Customer_id, ClsGloval.gs_company, con, tx) = True Then
                    '優先マップセット
                    ShowBalloonTip(ecom)
                    ecom.Dispose()
                End If
            End If

        End If
        ' cust_ is replaced by the caller's record, so fields without cells (email, kana, tel2)
        ' come from detail from now on.
        cust_ = detail
        RaiseEvent ChangeKen(CType(fps_list.Cells(3, 6).Value, String))

        fp_list.ResumeLayout(True)
    End Sub

    ''' <summary>
    ''' Inserts the shown data as a new Customer row in the caller's transaction when the block is
    ''' changed and in new-customer mode. In every other case it returns True without writing. On
    ''' success the block switches to registered-customer mode with the new id shown.
    ''' </summary>
    Private Function ue_insertCustomer(ByRef con As OleDb.OleDbConnection, ByRef tx As OleDb.OleDbTransaction) As Boolean
        If modchangeflg = False Then Return True
        If ib_Newcust_mode Then
            '体験版の制限をかける
            If ClsGloval.gs_taiken = True Then
                Dim ds As New DataSet
                ' The count has no company filter, so rows of every company are counted.
                Dim strSQL As String = "Select Count(*) as kensu From customer"
                If modMSSSql.MySqlSelectTransaction(strSQL, ds, con, tx, True) = False Then Return False
                Dim KenNum As Int64
                If ds.Tables(0).Rows.Count > 0 Then

                    With ds.Tables(0)
                        For Each r As DataRow In .Rows
                            Try
                                KenNum = Convert.ToInt64(r.Item("kensu"))
                            Catch ex As Exception
                                KenNum = 0
                            End Try
                        Next
                    End With

                End If
                If KenNum > 40 Then
                    MessageBox.Show("体験版のため、これ以上登録を行うことができません。")
                    Return False
                End If
            End If
            'データセットして

            Dim com As New cls.Cls_customer
            ' ue_getData runs first so cust_ holds what is on screen before it is copied into com.
            ue_getData()
            com.Cname = cmnModule.BlankCheckValue(cust_.Customer_name, cmnModule.TypeS.Str).ToString
            com.Cname2 = cmnModule.BlankCheckValue(cust_.Customer_name2, cmnModule.TypeS.Str).ToString
            com.Cadd1 = cmnModule.BlankCheckValue(cust_.Customer_add1, cmnModule.TypeS.Str).ToString
            com.Cadd2 = cmnModule.BlankCheckValue(cust_.Customer_add2, cmnModule.TypeS.Str).ToString
            com.Cadd3 = cmnModule.BlankCheckValue(cust_.Customer_add3, cmnModule.TypeS.Str).ToString
            com.Ctel = cmnModule.BlankCheckValue(cust_.Customer_tel, cmnModule.TypeS.Str).ToString
            Try
                com.Czip = cmnModule.BlankCheckValue(cust_.Customer_zip, cmnModule.TypeS.Str).ToString.Replace("-", "")
            Catch ex As Exception
                com.Czip = ""
            End Try
            com.Cfax = cmnModule.BlankCheckValue(cust_.Customer_fax, cmnModule.TypeS.Str).ToString
            com.Ckeitai = cmnModule.BlankCheckValue(cust_.Customer_keitai, cmnModule.TypeS.Str).ToString
            com.Ckeisyo = cmnModule.BlankCheckValue(cust_.keisyo, cmnModule.TypeS.Str).ToString
            ' Kana, memo and tel2 are saved empty, and the three flags get fixed values for every
            ' customer inserted here.
            com.Ckana = ""
            com.Cmemo = ""
            com.Ctel2 = ""
            com.Crecflg = "1"
            com.Cseikyuflg = "0"
            com.Csendflg = "0"
            com.CBun = Nothing
            Dim id As Long

            ' f_get_denno supplies the new customer number inside the same transaction. If it
            ' fails, nothing is inserted and False is returned.
            If calcCommon.f_get_denno("ok", "ok", "お客様番号", id, ClsGloval.gs_company, "2", con, tx) = False Then
                Return False
            Else
                If com.InsertCustomer(id, ClsGloval.gs_company, ClsGloval.gs_inidenpyo, con, tx) = False Then
                    Return False
                Else
                    com.Dispose()
                    ' The new id is stored and shown padded, e.g. 57 as "000057". modchangeflg
                    ' stays True until ue_after_update.
                    cust_.Customer_id = id.ToString
                    fps_list.Cells(0, 3).Value = id.ToString.PadLeft(6, "0"c)
                    fps_list.Cells(0, 3).Locked = False
                    fps_list.Cells(0, 3).BackColor = Color.White
                    Dim ct2 As New FarPoint.Win.Spread.CellType.TextCellType
                    ct2.MaxLength = 15
                    ct2.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllInput
                    fps_list.Cells(0, 6).CellType = ct2
                    ib_Newcust_mode = False
                    ue_EnableSet(True)


                End If
            End If

        End If
        Return True
    End Function
    ''' <summary>
    ''' Validation before saving; it returns False after showing a message and focusing the
    ''' offending cell. A changed new customer needs a name. In every other case an id is required,
    ''' so an unchanged or registered block cannot be saved without a customer.
    ''' </summary>
    Function ue_PreUpdate() As Boolean
        If modchangeflg Then
            If ib_Newcust_mode Then
                'フィールドチェック
                If fps_list.Cells(1, 3).Value Is Nothing Then
                    MessageBox.Show("お客様名が入力されていません。")
                    fps_list.SetActiveCell(1, 3)
                    Return False

                Else
                    If fps_list.Cells(1, 3).Value.ToString = "" Then
                        MessageBox.Show("お客様名が入力されていません。")
                        fps_list.SetActiveCell(1, 3)
                        Return False

                    End If
                End If

            Else
                If fps_list.Cells(0, 3).Value Is Nothing Then
                    MessageBox.Show("お客様が指定されていません。")
                    fps_list.SetActiveCell(0, 3)
                    Return False

                Else
                    If fps_list.Cells(0, 3).Value.ToString = "" Then
                        MessageBox.Show("お客様が指定されていません。")
                        fps_list.SetActiveCell(0, 3)
                        Return False

                    End If
                End If


            End If
        Else
            If fps_list.Cells(0, 3).Value Is Nothing Then
                MessageBox.Show("お客様が指定されていません。")
                fps_list.SetActiveCell(0, 3)
                Return False

            Else
                If fps_list.Cells(0, 3).Value.ToString = "" Then
                    MessageBox.Show("お客様が指定されていません。")
                    fps_list.SetActiveCell(0, 3)
                    Return False

                End If
            End If


        End If
        Return True
    End Function

    ''' <summary>
    ''' Save step run inside the caller's transaction; the caller is expected to have passed
    ''' ue_PreUpdate first.
    ''' </summary>
    Public Function ue_update(ByRef con As OleDb.OleDbConnection, ByRef tx As OleDb.OleDbTransaction) As Boolean

        If Not ue_insertCustomer(con, tx) Then Return False
        Return True
    End Function
    ''' <summary>
    ''' Called after a successful save so the next ue_update skips the insert until another edit.
    ''' </summary>
    Sub ue_after_update()
        modchangeflg = False
    End Sub

    ''' <summary>
    ''' Menu text is "label : number", so index 2 of the split is the number copied into the phone
    ''' cell.
    ''' </summary>
    Private Sub ToolStripTel_Click(sender As Object, e As EventArgs)
        fps_list.Cells(0, 6).Value = CType(sender, ToolStripMenuItem).Text.Split(" ")(2)

        RaiseEvent ib_Change()
        modchangeflg = True
    End Sub

    Private Sub ToolStripKazoku_Click(sender As Object, e As EventArgs)
        ' The item text before the first space is the six-digit id, which then loads that family
        ' member.
        fps_list.Cells(0, 3).Value = CType(sender, ToolStripMenuItem).Text.Split(" ")(0)
        Ue_QueryCust(Convert.ToInt64(fps_list.Cells(0, 3).Value))

    End Sub
    ''' <summary>
    ''' is_ken, is_city and is_town hold the index of the last dictionary pick as text, used to
    ''' index m_KenList, m_CityList and m_TownList. "" means nothing was picked.
    ''' </summary>
    Dim is_ken As String = ""
    Dim is_city As String = ""
    Dim is_town As String = ""
    ''' <summary>
    ''' Prefecture name at the time of the dictionary pick; F4 on the city cell compares the
    ''' prefecture cell with it.
    ''' </summary>
    Dim mae_ken As String = ""
    ''' <summary>
    ''' Picking another entry in the name combo applies the matching TelData column to the name2,
    ''' address and phone cells.
    ''' </summary>
    Private Sub fp_list_ComboSelChange(sender As Object, e As EditorNotifyEventArgs) Handles fp_list.ComboSelChange
        Select Case e.Row
            Case 1
                Select Case e.Column
                    Case 3
                        ' SelectedIndex is -1 when nothing is selected; otherwise it is the
                        ' TelData column, e.g. index 2 applies the third dictionary hit.
                        Dim mysel As Integer = CType(CType(fp_list.EditingControl, FarPoint.Win.FpCombo).SelectedIndex, Integer)
                        If mysel < 0 Then Exit Sub
                        fps_list.Cells(2, 3).Value = TelData(1, mysel)
                        fps_list.Cells(3, 3).Value = TelData(2, mysel)
                        fps_list.Cells(3, 6).Value = TelData(3, mysel)
                        fps_list.Cells(4, 3).Value = TelData(4, mysel)
                        fps_list.Cells(5, 3).Value = TelData(5, mysel)
                        Try
                            If BlankCheckValue(fps_list.Cells(0, 6).Value, TypeS.Str).ToString.IndexOf("-") < 0 Then

                                ' As in SearchTel, the dictionary number replaces the phone only
                                ' when the typed value has no hyphen.
                                fps_list.Cells(0, 6).Value = TelData(0, mysel)
                            End If
                        Catch ex As Exception

                        End Try


                        fps_list.Cells(6, 6).Value = ""
                        fps_list.Cells(6, 3).Value = ""
                        RaiseEvent ChangeKen(fps_list.Cells(3, 6).Value.ToString)

                        RaiseEvent ib_Change()
                        modchangeflg = True
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Leaving edit mode lets the host scroll with the wheel instead of the editor taking it, and
    ''' the delta is passed on through Wheel.
    ''' </summary>
    Private Sub fp_list_MouseWheel(sender As Object, e As MouseEventArgs) Handles fp_list.MouseWheel

        fp_list.EditMode = False
        fp_list.EditModePermanent = False
        RaiseEvent Wheel(e.Delta)
    End Sub
    ''' <summary>
    ''' Tip settings shared by fp_list_ButtonClicked, which shows the tip, and ShowBalloonTip, which
    ''' fills it.
    ''' </summary>
    Private myTipInfo As New GrapeCity.Win.Components.BalloonTipInformation
    Private enterFlg As Boolean = False
    ''' <summary>
    ''' Compared with the committed cell value in fp_list_EditModeOff and with the last-digits cell
    ''' in fp_list_KeyDown.
    ''' </summary>
    Private maevalue As String
    ''' <summary>
    ''' A customer with a priority gets a coloured button on the caption cell, whose click shows the
    ''' priority name and comment. Without a priority the caption goes back to plain text.
    ''' </summary>
    Private Sub ShowBalloonTip(cust As cls.Cls_customer)
        ' Clears any tip attached to the sheet itself, so only the button click shows the
        ' priority.
        GcBalloonTip1.SetBalloonTipInformation(fp_list, "")
        If cust.Cpriority <> "" Then
            Dim ButtonCellType As New FarPoint.Win.Spread.CellType.ButtonCellType
            ButtonCellType.ShadowSize = 3
            ButtonCellType.TextOrientation = FarPoint.Win.TextOrientation.TextTopDown
            ButtonCellType.TextColor = Color.Navy
            ButtonCellType.Text = "届　け　先"
            myTipInfo.Caption = cust.Cpriority_name
            myTipInfo.Text = cust.Cpriority_comment

            If cust.Cpriority_colorcd <> "" Then
                Try
                    ' Cpriority_colorcd is read as an HTML colour such as "#FFC0C0". A value
                    ' FromHtml rejects throws and is ignored, so the tip and button keep their
                    ' previous colours.
                    myTipInfo.BackColor = System.Drawing.ColorTranslator.FromHtml(cust.Cpriority_colorcd)
                    ButtonCellType.ButtonColor = System.Drawing.ColorTranslator.FromHtml(cust.Cpriority_colorcd)

                Catch ex As Exception

                End Try


            Else
                myTipInfo.BackColor = System.Drawing.SystemColors.Info
                ButtonCellType.ButtonColor = SystemColors.Control
            End If

            ' Unlocking the button cell lets its click reach fp_list_ButtonClicked at (0,0).
            fps_list.Cells(0, 0).CellType = ButtonCellType
            fps_list.Cells(0, 0).Locked = False


        Else
            ResetBalloonTip()

        End If

    End Sub
    ''' <summary>
    ''' Makes the caption cell locked, vertical text again, so it can no longer be clicked.
    ''' </summary>
    Private Sub ResetBalloonTip()
        Dim ButtonCellType1 As New FarPoint.Win.Spread.CellType.TextCellType
        ButtonCellType1.TextOrientation = FarPoint.Win.TextOrientation.TextTopDown
        fps_list.Cells(0, 0).Value = "届　け　先"
        fps_list.Cells(0, 0).CellType = ButtonCellType1
        fps_list.Cells(0, 0).Locked = True
    End Sub
    ''' <summary>
    ''' Doubles single quotes for use inside quoted SQL literals: "O'Neil" becomes "O''Neil".
    ''' Nothing becomes "".
    ''' </summary>
    Private Function EscapeSql(value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function
    ''' <summary>
    ''' Address dictionary; each Get_ method opens it and closes it before returning.
    ''' </summary>
    Dim m_ZipObj As New GallaNo.DBEZip.ZipDB
    ''' <summary>
    ''' Starting sizes only; each successful search redimensions the array to its hit count,
    ''' discarding the previous list.
    ''' </summary>
    Dim m_KenList(2, 100) As String
    Dim m_CityList(2, 2000) As String
    Dim m_TownList(4, 2000) As String
    Public m_TelNo As String = ""

    ''' <summary>
    ''' Lists the prefectures the dictionary finds for the phone digits and fills cm_ken with one
    ''' item per hit. It also sets m_TelNo for the city and town searches.
    ''' </summary>
    Private Sub Get_kenzip(ByRef p_Option As Short)
        '県名一覧
        Dim i As Int32  'ループカウンター
        Dim j As Int32
        '郵便局番辞書オープン＆ライセンスチェック
        Select Case m_ZipObj.Open
            Case GallaNo.DBEZip.TdbOpenStatus.KeyOrSerialError
                MsgBox("郵番局番辞書／ライセンスがみつかりません", MsgBoxStyle.Critical)

            Case GallaNo.DBEZip.TdbOpenStatus.OpenError
                MsgBox("郵番局番辞書がオープンできません", MsgBoxStyle.Critical)
        End Select

        Dim s_Ken As String = ""    '県番号文字列
        Dim s_KenName As String = ""    '県名
        Dim s_KenKana As String = ""    '県名カナ
        m_TelNo = ""

        ' Keeps only digit characters of the phone cell: "03-1234-5678" gives "0312345678".
        For j = 1 To Len((BlankCheckValue(fps_list.Cells(0, 6).Value, TypeS.Str).ToString())) Step 1
            If IsNumeric(Mid(BlankCheckValue(fps_list.Cells(0, 6).Value, TypeS.Str).ToString(), j, 1)) Then
                m_TelNo += Mid(BlankCheckValue(fps_list.Cells(0, 6).Value, TypeS.Str).ToString(), j, 1)
            End If
        Next
        ' m_TelNo ends as the digits of the phone cell. Get_City and Get_Town reuse it, so this
        ' method must have run before them.
        m_TelNo = Trim(m_TelNo)
        ' k is the number of prefectures found; with none, m_KenList and cm_ken are left as they
        ' were.
        Dim k As Integer = m_ZipObj.FindKen(m_TelNo, True, p_Option) '県サーチ
        If k > 0 Then
            ReDim m_KenList(2, k - 1)
            Dim menulist(k - 1) As ToolStripMenuItem
            For i = 0 To k - 1
                m_ZipObj.KenGetInfo(i, s_Ken, s_KenName, s_KenKana)
                m_KenList(0, i) = s_Ken
                m_KenList(1, i) = s_KenName
                m_KenList(2, i) = s_KenKana
                Dim item1 As New ToolStripMenuItem
                ' The index is padded to two digits, e.g. 3 gives "03 : name". ToolStripken_Click
                ' converts "03" back to index 3 in m_KenList.
                item1.Text = i.ToString.PadLeft(2, "0") & " : " & s_KenName
                AddHandler item1.Click, AddressOf ToolStripken_Click
                menulist(i) = item1
            Next
            cm_ken.Items.AddRange(menulist)

        End If

        m_ZipObj.Close()
    End Sub
    ''' <summary>
    ''' Lists the cities for the given prefecture key and the phone digits in m_TelNo, filling
    ''' m_CityList and cm_city in the same "NN : name" form.
    ''' </summary>
    Private Sub Get_City(ByRef p_Ken As String, ByRef p_Option As Short)
        '区・市名リスト
        Dim i As Int32  'ループカウンター
        Dim j As Int32
        '郵便局番辞書オープン＆ライセンスチェック
        Select Case m_ZipObj.Open
            Case GallaNo.DBEZip.TdbOpenStatus.KeyOrSerialError
                MsgBox("郵番局番辞書／ライセンスがみつかりません", MsgBoxStyle.Critical)

            Case GallaNo.DBEZip.TdbOpenStatus.OpenError
                MsgBox("郵番局番辞書がオープンできません", MsgBoxStyle.Critical)
        End Select

        Dim s_CityCd As String = ""
        Dim s_CityName As String = ""
        Dim s_CityKana As String = ""
        Dim k As Integer = m_ZipObj.FindCity(m_TelNo, True, p_Ken, p_Option)
        If k > 0 Then
            ReDim m_CityList(2, k - 1)
            Dim menulist(k - 1) As ToolStripMenuItem
            For i = 0 To k - 1
                m_ZipObj.CityGetInfo(i, s_CityCd, s_CityName, s_CityKana)
                m_CityList(0, i) = s_CityCd
                m_CityList(1, i) = s_CityName
                m_CityList(2, i) = s_CityKana
                Dim item1 As New ToolStripMenuItem
                item1.Text = i.ToString.PadLeft(2, "0") & " : " & s_CityName
                AddHandler item1.Click, AddressOf ToolStripcity_Click
                menulist(i) = item1
            Next
            cm_city.Items.AddRange(menulist)
        End If

        m_ZipObj.Close()
    End Sub

    ''' <summary>
    ''' Lists towns for the city code passed in p_Ken, which Get_City stored in m_CityList, and
    ''' fills m_TownList with zip, name, city, prefecture and town codes.
    ''' </summary>
    Private Sub Get_Town(ByRef p_Ken As String, ByRef p_Option As Short)
        '町リスト
        Dim i As Int32  'ループカウンター
        Dim j As Int32
        '郵便局番辞書オープン＆ライセンスチェック
        Select Case m_ZipObj.Open
            Case GallaNo.DBEZip.TdbOpenStatus.KeyOrSerialError
                MsgBox("郵番局番辞書／ライセンスがみつかりません", MsgBoxStyle.Critical)

            Case GallaNo.DBEZip.TdbOpenStatus.OpenError
                MsgBox("郵番局番辞書がオープンできません", MsgBoxStyle.Critical)
        End Select

        Dim s_ZipCd As String = ""       '郵便番号(７桁)
        Dim s_KenCd As String = ""      '県番号文字列
        Dim s_CityCd As String = ""      '市・区番号文字列
        Dim s_TownCd As String = ""      '町番号文字列
        Dim s_TownName As String = ""    '町名
        Dim s_moji As String = ""
        Dim k As Integer = m_ZipObj.FindTown(m_TelNo, True, p_Ken, p_Option)
        If k > 0 Then
            ReDim m_TownList(4, k - 1)
            Dim menulist As New List(Of ToolStripMenuItem)
            For i = 0 To k - 1
                m_ZipObj.TownGetInfo(i, s_ZipCd, s_TownName, s_KenCd, s_CityCd, s_TownCd)
                m_TownList(0, i) = s_ZipCd
                s_moji = s_ZipCd.PadRight(7, " "c)
                m_TownList(1, i) = s_TownName
                m_TownList(2, i) = s_CityCd
                m_TownList(3, i) = s_KenCd
                m_TownList(4, i) = s_TownCd
                ' Only towns containing the text already in the town cell get a menu item; an
                ' empty cell gives "**", which matches every town. Items keep the original index
                ' i, so a click still finds the right m_TownList column when some towns are left
                ' out.
                If (s_TownName Like "*" & BlankCheckValue(fps_list.Cells(5, 3).Value, TypeS.Str).ToString & "*") Then
                    Dim item1 As New ToolStripMenuItem
                    item1.Text = i.ToString.PadLeft(2, "0") & " : " & s_TownName
                    AddHandler item1.Click, AddressOf ToolStriptown_Click
                    menulist.Add(item1)
                End If
            Next
            If menulist.Count > 0 Then
                cm_town.Items.AddRange(menulist.ToArray)

            End If
        End If
        m_ZipObj.Close()
    End Sub

    ''' <summary>
    ''' Enter closes the prefecture menu and moves to the city cell.
    ''' </summary>
    Private Sub cm_ken_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cm_ken.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            cm_ken.Hide()
            fps_list.SetActiveCell(4, 3)
        End If
    End Sub

    ''' <summary>
    ''' Applies a prefecture picked from cm_ken. The index and name come from the "NN : name" text.
    ''' </summary>
    Private Sub ToolStripken_Click(sender As Object, e As EventArgs)
        If CType(sender, ToolStripMenuItem).Text.Split(" ")(0) = "" Then Exit Sub

        is_ken = CType(sender, ToolStripMenuItem).Text.Split(" ")(0)
        fps_list.Cells(3, 6).Value = CType(sender, ToolStripMenuItem).Text.Split(" ")(2)
        mae_ken = BlankCheckValue(fps_list.Cells(3, 6).Value, TypeS.Str).ToString

        ' A new prefecture makes earlier city and town picks meaningless, so both are reset.
        is_city = ""
        is_town = ""
        RaiseEvent ChangeKen(fps_list.Cells(3, 6).Value.ToString)

        RaiseEvent ib_Change()
        modchangeflg = True
    End Sub
    ''' <summary>
    ''' Enter closes the city menu and moves to the town cell.
    ''' </summary>
    Private Sub cm_city_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cm_city.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            cm_city.Hide()
            fps_list.SetActiveCell(5, 3)
        End If
    End Sub

    ''' <summary>
    ''' Applies a picked city. The index kept in is_city is what the town search later reads from
    ''' m_CityList.
    ''' </summary>
    Private Sub ToolStripcity_Click(sender As Object, e As EventArgs)
        If CType(sender, ToolStripMenuItem).Text.Split(" ")(0) = "" Then Exit Sub

        is_city = CType(sender, ToolStripMenuItem).Text.Split(" ")(0)
        fps_list.Cells(4, 3).Value = CType(sender, ToolStripMenuItem).Text.Split(" ")(2)

        is_town = ""

        RaiseEvent ib_Change()
        modchangeflg = True
    End Sub
    Private Sub cm_town_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cm_town.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            cm_town.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Applies a picked town: the name from the menu text and the zip from m_TownList at the same
    ''' index, e.g. item "04 : name" reads column 4.
    ''' </summary>
    Private Sub ToolStriptown_Click(sender As Object, e As EventArgs)
        If CType(sender, ToolStripMenuItem).Text.Split(" ")(0) = "" Then Exit Sub

        is_town = CType(sender, ToolStripMenuItem).Text.Split(" ")(0)

        If is_town <> "" Then
            If Trim(m_TownList(0, CType(is_town, Integer))) = "" Then
                fps_list.Cells(5, 3).Value = CType(sender, ToolStripMenuItem).Text.Split(" ")(2)

                fps_list.Cells(3, 3).Value = Trim(m_TownList(0, CType(is_town, Integer)))
                RaiseEvent ib_Change()
                modchangeflg = True
            Else

                fps_list.Cells(5, 3).Value = CType(sender, ToolStripMenuItem).Text.Split(" ")(2)
                fps_list.Cells(3, 3).Value = Trim(m_TownList(0, CType(is_town, Integer)))

                RaiseEvent ib_Change()
                modchangeflg = True
            End If

        End If
    End Sub
End Class
