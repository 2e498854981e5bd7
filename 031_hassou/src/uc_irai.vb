' Shows one requester customer in a FarPoint spread grid and keeps it in step with the customer
' table, the ZIP table and the phone and postal dictionaries. The grid cells are the data: number
' (0,2), phone (0,5), trailing-digit search (0,6), name (1,2), honorific (1,7), name2 (2,2), zip
' (3,2), prefecture (4,2), city (3,5), town (4,5), fax (5,2), mobile (5,5), note (6,2) and caution
' box (6,7). Committed edits, F4, buttons and menu clicks run lookups that refill those cells, and
' each such change raises ib_Change and sets modchangeflg. ib_Newcust_mode switches between
' picking an existing customer (number cell open, details locked) and entering a new one (number
' locked, details open). Saving runs in a fixed order: ue_PreUpdate validates, ue_update inserts a
' new customer inside the caller's transaction, and ue_after_update clears the change flag.
Imports cmn.modMSSSql
Imports cmn.cmnModule
Imports GallaNo.TalsaNex
Imports cls
Imports cls.Cls_Main
Imports cls.Cls_Constraint
Imports kihon.EnumCustomerKbn
Imports kihon.EnumParentFrm
Imports kihon.EnumRowStatus
Imports kihon
Imports GrapeCity.Win.Editors
Imports PremiumCmnForm

