' Turns grouped totals from the inipath data source into rows of the Suitou table on the G_connect
' database. Loading reads both settings from portal.ini, fills two company combo boxes, reads
' nendo and taxrate, and gives two spread grids a kubun combo column. The user picks a kubun for
' each listed code. A create action then collects those picks into a Hashtable, deletes its
' earlier rows for the current nendo (TakuhaiFlg '1' or '2'), inserts one row per query result and
' copies subject data, all in one transaction. Fields set by the loaders feed the create actions,
' so loading must come first.
Imports Plugin

''' <summary>
''' Holds state shared between the load path and the two create paths; each create reads nendo,
''' taxrate, com and one code-to-kubun Hashtable that is filled just before it runs.
''' </summary>
Public Class uc_noubo_takuhai
    ''' <summary>
    ''' Path read from the takuhai key of portal.ini and passed to MySqlSelect and MSSSqlConnect;
    ''' GetIni stops its setup when it is empty or names no existing file.
    ''' </summary>
    Dim inipath As String = ""
    ''' <summary>
    ''' Read from the Noen table; it scopes the Delete before each create, is written into every
    ''' inserted row and, in the yearly modes, becomes the date nendo/12/31.
    ''' </summary>
    Dim nendo As String = ""
    ''' <summary>
    ''' Company code of the selected combo item, written by both GetNyukin and GetOkurijo, so it
    ''' holds the value from whichever ran last; both SQL builders filter by it.
    ''' </summary>
    Dim com As String = ""
    ''' <summary>
    ''' Percentage from Noen.Zeiritu, so 8 means 8%; used to extract the tax part of each amount and
    ''' stored as ZeiRitu.
    ''' </summary>
    Dim taxrate As Decimal
    ''' <summary>
    ''' Date-only bounds copied from the pickers by the PreCreate functions; dt_hanbais and
    ''' dt_hanbaie are the inclusive between bounds of CreateSQLHanbai.
    ''' </summary>
    Dim dt_hanbais, dt_hanbaie, dt_soryos, dt_soryoe As Date
    ''' <summary>
    ''' Maps nyukin_cd (hidden column 2 of fps_list) to the kubun chosen in column 1; rebuilt by
    ''' PreCreateDataHanbai and read for each result row in CreateDataHanbai.
    ''' </summary>
    Dim ht As New Hashtable
    ''' <summary>
    ''' Same mapping for fps_okurijo, from dentype to the chosen kubun, used by CreateDataSoryo.
    ''' </summary>
    Dim htdentype As New Hashtable

    ''' <summary>
    ''' Connection string from the noubo key of portal.ini; an empty value makes ConnectNoubo fail,
    ''' so nendo, the kubun list and both creates are skipped.
    ''' </summary>
    Public G_connect As String = ""

    ''' <summary>
    ''' Brushes used by TabControl1_DrawItem; because they are public, a host can recolour selected
    ''' and unselected tabs before they are painted.
    ''' </summary>
    Public tabselectfore As Brush = Brushes.White
    Public tabselectback As Brush = Brushes.RoyalBlue
    Public tabunselectfore As Brush = Brushes.Gray
    Public tabunselectback As Brush = Brushes.MintCream

    ''' <summary>
    ''' Maps nyukin_cd to nyukin_name, rebuilt by GetNyukin; CreateDataHanbai uses it to start the
    ''' Tekiyo_Name text in the day, month and year modes.
    ''' </summary>
    Private listNyukin As New Hashtable

    ''' <summary>
    ''' Owner drawing must be switched on for the DrawItem handler to take effect; setup, including
    ''' the first data load, then runs once through InitialSetup.
    ''' </summary>
    Private Sub uc_noubo_takuhai_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '### Tabコントロールの外観変更のためのおまじない↓
        TabControl1.DrawMode = TabDrawMode.OwnerDrawFixed
        AddHandler TabControl1.DrawItem, AddressOf TabControl1_DrawItem
        '### Tabコントロールの外観変更のためのおまじない↑
        Call InitialSetup()
    End Sub

    ''' <summary>
    ''' Loads in a fixed order. GetIni fills inipath, G_connect and the company combos, whose first
    ''' selection already loads both grids. GetNendo sets nendo and taxrate, GetTutyo builds the
    ''' kubun editor, and GetNyukin reloads the list grid. Nothing happens when portal.ini is not
    ''' beside the executable.
    ''' </summary>
    Public Sub Retrieve()
        If Not My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\portal.ini") Then
            Exit Sub
        End If
        Call GetIni()
        Call GetNendo()
        Call GetTutyo()
        Call GetNyukin()
    End Sub

    ''' <summary>
    ''' Enter moves focus forward to the next tab-stop control, wrapping at the end; when the newly
    ''' focused control's type name is exactly ExTextBox, its text is selected so that typing
    ''' replaces it. Other keys pass through unchanged.
    ''' </summary>
    Private Sub conKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            Dim res As Boolean = Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            Dim seikatype As String = Me.ActiveControl.GetType().Name
            If seikatype = "ExTextBox" Then
                CType(Me.ActiveControl, TextBox).SelectAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Paints each tab with the public brushes: the selected tab gets the
    ''' tabselectfore/tabselectback pair, the rest the unselected pair, with the text centred both
    ''' ways in the tab bounds.
    ''' </summary>
    Private Sub TabControl1_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs)
        Dim tcon As TabControl = CType(sender, TabControl)

        'TabPageに表示されている文字を取得
        Dim tabName As String = tcon.TabPages(e.Index).Text
        Dim foreBrush As Brush
        Dim backBrush As Brush
        If e.State = DrawItemState.Selected Then
            foreBrush = tabselectfore
            backBrush = tabselectback
        Else
            foreBrush = tabunselectfore
            backBrush = tabunselectback
        End If

        '文字列の書式を指定
        Dim sf As New StringFormat()
        '中央寄せにする
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center

        'Tabの背景を塗りつぶす
        e.Graphics.FillRectangle(backBrush, e.Bounds)

        'Tabの文字列の描画位置を決定する
        Dim rs As RectangleF = New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height)

        'Tabに文字列を描画する
        e.Graphics.DrawString(tabName, e.Font, foreBrush, rs, sf)

        Dim g As Graphics = e.Graphics
        ' After the last tab is drawn, the strip to its right, up to the control's width and at
        ' the tab row's height, is filled with the system Control colour through a Graphics taken
        ' from the control's handle; this Graphics and the brush are created here, so both are
        ' disposed here, unlike e.Graphics.
        If e.Index = tcon.TabCount - 1 Then
            'TabControlの背景上に表示されているTabがない部分を塗りつぶす
            Dim backBrush2 As Brush = New SolidBrush( _
                Color.FromKnownColor(KnownColor.Control))
            Dim rect As Rectangle = tcon.GetTabRect(e.Index)
            g = Graphics.FromHwnd(tcon.Handle)
            g.FillRectangle(backBrush2, rect.Right, rect.Top, _
                tcon.Width - rect.Right, rect.Height)
            g.Dispose()
            backBrush2.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Reads inipath, then G_connect, from portal.ini and fills the company combos only when both
    ''' are usable; each early exit leaves the later fields at their prior values.
    ''' </summary>
    Private Sub GetIni()
        If Not My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\portal.ini") Then
            Exit Sub
        End If
        Call GetIniFile(My.Application.Info.DirectoryPath & "\portal.ini", "portal", "takuhai", inipath)
        If inipath = "" Then Exit Sub
        If Not My.Computer.FileSystem.FileExists(inipath) Then Exit Sub
        If Not My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\portal.ini") Then Exit Sub
        Call GetIniFile(My.Application.Info.DirectoryPath & "\portal.ini", "portal", "noubo", G_connect)
        If G_connect = "" Then Exit Sub
        Call DropDownIni()
    End Sub


    ''' <summary>
    ''' Only assigns the connection string and never opens the connection, so callers open it and
    ''' handle failure themselves; returns False when G_connect is empty.
    ''' </summary>
    Private Function ConnectNoubo(ByRef OleDbCon As OleDb.OleDbConnection) As Boolean

        If G_connect = "" Then Return False

        OleDbCon.ConnectionString = G_connect
        Return True

    End Function

    'SQL文字列リテラル用にシングルクォートをエスケープする
    Private Shared Function SqlText(ByVal value As String) As String
        ' Nothing becomes an empty string; otherwise each quote is doubled, e.g. ab'c becomes
        ' ab''c, so the value stays inside the '...' literal it is concatenated into.
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Fills fps_list with the nyukin codes of the company selected in cmb_company and rebuilds
    ''' listNyukin to match. Column 0 gets the name, hidden column 2 gets the code, and column 1 is
    ''' left for the user's kubun choice.
    ''' </summary>
    Private Sub GetNyukin()
        ' inipath is re-read on every call; GetIni is tried only when the key comes back empty.
        Call GetIniFile(My.Application.Info.DirectoryPath & "\portal.ini", "portal", "takuhai", inipath)
        If inipath = "" Then
            Call GetIni()
        End If
        If Not My.Computer.FileSystem.FileExists(inipath) Then
            Exit Sub
        End If

        ' With no companies loaded there is nothing to query, and com keeps its old value.
        If cmb_company.Items.Count <= 0 Then
            Exit Sub
        End If
        com = CType(cmb_company.SelectedItem, clsComboList).strValue

        Dim ds As New DataSet
        Dim sqlst As String
        sqlst = " Select nyukin_cd, nyukin_name From Nyukin "
        sqlst += "Where company_cd = '" & SqlText(com) & "' Order by nyukin_cd "

        If Not MySqlSelect(inipath, sqlst, ds) Then
            Exit Sub
        End If

        ' The grid and listNyukin are cleared only after the query succeeded, so a failed query
        ' leaves the previous list in place.
        fps_list.ActiveRowIndex = 0 : fps_list.ActiveColumnIndex = 0
        fps_list.RowCount = 0
        listNyukin.Clear()

        Dim i As Integer = 0
        If ds.Tables(0).Rows.Count > 0 Then
            fp_list.ResumeLayout(False)
            For Each dr As DataRow In ds.Tables(0).Rows
                ' Hashtable.Add raises an exception on a repeated key, so each nyukin_cd must be
                ' unique within the company.
                listNyukin.Add(BlankCheckValue(dr.Item("nyukin_cd"), TypeS.Str), BlankCheckValue(dr.Item("nyukin_name"), TypeS.Str))

                fps_list.AddRows(i, 1)
                If BlankCheckValue(dr.Item("nyukin_name"), TypeS.Str) <> "" Then
                    fps_list.Cells(i, 0).Value = BlankCheckValue(dr.Item("nyukin_name"), TypeS.Str)
                End If
                fps_list.Cells(i, 2).Value = BlankCheckValue(dr.Item("nyukin_cd"), TypeS.Str)

                i = i + 1
            Next

            ' Focus goes to column 1 of the first row, the kubun cell the user fills in.
            fps_list.ActiveRowIndex = 0
            fps_list.SetActiveCell(0, 1)
            fp_list.Select()
            fp_list.ResumeLayout(True)
        End If

    End Sub

    ''' <summary>
    ''' Follows the GetNyukin pattern for fps_okurijo, listing the dentype rows of the cmb_company2
    ''' company whose hyoji_flg and denflg are '1', in sort_no order; no name lookup is kept because
    ''' the soryo query returns Denname itself.
    ''' </summary>
    Private Sub GetOkurijo()
        Call GetIniFile(My.Application.Info.DirectoryPath & "\portal.ini", "portal", "takuhai", inipath)
        If inipath = "" Then
            Call GetIni()
        End If

        If cmb_company2.Items.Count <= 0 Then
            Exit Sub
        End If
        com = CType(cmb_company2.SelectedItem, clsComboList).strValue

        Dim ds As New DataSet
        Dim sqlst As String
        sqlst = "SELECT dentype, denname FROM dentype WHERE ( hyoji_flg = '1' ) AND " & vbCrLf
        sqlst += "( company_cd = '" & SqlText(com) & "' ) and ( dentype.denflg = '1' ) ORDER BY sort_no"

        If Not MySqlSelect(inipath, sqlst, ds) Then
            Exit Sub
        End If

        fps_okurijo.ActiveRowIndex = 0 : fps_okurijo.ActiveColumnIndex = 0
        fps_okurijo.RowCount = 0

        Dim i As Integer = 0
        If ds.Tables(0).Rows.Count > 0 Then
            fp_okurijo.ResumeLayout(False)
            For Each dr As DataRow In ds.Tables(0).Rows
                fps_okurijo.AddRows(i, 1)
                If BlankCheckValue(dr.Item("denname"), TypeS.Str) <> "" Then
                    fps_okurijo.Cells(i, 0).Value = BlankCheckValue(dr.Item("denname"), TypeS.Str)
                End If
                fps_okurijo.Cells(i, 2).Value = BlankCheckValue(dr.Item("dentype"), TypeS.Str)

                i = i + 1
            Next

            fps_okurijo.ActiveRowIndex = 0
            fps_okurijo.SetActiveCell(0, 1)
            fp_okurijo.Select()
            fp_okurijo.ResumeLayout(True)
        End If
    End Sub

    ''' <summary>
    ''' Loads m_company into both combos, adding the same clsComboList object to each, with
    ''' company_name as the display text and company_cd as the value.
    ''' </summary>
    Private Sub DropDownIni()

        Call GetIniFile(My.Application.Info.DirectoryPath & "\portal.ini", "portal", "takuhai", inipath)
        If inipath = "" Then
            Call GetIni()
        End If

        cmb_company.Items.Clear()
        cmb_company2.Items.Clear()
        Dim sqlst As String = "Select * from m_company"
        Dim ds As New DataSet
        If Not MySqlSelect(inipath, sqlst, ds) Then
            Exit Sub
        End If

        Dim exitflg As Boolean = False

        For Each dr As DataRow In ds.Tables(0).Rows
            Dim itm As New clsComboList
            itm.strValue = dr.Item("company_cd").ToString
            itm.strDisplay = dr.Item("company_name").ToString

            cmb_company.Items.Add(itm)
            cmb_company2.Items.Add(itm)
            exitflg = True
        Next

        ' Selecting index 0 in each combo raises its SelectedIndexChanged handler, which loads
        ' fps_list and fps_okurijo; with no companies both combos stay empty and no selection is
        ' made.
        If exitflg = True Then

            cmb_company.SelectedIndex = 0
            cmb_company2.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Builds a code list and a display list in parallel, index for index, and gives both grids a
    ''' combo column from them. The first two entries are fixed: a blank entry meaning no choice,
    ''' and code 1. Tutyo rows follow in sort_no order, skipping any with an empty tutyo_name.
    ''' </summary>
    Private Sub GetTutyo()

        Dim lst As New List(Of String)
        Dim lstView As New List(Of String)
        lst.Add("")
        lstView.Add("")

        lst.Add("1")
        lstView.Add("現金")

        Dim Sqlstr As String = "SELECT kubun, tutyo_name FROM tutyo ORDER BY sort_no"

        Dim OleDbCon As New OleDb.OleDbConnection

        If Not ConnectNoubo(OleDbCon) Then
            Exit Sub
        End If

        Dim OleDbCmd As New OleDb.OleDbCommand

        Using OleDbCmd
            With OleDbCmd
                .Connection = OleDbCon
                OleDbCon.Open()
                .CommandText = Sqlstr
                Using OleDbDr As OleDb.OleDbDataReader = .ExecuteReader()
                    If OleDbDr.HasRows Then
                        While OleDbDr.Read
                            If BlankCheckValue(OleDbDr.Item("tutyo_name"), TypeS.Str) <> "" Then
                                lst.Add(BlankCheckValue(OleDbDr.Item("kubun"), TypeS.Str))
                                lstView.Add(BlankCheckValue(OleDbDr.Item("tutyo_name"), TypeS.Str))
                            End If
                        End While
                    End If

                End Using
            End With
        End Using

        ' With EditorValue set to ItemData the cell stores the code from lst, not the shown text,
        ' and the PreCreate functions read that code from column 1 as the kubun; choosing the
        ' entry at index 1 stores 1.
        Dim cbt As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        cbt.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        cbt.ItemData = lst.ToArray
        cbt.Items = lstView.ToArray
        fps_list.Columns(1).CellType = cbt

        ' A second instance is built so that each grid has its own cell type object.
        Dim cbt2 As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        cbt2.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
        cbt2.ItemData = lst.ToArray
        cbt2.Items = lstView.ToArray
        fps_okurijo.Columns(1).CellType = cbt2

    End Sub

    ''' <summary>
    ''' Reads nendo and taxrate from Noen; with several rows the last row read wins, and with none
    ''' both keep their earlier values.
    ''' </summary>
    Private Sub GetNendo()

        Dim Sqlstr As String = "SELECT Nendo, Zeiritu FROM Noen"

        Dim OleDbCon As New OleDb.OleDbConnection

        If Not ConnectNoubo(OleDbCon) Then
            Exit Sub
        End If

        Dim OleDbCmd As New OleDb.OleDbCommand

        Using OleDbCmd
            With OleDbCmd
                .Connection = OleDbCon
                OleDbCon.Open()
                .CommandText = Sqlstr
                Using OleDbDr As OleDb.OleDbDataReader = .ExecuteReader()
                    If OleDbDr.HasRows Then
                        While OleDbDr.Read
                            nendo = BlankCheckValue(OleDbDr.Item("Nendo"), TypeS.Str)
                            taxrate = BlankCheckValue(OleDbDr.Item("Zeiritu"), TypeS.Num)
                        End While
                    End If

                End Using
            End With
        End Using

    End Sub
    ''' <summary>
    ''' Checks fps_list before CreateDataHanbai writes anything: there must be at least one row, at
    ''' least one row with a kubun chosen, and readable dates. ht is rebuilt from the chosen rows
    ''' only, so a code left blank in column 1 is absent from ht and also from the query's IN list.
    ''' </summary>
    Private Function PreCreateDataHanbai() As Boolean
        If fps_list.RowCount <= 0 Then
            MessageBox.Show("作成対象となるデータはありません。")
            Return False
        End If

        ht.Clear()
        For i As Integer = 0 To fps_list.RowCount - 1
            ' A row counts only when column 1 holds a non-empty value, so picking the blank first
            ' combo entry leaves that code out.
            If Not IsNothing(fps_list.Cells(i, 1).Value) AndAlso fps_list.Cells(i, 1).Value <> "" Then
                Dim html As String = fps_list.Cells(i, 2).Value
                Dim denname As String = fps_list.Cells(i, 1).Value
                ht.Add(html, denname)
            End If
        Next

        If ht.Count <= 0 Then
            MessageBox.Show("農簿科目が入力されていません。")
            Return False
        End If

        Try
            ' Date drops the time of day, so the between filter compares whole days.
            dt_hanbais = dtp_s.Value.Date
        Catch ex As Exception
            MessageBox.Show("入金日の指定が間違っています。")
            dtp_s.Focus()
            Return False
        End Try
        Try
            dt_hanbaie = dtp_e.Value.Date
        Catch ex As Exception
            MessageBox.Show("入金日の指定が間違っています。")
            dtp_e.Focus()
            Return False
        End Try

        Return True

    End Function
    ''' <summary>
    ''' Runs the same checks for fps_okurijo, rebuilding htdentype and the dt_soryo dates.
    ''' </summary>
    Private Function PreCreateDataSoryo() As Boolean
        If fps_okurijo.RowCount <= 0 Then
            MessageBox.Show("作成対象となるデータはありません。")
            Return False
        End If

        htdentype.Clear()

        For i As Integer = 0 To fps_okurijo.RowCount - 1
            If Not IsNothing(fps_okurijo.Cells(i, 1).Value) AndAlso fps_okurijo.Cells(i, 1).Value <> "" Then
                Dim dentype As String = fps_okurijo.Cells(i, 2).Value
                Dim denname As String = fps_okurijo.Cells(i, 1).Value
                htdentype.Add(dentype, denname)
            End If
        Next

        If htdentype.Count <= 0 Then
            MessageBox.Show("農簿科目が入力されていません。")
            Return False
        End If

        Try
            dt_soryos = dtp_soryo_s.Value.Date
        Catch ex As Exception
            MessageBox.Show("発送日の指定が間違っています。")
            dtp_soryo_s.Focus()
            Return False
        End Try
        Try
            dt_soryoe = dtp_soryo_e.Value.Date
        Catch ex As Exception
            MessageBox.Show("発送日の指定が間違っています。")
            dtp_soryo_e.Focus()
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Rebuilds all TakuhaiFlg '1' Suitou rows of the current nendo. A confirmation whose default
    ''' button is No and the checks in PreCreateDataHanbai come first. It then opens a transaction
    ''' on G_connect, deletes the old rows, reads the grouped totals from inipath on a second
    ''' connection, inserts one row per result and fills the subject fields. Any failure rolls the
    ''' transaction back, so the old rows survive.
    ''' </summary>
    Private Sub CreateDataHanbai()
        Dim Answer As DialogResult = MessageBox.Show("販売金額データを作成します。よろしいですか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If Answer = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        If Not PreCreateDataHanbai() Then
            Exit Sub
        End If

        Dim sqlstr As String = ""
        Dim Con As New OleDb.OleDbConnection
        If Not ConnectNoubo(Con) Then
            Exit Sub
        End If

        ' Open failures are reported here, and the routine leaves before any transaction exists.
        Try
            Con.Open()
        Catch ex As Exception
            If Con.State <> ConnectionState.Closed Then Con.Close()
            Con.Dispose()
            Con = Nothing
            MessageBox.Show("接続に失敗しました。")
            Exit Sub
        End Try

        Dim transaction As OleDb.OleDbTransaction = Con.BeginTransaction()

        Try             'SQL文実行

            ' Deleting first makes the action repeatable: running it twice for the same nendo
            ' replaces the rows instead of doubling them.
            sqlstr = " Delete From Suitou Where TakuhaiFlg = '1' and nendo = '" & SqlText(nendo) & "'"

            If Not MySqlDeleteTransaction(sqlstr, Con, transaction) Then
                transaction.Rollback()
                If Con IsNot Nothing Then
                    If Con.State <> ConnectionState.Closed Then Con.Close()
                    Con.Dispose()
                    Con = Nothing
                End If
                Exit Sub
            End If


            ' Ten name/value pairs, one for each ? placeholder of the insert below.
            Dim key(9) As String
            Dim val(9) As String
            For i As Integer = 0 To key.GetUpperBound(0)
                key(i) = ""
                val(i) = ""
            Next

            Call GetIniFile(My.Application.Info.DirectoryPath & "\portal.ini", "portal", "takuhai", inipath)
            If inipath = "" Then
                Call GetIni()
            End If


            sqlstr = ""
            sqlstr = CreateSQLHanbai()

            Dim Con0 As New OleDb.OleDbConnection
            ' Leaving here runs the Finally block, which closes Con without a commit; closing an
            ' OleDb connection rolls back its pending transaction, so the deletion is not kept.
            If Not MSSSqlConnect(inipath, Con0) Then
                Exit Sub
            End If

            ''== INSERT =================================================
            Dim cmd0 As New OleDb.OleDbCommand
            Using cmd0
                'SQL文を実行する準備をする
                With cmd0
                    .Connection = Con0
                    Con0.Open()
                    .CommandText = sqlstr

                    ' Con0 only reads the source totals; every write goes through Con and
                    ' transaction, so the read and the writes use separate connections.
                    Using dr0 As OleDb.OleDbDataReader = .ExecuteReader()
                        If dr0.HasRows Then
                            While dr0.Read
                                Dim kubun As String = ""
                                Dim tekiyo_name As String = ""
                                Dim upday As String = Date.Today.ToString("yyyy/MM/dd")
                                Dim zeiamount As Decimal = 0
                                Dim nyukin As Decimal = 0


                                Dim nengetu As Date
                                ' Each mode sets the Nengetu date and the Tekiyo_Name text. Day
                                ' and year use nyukin_dt as returned (the year query already
                                ' returns nendo/12/31). Month passes the first-of-month date from
                                ' the query through GetMatujitu into nengetu. Seikyu uses the
                                ' invoice number padded to six digits plus the customer name, e.g.
                                ' seikyu_no 123 gives 請求№000123 followed by the name.
                                If rb_day.Checked Then
                                    nengetu = dr0.Item("nyukin_dt")
                                    tekiyo_name = listNyukin(dr0.Item("nyukin_cd").ToString) + " 宅配データ"
                                ElseIf rb_month.Checked Then
                                    GetMatujitu(dr0.Item("nyukin_dt"), nengetu)
                                    tekiyo_name = listNyukin(dr0.Item("nyukin_cd").ToString) + " 宅配データ"
                                ElseIf rb_year.Checked Then
                                    nengetu = dr0.Item("nyukin_dt")
                                    tekiyo_name = listNyukin(dr0.Item("nyukin_cd").ToString) + " 宅配データ"
                                ElseIf rb_seikyu.Checked Then
                                    nengetu = dr0.Item("nyukin_dt")
                                    tekiyo_name = "請求№" & CType(dr0.Item("seikyu_no"), Decimal).ToString("000000") & " " & dr0.Item("Customer_name").ToString

                                End If

                                ' The query always returns Kamoku_CD '110', so nyukin and kubun
                                ' are always filled; kubun is the user's choice for this
                                ' nyukin_cd, looked up in ht.
                                If dr0.Item("Kamoku_CD").ToString = "110" Then
                                    nyukin = BlankCheckValue(dr0.Item("Nyukin"), TypeS.Num)
                                    kubun = ht(dr0.Item("nyukin_cd").ToString)
                                End If

                                ' Extracts the tax contained in a tax-inclusive amount, rounded to
                                ' 0 decimals with hasusyori_cd "1". Example: nyukin 10800 at
                                ' taxrate 8 gives 10800*0.08/1.08 = 800 exactly, while 1000 at
                                ' taxrate 10 gives 90.909..., which f_calchasusyori then rounds by
                                ' mode 1.
                                zeiamount = f_calchasusyori(nyukin * (taxrate / 100) / (1 + (taxrate / 100)), 0, "1")
                                sqlstr = ""
                                sqlstr = "Insert Into Suitou ( Nendo, Kubun, Nengetu, Kamoku_CD, Nyukin, Syukkin, Bumon_CD, Bumon_Name, " & vbCrLf
                                sqlstr += "Tekiyo_CD, Tekiyo_Name, Torihiki_CD, Torihiki_Name, Upflg, Upday, TakuhaiFlg, ZeiRitu, ZeiAmount ) " & vbCrLf
                                ' The ? placeholders are matched by position, so key/val must stay
                                ' in this order: Nendo, Kubun, Nengetu, Kamoku_CD, Nyukin,
                                ' Syukkin, Tekiyo_Name, Upday, ZeiRitu, ZeiAmount. The literal '1'
                                ' marks these rows for the Delete above and the Update below.
                                sqlstr += "Values ( ?, ?, ?, ?, ?, ?, 0, '', 0, ?, 0, '', 1, ?, '1', ?, ? )"

                                key(0) = "@Nendo" : val(0) = nendo
                                key(1) = "@Kubun" : val(1) = kubun
                                key(2) = "@Nengetu" : val(2) = nengetu.ToString("yyyy/MM/dd")
                                key(3) = "@Kamoku_CD" : val(3) = dr0.Item("Kamoku_CD").ToString
                                ' Nyukin is written from the raw query value; the nyukin variable
                                ' only feeds the tax amount.
                                key(4) = "@Nyukin" : val(4) = dr0.Item("Nyukin").ToString
                                key(5) = "@Syukkin" : val(5) = dr0.Item("Syukkin").ToString
                                key(6) = "@Tekiyo_Name" : val(6) = tekiyo_name
                                key(7) = "@Upday" : val(7) = upday
                                key(8) = "@ZeiRitu" : val(8) = taxrate.ToString
                                key(9) = "@ZeiAmount" : val(9) = zeiamount.ToString

                                If Not ParmExecuteTranSaction(sqlstr, key, val, Con, transaction) Then
                                    transaction.Rollback()
                                    If Con IsNot Nothing Then
                                        If Con.State <> ConnectionState.Closed Then Con.Close()
                                        Con.Dispose()
                                        Con = Nothing
                                    End If
                                    Exit Sub
                                End If
                            End While
                        End If
                    End Using
                End With
            End Using

            sqlstr = ""
            ' Copies Kamoku_Name and ZeiCD from Kamoku into the rows and zeroes ZeiRitu and
            ' ZeiAmount wherever the subject's ZeiCD is not 1; it runs on every TakuhaiFlg '1'
            ' row, not only those of the current nendo.
            sqlstr = "UPDATE Suitou INNER JOIN Kamoku ON Suitou.Kamoku_CD = Kamoku.Kamoku_CD " & vbCrLf
            sqlstr += "SET Suitou.Kamoku_Name = Kamoku.Kamoku_Name, Suitou.ZeiCD = Kamoku.ZeiCD, " & vbCrLf
            sqlstr += "Suitou.ZeiRitu = IIF(Kamoku.ZeiCD=1, Suitou.ZeiRitu, 0), " & vbCrLf
            sqlstr += "Suitou.ZeiAmount = IIF(Kamoku.ZeiCD=1, Suitou.ZeiAmount, 0) " & vbCrLf
            sqlstr += "WHERE Suitou.TakuhaiFlg = '1';" & vbCrLf

            If Not MySqlUpdateTransaction(sqlstr, Con, transaction) Then
                transaction.Rollback()
                If Con IsNot Nothing Then
                    If Con.State <> ConnectionState.Closed Then Con.Close()
                    Con.Dispose()
                    Con = Nothing
                End If
                Exit Sub
            End If

            ' Commits only after both the insert loop and the update have succeeded.
            transaction.Commit()

        Catch ex As Exception
            ' Any exception rolls back, so an interrupted insert loop never leaves some rows
            ' written and others missing.
            transaction.Rollback()
            MessageBox.Show(ex.Message)
            Exit Sub

        Finally
            If Con IsNot Nothing Then
                If Con.State <> ConnectionState.Closed Then Con.Close()
                Con.Dispose()
                Con = Nothing
            End If
        End Try

        ' Reached only when no Exit Sub ran, that is, after a commit.
        Call sWaitTime(1000, "完了しました")

    End Sub

    ''' <summary>
    ''' Builds the source query for CreateDataHanbai from ht, com and the dt_hanbai dates. Every
    ''' mode returns nyukin_dt, nyukin_cd, Nyukin, a zero Syukkin and Kamoku_CD '110', and drops
    ''' groups that sum to zero. The result is an empty string when no mode is checked.
    ''' </summary>
    Private Function CreateSQLHanbai() As String
        Dim retstr As String = ""
        Dim filterstr As String = ""

        Dim wherestr As String = ""
        Dim wherestr2 As String = ""

        ' Builds a quoted, comma-separated list from ht's keys and trims the last comma, e.g. keys
        ' 01 and 02 give '01','02'; ht must not be empty, as PreCreateDataHanbai ensures, or
        ' Remove gets a negative index.
        For Each key As String In ht.Keys
            wherestr2 += "'" & SqlText(key) & "',"
        Next
        wherestr2 = wherestr2.Remove(wherestr2.Length - 1, 1)

        wherestr = "WHERE t_seikyu.company_cd = '" & SqlText(com) & "' and " & vbCrLf
        wherestr += "t_seikyu.nyukin_kakutei_flg = '1' and " & vbCrLf
        ' between includes both ends; the dates are written as yyyy/MM/dd text.
        wherestr += "t_seikyu.nyukin_dt between '" & dt_hanbais.ToString("yyyy/MM/dd") & "' and '" & dt_hanbaie.ToString("yyyy/MM/dd") & "' " & vbCrLf

        filterstr += "and t_seikyu.nyukin_cd in (" & wherestr2 & ") "

        ' day groups by nyukin_dt and code; month groups by the first day of the month built from
        ' DATENAME; year merges the whole range into one row per code dated nendo/12/31; seikyu
        ' keeps one row per invoice and date, with the customer name from a left join, so a
        ' missing customer gives an empty name.
        If rb_day.Checked Then
            retstr = "SELECT t_seikyu.nyukin_dt, t_seikyu.nyukin_cd, sum(t_seikyu.nyukin_amount) as Nyukin, " & vbCrLf
            retstr += "0 as Syukkin, '110' as Kamoku_CD " & vbCrLf
            retstr += "FROM t_seikyu " & vbCrLf
            retstr += wherestr + filterstr
            retstr += "GROUP BY t_seikyu.nyukin_dt, t_seikyu.nyukin_cd " & vbCrLf
            retstr += "HAVING sum(t_seikyu.nyukin_amount) <> 0 " & vbCrLf
            retstr += "ORDER BY t_seikyu.nyukin_dt"
        ElseIf rb_month.Checked Then
            retstr = "SELECT CAST(DATENAME(year, t_seikyu.nyukin_dt) + '/' + DATENAME(month, t_seikyu.nyukin_dt) + '/1' AS datetime) as nyukin_dt, " & vbCrLf
            retstr += "t_seikyu.nyukin_cd, sum(t_seikyu.nyukin_amount) as Nyukin, 0 as Syukkin, '110' as Kamoku_CD " & vbCrLf
            retstr += "FROM t_seikyu " & vbCrLf
            retstr += wherestr + filterstr
            retstr += "GROUP BY CAST(DATENAME(year, t_seikyu.nyukin_dt) + '/' + DATENAME(month, t_seikyu.nyukin_dt) + '/1' AS datetime), t_seikyu.nyukin_cd " & vbCrLf
            retstr += "HAVING sum(t_seikyu.nyukin_amount) <> 0 " & vbCrLf
            retstr += "ORDER BY nyukin_dt"
        ElseIf rb_year.Checked Then
            retstr = "SELECT CAST('" & SqlText(nendo) & "/12/31' AS datetime) as nyukin_dt, " & vbCrLf
            retstr += "t_seikyu.nyukin_cd, sum(t_seikyu.nyukin_amount) as Nyukin, 0 as Syukkin, '110' as Kamoku_CD " & vbCrLf
            retstr += "FROM t_seikyu " & vbCrLf
            retstr += wherestr + filterstr
            retstr += "GROUP BY t_seikyu.nyukin_cd " & vbCrLf
            retstr += "HAVING sum(t_seikyu.nyukin_amount) <> 0 " & vbCrLf
            retstr += "ORDER BY nyukin_dt"
        ElseIf rb_seikyu.Checked Then
            retstr = "SELECT t_seikyu.seikyu_no, t_seikyu.seikyu_reg_dt, Customer.Customer_name, " & vbCrLf
            retstr += "t_seikyu.nyukin_dt, t_seikyu.nyukin_cd, sum(t_seikyu.nyukin_amount) as Nyukin, "
            retstr += "0 as Syukkin, '110' as Kamoku_CD " & vbCrLf
            retstr += "FROM t_seikyu LEFT OUTER JOIN Customer ON " & vbCrLf
            retstr += "t_seikyu.company_cd = Customer.company_cd AND t_seikyu.seikyu_cd = Customer.Customer_id " & vbCrLf
            retstr += wherestr + filterstr
            retstr += "GROUP BY t_seikyu.company_cd, t_seikyu.seikyu_no, t_seikyu.seikyu_reg_dt, Customer.Customer_name, t_seikyu.nyukin_dt, t_seikyu.nyukin_cd " & vbCrLf
            retstr += "HAVING sum(t_seikyu.nyukin_amount) <> 0 " & vbCrLf
            retstr += "ORDER BY t_seikyu.nyukin_dt, t_seikyu.seikyu_no"
        End If

        Return retstr

    End Function
    ''' <summary>
    ''' Counterpart for CreateDataSoryo: it filters Buy and Buy_detail to com and to the hasou_dt
    ''' range read straight from the soryo pickers, limits dentype to the keys of htdentype, and
    ''' sums soryo as syukkin together with the dentype and Denname that CreateDataSoryo reads.
    ''' </summary>
    Private Function CreateSQLSoryo() As String
        Dim retstr As String = ""
        Dim filterstr As String = ""

        Dim wherestr As String = ""
        Dim wherestr2 As String = ""

        For Each key As String In htdentype.Keys
            wherestr2 += "'" & SqlText(key) & "',"
        Next
        wherestr2 = wherestr2.Remove(wherestr2.Length - 1, 1)
        wherestr += "WHERE " & vbCrLf
        wherestr += "( Buy.company_cd = '" & SqlText(com) & "' ) and " & vbCrLf 'buy m_company
        wherestr += "( m_company.company_cd = '" & SqlText(com) & "' ) and " & vbCrLf 'buy m_company
        wherestr += "Buy_detail.hasou_dt between '" & dtp_soryo_s.Value.ToString("yyyy/MM/dd") & "' and '" & dtp_soryo_e.Value.ToString("yyyy/MM/dd") & "' " & vbCrLf
        filterstr += "and Buy_detail.Dentype in (" & wherestr2 & ") "

        If rb_soryo_hibetu.Checked Then
            retstr = "SELECT Buy_detail.hasou_dt as nyukin_dt, Buy_detail.dentype, sum(buy_detail.soryo) as syukkin, " & vbCrLf
            retstr += " Buy_detail.dentype, Dentype.Denname "
            ' m_company is listed without a join condition; the where clause pins both m_company
            ' and Buy to com, so each Buy row meets the m_company rows of that one code.
            retstr += "FROM m_company, Buy  " & vbCrLf
            retstr += " left outer join Buy_detail on " & vbCrLf
            retstr += "  Buy_detail.Denno = Buy.Denno and " & vbCrLf
            retstr += " Buy_detail.den_toroku_dt = Buy.den_toroku_dt and " & vbCrLf
            retstr += " Buy_detail.company_cd = Buy.company_cd "

            retstr += " Left Outer Join Dentype on Dentype.dentype = buy_detail.dentype and dentype.company_cd = buy_detail.company_cd "
            retstr += wherestr + filterstr
            retstr += "GROUP BY Buy_detail.hasou_dt, Buy_detail.dentype, Dentype.Denname" & vbCrLf
            retstr += "HAVING sum(buy_detail.soryo) <> 0 " & vbCrLf
            retstr += "ORDER BY Buy_detail.hasou_dt"
        ElseIf rb_soryo_tuki.Checked Then
            retstr = "SELECT CAST(DATENAME(year, Buy_detail.hasou_dt) + '/' + DATENAME(month, Buy_detail.hasou_dt) + '/1' AS datetime) as nyukin_dt, " & vbCrLf
            retstr += " sum(buy_detail.soryo) as syukkin, Buy_detail.dentype, Dentype.Denname "
            retstr += "FROM m_company, Buy  " & vbCrLf
            retstr += " left outer join Buy_detail on " & vbCrLf
            retstr += "  Buy_detail.Denno = Buy.Denno and " & vbCrLf
            retstr += " Buy_detail.den_toroku_dt = Buy.den_toroku_dt and " & vbCrLf
            retstr += " Buy_detail.company_cd = Buy.company_cd "
            retstr += " Left Outer Join Dentype on Dentype.dentype = buy_detail.dentype and dentype.company_cd = buy_detail.company_cd "

            retstr += wherestr + filterstr
            retstr += "GROUP BY CAST(DATENAME(year, Buy_detail.hasou_dt) + '/' + DATENAME(month, Buy_detail.hasou_dt) + '/1' AS datetime), Buy_detail.dentype, Dentype.Denname " & vbCrLf
            retstr += "HAVING sum(buy_detail.soryo) <> 0 " & vbCrLf
            retstr += "ORDER BY CAST(DATENAME(year, Buy_detail.hasou_dt) + '/' + DATENAME(month, Buy_detail.hasou_dt) + '/1' AS datetime)"
        ElseIf rb_soryo_nen.Checked Then
            retstr = "SELECT CAST('" & SqlText(nendo) & "/12/31' AS datetime) as nyukin_dt, " & vbCrLf
            retstr += "  sum(buy_detail.soryo) as syukkin, Buy_detail.dentype, Dentype.Denname "
            retstr += "FROM m_company, Buy  " & vbCrLf
            retstr += " left outer join Buy_detail on " & vbCrLf
            retstr += "  Buy_detail.Denno = Buy.Denno and " & vbCrLf
            retstr += " Buy_detail.den_toroku_dt = Buy.den_toroku_dt and " & vbCrLf
            retstr += " Buy_detail.company_cd = Buy.company_cd "
            retstr += " Left Outer Join Dentype on Dentype.dentype = buy_detail.dentype and dentype.company_cd = buy_detail.company_cd "

            retstr += wherestr + filterstr
            retstr += "GROUP BY Buy_detail.dentype, Dentype.Denname " & vbCrLf
            retstr += "HAVING sum(buy_detail.soryo) <> 0 " & vbCrLf
        ElseIf rb_soryo_todoke.Checked Then
            retstr = "SELECT  Buy_detail.Customer_name as todoke_name,Buy_detail.Denno,Buy_detail.hasou_dt as nyukin_dt, " & vbCrLf
            retstr += " Buy_detail.hasou_dt, Buy_detail.row_no, " & vbCrLf
            retstr += "  sum(buy_detail.soryo) as syukkin, Buy_detail.dentype, Dentype.Denname "
            retstr += "FROM m_company, Buy  " & vbCrLf
            retstr += " left outer join Buy_detail on " & vbCrLf
            retstr += "  Buy_detail.Denno = Buy.Denno and " & vbCrLf
            retstr += " Buy_detail.den_toroku_dt = Buy.den_toroku_dt and " & vbCrLf
            retstr += " Buy_detail.company_cd = Buy.company_cd "
            retstr += " Left Outer Join Dentype on Dentype.dentype = buy_detail.dentype and dentype.company_cd = buy_detail.company_cd "

            retstr += wherestr + filterstr
            retstr += "GROUP BY buy.company_cd, Buy_detail.row_no, buy.denno,Buy.den_toroku_dt, Buy_detail.Customer_name, Buy_detail.hasou_dt, Buy_detail.dentype, Dentype.Denname,Buy_detail.Denno " & vbCrLf
            retstr += "HAVING sum(buy_detail.soryo) <> 0 " & vbCrLf
            retstr += "ORDER BY Buy_detail.hasou_dt, Buy_detail.row_no, buy.denno,Buy.den_toroku_dt"
        End If

        Return retstr

    End Function
    ''' <summary>
    ''' Same flow as CreateDataHanbai for TakuhaiFlg '2': rows are deleted for the nendo and rebuilt
    ''' from the soryo query as outgoing amounts under subject 233, then given subject fields, all
    ''' in one transaction.
    ''' </summary>
    Private Sub CreateDataSoryo()
        Dim Answer As DialogResult = MessageBox.Show("荷造運賃手数料データを作成します。よろしいですか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If Answer = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        If Not PreCreateDataSoryo() Then
            Exit Sub
        End If

        Dim sqlstr As String = ""
        Dim Con As New OleDb.OleDbConnection
        If Not ConnectNoubo(Con) Then
            Exit Sub
        End If

        Try
            Con.Open()
        Catch ex As Exception
            If Con.State <> ConnectionState.Closed Then Con.Close()
            Con.Dispose()
            Con = Nothing
            MessageBox.Show("接続に失敗しました。")
            Exit Sub
        End Try

        Dim transaction As OleDb.OleDbTransaction = Con.BeginTransaction()

        Try             'SQL文実行

            ' Only '2' rows are deleted, so the rows written by CreateDataHanbai stay.
            sqlstr = " Delete From Suitou Where TakuhaiFlg = '2' and nendo = '" & SqlText(nendo) & "'"

            If Not MySqlDeleteTransaction(sqlstr, Con, transaction) Then
                transaction.Rollback()
                If Con IsNot Nothing Then
                    If Con.State <> ConnectionState.Closed Then Con.Close()
                    Con.Dispose()
                    Con = Nothing
                End If
                Exit Sub
            End If


            Dim key(9) As String
            Dim val(9) As String
            For i As Integer = 0 To key.GetUpperBound(0)
                key(i) = ""
                val(i) = ""
            Next

            Call GetIniFile(My.Application.Info.DirectoryPath & "\portal.ini", "portal", "takuhai", inipath)
            If inipath = "" Then
                Call GetIni()
            End If


            sqlstr = ""
            sqlstr = CreateSQLSoryo()

            Dim Con0 As New OleDb.OleDbConnection
            ' As in CreateDataHanbai, leaving here closes Con through Finally without a commit, so
            ' the deletion is rolled back.
            If Not MSSSqlConnect(inipath, Con0) Then
                Exit Sub
            End If

            ''== INSERT =================================================
            Dim cmd0 As New OleDb.OleDbCommand
            Using cmd0
                'SQL文を実行する準備をする
                With cmd0
                    .Connection = Con0
                    Con0.Open()
                    .CommandText = sqlstr

                    Using dr0 As OleDb.OleDbDataReader = .ExecuteReader()
                        If dr0.HasRows Then
                            While dr0.Read
                                Dim kubun As String = ""
                                Dim tekiyo_name As String = ""
                                Dim upday As String = Date.Today.ToString("yyyy/MM/dd")
                                Dim zeiamount As Decimal = 0
                                Dim nyukin As Decimal = 0


                                Dim nengetu As Date
                                If rb_soryo_hibetu.Checked Then
                                    nengetu = dr0.Item("nyukin_dt")
                                    tekiyo_name = dr0.Item("denname").ToString + " 宅配運賃データ"
                                ElseIf rb_soryo_tuki.Checked Then
                                    GetMatujitu(dr0.Item("nyukin_dt"), nengetu)
                                    tekiyo_name = dr0.Item("denname").ToString + " 宅配運賃データ"
                                ElseIf rb_soryo_nen.Checked Then
                                    nengetu = dr0.Item("nyukin_dt")
                                    tekiyo_name = dr0.Item("denname").ToString + " 宅配運賃データ"
                                ElseIf rb_soryo_todoke.Checked Then
                                    nengetu = dr0.Item("nyukin_dt")
                                    tekiyo_name = dr0.Item("denname").ToString & " 受付№" & CType(dr0.Item("denno"), Decimal).ToString("000000") & " " & dr0.Item("todoke_name").ToString

                                End If

                                ' nyukin holds the soryo sum here and only feeds the tax
                                ' calculation; Syukkin is written from the raw value and Nyukin is
                                ' fixed at 0.
                                nyukin = BlankCheckValue(dr0.Item("syukkin"), TypeS.Num)
                                ' kubun is the user's choice for this dentype; the query's IN list
                                ' is built from the same htdentype keys, so every returned dentype
                                ' has an entry.
                                kubun = htdentype(dr0.Item("dentype").ToString)

                                zeiamount = f_calchasusyori(nyukin * (taxrate / 100) / (1 + (taxrate / 100)), 0, "1")
                                sqlstr = ""
                                sqlstr = "Insert Into Suitou ( Nendo, Kubun, Nengetu, Kamoku_CD, Nyukin, Syukkin, Bumon_CD, Bumon_Name, " & vbCrLf
                                sqlstr += "Tekiyo_CD, Tekiyo_Name, Torihiki_CD, Torihiki_Name, Upflg, Upday, TakuhaiFlg, ZeiRitu, ZeiAmount ) " & vbCrLf
                                sqlstr += "Values ( ?, ?, ?, ?, ?, ?, 0, '', 0, ?, 0, '', 1, ?, '2', ?, ? )"

                                key(0) = "@Nendo" : val(0) = nendo
                                key(1) = "@Kubun" : val(1) = kubun
                                key(2) = "@Nengetu" : val(2) = nengetu.ToString("yyyy/MM/dd")
                                key(3) = "@Kamoku_CD" : val(3) = "233"
                                key(4) = "@Nyukin" : val(4) = "0"
                                key(5) = "@Syukkin" : val(5) = dr0.Item("Syukkin").ToString
                                key(6) = "@Tekiyo_Name" : val(6) = tekiyo_name
                                key(7) = "@Upday" : val(7) = upday
                                key(8) = "@ZeiRitu" : val(8) = taxrate.ToString
                                key(9) = "@ZeiAmount" : val(9) = zeiamount.ToString

                                If Not ParmExecuteTranSaction(sqlstr, key, val, Con, transaction) Then
                                    transaction.Rollback()
                                    If Con IsNot Nothing Then
                                        If Con.State <> ConnectionState.Closed Then Con.Close()
                                        Con.Dispose()
                                        Con = Nothing
                                    End If
                                    Exit Sub
                                End If
                            End While
                        End If
                    End Using
                End With
            End Using

            sqlstr = ""
            ' Same subject update, restricted to TakuhaiFlg '2' rows.
            sqlstr = "UPDATE Suitou INNER JOIN Kamoku ON Suitou.Kamoku_CD = Kamoku.Kamoku_CD " & vbCrLf
            sqlstr += "SET Suitou.Kamoku_Name = Kamoku.Kamoku_Name, Suitou.ZeiCD = Kamoku.ZeiCD, " & vbCrLf
            sqlstr += "Suitou.ZeiRitu = IIF(Kamoku.ZeiCD=1, Suitou.ZeiRitu, 0), " & vbCrLf
            sqlstr += "Suitou.ZeiAmount = IIF(Kamoku.ZeiCD=1, Suitou.ZeiAmount, 0) " & vbCrLf
            sqlstr += "WHERE Suitou.TakuhaiFlg = '2';" & vbCrLf

            If Not MySqlUpdateTransaction(sqlstr, Con, transaction) Then
                transaction.Rollback()
                If Con IsNot Nothing Then
                    If Con.State <> ConnectionState.Closed Then Con.Close()
                    Con.Dispose()
                    Con = Nothing
                End If
                Exit Sub
            End If

            transaction.Commit()

        Catch ex As Exception
            transaction.Rollback()
            MessageBox.Show(ex.Message)
            Exit Sub

        Finally
            If Con IsNot Nothing Then
                If Con.State <> ConnectionState.Closed Then Con.Close()
                Con.Dispose()
                Con = Nothing
            End If

        End Try

        Call sWaitTime(1000, "完了しました")

    End Sub

    ''' <summary>
    ''' Hooks conKeyPress to the CheckBoxes in Panel1, the RadioButtons in GroupBox1 and the
    ''' DateTimePickers in GroupBox2, matching on the exact type name, so subclasses and nested
    ''' controls are not hooked. It then turns off the spread's own Enter handling, hides the code
    ''' column of fps_list and loads the data.
    ''' </summary>
    Private Sub InitialSetup()

        Dim ctr As Object
        For Each ctr In Panel1.Controls
            Dim seikatype As String = ctr.GetType().Name
            If seikatype = "CheckBox" Then
                AddHandler CType(ctr, CheckBox).KeyPress, New KeyPressEventHandler(AddressOf Me.conKeyPress)
            End If
        Next
        For Each ctr In GroupBox1.Controls
            Dim seikatype As String = ctr.GetType().Name
            If seikatype = "RadioButton" Then
                AddHandler CType(ctr, RadioButton).KeyPress, New KeyPressEventHandler(AddressOf Me.conKeyPress)
            End If
        Next
        For Each ctr In GroupBox2.Controls
            Dim seikatype As String = ctr.GetType().Name
            If seikatype = "DateTimePicker" Then
                AddHandler CType(ctr, DateTimePicker).KeyPress, New KeyPressEventHandler(AddressOf Me.conKeyPress)
            End If
        Next

        EnterKeyOff()

        ' Column 2 holds nyukin_cd, which PreCreateDataHanbai still reads as the ht key while it
        ' is hidden.
        fps_list.Columns(2).Visible = False
        Retrieve()
    End Sub

    ''' <summary>
    ''' Reloads fps_list for the new company; DropDownIni's initial selection also raises this.
    ''' </summary>
    Private Sub cmb_company_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_company.SelectedIndexChanged
        GetNyukin()
    End Sub
    Private Sub cmb_company2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_company2.SelectedIndexChanged
        GetOkurijo()
    End Sub

    ''' <summary>
    ''' Starts the nyukin create; CreateDataHanbai asks for confirmation itself.
    ''' </summary>
    Private Sub cb_create_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_create.Click
        CreateDataHanbai()
    End Sub


#Region "端数処理"

    ''' <summary>
    ''' 端数処理対応 Public
    ''' </summary>
    ''' <param name="val">端数処理値</param>
    ''' <param name="iDigits">小数点以下の有効桁数</param>
    ''' <param name="hasusyori_cd">0:四捨五入, 1:切り捨て, 2:切り上げ</param>
    ''' <returns>端数処理した値</returns>
    ''' <remarks></remarks>
    Public Shared Function f_calchasusyori(ByVal val As Decimal, ByVal iDigits As Integer, ByVal hasusyori_cd As String) As Decimal
        ' Delegates to calcCommon; both create routines call it with 0 digits and code "1".
        Return Global.cmn.calcCommon.f_calchasusyori(val, iDigits, hasusyori_cd)
    End Function

    ''' <summary>四捨五入</summary>
    ''' <param name="dValue">丸め対象の倍精度浮動小数点数</param>
    ''' <param name="iDigits">戻り値の有効桁数の精度</param>
    Public Shared Function ToHalfAdjust(ByVal dValue As Decimal, ByVal iDigits As Integer) As Decimal
        Return Global.cmn.calcCommon.ToHalfAdjust(dValue, iDigits)
    End Function

    ''' <summary>切捨て</summary>
    ''' <param name="dValue">丸め対象の倍精度浮動小数点数</param>
    ''' <param name="iDigits">戻り値の有効桁数の精度</param>
    Public Shared Function ToRoundDown(ByVal dValue As Decimal, ByVal iDigits As Integer) As Decimal
        Return Global.cmn.calcCommon.ToRoundDown(dValue, iDigits)
    End Function

    ''' <summary>切上げ</summary>
    ''' <param name="dValue">丸め対象の倍精度浮動小数点数</param>
    ''' <param name="iDigits">戻り値の有効桁数の精度</param>
    Public Shared Function ToRoundUp(ByVal dValue As Decimal, ByVal iDigits As Integer) As Decimal
        Return Global.cmn.calcCommon.ToRoundUp(dValue, iDigits)
    End Function

#End Region


    ''' <summary>
    ''' Delegates to calcCommon, which writes its result into dte; the month modes here ignore the
    ''' Boolean result.
    ''' </summary>
    Public Shared Function GetMatujitu(ByVal kijun As Date, ByRef dte As Date) As Boolean
        Return Global.cmn.calcCommon.GetMatujitu(kijun, dte)
    End Function
    ''' <summary>
    ''' Maps Return to no action while focus is inside fp_list, so only fp_list_KeyDown decides
    ''' where Enter goes.
    ''' </summary>
    Private Sub EnterKeyOff()        'ENTERキーのカーソル移動のキャンセル
        Dim im As New FarPoint.Win.Spread.InputMap
        im = Me.fp_list.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        im.Put(New FarPoint.Win.Spread.Keystroke(Keys.Return, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
    End Sub

    ''' <summary>
    ''' Header clicks are ignored; a cell click makes that cell's row active.
    ''' </summary>
    Private Sub fp_list_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp_list.CellClick
        If e.RowHeader Then Exit Sub
        If e.ColumnHeader Then Exit Sub
        fps_list.ActiveRowIndex = e.Row
    End Sub

    ''' <summary>
    ''' Enter ends editing and moves to column 1 of the next row, whatever column was active; on
    ''' column 1 of the last row it stays. For example, row 2, column 0 goes to row 3, column 1. If
    ''' the target cell is locked, the handler runs again from there to move one row further.
    ''' </summary>
    Private Sub fp_list_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp_list.KeyDown

        Select Case e.KeyData
            Case Keys.Enter
                fp_list.EditMode = False
                Dim ay As Integer = fps_list.ActiveRowIndex
                Dim ax As Integer = fps_list.ActiveColumnIndex
                If ay = fps_list.RowCount - 1 And ax = 1 Then

                Else
                    ay = ay + 1
                    ax = 1

                End If
                fps_list.SetActiveCell(ay, ax)
                If fps_list.Cells(ay, ax).Locked Then
                    Call fp_list_KeyDown(sender, e)
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Detaches what EditModeOn attached, so each edit session has exactly one KeyDown handler on
    ''' the editing control.
    ''' </summary>
    Private Sub fp_list_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOff
        Dim spdEditingControl As Control = fp_list.EditingControl
        RemoveHandler spdEditingControl.KeyDown, AddressOf fp_list_KeyDown
    End Sub

    ''' <summary>
    ''' While a cell is being edited, key events go to the editing control, so Enter there is routed
    ''' to fp_list_KeyDown as well.
    ''' </summary>
    Private Sub fp_list_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp_list.EditModeOn
        'EnterキーでNextCellへ移動
        Dim spdEditingControl As Control = fp_list.EditingControl
        AddHandler spdEditingControl.KeyDown, AddressOf fp_list_KeyDown
    End Sub


    ''' <summary>
    ''' Starts the soryo create; CreateDataSoryo asks for confirmation itself.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        CreateDataSoryo()
    End Sub


End Class