Public Class uc_irai

    ''' <summary>
    ''' Each handler that raises this also sets modchangeflg, so the host form can treat it as "the
    ''' requester has unsaved changes".
    ''' </summary>
    Public Event ib_Change()
    ''' <summary>
    ''' Iraiid is Nothing while no customer number exists, for example in new-customer mode or after
    ''' a copy; otherwise it carries the number shown in (0,2).
    ''' </summary>
    Public Event IraiChange(Iraiid As String, IraiName As String)
    ''' <summary>
    ''' Raised only from ue_insertCustomer, after a new customer number has been assigned and
    ''' written to cust_.Customer_id.
    ''' </summary>
    Public Event SeikyuCDSet(Iraiid As String)
    ''' <summary>
    ''' Raised when Enter is pressed on the caution cell (6,7), the last stop of the Enter walk in
    ''' both modes.
    ''' </summary>
    Public Event NextFocus()
    Public Event SpreadFocus()

    ''' <summary>
    ''' Dictionary hits from SearchTel: row 0 phone, 1 name2, 2 zip, 3 prefecture, 4 city, 5 town.
    ''' The column index equals the item index in the name combo, which fp_list_ComboSelChange
    ''' relies on.
    ''' </summary>
    Private TelData As String(,)
    '-----ADD START 20181122---------------------------------------------------------
    Private m_TelDB As New TelDB
    '------------------------------------------------------------------------------
    Dim cust_ As New str_buy
    ''' <summary>
    ''' False: an existing customer is picked by number, and the phone and address cells are locked.
    ''' True: a new customer is typed in, the number cell is locked, and ue_insertCustomer creates
    ''' the record on save.
    ''' </summary>
    Public ib_Newcust_mode As Boolean = False
    ''' <summary>
    ''' Passed on to the customer lookup form only when it is nonzero.
    ''' </summary>
    Public il_iraiid As Long
    ''' <summary>
    ''' Set by every change path and cleared only by ue_after_update. While it is False,
    ''' ue_PreUpdate skips validation and ue_insertCustomer writes nothing.
    ''' </summary>
    Dim modchangeflg As Boolean = False
    ''' <summary>
    ''' 依頼人名セット・ゲット
    ''' </summary>
    ''' <value>依頼人名</value>
    ''' <returns>依頼人名</returns>
    ''' <remarks>他クラス呼出し用</remarks>
    Public Property getIraiName As String
        Get
            ' The getter writes "" into an empty name cell so that ToString cannot fail on
            ' Nothing; reading the name therefore also changes the cell.
            If fps_list.Cells(1, 2).Value = Nothing Then fps_list.Cells(1, 2).Value = ""
            Return fps_list.Cells(1, 2).Value.ToString
        End Get
        Set(ByVal value As String)
            fps_list.Cells(1, 2).Value = value
        End Set
    End Property

    ''' <summary>
    ''' お客様データセット・ゲット
    ''' </summary>
    ''' <value>お客様データ</value>
    ''' <returns>お客様データ</returns>
    ''' <remarks>他クラス呼出し用</remarks>
    Public Property CustData As str_buy
        Get
            ' Each read rebuilds cust_ from the grid, so the returned structure always carries the
            ' current company code and a fresh koshin_dt time stamp.
            ue_getData()
            Return cust_
        End Get
        Set(value As str_buy)
            ' Unlike ue_Copy, the setter neither raises ib_Change nor sets modchangeflg, so
            ' loading data this way does not count as an unsaved change.
            cust_ = value
            ue_setData()
        End Set
    End Property

    Public ib_current As Boolean = False
    Private myTipInfo As New GrapeCity.Win.Components.BalloonTipInformation
    Private enterFlg As Boolean = False
    ''' <summary>
    ''' Holds an earlier cell value. fp_list_EditModeOff compares it with the committed value so
    ''' that a lookup runs only when the value really changed.
    ''' </summary>
    Private maevalue As String
    ''' <summary>
    ''' カレントアイテム
    ''' </summary>
    ''' <value>True:対象 False:非対象</value>
    ''' <returns>True:対象 False:非対象</returns>
    ''' <remarks></remarks>
    Public Property Current As Boolean
        Get
            Return ib_current
        End Get
        Set(ByVal value As Boolean)
            ib_current = value
            ' The current control gets a yellow label cell and a grid that stays in edit mode;
            ' leaving that state restores white and normal editing.
            If value = True Then
                Me.fps_list.Cells(0, 0).BackColor = Color.FromArgb(255, 255, 128)
                Me.fp_list.EditModePermanent = True
            Else
                Me.fps_list.Cells(0, 0).BackColor = Color.White
                Me.fp_list.EditModePermanent = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' ズームイン
    ''' </summary>
    ''' <remarks>大</remarks>
    Public Sub ZoomIn()
        ' Each zoom method sets the grid zoom factor and a control size that fits it (1.5 with
        ' 700x234, 1 with 465x154, 0.55 with 275x234), then forces a layout pass and repaint.
        Me.ResumeLayout(False)
        Me.fp_list.ZoomFactor = 1.5
        Me.Size = New Size(700, 234)
        Me.ResumeLayout(True)
        Me.Update()
    End Sub

    ''' <summary>
    ''' ズームリセット
    ''' </summary>
    ''' <remarks>標準</remarks>
    Public Sub ZoomReset()
        Me.ResumeLayout(False)
        Me.fp_list.ZoomFactor = 1
        Me.Size = New Size(465, 154)
        Me.ResumeLayout(True)
        Me.Update()
    End Sub

    ''' <summary>
    ''' ズームアウト
    ''' </summary>
    ''' <remarks>小</remarks>
    Public Sub ZoomOut()
        Me.ResumeLayout(False)
        Me.fp_list.ZoomFactor = 0.55
        Me.Size = New Size(275, 234)
        Me.ResumeLayout(True)
        Me.Update()
    End Sub

    ''' <summary>
    ''' EditModeOn is wired here by AddHandler rather than through a Handles clause.
    ''' </summary>
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

        AddHandler fp_list.EditModeOn, AddressOf fp_list_EditModeOn
    End Sub

    ''' <summary>
    ''' Load redirects Enter and F4 to fp_list_KeyDown, picks the first active cell and prepares the
    ''' balloon fonts and timing used by ShowBalloonTip.
    ''' </summary>
    Private Sub uc_todoke_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Must run before any key is handled; otherwise the spread's own Enter and F4 actions
        ' would compete with the custom walk in fp_list_KeyDown.
        EnterKeyOff()

        ''システム設定　注文一覧入力変更
        ''無しの場合
        If ClsGloval.gs_tyumonsyoentryflg = "bar" Then
            ' With the setting "bar" the cursor starts on the customer number cell; with any other
            ' value it starts on the trailing-digit phone search cell. ue_new repeats this choice.
            fps_list.SetActiveCell(0, 2)
        Else
            'あり
            fps_list.SetActiveCell(0, 6)
        End If

        ''バルーン設定
        Dim captionFont As Font = New Font("ＭＳ ゴシック", 12, FontStyle.Bold)
        Dim textFont As Font = New Font("ＭＳ ゴシック", 12)
        myTipInfo.Delay = 5000
        myTipInfo.MaxWidth = 250
        myTipInfo.CaptionFont = captionFont
        myTipInfo.TextFont = textFont
        myTipInfo.AutoClose = True

        ' When evbemex.dll is next to the executable, the name cell is unlocked and white from the
        ' start. ue_EnableSet keeps it that way in both modes.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\evbemex.dll") = True Then
            fps_list.Cells(1, 2).BackColor = Color.White
            fps_list.Cells(1, 2).Locked = False
        End If

    End Sub

    ''' <summary>
    ''' Any direct edit in the grid counts as a change; lookups that set cell values in code raise
    ''' the same event themselves.
    ''' </summary>
    Private Sub fp_list_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles fp_list.Change
        RaiseEvent ib_Change()
        modchangeflg = True
    End Sub
    'Enterキーでアクティブセルを移動
    Private Sub fp_list_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles fp_list.KeyDown

        ' Enter moves the cursor along a fixed path that depends on the mode, and F4 opens postal
        ' dictionary menus for the prefecture, city and town cells. Other keys are left to the
        ' spread.
        Select Case e.KeyData
            Case Keys.Enter
                ' Ending edit mode first commits the typed value, so the lookup tied to the cell
                ' finishes before the cursor moves on.
                fp_list.EditMode = False

                Dim rw As Integer = fps_list.ActiveRowIndex
                Dim cl As Integer = fps_list.ActiveColumnIndex
                '副送人とは移動順がうわう

                If ib_Newcust_mode = False Then
                    ' Existing-customer mode only walks row 0 and then the note row. From (0,2)
                    ' the walk steps to (0,3) and (0,4), which are buttons, and to (0,5), which is
                    ' locked, so the skip below lands on (0,6). The next Enter jumps to the note
                    ' (6,2), then the caution box (6,7), and Enter there raises NextFocus.
                    With fp_list.ActiveSheet
                        Select Case .ActiveRowIndex
                            Case 0
                                Select Case .ActiveColumnIndex
                                    Case 6
                                        rw = 6
                                        cl = 2
                                    Case Else
                                        cl = cl + 1
                                End Select
                            Case 6
                                Select Case .ActiveColumnIndex
                                    Case 2
                                        cl = 7
                                    Case 7
                                        RaiseEvent NextFocus()
                                End Select
                        End Select

                    End With

                Else
                    ' New-customer mode walks every input cell: phone (0,5), search (0,6), name
                    ' (1,2), honorific (1,7), name2 (2,2), zip (3,2), prefecture (4,2), city
                    ' (3,5), town (4,5), fax (5,2), mobile (5,5), note (6,2), caution (6,7). Any
                    ' other row-0 cell jumps to (0,6).
                    With fp_list.ActiveSheet
                        Select Case .ActiveRowIndex
                            Case 0
                                Select Case .ActiveColumnIndex
                                    Case 6
                                        rw = rw + 1
                                        cl = 2
                                    Case Else
                                        cl = 6
                                End Select
                            Case 1
                                Select Case .ActiveColumnIndex
                                    Case 7
                                        rw = rw + 1
                                        cl = 2
                                    Case 2
                                        cl = 7
                                End Select
                            Case 2
                                Select Case .ActiveColumnIndex
                                    Case 2
                                        rw = rw + 1
                                        cl = 2
                                End Select
                            Case 3
                                Select Case .ActiveColumnIndex
                                    Case 5
                                        rw = rw + 1
                                        cl = 5
                                    Case 2
                                        rw = rw + 1
                                        cl = 2
                                    Case Else
                                        cl = cl + 1
                                End Select
                            Case 4
                                Select Case .ActiveColumnIndex
                                    Case 2
                                        ' From the prefecture cell the walk goes back up one row
                                        ' to the city cell (3,5), because city sits above town in
                                        ' column 5.
                                        rw = rw - 1
                                        cl = 5
                                    Case 3
                                        rw = rw + 1
                                        cl = 3
                                    Case 5
                                        rw = rw + 1
                                        cl = 2
                                End Select
                            Case 5
                                Select Case .ActiveColumnIndex
                                    Case 2
                                        cl = 5
                                    Case 5
                                        rw = rw + 1
                                        cl = 2
                                End Select
                            Case 6
                                Select Case .ActiveColumnIndex
                                    Case 2
                                        cl = 7
                                    Case 7
                                        RaiseEvent NextFocus()
                                End Select
                        End Select
                    End With

                End If

                ' After moving, a locked cell or a button cell is skipped by handling the same key
                ' again. A cell the walk does not move from is left as it is.
                Dim moved As Boolean = (rw <> fps_list.ActiveRowIndex OrElse cl <> fps_list.ActiveColumnIndex)
                ' The target cell is made active before it is tested, so the recursive call below
                ' starts from that cell and applies the same table again.
                fps_list.SetActiveCell(rw, cl)

                ' A cell with no editor is skipped only when it is locked. A cell with an editor
                ' is also skipped when it is a button, so the Enter walk never stops on the row-0
                ' buttons.
                If fps_list.Cells(rw, cl).Editor Is Nothing Then
                    If moved AndAlso fps_list.Cells(rw, cl).Locked = True Then
                        fp_list_KeyDown(sender, e)
                    End If
                Else
                    If moved AndAlso (fps_list.Cells(rw, cl).Locked = True Or fps_list.Cells(rw, cl).Editor.ToString = "ButtonCellType") Then
                        fp_list_KeyDown(sender, e)
                    End If
                End If

            ' F4 is matched as a bare key; any modifier makes KeyData differ from Keys.F4, and the
            ' key falls through.
            Case Keys.F4 '市
                With fp_list.ActiveSheet
                    Select Case .ActiveRowIndex
                        Case 3
                            Select Case .ActiveColumnIndex
                                Case 5
                                    Select Case e.KeyData
                                        Case Keys.F4
                                            ''郵政サーチ　電話番号
                                            If BlankCheckValue(fps_list.Cells(0, 5).Value).ToString <> "" And _
                                            BlankCheckValue(fps_list.Cells(3, 2).Value).ToString = "" And _
                                            BlankCheckValue(fps_list.Cells(4, 2).Value).ToString <> "" Then

                                                cm_city.Items.Clear()
                                                ' The city menu needs a prefecture picked from the
                                                ' F4 menu (is_ken is its menu index) and a
                                                ' prefecture cell that still matches the picked text
                                                ' in mae_ken. Typing another prefecture by hand
                                                ' disables the city menu.
                                                If is_ken <> "" And mae_ken = BlankCheckValue(fps_list.Cells(4, 2).Value).ToString Then
                                                    ' Takes the first two characters of the stored code
                                                    ' for the picked prefecture entry. CInt drops a
                                                    ' leading zero, so "05" reaches Get_City as "5".
                                                    Dim str As String = CInt(Mid(m_KenList(0, is_ken), 1, 2))
                                                    Get_City(str, 1)

                                                    ' The menu opens directly below the city cell, at
                                                    ' the bottom left corner of its rectangle.
                                                    Dim rc As Rectangle = fp_list.GetCellRectangle(0, 0, 3, 5)
                                                    cm_city.Show(fp_list, New Point(rc.X, rc.Bottom))
                                                End If
                                            End If
                                    End Select
                            End Select

                        Case 4
                            Select Case .ActiveColumnIndex
                                Case 2 '4-2 県
                                    Select Case e.KeyCode
                                        Case Keys.F4 : ''郵政サーチ　電話番号
                                            ' The prefecture menu is built from the phone number
                                            ' alone, so a phone number is required, and the zip
                                            ' must be empty because a zip lookup fills the address
                                            ' in another way.
                                            If BlankCheckValue(fps_list.Cells(0, 5).Value).ToString <> "" And _
                                            BlankCheckValue(fps_list.Cells(3, 2).Value).ToString = "" Then
                                                Dim rc As Rectangle
                                                cm_ken.Items.Clear()
                                                '郵政サーチ　電話番号
                                                Get_ken(1)
                                                '県の項目だけ
                                                If m_KenList.GetLength(1) = 1 Then
                                                    If cm_ken.Items.Count > 0 Then
                                                        ' Menu text is "NN : name", so Split(" ") gives the
                                                        ' index at 0 and the name at 2. For example "03 :
                                                        ' name" sets is_ken to "03".
                                                        If cm_ken.Items.Item(0).Text.Split(" ")(0) <> "" Then
                                                            is_ken = cm_ken.Items.Item(0).Text.Split(" ")(0)
                                                            fps_list.Cells(4, 2).Value = cm_ken.Items.Item(0).Text.Split(" ")(2)
                                                            mae_ken = BlankCheckValue(fps_list.Cells(4, 2).Value).ToString
                                                            RaiseEvent ib_Change()
                                                            modchangeflg = True
                                                        End If
                                                    End If
                                                Else
                                                    rc = fp_list.GetCellRectangle(0, 0, 4, 2)
                                                    cm_ken.Show(fp_list, New Point(rc.X, rc.Bottom))
                                                End If
                                            End If
                                    End Select

                                Case 5
                                    Select Case e.KeyCode
                                        Case Keys.F4 : ''郵政サーチ
                                            ' While no town has been picked from the menu, F4
                                            ' builds the town menu from the picked city. After a
                                            ' town was picked, F4 opens the zip lookup form with
                                            ' the current address instead.
                                            If is_town = "" Then
                                                ''郵政サーチ　電話番号
                                                If BlankCheckValue(fps_list.Cells(0, 5).Value).ToString <> "" And _
                                                BlankCheckValue(fps_list.Cells(3, 2).Value).ToString = "" And _
                                                BlankCheckValue(fps_list.Cells(4, 2).Value).ToString <> "" And _
                                                BlankCheckValue(fps_list.Cells(3, 5).Value).ToString <> "" And _
                                                is_city <> "" Then

                                                    cm_town.Items.Clear()
                                                    Dim str As String
                                                    ' is_city is the two-digit menu index of the picked
                                                    ' city; its column in m_CityList holds the code
                                                    ' passed on to Get_Town.
                                                    str = CStr(m_CityList(0, CInt(is_city)))
                                                    Get_Town(str, 1)
                                                    ' A single town fills the town cell and the zip at
                                                    ' once. Several open the menu, where
                                                    ' ToolStriptown_Click completes the choice later.
                                                    If m_TownList.GetLength(1) = 1 Then
                                                        If cm_town.Items.Count > 0 Then
                                                            fps_list.Cells(4, 5).Value = cm_town.Items.Item(0).Text.Split(" ")(2)
                                                            fps_list.Cells(3, 2).Value = Trim(m_TownList(0, 0))
                                                            RaiseEvent ib_Change()
                                                            modchangeflg = True
                                                        End If
                                                    ElseIf m_TownList.GetLength(1) > 1 Then
                                                        Dim rc As Rectangle = fp_list.GetCellRectangle(0, 0, 4, 5)
                                                        cm_town.Show(fp_list, New Point(rc.X, rc.Bottom))
                                                    End If
                                                End If
                                            Else
                                                If BlankCheckValue(fps_list.Cells(0, 5).Value).ToString <> "" And _
                                                BlankCheckValue(fps_list.Cells(3, 2).Value).ToString = "" And _
                                                BlankCheckValue(fps_list.Cells(4, 2).Value).ToString <> "" And _
                                                BlankCheckValue(fps_list.Cells(3, 5).Value).ToString <> "" Then

                                                    ' The form opens without blocking; its choice comes
                                                    ' back later through SelectZip, which fills zip,
                                                    ' prefecture, city and town.
                                                    Dim zipselect As New PremiumCmnForm.frm_lookupzip
                                                    zipselect.SetValue(ClsGloval)

                                                    zipselect.is_zip = fps_list.Cells(3, 2).Value
                                                    zipselect.is_ken = fps_list.Cells(4, 2).Value.ToString

                                                    If fps_list.Cells(3, 5).Value Is Nothing Then
                                                        zipselect.is_add1 = ""
                                                    ElseIf fps_list.Cells(3, 5).Value.ToString = "" Then
                                                        zipselect.is_add1 = ""
                                                    Else
                                                        ' City and town are joined into one search string so
                                                        ' the lookup form narrows by both.
                                                        zipselect.is_add1 = BlankCheckValue(fps_list.Cells(3, 5).Value).ToString & _
                                                                            BlankCheckValue(fps_list.Cells(4, 5).Value).ToString
                                                    End If

                                                    AddHandler zipselect.SelectZip, AddressOf SelectZip
                                                    zipselect.Show()

                                                End If
                                            End If

                                    End Select

                            End Select

                    End Select
                End With

        End Select
    End Sub
    ''' <summary>
    ''' Runs after each committed edit and, based on which cell was edited, starts the lookup for
    ''' that cell. The maevalue test prevents a repeated lookup when the value did not change.
    ''' </summary>
    Private Sub fp_list_EditModeOff(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOff

        ' Detaches fp_list_KeyDown from the editing control that is closing. Removing a handler
        ' that is not attached does nothing in VB.
        RemoveHandler Me.fp_list.EditingControl.KeyDown, AddressOf fp_list_KeyDown

        ''****************************************************************
        ''データ変更有無チェック
        ''****************************************************************
        With fp_list.ActiveSheet

            Select Case .ActiveRowIndex
                Case 0
                    Select Case .ActiveColumnIndex
                        Case 2


                            If fps_list.Cells(0, 2).Value Is Nothing Then
                                Exit Sub
                            End If

                            ' Padding happens before the change test. If maevalue is "000042" and
                            ' the user types "42", the padded value matches and the customer is
                            ' not reloaded.
                            fps_list.Cells(0, 2).Value = fps_list.Cells(0, 2).Value.ToString.PadLeft(6, "0")
                            ''データに変更があるかチェック
                            If maevalue = fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value.ToString Then
                                Exit Sub
                            End If
                            Ue_QueryCust(Convert.ToInt64(fps_list.Cells(0, 2).Value))

                        Case 5


                            ''データに変更があるかチェック
                            If maevalue = fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value Then
                                Exit Sub
                            End If
                            ' SearchTel itself returns at once unless new-customer mode is active,
                            ' so this lookup only has an effect while a new customer is being
                            ' entered.
                            SearchTel()

                        Case 6
                            'データに変更の有無チェック
                            If maevalue = fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value Then
                            Else
                                ' The search cell is cleared afterwards whether or not a search
                                ' ran, so it always acts as a one-shot input.
                                Serch4Tel()
                            End If

                            ''2018/03/02 警告を解除
                            fps_list.Cells(0, 6).Value = ""

                    End Select

                Case 1
                    Select Case .ActiveColumnIndex
                        Case 2


                            ' Only a new customer's name is reported to the host; for an existing
                            ' customer the name comes from Ue_QueryCust.
                            If ib_Newcust_mode = True Then
                                ''データに変更があるかチェック
                                If maevalue = fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value Then
                                    Exit Sub
                                End If
                                RaiseEvent IraiChange(Nothing, fps_list.Cells(1, 2).Value)
                            End If


                    End Select

                Case 3
                    Select Case .ActiveColumnIndex
                        Case 2
                            'データに変更の有無チェック
                            If maevalue = fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value Then
                                Exit Sub
                            End If
                            ' A changed zip fills prefecture, city and town from the ZIP table, or
                            ' opens the zip form when several rows match.
                            SearchZip()
                    End Select

                Case 4
                    Select Case .ActiveColumnIndex

                        Case 2
                            'データに変更がなければ
                            If maevalue = fps_list.Cells(.ActiveRowIndex, .ActiveColumnIndex).Value Then
                                Exit Sub
                            End If
                    End Select
            End Select

        End With

    End Sub

    ''' <summary>
    ''' Maps Enter and F4 to no action in the spread's focused input map so that both keys reach
    ''' fp_list_KeyDown unchanged.
    ''' </summary>
    Private Sub EnterKeyOff()

        Dim inkey As New FarPoint.Win.Spread.InputMap

        inkey = fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused)
        inkey.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        inkey.Put(New FarPoint.Win.Spread.Keystroke(Keys.F4, Keys.None), FarPoint.Win.Spread.SpreadActions.None)

    End Sub

    ''' <summary>
    ''' Prefecture hits from Get_ken: row 0 code, 1 name, 2 kana. The column index is the number
    ''' shown in the cm_ken menu; ReDim replaces the initial size as soon as a search finds entries.
    ''' </summary>
    Private m_KenList(2, 100) As String
    ''' <summary>
    ''' City hits from Get_City, same layout as m_KenList and indexed by the number in the cm_city
    ''' menu.
    ''' </summary>
    Private m_CityList(2, 2000) As String
    ''' <summary>
    ''' Town hits from Get_Town: row 0 code, 1 town name, 2 block, 3 and 4 their romanized forms.
    ''' Every hit is stored, even those left out of the filtered menu.
    ''' </summary>
    Private m_TownList(4, 2000) As String
    ''' <summary>
    ''' Postal dictionary. Get_ken, Get_City and Get_Town each open it, query it and close it again.
    ''' </summary>
    Private m_ZipObj As New GallaNo.DBEZip.ZipDB
    ''' <summary>
    ''' Digits of the phone cell, gathered by Get_ken. Get_City and Get_Town reuse it, so the
    ''' prefecture search has to run before them.
    ''' </summary>
    Public m_TelNo As String = ""
    ''' <summary>
    ''' Menu indexes of the picked prefecture, city and town. Picking a prefecture clears city and
    ''' town, picking a city clears town, and ue_new clears all three.
    ''' </summary>
    Private is_ken As String = ""
    Private is_city As String = ""
    Private is_town As String = ""
    ''' <summary>
    ''' Prefecture text at the time it was picked from the menu, checked again before the city menu
    ''' may open.
    ''' </summary>
    Private mae_ken As String = ""
    ''' <summary>
    ''' ボタンイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub fp_list_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ButtonClicked
        ' Button cells: (0,3) starts a new customer, (0,1) opens the customer form, (0,4) lists
        ' phone numbers, (0,7) returns to the customer search, (0,0) shows the priority balloon,
        ' (1,1) lists family members, and (4,3) searches a zip from the address.
        Select Case e.Row
            Case 0
                Select Case e.Column
                    Case 3
                        ' Clears all detail cells first. The number is then blanked and locked
                        ' separately because ue_new leaves (0,2) alone.
                        ue_new()

                        fps_list.Cells(0, 2).Value = ""
                        fps_list.Cells(0, 2).Locked = True
                        fps_list.Cells(0, 2).BackColor = Color.FromArgb(224, 224, 224)

                        ''電話番号をセット可能に
                        Dim cellTel As New FarPoint.Win.Spread.CellType.TextCellType
                        ' The phone cell gets a plain half-width text type of up to 15 characters;
                        ' the same setup follows each mode switch in this file.
                        cellTel.MaxLength = 15
                        cellTel.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllHalf
                        fps_list.Cells(0, 5).CellType = cellTel

                        ib_Newcust_mode = True
                        ' False unlocks the phone and detail cells so the new customer can be
                        ' typed in, and the cursor goes to the phone cell first.
                        ue_EnableSet(False)
                        ResetBalloonTip()
                        fps_list.SetActiveCell(0, 5)

                    Case 1
                        Dim cust As New Frm_cust
                        cust.SetValue(ClsGloval)

                        ' With no number the customer form opens in new mode; otherwise it shows
                        ' that customer. Either way the saved result comes back through
                        ' Addcustomer.
                        If fps_list.Cells(e.Row, 2).Value = "" Then
                            cust.RowStatus = EnumRowStatus.NewMode
                        Else
                            cust.RowStatus = EnumRowStatus.View
                            cust.il_custid = Convert.ToInt64(fps_list.Cells(e.Row, 2).Value)
                        End If
                        cust.ParentFrm = EnumParentFrm.UketukeList
                        cust.CustKbn = EnumCustomerKbn.Iraisaki
                        AddHandler cust.Add_After_Customer, AddressOf Addcustomer
                        cust.ShowDialog()

                    Case 4

                        ' The phone menu needs a customer number; ue_queryKeitai also returns at
                        ' once in new-customer mode or for number 0.
                        If fps_list.Cells(0, 2).Value Is Nothing Then Exit Sub
                        If fps_list.Cells(0, 2).Value.ToString = "" Then Exit Sub

                        ue_queryKeitai(Convert.ToInt64(fps_list.Cells(0, 2).Value))
                        Dim rc As Rectangle = fp_list.GetCellRectangle(0, 0, e.Row, e.Column)
                        cms_tel.Show(sender, New Point(rc.X, rc.Bottom))

                    ' Goes back to existing-customer mode: the number cell is opened, the details
                    ' are locked, and the lookup form lets the user pick a customer.
                    Case 7
                        '''''New '' お客様検索
                        fps_list.Cells(0, 2).Locked = False
                        fps_list.Cells(0, 2).BackColor = Color.White

                        Dim cellTel As New FarPoint.Win.Spread.CellType.TextCellType
                        cellTel.MaxLength = 15
                        cellTel.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllHalf
                        fps_list.Cells(0, 5).CellType = cellTel

                        ib_Newcust_mode = False
                        ue_EnableSet(True)
                        ue_LookupCust()

                    Case 0 'バルーン
                        ' This only fires while ShowBalloonTip has turned (0,0) into an unlocked
                        ' button; ResetBalloonTip locks it as a text label again.
                        Dim rc As Rectangle = fp_list.GetCellRectangle(0, 0, 0, 2)
                        GcBalloonTip1.Show(fp_list, rc, GrapeCity.Win.Components.TipPosition.TopRight, myTipInfo)
                End Select

            Case 1
                Select Case e.Column
                    Case 1

                        If fps_list.Cells(0, 2).Value Is Nothing Then Exit Sub
                        If fps_list.Cells(0, 2).Value.ToString = "" Then Exit Sub

                        ' Same guards as the phone menu: a number must be present, and
                        ' ue_queryKazoku skips new-customer mode.
                        ue_queryKazoku(Convert.ToInt64(fps_list.Cells(0, 2).Value))
                        Dim rc As Rectangle = fp_list.GetCellRectangle(0, 0, e.Row, e.Column)
                        cms_kazoku.Show(sender, New Point(rc.X, rc.Bottom))

                End Select

            Case 4
                Select Case e.Column
                    Case 3 ''郵政サーチ　住所

                        '説明；郵政サーチ
                        ''郵政サーチ
                        SearchReverseZip()

                End Select

        End Select

    End Sub

    ''' <summary>
    ''' Takes the first customer returned by the customer form, keeps the note that is already in
    ''' the grid, and shows the rest through ue_Copy. An empty list does nothing.
    ''' </summary>
    Private Sub Addcustomer(ByVal c As List(Of StrCustomer))

        If c.Count > 0 Then
            cust_.Customer_id = BlankCheckValue(c(0).Customer_id).ToString.PadLeft(6, "0")
            cust_.Customer_name = BlankCheckValue(c(0).Customer_name).ToString
            cust_.keisyo = BlankCheckValue(c(0).keisyo).ToString
            cust_.Customer_name2 = BlankCheckValue(c(0).Customer_name2).ToString
            cust_.Customer_zip = BlankCheckValue(c(0).Customer_zip).ToString
            cust_.Customer_add1 = BlankCheckValue(c(0).Customer_add1).ToString
            cust_.Customer_add2 = BlankCheckValue(c(0).Customer_add2).ToString
            cust_.Customer_add3 = BlankCheckValue(c(0).Customer_add3).ToString
            cust_.Customer_fax = BlankCheckValue(c(0).Customer_fax).ToString
            cust_.Customer_keitai = BlankCheckValue(c(0).Customer_keitai).ToString
            cust_.Customer_tel = BlankCheckValue(c(0).Customer_tel).ToString
            cust_.Customer_email = BlankCheckValue(c(0).Customer_email).ToString
            cust_.Customer_kana = BlankCheckValue(c(0).Customer_kana).ToString
            cust_.Customer_tel2 = BlankCheckValue(c(0).Customer_tel2).ToString

            ' The caution flag is not taken from c(0), so ue_Copy gets whatever tyui_flg cust_
            ' already held.
            cust_.biko = BlankCheckValue(fps_list.Cells(6, 2).Value).ToString
            ' ue_Copy already raises ib_Change and sets modchangeflg; the same is done again below
            ' after IraiChange.
            ue_Copy(cust_)
            RaiseEvent IraiChange(c(0).Customer_id, c(0).Customer_name)
            ' Removes the used entry from the caller's list, so the caller sees the list shrink
            ' after the event.
            c.RemoveAt(0)
            RaiseEvent ib_Change()
            modchangeflg = True
        End If

    End Sub

    Public Sub FocusOn()

    End Sub

    Public Sub FocusOff()

    End Sub

    Private Sub fp_list_Enter(sender As Object, e As System.EventArgs) Handles fp_list.Enter
        ' The host is told first, then Current turns the label cell yellow and keeps the grid in
        ' edit mode.
        RaiseEvent SpreadFocus()
        Current = True
    End Sub

    Private Sub fp_list_Leave(sender As Object, e As EventArgs) Handles fp_list.Leave

    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, for example
    ''' O'Neil becomes O''Neil; Nothing becomes "".
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Finds customers of the current company whose phone, second phone or mobile, with hyphens
    ''' removed, ends in the digits typed in (0,6). One match is loaded, several open the lookup
    ''' form with the Tel4 search, and none shows a message.
    ''' </summary>
    Private Sub Serch4Tel()
        Dim str As String
        Dim ds As DataSet
        Dim row As DataRow
        Dim Kensu As Long
        Dim Customer_id As Long

        '変更されたかを検索

        Dim search4Tel As String = ""

        If fps_list.Cells(0, 6).Value Is Nothing Then
            search4Tel = ""
        Else
            search4Tel = fps_list.Cells(0, 6).Value.ToString
        End If

        If search4Tel = "" Then
            Exit Sub
        End If

        ''電話番号下4桁で検索
        '---------------------------------------
        str = ""
        str = " SELECT count(*) as kensu "
        str = str & " FROM Customer "
        ' The length of the typed text sets the RIGHT width, so "1234" compares the last 4 digits
        ' and "56789" the last 5; the search is not limited to four digits.
        str = str & "WHERE (right(replace(Customer.Customer_tel,'-',''), " & search4Tel.Length.ToString & ") = '" & SqlText(search4Tel) & "' or "
        str = str & " right(replace(Customer.Customer_tel2,'-',''), " & search4Tel.Length.ToString & ") = '" & SqlText(search4Tel) & "'  or "
        str = str & " right(replace(Customer.Customer_keitai,'-',''), " & search4Tel.Length.ToString & ") = '" & SqlText(search4Tel) & "' ) and "
        str = str & " customer.company_cd = '" & SqlText(ClsGloval.gs_company) & "'  ;"

        ds = New DataSet
        If Not cmn.modMSSSql.MySqlSelect(str, ds) Then
            ds.Dispose()
            Exit Sub
        End If

        ' The count query returns one row, so the loop leaves Kensu at that count; no rows counts
        ' as 0.
        If ds.Tables(0).Rows.Count >= 1 Then
            For Each row In ds.Tables(0).Rows
                Kensu = Convert.ToInt64(row.Item("kensu"))
            Next
        Else
            Kensu = 0
        End If

        If Kensu = 1 Then
            str = " SELECT Customer.Customer_id "
            str = str & " FROM Customer "
            str = str & "WHERE (right(replace(Customer.Customer_tel,'-',''), " & search4Tel.Length.ToString & ") = '" & SqlText(search4Tel) & "' or "
            str = str & " right(replace(Customer.Customer_tel2,'-',''), " & search4Tel.Length.ToString & ") = '" & SqlText(search4Tel) & "'  or "
            str = str & " right(replace(Customer.Customer_keitai,'-',''), " & search4Tel.Length.ToString & ") = '" & SqlText(search4Tel) & "' ) and "
            str = str & " customer.company_cd = '" & SqlText(ClsGloval.gs_company) & "'  ;"

            ' Same filter as the count query, now fetching the id; with exactly one match the loop
            ' ends with that customer's id.
            If Not cmn.modMSSSql.MySqlSelect(str, ds) Then
                ds.Dispose()
                Exit Sub
            End If
            For Each row In ds.Tables(0).Rows()
                Customer_id = Convert.ToInt64(row.Item("Customer_id"))
            Next

            Dim iraiid As String

            If fps_list.Cells(0, 2).Value Is Nothing Then
                iraiid = ""
            Else
                iraiid = fps_list.Cells(0, 2).Value.ToString
            End If

            ' A customer already shown is only replaced after the user confirms; answering No
            ' keeps the current requester.
            If iraiid <> "" Then '顧客有り

                If MessageBox.Show("依頼主を置き換えますか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                    ds.Dispose()
                    Exit Sub
                End If

            End If

            Ue_QueryCust(Customer_id)

            fps_list.Cells(0, 2).Locked = False
            fps_list.Cells(0, 2).BackColor = Color.White

            Dim cellTel As New FarPoint.Win.Spread.CellType.TextCellType
            cellTel.MaxLength = 15
            cellTel.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllHalf
            fps_list.Cells(0, 5).CellType = cellTel

            ' The found customer is an existing one, so the grid returns to existing-customer mode
            ' with the number cell open and the details locked.
            ib_Newcust_mode = False
            ue_EnableSet(True)

        ElseIf Kensu > 1 Then
            ue_LookupCust(search4Tel, EnumSearchType.Tel4)
            Exit Sub
        Else
            MessageBox.Show("電話番号下4桁【" & search4Tel & "】の依頼主は登録されていません。")
            ds.Dispose()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Looks for an existing customer whose phone, second phone or mobile contains the typed digits
    ''' and lets the user choose in frm_uketukeCopy. Returns 1 after select or copy, 0 for empty
    ''' input, no match or "no", and -1 for a failed query, a cancelled dialog or an unknown choice.
    ''' </summary>
    Private Function ue_checkCust(ByVal data As String) As Long

        ''引数チェック
        If data = Nothing Then Return 0
        If data = "" Then Return 0

        Dim str As String = ""
        '--------------------------------------------
        ''検索時分は
        ''非検索(non_search_flg)は１とする
        ''重複は認めない
        '--------------------------------------------
        str = ""
        str = " SELECT TOP 1 Customer.Customer_id,   "
        str = str & "  Customer.Customer_name, non_search_flg  "
        str = str & " FROM Customer "
        ' Hyphens are removed on both sides and LIKE '%...%' matches anywhere in the number, so
        ' "123-45" finds any stored number containing 12345.
        str = str & " WHERE ( replace( Customer.Customer_tel,'-','') like '%" & SqlText(data.Replace("-", "")) & "%' or "
        str = str & " replace( Customer.Customer_tel2,'-','') like '%" & SqlText(data.Replace("-", "")) & "%' or "
        str = str & " replace( Customer.Customer_keitai,'-','') like '%" & SqlText(data.Replace("-", "")) & "%' )  and "
        ' TOP 1 with this order prefers the smallest non_search_flg and then the smallest id, so a
        ' customer marked as not searchable is offered only when no other matches.
        str = str & " customer.company_cd = '" & SqlText(ClsGloval.gs_company) & "' Order By non_search_flg, customer_id ASC ;"

        Dim msel As New DataSet
        If Not MySqlSelect(str, msel) Then Return -1

        If msel.Tables(0).Rows.Count > 0 Then
            Dim customerid As Long
            Dim customer_name As String = ""
            Dim ib_taisyogai As Boolean = False
            Dim row As DataRow
            For Each row In msel.Tables(0).Rows()
                customerid = Convert.ToInt64(row.Item("Customer_id"))
                customer_name = CStr(row.Item("Customer_name").ToString)
                ' An empty or "0" non_search_flg means a normal customer; any other value sets
                ' ib_taisyogai, which is passed on to the dialog.
                If BlankCheckValue(row.Item("non_search_flg")).ToString = "" Or _
                   BlankCheckValue(row.Item("non_search_flg")).ToString = "0" Then
                    ib_taisyogai = False
                Else
                    ib_taisyogai = True
                End If
            Next

            'select_customer
            Dim uketukecopy As New frm_uketukeCopy
            uketukecopy.il_id = customerid
            uketukecopy.is_name = customer_name
            uketukecopy.ib_taisyogai = ib_taisyogai
            uketukecopy.ShowDialog()

            ' ib_rt False means the dialog ended without a choice; -1 tells SearchTel to go on to
            ' the phone dictionary.
            If Not uketukecopy.ib_rt Then
                uketukecopy.Dispose()
                Return -1
            End If

            Select Case uketukecopy.is_kbn
                Case "select"
                    ' "select" switches to the found customer: the grid is cleared,
                    ' existing-customer mode is restored, and the record is loaded by number.
                    ue_new()

                    fps_list.Cells(0, 2).Locked = False
                    fps_list.Cells(0, 2).BackColor = Color.White

                    Dim cellTel As New FarPoint.Win.Spread.CellType.TextCellType
                    cellTel.MaxLength = 15
                    cellTel.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllHalf
                    fps_list.Cells(0, 5).CellType = cellTel

                    ib_Newcust_mode = False
                    ue_EnableSet(True)
                    Ue_QueryCust(customerid)
                    uketukecopy.Dispose()
                    Return 1
                ' "copy" keeps new-customer mode but prefills every field from the found customer;
                ' the number is blanked again after loading, so saving creates a separate record.
                Case "copy"
                    '顧客読込
                    fps_list.Cells(0, 2).Value = ""

                    fps_list.Cells(0, 2).Locked = True
                    fps_list.Cells(0, 2).BackColor = Color.FromArgb(224, 224, 224)

                    ''電話番号をセット可能に
                    Dim cellTel As New FarPoint.Win.Spread.CellType.TextCellType
                    cellTel.MaxLength = 15
                    cellTel.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllHalf
                    fps_list.Cells(0, 5).CellType = cellTel

                    ib_Newcust_mode = True
                    ue_EnableSet(False)
                    Ue_QueryCust(customerid)
                    fps_list.Cells(0, 2).Value = ""
                    ' Ue_QueryCust has just reported the copied customer's number; this second
                    ' event corrects it to "no number" with the copied name.
                    RaiseEvent IraiChange(Nothing, fps_list.Cells(1, 2).Value.ToString)
                    uketukecopy.Dispose()
                    Return 1
                Case "no"
                    uketukecopy.Dispose()
                    Return 0
                Case Else
                    uketukecopy.Dispose()
                    Return -1
            End Select

        End If

        Return 0
    End Function

    ''' <summary>
    ''' Runs in new-customer mode after a phone number is entered. It first offers existing
    ''' customers with that number, then fills name and address from the phone dictionary; several
    ''' dictionary hits turn the name cell into a combo.
    ''' </summary>
    Private Sub SearchTel()

        If ib_Newcust_mode = False Then
            Exit Sub
        End If

        Dim str As String = ""
        If fps_list.Cells(0, 5).Value Is Nothing Then
        Else
            str = fps_list.Cells(0, 5).Value.ToString
        End If

        '登録済みの電話番号を検索
        Dim cuscnt As Long = ue_checkCust(str)
        ' 1 means the user already picked or copied a customer, so the dictionary is not
        ' consulted. 0 and -1 both go on to the dictionary search.
        If cuscnt > 0 Then
            Exit Sub
        End If

        '----------------------------------------------------------------------------------
        '電話番号辞書を開く
        '-1:電話番号辞書がオープンできない -2:シリアルNoまたはライセンスキーが正しくない
        '----------------------------------------------------------------------------------
        Select Case m_TelDB.Open
            ' The open status only decides which message is shown; the search below still runs
            ' after either message.
            Case TdbOpenStatus.OPEN_ERROR_LICENSE: ' -2:ライセンスエラー
                MsgBox("シリアルNoまたはライセンスキーが正しくありません", MsgBoxStyle.Critical)
            Case TdbOpenStatus.OPEN_ERROR_OPEN ' -1:オープンエラー
                MsgBox("電話番号辞書がオープンできませんでした", MsgBoxStyle.Critical)
        End Select

        Dim i As Integer = 0
        Dim cnt As Integer = 0
        Dim strPrikey As String = ""
        Dim strTelNo As String = ""
        Dim strName As String = ""
        Dim strName2 As String = ""
        Dim strZip As String = ""
        Dim strKen As String = ""
        Dim strCity As String = ""
        Dim strCity2 As String = ""
        Dim strTown As String = ""
        Dim strTown2 As String = ""
        Dim strOther As String = ""

        ' Hyphens are removed before the search; the return value is the number of hits, and 0
        ' leaves the grid unchanged.
        cnt = m_TelDB.FindTelNo2(str.Replace("-", ""))
        If cnt = 0 Then    '該当なし
            Exit Sub
        End If

        '配列サイズセット
        ReDim TelData(5, cnt - 1)
        Dim buf(cnt - 1) As String
        For i = 0 To cnt - 1
            '該当データを配列に格納
            m_TelDB.GetInfo2(i, strPrikey, strTelNo, strName, strName2, strZip, strKen, strCity, strCity2, strTown, strTown2, strOther)
            TelData(0, i) = strTelNo
            TelData(1, i) = strName2
            buf(i) = strName
            TelData(2, i) = strZip
            TelData(3, i) = strKen
            TelData(4, i) = strCity & strCity2
            TelData(5, i) = strTown & strTown2
        Next

        '該当件数が２件以上
        If cnt > 1 Then
            Dim combo1 As New FarPoint.Win.Spread.CellType.ComboBoxCellType
            combo1.CharacterSet = CType(9, FarPoint.Win.ComboCharacterSet)
            combo1.MaxLength = 50
            combo1.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.Index 'テキスト・値にIndex設定
            For k As Integer = 0 To cnt - 1
                combo1.Items = buf
            Next
            combo1.Editable = True
            fps_list.Cells(1, 2).CellType = combo1
            fps_list.Cells(1, 2).Value = buf(0)
            fps_list.Cells(2, 2).Value = TelData(1, 0)
            fps_list.Cells(3, 2).Value = TelData(2, 0)
            fps_list.Cells(4, 2).Value = TelData(3, 0)
            fps_list.Cells(3, 5).Value = TelData(4, 0)
            fps_list.Cells(4, 5).Value = TelData(5, 0)
            Try
                ' The dictionary's phone number replaces the typed one only when the typed text
                ' has no hyphen, so a number the user formatted by hand is kept.
                If BlankCheckValue(fps_list.Cells(0, 5).Value).ToString.IndexOf("-") < 0 Then
                    fps_list.Cells(0, 5).Value = TelData(0, 0)
                End If
            Catch ex As Exception
            End Try

            ' Mobile and (6,3) are cleared so values from an earlier customer do not stay next to
            ' the dictionary data.
            fps_list.Cells(5, 5).Value = ""

            'FAX用電話対策
            fps_list.Cells(6, 3).Value = ""

            ' In new-customer mode the number cell is normally empty, so the host gets Nothing as
            ' the id together with the new name.
            If fps_list.Cells(0, 2).Value = Nothing OrElse fps_list.Cells(0, 2).Value.ToString = "" Then
                RaiseEvent IraiChange(Nothing, fps_list.Cells(1, 2).Value.ToString)
            Else
                RaiseEvent IraiChange(Convert.ToInt64(fps_list.Cells(0, 2).Value), fps_list.Cells(1, 2).Value.ToString)
            End If
        Else
            ' A single hit goes into a plain kanji text cell, which also replaces a combo left by
            ' an earlier multi-hit search.
            Dim txt1 As New FarPoint.Win.Spread.CellType.TextCellType
            txt1.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.KanjiOnly
            txt1.MaxLength = 50
            fps_list.Cells(1, 2).CellType = txt1
            fps_list.Cells(1, 2).Value = buf(0)
            fps_list.Cells(2, 2).Value = TelData(1, 0)
            fps_list.Cells(3, 2).Value = TelData(2, 0)
            fps_list.Cells(4, 2).Value = TelData(3, 0)
            fps_list.Cells(3, 5).Value = TelData(4, 0)
            fps_list.Cells(4, 5).Value = TelData(5, 0)
            Try
                If BlankCheckValue(fps_list.Cells(0, 5).Value).ToString.IndexOf("-") < 0 Then
                    fps_list.Cells(0, 5).Value = TelData(0, 0)
                End If
            Catch ex As Exception
            End Try

            fps_list.Cells(5, 5).Value = ""

            'FAX用電話対策
            fps_list.Cells(6, 3).Value = ""
            If fps_list.Cells(0, 2).Value = Nothing OrElse fps_list.Cells(0, 2).Value.ToString = "" Then
                RaiseEvent IraiChange(Nothing, fps_list.Cells(1, 2).Value.ToString)
            Else
                RaiseEvent IraiChange(Convert.ToInt64(fps_list.Cells(0, 2).Value), fps_list.Cells(1, 2).Value.ToString)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Looks up the hyphen-free zip in the ZIP table. One row fills prefecture, city and town
    ''' directly, several open the zip form, and no row leaves the cells as they are.
    ''' </summary>
    Private Sub SearchZip()
        Dim sql As String
        Dim msel As New DataSet
        Dim str As String = ""

        ''郵便番号はハイフンなしで
        If fps_list.Cells(3, 2).Value Is Nothing Then
        Else
            str = fps_list.Cells(3, 2).Value.ToString
        End If

        ' "123-4567" becomes "1234567", the form used in the query and stored by ue_getData.
        str = str.Replace("-", "")

        sql = " SELECT zip, ken, city, town FROM ZIP where zip = '" & SqlText(str) & "'"

        ' A failed query ends the method silently; no message is shown here.
        If MySqlSelect(sql, msel) = False Then
            Exit Sub
        End If

        Dim count As Long

        count = msel.Tables(0).Rows.Count

        If count = 1 Then
            For Each row As DataRow In msel.Tables(0).Rows
                fps_list.Cells(4, 2).Value = BlankCheckValue(row.Item("ken")).ToString
                fps_list.Cells(3, 5).Value = BlankCheckValue(row.Item("city")).ToString
                fps_list.Cells(4, 5).Value = BlankCheckValue(row.Item("town")).ToString
            Next
        ElseIf count > 1 Then
            ' The form is opened with only the zip so the user can choose among the rows sharing
            ' it; the choice comes back through SelectZip.
            Dim zipselect As New PremiumCmnForm.frm_lookupzip
            zipselect.SetValue(ClsGloval)

            zipselect.is_zip = str
            zipselect.is_ken = ""
            zipselect.is_add1 = ""
            AddHandler zipselect.SelectZip, AddressOf SelectZip
            zipselect.Show()
        End If

    End Sub

    ''' <summary>
    ''' Opens the zip form from the address side. The prefecture is required; unlike the F4 path,
    ''' only the city is passed as the address text, without the town.
    ''' </summary>
    Private Sub SearchReverseZip()

        ''住所から検索する場合

        If fps_list.Cells(4, 2).Value Is Nothing OrElse fps_list.Cells(4, 2).Value.ToString = "" Then
            ' Without a prefecture the user is told and the cursor goes to the prefecture cell; no
            ' form opens.
            MessageBox.Show("県を指定してください。")
            fps_list.SetActiveCell(4, 2)
        Else
            '住所から検索
            Dim zipselect As New PremiumCmnForm.frm_lookupzip
            zipselect.SetValue(ClsGloval)

            zipselect.is_zip = fps_list.Cells(3, 2).Value
            zipselect.is_ken = fps_list.Cells(4, 2).Value.ToString
            If fps_list.Cells(3, 5).Value Is Nothing Then
                zipselect.is_add1 = ""
            ElseIf fps_list.Cells(3, 5).Value.ToString = "" Then
                zipselect.is_add1 = ""
            Else
                zipselect.is_add1 = fps_list.Cells(3, 5).Value.ToString
            End If
            AddHandler zipselect.SelectZip, AddressOf SelectZip
            zipselect.Show()

        End If

    End Sub

    ''' <summary>
    ''' Callback of frm_lookupzip: add1 goes to the prefecture cell, add2 to the city cell and add3
    ''' to the town cell. The cursor ends on the town so the user can finish the address.
    ''' </summary>
    Private Sub SelectZip(ByVal zip As String, ByVal add1 As String,
                                          ByVal add2 As String,
                                          ByVal add3 As String)


        fps_list.Cells(3, 2).Value = zip
        fps_list.Cells(4, 2).Value = add1
        fps_list.Cells(3, 5).Value = add2
        fps_list.Cells(4, 5).Value = add3
        fps_list.SetActiveCell(4, 5)

        RaiseEvent ib_Change()
        modchangeflg = True

    End Sub
    ''' <summary>
    ''' お客様検索
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ue_LookupCust(Optional data As String = "", Optional kbn As EnumSearchType = EnumSearchType.IraiDefSearch)

        ' Opens the customer search as a modal dialog with the given search text and type. The
        ' default type is used for the (0,7) button, Tel4 for the trailing-digit search, and the
        ' choice arrives through Select_Customer.
        Dim LookupCust As New FrmLookupCust
        LookupCust.SetValue(ClsGloval)
        LookupCust.ii_custkbn = kbn
        LookupCust.is_search = data
        If Not il_iraiid = Nothing Then
            LookupCust.il_irai_id = Me.il_iraiid
        End If
        AddHandler LookupCust.Select_Customer, AddressOf Select_Customer
        LookupCust.ShowDialog()
    End Sub

    ''' <summary>
    ''' ue_new runs before loading so that fields Ue_QueryCust does not set, such as the note and
    ''' the caution box, start empty. Existing-customer mode is then restored.
    ''' </summary>
    Private Sub Select_Customer(ByVal id As String, ByVal name As String, ByVal add1 As String)

        ue_new()
        Ue_QueryCust(Convert.ToInt64(id))

        fps_list.Cells(0, 2).Locked = False
        fps_list.Cells(0, 2).BackColor = Color.White

        Dim cellTel As New FarPoint.Win.Spread.CellType.TextCellType
        cellTel.MaxLength = 15
        cellTel.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllHalf
        fps_list.Cells(0, 5).CellType = cellTel

        ib_Newcust_mode = False
        ue_EnableSet(True)


    End Sub

    ''' <summary>
    ''' Loads customer id for the current company into the grid. When the number is unknown, a
    ''' message is shown and the grid is cleared. It does not change the mode, the note or the
    ''' caution box.
    ''' </summary>
    Private Sub Ue_QueryCust(ByVal id As Long)

        Dim cust As New cls.Cls_customer
        Dim ret As Boolean = cust.SearchKeyCustomer(id, ClsGloval.gs_company)

        If ret = False Then
            MessageBox.Show("入力されたお客様番号は存在しません。")
            fps_list.Cells(0, 2).Value = ""
            ue_new()
            Exit Sub
        End If

        ' The number is shown padded to six digits, for example 42 becomes "000042", the same form
        ' the number cell gets after an edit.
        fps_list.Cells(0, 2).Value = id.ToString.PadLeft(6, "0")
        fps_list.Cells(1, 2).Value = cust.Cname
        fps_list.Cells(1, 7).Value = cust.Ckeisyo
        fps_list.Cells(2, 2).Value = cust.Cname2
        fps_list.Cells(3, 2).Value = cust.Czip
        fps_list.Cells(4, 2).Value = cust.Cadd1
        fps_list.Cells(3, 5).Value = cust.Cadd2
        fps_list.Cells(4, 5).Value = cust.Cadd3
        fps_list.Cells(5, 2).Value = cust.Cfax
        fps_list.Cells(5, 5).Value = cust.Ckeitai
        fps_list.Cells(0, 5).Value = cust.Ctel
        ' Email, kana and second phone have no grid cells, so they are kept only in cust_ and
        ' reach the database through ue_insertCustomer.
        cust_.Customer_email = cust.Cemail
        cust_.Customer_kana = cust.Ckana
        cust_.Customer_tel2 = cust.Ctel2

        If fps_list.Cells(0, 2).Value = Nothing OrElse fps_list.Cells(0, 2).Value.ToString = "" Then
        Else
            RaiseEvent IraiChange(Convert.ToInt64(fps_list.Cells(0, 2).Value), fps_list.Cells(1, 2).Value.ToString)
        End If
        ' Shows or removes the priority balloon and button at (0,0) for this customer before the
        ' Cls_customer object is disposed.
        ShowBalloonTip(cust)
        cust.Dispose()
        RaiseEvent ib_Change()
        modchangeflg = True
    End Sub

    ''' <summary>
    ''' Fills the family menu with every customer of the company that shares the given customer's
    ''' setai_cd. The given customer is checked. Customers without a setai_cd get an empty menu.
    ''' </summary>
    Private Sub ue_queryKazoku(ByVal id As Long)

        Dim str As String
        Dim ds As DataSet

        If ib_Newcust_mode = True Then
            Exit Sub
        End If

        If id = 0 Then
            Exit Sub
        End If

        cms_kazoku.Items.Clear()

        str = ""
        str = " SELECT Customer_name, customer_id   "
        str = str & " FROM Customer "
        str = str & " WHERE ( Customer.company_cd = '" & SqlText(ClsGloval.gs_company) & "' ) AND  "
        str = str & " ( Customer.setai_cd in "
        str = str & " (select a.setai_cd from customer a "
        str = str & " where a.company_cd = '" & SqlText(ClsGloval.gs_company) & "' and "
        str = str & " a.customer_id = " & id.ToString & ") ) AND  "
        str = str & " ( Customer.setai_cd is not null ) "

        ds = New DataSet
        If Not cmn.modMSSSql.MySqlSelect(str, ds) Then
            Exit Sub
        End If

        Dim row As DataRow
        Dim obj As ToolStripMenuItem
        For Each row In ds.Tables(0).Rows()
            obj = New ToolStripMenuItem
            ' Item text is the zero-padded id, a colon and the name, for example "000042 : name";
            ' ToolStripKazoku_Click reads the id back from field 0.
            obj.Text = row("customer_id").ToString.PadLeft(6, "0") & " : " & row("Customer_name").ToString
            AddHandler obj.Click, AddressOf ToolStripKazoku_Click

            If Convert.ToInt64(row("customer_id")) = id Then
                obj.Checked = True
            End If

            cms_kazoku.Items.Add(obj)
        Next

    End Sub

    ''' <summary>
    ''' Fills the phone menu with the customer's phone, mobile and second phone as three labelled
    ''' rows, ordered by the sort number in the first column.
    ''' </summary>
    Private Sub ue_queryKeitai(ByVal id As Long)

        Dim str As String
        Dim ds As DataSet

        If ib_Newcust_mode = True Then
            Exit Sub
        End If

        If id = 0 Then
            Exit Sub
        End If

        cms_tel.Items.Clear()

        str = ""
        '携帯電話検索時はcustomerテーブルから検索する様に変更
        '１：電話、２；携帯，３；その他の順にリストに表示する
        '----------------------------------------------------------------------
        str = str & " SELECT 1 sortno,'電話' as name,Customer.Customer_tel  "
        str = str & " FROM Customer "
        str = str & "  WHERE ( Customer.company_cd = '" & SqlText(ClsGloval.gs_company) & "' ) AND  "
        str = str & " ( Customer.Customer_id = " & id.ToString & " )   "
        str = str & " UNION "
        str = str & " SELECT 2, '携帯',Customer.Customer_keitai  "
        str = str & " FROM Customer "
        str = str & " WHERE ( Customer.company_cd = '" & SqlText(ClsGloval.gs_company) & "' ) AND  "
        str = str & " ( Customer.Customer_id = " & id.ToString & " )"
        str = str & " UNION "
        str = str & " SELECT 3, 'その他',Customer.Customer_tel2  "
        str = str & " FROM Customer "
        str = str & " WHERE ( Customer.company_cd = '" & SqlText(ClsGloval.gs_company) & "' ) AND  "
        str = str & " ( Customer.Customer_id = " & id.ToString & " )"
        str = str & " Order By 1"

        ds = New DataSet
        If Not cmn.modMSSSql.MySqlSelect(str, ds) Then
            Exit Sub
        End If

        Dim row As DataRow
        Dim obj As ToolStripMenuItem
        Dim IsExistKeitai As Boolean = False

        For Each row In ds.Tables(0).Rows()
            obj = New ToolStripMenuItem
            obj.Text = row("name").ToString & " : " & row("Customer_tel").ToString
            AddHandler obj.Click, AddressOf ToolStripTel_Click

            ' Only the first row that equals the phone cell gets a check mark; when phone and
            ' mobile hold the same number, only the phone row is checked.
            If row("Customer_tel").ToString = fps_list.Cells(0, 5).Value.ToString Then
                If IsExistKeitai = True Then
                Else
                    obj.Checked = True
                    IsExistKeitai = True
                End If
            End If
            cms_tel.Items.Add(obj)
        Next

    End Sub

    ''' <summary>
    ''' Writes cust_ into the grid without counting it as a change. The priority balloon is
    ''' refreshed when cust_ carries a customer number.
    ''' </summary>
    Private Sub ue_setData()

        fp_list.SuspendLayout()

        If cust_.Customer_id = Nothing Then
            fps_list.Cells(0, 2).Value = Nothing
        Else
            fps_list.Cells(0, 2).Value = cust_.Customer_id.PadLeft(6, "0")
        End If
        fps_list.Cells(1, 2).Value = cust_.Customer_name
        fps_list.Cells(1, 7).Value = cust_.keisyo
        fps_list.Cells(2, 2).Value = cust_.Customer_name2
        fps_list.Cells(3, 2).Value = cust_.Customer_zip
        fps_list.Cells(4, 2).Value = cust_.Customer_add1
        fps_list.Cells(3, 5).Value = cust_.Customer_add2
        fps_list.Cells(4, 5).Value = cust_.Customer_add3
        fps_list.Cells(5, 2).Value = cust_.Customer_fax
        fps_list.Cells(5, 5).Value = cust_.Customer_keitai
        fps_list.Cells(0, 5).Value = cust_.Customer_tel
        fps_list.Cells(6, 2).Value = cust_.biko
        ' Only "1" checks the caution box here, the same rule as in ue_Copy.
        If cust_.tyui_flg <> "1" Then
            fps_list.Cells(6, 7).Value = False
        Else
            fps_list.Cells(6, 7).Value = True
        End If

        If Not cust_.Customer_id = Nothing Then
            '顧客ダブり防止ツールチップ表示
            Dim cust As New cls.Cls_customer
            If cust.SearchKeyCustomer(CLng(cust_.Customer_id), ClsGloval.gs_company) = True Then
                ShowBalloonTip(cust)
                cust.Dispose()
            End If
        End If

        fp_list.ResumeLayout(True)

    End Sub

    ''' <summary>
    ''' Reads the grid into cust_ and stamps the company code and the current time as koshin_dt. An
    ''' empty number cell becomes "000000" after padding.
    ''' </summary>
    Private Sub ue_getData()

        cust_.company_cd = ClsGloval.gs_company
        cust_.koshin_dt = DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss")
        cust_.Customer_id = BlankCheckValue(fps_list.Cells(0, 2).Value).ToString.PadLeft(6, "0")
        cust_.Customer_name = BlankCheckValue(fps_list.Cells(1, 2).Value).ToString
        cust_.keisyo = BlankCheckValue(fps_list.Cells(1, 7).Value).ToString
        cust_.Customer_name2 = BlankCheckValue(fps_list.Cells(2, 2).Value).ToString
        Try
            ' Hyphens are removed from the zip, for example "123-4567" is stored as "1234567"; any
            ' failure leaves the zip empty.
            cust_.Customer_zip = BlankCheckValue(fps_list.Cells(3, 2).Value).ToString.Replace("-", "")
        Catch ex As Exception
            cust_.Customer_zip = ""
        End Try
        cust_.Customer_add1 = BlankCheckValue(fps_list.Cells(4, 2).Value).ToString
        cust_.Customer_add2 = BlankCheckValue(fps_list.Cells(3, 5).Value).ToString
        cust_.Customer_add3 = BlankCheckValue(fps_list.Cells(4, 5).Value).ToString
        cust_.Customer_fax = BlankCheckValue(fps_list.Cells(5, 2).Value).ToString
        cust_.Customer_keitai = BlankCheckValue(fps_list.Cells(5, 5).Value).ToString
        cust_.Customer_tel = BlankCheckValue(fps_list.Cells(0, 5).Value).ToString
        cust_.biko = BlankCheckValue(fps_list.Cells(6, 2).Value).ToString
        ' A checked caution box stores tyui_flg as "1"; any other state stores "0".
        If BlankCheckValue(fps_list.Cells(6, 7).Value).ToString = True Then
            cust_.tyui_flg = "1"
        Else
            cust_.tyui_flg = "0"
        End If

    End Sub

    ''' <summary>
    ''' bol True locks the phone and all detail cells with a grey background (existing-customer
    ''' mode). False unlocks them with a white background (new-customer mode).
    ''' </summary>
    Private Sub ue_EnableSet(ByVal bol As Boolean)

        ' The phone cell follows the same rule, so a phone number can only be typed while a new
        ' customer is entered.
        fps_list.Cells(0, 5).Locked = bol

        ' When evbemex.dll sits next to the executable, the name cell stays editable in both
        ' modes. The Load handler applies the same check.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\evbemex.dll") = True Then
            fps_list.Cells(1, 2).Locked = False
        Else
            fps_list.Cells(1, 2).Locked = bol
        End If


        fps_list.Cells(1, 7).Locked = bol
        fps_list.Cells(2, 2).Locked = bol
        fps_list.Cells(3, 2).Locked = bol
        fps_list.Cells(4, 2).Locked = bol
        ' The reverse zip button cell is locked together with the address; its background color is
        ' left unchanged.
        fps_list.Cells(4, 3).Locked = bol
        fps_list.Cells(3, 5).Locked = bol
        fps_list.Cells(4, 5).Locked = bol
        fps_list.Cells(5, 2).Locked = bol
        fps_list.Cells(5, 5).Locked = bol
        If bol = True Then

            fps_list.Cells(0, 5).BackColor = Color.FromArgb(224, 224, 224)
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\evbemex.dll") = True Then
                fps_list.Cells(1, 2).BackColor = Color.White
            Else
                fps_list.Cells(1, 2).BackColor = Color.FromArgb(224, 224, 224)
            End If


            fps_list.Cells(1, 7).BackColor = Color.FromArgb(224, 224, 224)
            fps_list.Cells(2, 2).BackColor = Color.FromArgb(224, 224, 224)
            fps_list.Cells(3, 2).BackColor = Color.FromArgb(224, 224, 224)
            fps_list.Cells(4, 2).BackColor = Color.FromArgb(224, 224, 224)
            fps_list.Cells(3, 5).BackColor = Color.FromArgb(224, 224, 224)
            fps_list.Cells(4, 5).BackColor = Color.FromArgb(224, 224, 224)
            fps_list.Cells(5, 2).BackColor = Color.FromArgb(224, 224, 224)
            fps_list.Cells(5, 5).BackColor = Color.FromArgb(224, 224, 224)
        Else

            fps_list.Cells(0, 5).BackColor = Color.White
            fps_list.Cells(1, 2).BackColor = Color.White
            fps_list.Cells(1, 7).BackColor = Color.White
            fps_list.Cells(2, 2).BackColor = Color.White
            fps_list.Cells(3, 2).BackColor = Color.White
            fps_list.Cells(4, 2).BackColor = Color.White
            fps_list.Cells(3, 5).BackColor = Color.White
            fps_list.Cells(4, 5).BackColor = Color.White
            fps_list.Cells(5, 2).BackColor = Color.White
            fps_list.Cells(5, 5).BackColor = Color.White
        End If

    End Sub

    ''' <summary>
    ''' Clears the customer fields and the picked prefecture, city and town, and empties their
    ''' menus. The number cell and the mode are left unchanged, so callers set those themselves.
    ''' </summary>
    Public Sub ue_new()

        Dim txt1 As New FarPoint.Win.Spread.CellType.TextCellType
        txt1.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.KanjiOnly
        txt1.MaxLength = 50
        ' Switching back to a plain kanji text cell removes a combo that SearchTel may have put
        ' into the name cell.
        fps_list.Cells(1, 2).CellType = txt1
        fps_list.Cells(1, 2).Value = ""
        fps_list.Cells(0, 5).Value = ""
        ' A new customer gets the honorific code "001" by default.
        fps_list.Cells(1, 7).Value = "001"
        fps_list.Cells(2, 2).Value = ""
        fps_list.Cells(3, 2).Value = ""
        fps_list.Cells(4, 2).Value = ""
        fps_list.Cells(3, 5).Value = ""
        fps_list.Cells(4, 5).Value = ""
        fps_list.Cells(5, 2).Value = ""
        fps_list.Cells(5, 5).Value = ""
        fps_list.Cells(6, 2).Value = ""
        fps_list.Cells(6, 7).Value = False
        ' The fields kept only in cust_ are cleared too; otherwise a new customer would inherit
        ' the previous customer's email, kana and second phone.
        cust_.Customer_email = ""
        cust_.Customer_kana = ""
        cust_.Customer_tel2 = ""
        If ClsGloval.gs_tyumonsyoentryflg = "bar" Then
            fps_list.SetActiveCell(0, 2)
        Else
            'あり
            fps_list.SetActiveCell(0, 6)
        End If
        is_ken = ""
        is_town = ""
        is_city = ""

        cm_city.Items.Clear()
        cm_town.Items.Clear()
        cm_ken.Items.Clear()

    End Sub

    ''' <summary>
    ''' Shows the given structure in the grid, refreshes the priority balloon, keeps the structure
    ''' as cust_ and counts the result as a change.
    ''' </summary>
    Public Sub ue_Copy(ByVal header As str_buy)

        fp_list.SuspendLayout()

        If header.Customer_id = Nothing Then
            fps_list.Cells(0, 2).Value = Nothing
        Else
            fps_list.Cells(0, 2).Value = header.Customer_id.PadLeft(6, "0")
        End If
        fps_list.Cells(1, 2).Value = header.Customer_name
        fps_list.Cells(1, 7).Value = header.keisyo
        fps_list.Cells(2, 2).Value = header.Customer_name2
        fps_list.Cells(3, 2).Value = header.Customer_zip
        fps_list.Cells(4, 2).Value = header.Customer_add1
        fps_list.Cells(3, 5).Value = header.Customer_add2
        fps_list.Cells(4, 5).Value = header.Customer_add3
        fps_list.Cells(5, 2).Value = header.Customer_fax
        fps_list.Cells(5, 5).Value = header.Customer_keitai
        fps_list.Cells(0, 5).Value = header.Customer_tel
        fps_list.Cells(6, 2).Value = header.biko

        ' Only "1" checks the box here. ue_setData uses the same rule.
        If header.tyui_flg = "1" Then
            fps_list.Cells(6, 7).Value = True
        Else
            fps_list.Cells(6, 7).Value = False
        End If


        If Not header.Customer_id = Nothing Then
            '顧客ダブり防止ツールチップ表示
            Dim cust As New cls.Cls_customer
            If cust.SearchKeyCustomer(CLng(header.Customer_id), ClsGloval.gs_company) = True Then
                ShowBalloonTip(cust)
                cust.Dispose()
            End If
        End If

        ' cust_ takes the value passed in, so a later CustData read starts from it before
        ' ue_getData refreshes it from the grid.
        cust_ = header
        RaiseEvent ib_Change()
        modchangeflg = True

        fp_list.ResumeLayout(True)

    End Sub

    ''' <summary>
    ''' Creates the customer record inside the caller's connection and transaction, but only in
    ''' new-customer mode when something changed. Any other case returns True without writing
    ''' anything.
    ''' </summary>
    Private Function ue_insertCustomer(ByRef con As OleDb.OleDbConnection, ByRef tx As OleDb.OleDbTransaction) As Boolean

        If modchangeflg = False Then
            Return True
        End If

        If ib_Newcust_mode = True Then

            Dim cnt As Long

            '体験版の場合データが40件を超えると受付登録の自動登録はしない
            If ClsGloval.gs_taiken = True Then
                Dim ds As New DataSet
                Dim row As DataRow
                Dim sqlstr As String

                sqlstr = "Select Count(*) as kensu From customer"
                If Not cmn.modMSSSql.MySqlSelectTransaction(sqlstr, ds, con, tx) Then
                    Return False
                End If

                ' The count query returns one row; a value that cannot be converted counts as 0
                ' and lets the insert go on.
                If ds.Tables(0).Rows.Count > 0 Then
                    For Each row In ds.Tables(0).Rows()
                        Try
                            cnt = Convert.ToInt64(row.Item("kensu"))
                        Catch ex As Exception
                            cnt = 0
                        End Try
                    Next
                End If

                If cnt > 40 Then
                    MessageBox.Show("体験版のため、これ以上登録を行うことができません。")
                    Return False
                End If

            End If

            Dim cust As New cls.Cls_customer

            ' The grid is read into cust_ first, so the insert uses exactly what is on screen plus
            ' email, kana and second phone kept in cust_.
            ue_getData()

            cust.Cname = BlankCheckValue(cust_.Customer_name).ToString
            cust.Cname2 = BlankCheckValue(cust_.Customer_name2).ToString
            cust.Cadd1 = BlankCheckValue(cust_.Customer_add1).ToString
            cust.Cadd2 = BlankCheckValue(cust_.Customer_add2).ToString
            cust.Cadd3 = BlankCheckValue(cust_.Customer_add3).ToString
            cust.Ctel = BlankCheckValue(cust_.Customer_tel).ToString
            Try
                cust.Czip = BlankCheckValue(cust_.Customer_zip).ToString.Replace("-", "")
            Catch ex As Exception
                cust.Czip = ""
            End Try
            cust.Cfax = BlankCheckValue(cust_.Customer_fax).ToString
            cust.Ckeitai = BlankCheckValue(cust_.Customer_keitai).ToString
            cust.Ckeisyo = BlankCheckValue(cust_.keisyo).ToString
            cust.Ckana = BlankCheckValue(cust_.Customer_kana).ToString
            cust.Cemail = BlankCheckValue(cust_.Customer_email).ToString
            cust.Ctel2 = BlankCheckValue(cust_.Customer_tel2).ToString

            ' New customers get an empty memo and fixed flag values: Crecflg "0", Cseikyuflg "0",
            ' Csendflg "1".
            cust.Cmemo = ""
            cust.Crecflg = "0"
            cust.Cseikyuflg = "0"
            cust.Csendflg = "1"
            cust.CBun = Nothing

            Dim utiwakecode As Long
            ' Draws the next customer number inside the same transaction; a failure returns False
            ' before anything is inserted.
            If cmn.calcCommon.f_get_denno("ok", "ok", "お客様番号", utiwakecode, ClsGloval.gs_company, "2", con, tx) = False Then
                Return False
            End If
            ' A failed insert returns False right away, so the grid stays in new-customer mode and
            ' the number cell stays empty.
            If Not cust.InsertCustomer(utiwakecode, ClsGloval.gs_company, ClsGloval.gs_inidenpyo, con, tx) Then
                Return False
            End If

            cust.Dispose()

            ' The new number is written back to cust_ and shown padded, then the grid switches to
            ' existing-customer mode for that number.
            cust_.Customer_id = utiwakecode.ToString
            fps_list.Cells(0, 2).Value = utiwakecode.ToString.PadLeft(6, "0")

            fps_list.Cells(0, 2).Locked = False
            fps_list.Cells(0, 2).BackColor = Color.White

            '電話番号辞書登録時に電話番号の新規登録処理を入れる
            Dim celltel As New FarPoint.Win.Spread.CellType.TextCellType
            celltel.MaxLength = 15
            celltel.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AllHalf
            fps_list.Cells(0, 5).CellType = celltel

            RaiseEvent SeikyuCDSet(cust_.Customer_id)
            ib_Newcust_mode = False
            ue_EnableSet(True)

        End If

        Return True

    End Function

    ''' <summary>
    ''' Checks what ue_insertCustomer needs without touching the database: a name in new-customer
    ''' mode, a number otherwise. An unchanged grid always passes, and a failure moves the cursor to
    ''' the missing cell.
    ''' </summary>
    Public Function ue_PreUpdate() As Boolean

        If modchangeflg = True Then

            If ib_Newcust_mode = True Then
                If fps_list.Cells(1, 2).Value Is Nothing Then
                    MessageBox.Show("お客様名が入力されていません。")
                    fps_list.SetActiveCell(1, 2)
                    Return False
                End If
                If fps_list.Cells(1, 2).Value.ToString = "" Then
                    MessageBox.Show("お客様名が入力されていません。")
                    fps_list.SetActiveCell(1, 2)
                    Return False
                End If
            Else
                If fps_list.Cells(0, 2).Value Is Nothing Then
                    MessageBox.Show("お客様が指定されていません。")
                    fps_list.SetActiveCell(0, 2)
                    Return False
                End If
                If fps_list.Cells(0, 2).Value.ToString = "" Then
                    MessageBox.Show("お客様が指定されていません。")
                    fps_list.SetActiveCell(0, 2)
                    Return False
                End If
            End If

        End If

        Return True

    End Function

    ''' <summary>
    ''' The only database step is ue_insertCustomer; a False result is passed on so the caller can
    ''' stop its transaction.
    ''' </summary>
    Public Function ue_update(ByRef con As OleDb.OleDbConnection, ByRef tx As OleDb.OleDbTransaction) As Boolean

        If ue_insertCustomer(con, tx) = False Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Call after the caller's save succeeded; until then modchangeflg stays True and ue_PreUpdate
    ''' keeps validating.
    ''' </summary>
    Public Sub ue_after_update()
        modchangeflg = False
    End Sub

    ''' <summary>
    ''' Menu text is "label : number", so field 2 of Split(" ") is the number written to the phone
    ''' cell.
    ''' </summary>
    Private Sub ToolStripTel_Click(sender As Object, e As EventArgs)
        fps_list.Cells(0, 5).Value = CType(sender, ToolStripMenuItem).Text.Split(" ")(2)
        RaiseEvent ib_Change()
        modchangeflg = True
    End Sub

    ''' <summary>
    ''' Field 0 of "000042 : name" is "000042". It is written to (0,1), converted to 42 and loaded,
    ''' and Ue_QueryCust then shows it in the number cell.
    ''' </summary>
    Private Sub ToolStripKazoku_Click(sender As Object, e As EventArgs)
        fps_list.Cells(0, 1).Value = CType(sender, ToolStripMenuItem).Text.Split(" ")(0)
        Ue_QueryCust(Convert.ToInt64(fps_list.Cells(0, 1).Value))
    End Sub

    ''' <summary>
    ''' Picking another name in the combo filled by SearchTel refills name2, zip and address from
    ''' the TelData column with the same index.
    ''' </summary>
    Private Sub fp_list_ComboSelChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp_list.ComboSelChange
        Select Case e.Row
            Case 1
                Select Case e.Column
                    Case 2
                        Dim idx As Integer = CType(fp_list.EditingControl, FarPoint.Win.FpCombo).SelectedIndex
                        ' A negative index means no item is selected, so the cells stay as they
                        ' are.
                        If idx < 0 Then
                            Exit Sub
                        End If

                        fps_list.Cells(2, 2).Value = TelData(1, idx)
                        fps_list.Cells(3, 2).Value = TelData(2, idx)
                        fps_list.Cells(4, 2).Value = TelData(3, idx)
                        fps_list.Cells(3, 5).Value = TelData(4, idx)
                        fps_list.Cells(4, 5).Value = TelData(5, idx)
                        Try
                            If BlankCheckValue(fps_list.Cells(0, 5).Value).ToString.IndexOf("-") < 0 Then
                                fps_list.Cells(0, 5).Value = TelData(0, idx)
                            End If
                        Catch ex As Exception
                        End Try

                        fps_list.Cells(5, 5).Value = ""

                        'FAX用電話対策
                        fps_list.Cells(6, 3).Value = ""

                        If fps_list.Cells(0, 2).Value = Nothing OrElse fps_list.Cells(0, 2).Value.ToString = "" Then
                            RaiseEvent IraiChange(Nothing, fps_list.Cells(1, 2).Value.ToString)
                        Else
                            RaiseEvent IraiChange(Convert.ToInt64(fps_list.Cells(0, 2).Value), fps_list.Cells(1, 2).Value.ToString)
                        End If

                        RaiseEvent ib_Change()
                        modchangeflg = True
                End Select
        End Select
    End Sub


    ''' <summary>
    ''' Clears the grid's balloon text first. A customer with a priority gets a colored vertical
    ''' button at (0,0) whose balloon shows the priority name and comment; otherwise (0,0) goes back
    ''' to a plain label.
    ''' </summary>
    Private Sub ShowBalloonTip(ByVal cust As cls.Cls_customer)

        GcBalloonTip1.SetBalloonTipInformation(fp_list, "")

        If cust.Cpriority <> "" Then

            Dim cellButton As New FarPoint.Win.Spread.CellType.ButtonCellType
            cellButton.ShadowSize = 3
            cellButton.TextOrientation = FarPoint.Win.TextOrientation.FarEastVerticalLeftToRight
            cellButton.TextColor = Color.Navy
            cellButton.Text = "依　頼　主"

            myTipInfo.Caption = cust.Cpriority_name
            myTipInfo.Text = cust.Cpriority_comment

            ' The color code is read as an HTML color string; one that cannot be parsed is
            ' ignored, and the balloon and button keep their earlier colors.
            If cust.Cpriority_colorcd <> "" Then
                Try
                    myTipInfo.BackColor = System.Drawing.ColorTranslator.FromHtml(cust.Cpriority_colorcd)
                    cellButton.ButtonColor = System.Drawing.ColorTranslator.FromHtml(cust.Cpriority_colorcd)
                Catch ex As Exception
                End Try
            Else
                myTipInfo.BackColor = System.Drawing.SystemColors.Info
                cellButton.ButtonColor = System.Drawing.SystemColors.Control
            End If

            fps_list.Cells(0, 0).CellType = cellButton
            fps_list.Cells(0, 0).Locked = False

        Else
            ResetBalloonTip()
        End If

    End Sub

    ''' <summary>
    ''' Turns (0,0) back into a locked vertical text label, so the balloon button can no longer be
    ''' clicked and the Enter walk passes over it.
    ''' </summary>
    Private Sub ResetBalloonTip()

        Dim textcell As New FarPoint.Win.Spread.CellType.TextCellType
        textcell.TextOrientation = FarPoint.Win.TextOrientation.FarEastVerticalLeftToRight
        fps_list.Cells(0, 0).Value = "依　頼　主"
        fps_list.Cells(0, 0).CellType = textcell
        fps_list.Cells(0, 0).Locked = True

    End Sub

    ''' <summary>
    ''' Finds prefectures for the digits of the phone cell in the postal dictionary, stores them in
    ''' m_KenList and adds one cm_ken item per hit. p_Option is passed through to FindKen.
    ''' </summary>
    Private Sub Get_ken(ByRef p_Option As Int16)

        Dim iLoopIdx As Integer
        Dim iListCount As Integer
        Dim strIn As String
        Dim strOut1 As String
        Dim strOut2 As String

        'データベースオープン
        Select Case m_ZipObj.Open()
            Case GallaNo.DBEZip.TdbOpenStatus.OPEN_ERROR_LICENSE ' -2:ライセンスエラー
                ' The open status only selects a message; the search and the Close call below
                ' still run.
                MsgBox("郵番局番辞書／ライセンスがみつかりません", MsgBoxStyle.Critical)
            Case GallaNo.DBEZip.TdbOpenStatus.OPEN_ERROR_OPEN ' -1:オープンエラー
                MsgBox("郵番局番辞書がオープンできません", MsgBoxStyle.Critical)
        End Select

        strIn = ""
        strOut1 = ""
        strOut2 = ""
        m_TelNo = ""
        Dim leng As Integer = Len(BlankCheckValue(fps_list.Cells(0, 5).Value).ToString)

        ' Keeps only digit characters of the phone, for example "012-345-6789" becomes
        ' "0123456789". Get_City and Get_Town reuse this m_TelNo.
        For iLoopIdx = 1 To leng
            If IsNumeric(Mid(BlankCheckValue(fps_list.Cells(0, 5).Value).ToString, iLoopIdx, 1)) Then
                m_TelNo = m_TelNo & Mid(BlankCheckValue(fps_list.Cells(0, 5).Value).ToString, iLoopIdx, 1)
            End If
        Next
        ' m_TelNo keeps the digits gathered by the loop above.
        m_TelNo = Trim(m_TelNo)

        '該当件数を返す
        iListCount = m_ZipObj.FindKen(m_TelNo, True, p_Option)

        If iListCount > 0 Then
            ReDim m_KenList(2, iListCount - 1)

            Dim objButton(iListCount - 1) As ToolStripMenuItem

            For iLoopIdx = 0 To iListCount - 1
                '該当データを配列に格納
                m_ZipObj.KenGetInfo(iLoopIdx, strIn, strOut1, strOut2)
                m_KenList(0, iLoopIdx) = strIn '郵便番号
                m_KenList(1, iLoopIdx) = strOut1 '都道府県
                m_KenList(2, iLoopIdx) = strOut2 '都道府県カナ

                Dim bar As New ToolStripMenuItem
                ' Items read "NN : name", with the index padded to two digits; ToolStripken_Click
                ' takes field 0 back as the index into m_KenList.
                bar.Text = iLoopIdx.ToString.PadLeft(2, "0") & " : " & strOut1
                AddHandler bar.Click, AddressOf ToolStripken_Click
                objButton(iLoopIdx) = bar
            Next
            cm_ken.Items.AddRange(objButton)
        End If

        'データベースクローズ
        m_ZipObj.Close()

    End Sub
    ''' <summary>
    ''' Finds cities for the prefecture code p_Ken and the phone digits from the last Get_ken. The
    ''' hits go into m_CityList and the cm_city menu, handled by ToolStripcity_Click.
    ''' </summary>
    Private Sub Get_City(ByRef p_Ken As String, ByRef p_Option As Int16)

        Dim iLoopIdx As Integer
        Dim iListCount As Integer
        Dim strIn As String
        Dim strOut1 As String
        Dim strOut2 As String

        'データベースオープン
        Select Case m_ZipObj.Open()
            Case GallaNo.DBEZip.TdbOpenStatus.OPEN_ERROR_LICENSE ' -2:ライセンスエラー
                MsgBox("郵番局番辞書／ライセンスがみつかりません", MsgBoxStyle.Critical)
            Case GallaNo.DBEZip.TdbOpenStatus.OPEN_ERROR_OPEN ' -1:オープンエラー
                MsgBox("郵番局番辞書がオープンできません", MsgBoxStyle.Critical)
        End Select

        strIn = ""
        strOut1 = ""
        strOut2 = ""

        '該当件数を返す
        iListCount = m_ZipObj.FindCity(m_TelNo, True, p_Ken, p_Option)

        If iListCount > 0 Then
            ReDim m_CityList(2, iListCount - 1)

            Dim objButton(iListCount - 1) As ToolStripMenuItem

            For iLoopIdx = 0 To iListCount - 1
                '該当データを配列に格納
                m_ZipObj.CityGetInfo(iLoopIdx, strIn, strOut1, strOut2)
                m_CityList(0, iLoopIdx) = strIn '郵便番号
                m_CityList(1, iLoopIdx) = strOut1 '市区町村名
                m_CityList(2, iLoopIdx) = strOut2 '市区町村名カナ

                Dim bar As New ToolStripMenuItem
                bar.Text = iLoopIdx.ToString.PadLeft(2, "0") & " : " & strOut1
                AddHandler bar.Click, AddressOf ToolStripcity_Click
                objButton(iLoopIdx) = bar
            Next

            cm_city.Items.AddRange(objButton)

        End If

        'データベースクローズ
        m_ZipObj.Close()

    End Sub

    ''' <summary>
    ''' Finds towns for the city code p_Ken and the phone digits. Every hit goes into m_TownList,
    ''' but the menu only lists towns whose name contains the current town cell text.
    ''' </summary>
    Private Sub Get_Town(ByRef p_Ken As String, ByRef p_Option As Int16)

        Dim iLoopIdx As Integer
        Dim iListCount As Integer
        Dim strIn As String
        Dim strOut1 As String
        Dim strOut2 As String
        Dim keepstr1 As String
        Dim keepstr2 As String
        Dim fuku_str As String

        'データベースオープン
        Select Case m_ZipObj.Open()
            Case GallaNo.DBEZip.TdbOpenStatus.OPEN_ERROR_LICENSE ' -2:ライセンスエラー
                MsgBox("郵番局番辞書／ライセンスがみつかりません", MsgBoxStyle.Critical)
            Case GallaNo.DBEZip.TdbOpenStatus.OPEN_ERROR_OPEN ' -1:オープンエラー
                MsgBox("郵番局番辞書がオープンできません", MsgBoxStyle.Critical)
        End Select

        strIn = ""
        strOut1 = ""
        strOut2 = ""
        keepstr1 = ""
        keepstr2 = ""
        fuku_str = ""

        '該当件数を返す
        iListCount = m_ZipObj.FindTown(m_TelNo, True, p_Ken, p_Option)

        If iListCount > 0 Then
            ReDim m_TownList(4, iListCount - 1)

            Dim objChildButton As New List(Of ToolStripMenuItem)

            For iLoopIdx = 0 To iListCount - 1
                '該当データを配列に格納
                m_ZipObj.TownGetInfo(iLoopIdx, strIn, strOut1, strOut2, keepstr1, keepstr2)
                m_TownList(0, iLoopIdx) = strIn '郵便番号
                fuku_str = strIn.PadRight(7, " ") 'オーバーフロー対策
                m_TownList(1, iLoopIdx) = strOut1 '町域名
                m_TownList(2, iLoopIdx) = keepstr1 '丁目・地番等
                m_TownList(3, iLoopIdx) = strOut2 '町域名ローマ字
                m_TownList(4, iLoopIdx) = keepstr2 '丁目・地番等ローマ字

                ' Like "*text*" matches when the town name contains the cell text, and an empty
                ' cell matches every town. The item keeps its original index, so it still points
                ' at the right m_TownList column after filtering.
                If strOut1 Like "*" & BlankCheckValue(fps_list.Cells(4, 5).Value).ToString & "*" Then

                    Dim bar As New ToolStripMenuItem
                    bar.Text = iLoopIdx.ToString.PadLeft(2, "0") & " : " & strOut1
                    AddHandler bar.Click, AddressOf ToolStriptown_Click
                    objChildButton.Add(bar)

                End If

            Next

            ' Nothing is added when the filter removes every hit, and the menu stays empty.
            If objChildButton.Count > 0 Then
                cm_town.Items.AddRange(objChildButton.ToArray)
            End If

        End If

        'データベースクローズ
        m_ZipObj.Close()

    End Sub

    ''' <summary>
    ''' Enter in the prefecture menu closes it and moves to the city cell, the next stop of the
    ''' address walk.
    ''' </summary>
    Private Sub cm_ken_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cm_ken.KeyPress
        If e.KeyChar = Chr(13) Then
            cm_ken.Hide()
            fps_list.SetActiveCell(3, 5)
        End If

    End Sub

    ''' <summary>
    ''' Stores the picked index and the prefecture text, and records that text in mae_ken so the
    ''' city menu can check that the cell was not retyped. Any earlier city and town picks are
    ''' dropped.
    ''' </summary>
    Private Sub ToolStripken_Click(sender As Object, e As EventArgs)
        If CType(sender, ToolStripMenuItem).Text.Split(" ")(0) <> "" Then
            is_ken = CType(sender, ToolStripMenuItem).Text.Split(" ")(0)
            fps_list.Cells(4, 2).Value = CType(sender, ToolStripMenuItem).Text.Split(" ")(2)
            mae_ken = BlankCheckValue(fps_list.Cells(4, 2).Value).ToString
            is_city = ""
            is_town = ""

            RaiseEvent ib_Change()
            modchangeflg = True
        End If
    End Sub

    ''' <summary>
    ''' Enter in the city menu closes it and moves on to the town cell.
    ''' </summary>
    Private Sub cm_city_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cm_city.KeyPress
        If e.KeyChar = Chr(13) Then
            cm_city.Hide()
            fps_list.SetActiveCell(4, 5)
        End If
    End Sub

    ''' <summary>
    ''' Stores the picked city index used by the F4 town search and writes the city name; a picked
    ''' town is dropped because it belonged to the old city.
    ''' </summary>
    Private Sub ToolStripcity_Click(sender As Object, e As EventArgs)
        If CType(sender, ToolStripMenuItem).Text.Split(" ")(0) <> "" Then
            is_city = CType(sender, ToolStripMenuItem).Text.Split(" ")(0)
            fps_list.Cells(3, 5).Value = CType(sender, ToolStripMenuItem).Text.Split(" ")(2)
            is_town = ""
            RaiseEvent ib_Change()
            modchangeflg = True
        End If
    End Sub

    ''' <summary>
    ''' Enter in the town menu closes it and moves on to the fax cell.
    ''' </summary>
    Private Sub cm_town_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cm_town.KeyPress
        If e.KeyChar = Chr(13) Then
            cm_town.Hide()
            fps_list.SetActiveCell(5, 2)
        End If
    End Sub

    ''' <summary>
    ''' Writes the picked town name and takes the zip from the code stored for that index in
    ''' m_TownList; from then on F4 on the town cell opens the zip form.
    ''' </summary>
    Private Sub ToolStriptown_Click(sender As Object, e As EventArgs)

        If CType(sender, ToolStripMenuItem).Text.Split(" ")(0) <> "" Then
            is_town = CType(sender, ToolStripMenuItem).Text.Split(" ")(0)

            If is_town <> "" Then
                If Trim(m_TownList(0, is_town)) = "" Then
                    fps_list.Cells(4, 5).Value = CType(sender, ToolStripMenuItem).Text.Split(" ")(2)
                    fps_list.Cells(3, 2).Value = Trim(m_TownList(0, is_town))
                    RaiseEvent ib_Change()
                    modchangeflg = True
                Else
                    fps_list.Cells(4, 5).Value = CType(sender, ToolStripMenuItem).Text.Split(" ")(2)
                    fps_list.Cells(3, 2).Value = Trim(m_TownList(0, is_town))
                    RaiseEvent ib_Change()
                    modchangeflg = True
                End If
            End If
        End If

    End Sub

    Private Sub fp_list_TabIndexChanged(sender As Object, e As EventArgs) Handles fp_list.TabIndexChanged

    End Sub

End Class
