' Manages one license row per version in table m_unit_ver2, and the unit menu flags in
' m_unit_menu, using MD5 hashes and a checksum key scheme to detect edited values. GetUnitData
' loads a row into the private fields, and CheckKey, UpdateUnitDt and both branches of CheckUnit
' read those fields, so a load must come first. CheckUnit creates a trial row through CreateUnit
' when none exists, enforces a 15-day trial window and moves the update timestamp forward.
' UpdateUnitKey validates an unlock key with CheckKey, writes it into the row and then re-runs
' CheckUnit. BackUpUnitKey keeps the non-trial rows and the menu rows in memory, and
' RestoreUnitKey writes them back inside a transaction; the class also offers password-based
' string encryption.
Imports cmn.modMSSSql
Imports System.Data.Odbc
Imports cmn.cmnModule
Imports System.Security.Cryptography
Imports System.Windows.Forms

''' <summary>
''' Each instance holds the columns of one m_unit_ver2 row, and BackUpUnitKey creates further
''' instances as snapshots, kept in _keydata.
''' </summary>
Public Class cls_activation2
    Implements IDisposable
    Private disposedValue As Boolean = False        ' 重複する呼び出しを検出するには

    ''' <summary>
    ''' Row fields filled by GetUnitData. The date fields are kept as strings in the form yyyy/MM/dd
    ''' HH:mm:ss, so they can be hashed and compared with the strings that were hashed when the row
    ''' was written.
    ''' </summary>
    Private _unit_id As String
    Private _unit_no As String
    Private _unit_flg As String
    Private _unit_act As String
    Private _act_key As String
    Private _hash_key As String
    Private _toroku_dt As String
    Private _koshin_dt As String
    Private _hash_act As String
    Private _hash_kaijo As String
    Private _version_info As String

    Private _backupflg As Boolean = False

    ''' <summary>
    ''' Snapshots of the non-trial license rows, one loaded instance per row read by BackUpUnitKey,
    ''' written back by RestoreUnitKey.
    ''' </summary>
    Private _keydata As New List(Of cls_activation2)
    ''' <summary>
    ''' Menu rows from m_unit_menu captured by BackUpUnitKey, with unit_flg turned into the Boolean
    ''' property that matches the unit letter.
    ''' </summary>
    Private _menudata As New List(Of cls.Cls_Unit)

    ''' <summary>
    ''' These read-only properties expose the values from the last GetUnitData load, and they return
    ''' Nothing before any load.
    ''' </summary>
    Public ReadOnly Property unit_id()
        Get
            Return _unit_id
        End Get
    End Property
    Public ReadOnly Property unit_no()
        Get
            Return _unit_no
        End Get
    End Property
    Public ReadOnly Property unit_flg()
        Get
            Return _unit_flg
        End Get
    End Property
    Public ReadOnly Property unit_act()
        Get
            Return _unit_act
        End Get
    End Property

    Public ReadOnly Property act_key()
        Get
            Return _act_key
        End Get
    End Property
    Public ReadOnly Property hash_key()
        Get
            Return _hash_key
        End Get
    End Property
    Public ReadOnly Property toroku_dt()
        Get
            Return _toroku_dt
        End Get
    End Property
    Public ReadOnly Property koshin_dt()
        Get
            Return _koshin_dt
        End Get
    End Property

    Public ReadOnly Property hash_act()
        Get
            Return _hash_act
        End Get
    End Property
    Public ReadOnly Property hash_kaijo()
        Get
            Return _hash_kaijo
        End Get
    End Property
    Public ReadOnly Property version_info()
        Get
            Return _version_info
        End Get
    End Property

    ''' <summary>
    ''' 認証キーをバックアップする
    ''' </summary>
    Public Function BackUpUnitKey() As Boolean
        _backupflg = True
        ' Clearing both lists makes each backup replace the previous one instead of adding to it.
        _keydata.Clear()
        _menudata.Clear()
        Dim sql As String = ""
        ' Only the unit number and version are read here, and each version is then reloaded in
        ' full through a fresh instance's GetUnitData.
        sql = "SELECT  [UNIT_NO], version_info "
        sql += " FROM [m_unit_ver2] "

        Dim ds As New DataSet

        ' A failed query ends the backup before any row is read, and both lists have already been
        ' cleared.
        If Not MySqlSelect(sql, ds, True) Then
            ds.Dispose()
            Return False
        End If

        If ds.Tables(0).Rows.Count > 0 Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim unitkey As New cls_activation2

                Dim unitkeystring As String = ""
                Dim rowcount As Long = 0
                unitkeystring = dr("UNIT_NO").ToString

                ' Rows with UNIT_NO "TA" are the trial rows that CreateUnit inserts, so only rows
                ' whose UNIT_NO was changed by an activation are kept.
                If unitkeystring = "TA" Then
                    Continue For
                End If

                ' The row is reloaded by version_info, so when two rows share a version the
                ' snapshot holds whichever was read last. Any load failure aborts the whole backup
                ' and leaves the partial list in _keydata.
                If unitkey.GetUnitData(rowcount, BlankCheckValue(dr("version_info")).ToString) Then
                    _keydata.Add(unitkey)
                Else
                    Return False
                End If

            Next
        End If

        ds.Dispose()

        sql = " Select username, unit_no, [unit_flg]"
        sql += " FROM [m_unit_menu] "

        ds = New DataSet
        If Not MySqlSelect(sql, ds, True) Then
            ds.Dispose()
            Return False
        End If

        If ds.Tables(0).Rows.Count > 0 Then
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim unitno As String = ""
                Dim username As String = ""
                Dim unitflg As String = "0"
                Dim unit As New cls.Cls_Unit
                unitno = dr("UNIT_NO").ToString
                username = dr("username").ToString
                unitflg = dr("unit_flg").ToString

                unit._unitno = unitno
                unit.user_name = username
                ' Each menu row sets one Boolean, chosen by its unit letter. unit_flg "0" gives
                ' False, and any other value, including an empty string from a null column, gives
                ' True. A letter outside these nine cases keeps only its number and user name.
                Select Case unitno
                    Case "V"
                        If unitflg = "0" Then
                            unit.V3 = False
                        Else
                            unit.V3 = True
                        End If
                    Case "P"
                        If unitflg = "0" Then
                            unit.Premium = False
                        Else
                            unit.Premium = True
                        End If

                    Case "G"
                        If unitflg = "0" Then
                            unit.Etc = False
                        Else
                            unit.Etc = True
                        End If
                    Case "S"
                        If unitflg = "0" Then
                            unit.Seikyu = False
                        Else
                            unit.Seikyu = True
                        End If
                    Case "D"
                        If unitflg = "0" Then
                            unit.Season = False
                        Else
                            unit.Season = True
                        End If
                    Case "H"
                        If unitflg = "0" Then
                            unit.Hassou = False
                        Else
                            unit.Hassou = True
                        End If
                    Case "K"
                        If unitflg = "0" Then
                            unit.Keikaku = False
                        Else
                            unit.Keikaku = True
                        End If
                    Case "U"
                        If unitflg = "0" Then
                            unit.Syukei = False
                        Else
                            unit.Syukei = True
                        End If
                    Case "W"
                        If unitflg = "0" Then
                            unit.Web = False
                        Else
                            unit.Web = True
                        End If
                End Select
                _menudata.Add(unit)
            Next
        End If
        ds.Dispose()

        Return True
    End Function
    ''' <summary>
    ''' 認証キーをリストアする
    ''' </summary>
    Public Function RestoreUnitKey() As Boolean
        ' Each snapshot is written through its own connection and transaction, so a failure rolls
        ' back only that snapshot's changes.
        For Each unitkey In _keydata
            ' Applies the same trial-row exclusion as BackUpUnitKey.
            If Not unitkey._unit_no = "TA" Then
                Dim _transaction As System.Data.OleDb.OleDbTransaction
                Dim _connection As New System.Data.OleDb.OleDbConnection

                ' A False from MSSSqlConnect returns without a message, and only a failed Open
                ' below is reported to the user.
                If MSSSqlConnect(_connection, True) = False Then
                    Return False
                End If
                Try
                    '接続
                    _connection.Open()
                Catch ex As Exception
                    If _connection.State = ConnectionState.Open Then
                        _connection.Close()
                    End If
                    MessageBox.Show("接続に失敗しました。")
                    Return False
                End Try
                _transaction = _connection.BeginTransaction

                Try
                    ' The table is emptied before the insert, so the restored row does not sit
                    ' beside existing rows such as a trial row.
                    If MySqlDeleteTransaction("DELETE FROM m_unit_ver2", _connection, _transaction, True) = False Then
                        _transaction.Rollback()
                        If _connection.State = ConnectionState.Open Then
                            _connection.Close()
                        End If
                        Return False
                    End If

                    Dim sql As String = ""
                    ' Eleven names and values, one per placeholder, set in the same order as the
                    ' column list of the statement.
                    Dim paramname() As String = {"", "", "", "", "", "", "", "", "", "", ""}
                    Dim paramvalue() As String = {"", "", "", "", "", "", "", "", "", "", ""}

                    sql = ""
                    ' UNIT_ID is written back explicitly because HASH_ACT is the MD5 of this ID,
                    ' and CheckKey rejects the row once the two stop matching.
                    sql = "Insert Into m_unit_ver2 (  [UNIT_ID], [UNIT_NO] ,[UNIT_FLG] ,[UNIT_ACT]"
                    sql += " ,[ACT_KEY] ,[HASH_KEY] ,[toroku_dt] ,[koshin_dt], [HASH_ACT], HASH_KAIJO, version_info ) Values("
                    sql += "?,?,?,?,?,?,?,?,?,?, ? )"

                    paramname(0) = "UNIT_ID"
                    paramvalue(0) = unitkey._unit_id
                    paramname(1) = "UNIT_NO"
                    paramvalue(1) = unitkey._unit_no
                    paramname(2) = "UNIT_FLG"
                    paramvalue(2) = unitkey._unit_flg
                    paramname(3) = "UNIT_ACT"
                    paramvalue(3) = unitkey._unit_act
                    paramname(4) = "ACT_KEY"
                    paramvalue(4) = unitkey._act_key
                    paramname(5) = "HASH_KEY"
                    paramvalue(5) = unitkey._hash_key
                    paramname(6) = "toroku_dt"
                    paramvalue(6) = unitkey._toroku_dt
                    paramname(7) = "koshin_dt"
                    paramvalue(7) = unitkey._koshin_dt
                    paramname(8) = "HASH_ACT"
                    paramvalue(8) = unitkey._hash_act
                    paramname(9) = "HASH_KAIJO"
                    paramvalue(9) = unitkey._hash_kaijo
                    paramname(10) = "version_info"
                    paramvalue(10) = unitkey._version_info

                    If ParmExecuteTranSaction(sql, paramname, paramvalue, _connection, _transaction, True) = False Then
                        _transaction.Rollback()
                        If _connection.State = ConnectionState.Open Then
                            _connection.Close()
                        End If
                        Return False
                    End If

                    ' The menu table is also emptied and rebuilt from _menudata inside the same
                    ' transaction, so the key and the menu commit or roll back together.
                    If MySqlDeleteTransaction("DELETE FROM m_unit_menu", _connection, _transaction, True) = False Then
                        _transaction.Rollback()
                        If _connection.State = ConnectionState.Open Then
                            _connection.Close()
                        End If
                        Return False
                    End If
                    For Each unit As cls.Cls_Unit In _menudata
                        sql = ""
                        Dim mn() As String = {"", "", ""}
                        Dim mnv() As String = {"", "", ""}
                        sql = "  INSERT INTO [m_unit_menu]"
                        sql += " ([UNIT_NO]"
                        sql += "  ,[username]"
                        sql += " ,[unit_flg])"
                        sql += "  VALUES(?,?,?)"
                        mn(0) = "UNIT_NO"
                        mnv(0) = unit.UNITNO
                        mn(1) = "username"
                        mnv(1) = unit.user_name
                        mn(2) = "unit_flg"
                        ' Reverses the mapping from BackUpUnitKey, where True becomes "1" and
                        ' False becomes "0". A unit letter outside these cases leaves unit_flg as
                        ' the empty string the array started with.
                        Select Case unit.UNITNO
                            Case "V"
                                If unit.V3 Then
                                    mnv(2) = "1"
                                Else
                                    mnv(2) = "0"
                                End If

                            Case "P"
                                If unit.Premium Then
                                    mnv(2) = "1"
                                Else
                                    mnv(2) = "0"
                                End If

                            Case "G"
                                If unit.Etc Then
                                    mnv(2) = "1"
                                Else
                                    mnv(2) = "0"
                                End If
                            Case "S"
                                If unit.Seikyu Then
                                    mnv(2) = "1"
                                Else
                                    mnv(2) = "0"
                                End If
                            Case "D"
                                If unit.Season Then
                                    mnv(2) = "1"
                                Else
                                    mnv(2) = "0"
                                End If
                            Case "H"
                                If unit.Hassou Then
                                    mnv(2) = "1"
                                Else
                                    mnv(2) = "0"
                                End If
                            Case "K"
                                If unit.Keikaku Then
                                    mnv(2) = "1"
                                Else
                                    mnv(2) = "0"
                                End If
                            Case "U"
                                If unit.Syukei Then
                                    mnv(2) = "1"
                                Else
                                    mnv(2) = "0"
                                End If
                            Case "W"
                                If unit.Web Then
                                    mnv(2) = "1"
                                Else
                                    mnv(2) = "0"
                                End If
                        End Select
                        If Not ParmExecuteTranSaction(sql, mn, mnv, _connection, _transaction, True) Then
                            _transaction.Rollback()
                            If _connection.State = ConnectionState.Open Then
                                _connection.Close()
                            End If
                            Return False
                        End If
                    Next
                    ' Exit Try jumps to Finally, which closes the connection before the Dispose
                    ' call below.
                    _transaction.Commit()
                    Exit Try
                Catch ex As Exception
                    _transaction.Rollback()
                    MessageBox.Show(ex.Message)
                    Return False
                Finally
                    If _connection.State = ConnectionState.Open Then
                        _connection.Close()
                    End If
                End Try
                _connection.Dispose()
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' ユニットキーにテレアポかつ無期限を作成する
    ''' </summary>
    Private Function CreateUnit(versionnum As String) As Boolean
        ' Inserts a trial row for versionnum with UNIT_NO "TA", UNIT_FLG "1", no activation date
        ' and an empty ACT_KEY, then fills the instance fields from it. CheckUnit and
        ' UpdateUnitKey call this when GetUnitData finds no row.
        Dim sql As String = ""
        Dim paramname() As String = {"", "", "", "", "", "", "", "", ""}
        Dim paramvalue() As String = {"", "", "", "", "", "", "", "", ""}

        sql = ""
        sql = "Insert Into m_unit_ver2 (  [UNIT_NO] ,[UNIT_FLG], [UNIT_ACT] "
        sql += " ,[ACT_KEY] ,[HASH_KEY] ,[toroku_dt] ,[koshin_dt], HASH_KAIJO, version_info ) Values("
        sql += "?,?,?,?,?,?,?,?, ? )"

        paramname(0) = "UNIT_NO"
        paramvalue(0) = "TA"
        paramname(1) = "UNIT_FLG"
        paramvalue(1) = "1"
        paramname(2) = "UNIT_ACT"
        paramvalue(2) = Nothing
        paramname(3) = "ACT_KEY"
        paramvalue(3) = ""
        ' One timestamp serves as both toroku_dt and koshin_dt, and HASH_KEY is the MD5 of the two
        ' joined, which is exactly what CheckUnit recomputes from those columns. The trial period
        ' is counted from this moment.
        Dim nw As Date = Now
        Dim hash_key As String = ""
        If GetMD5(nw.ToString("yyyy/MM/dd HH:mm:ss") & nw.ToString("yyyy/MM/dd HH:mm:ss"), hash_key) = False Then
            Return False
        End If
        paramname(4) = "HASH_KEY"
        paramvalue(4) = hash_key
        paramname(5) = "toroku_dt"
        paramvalue(5) = nw.ToString("yyyy/MM/dd HH:mm:ss")
        paramname(6) = "koshin_dt"
        paramvalue(6) = nw.ToString("yyyy/MM/dd HH:mm:ss")
        paramname(7) = "HASH_KAIJO"
        paramvalue(7) = ""
        paramname(8) = "version_info"
        paramvalue(8) = versionnum

        ' UNIT_ID is not in the insert list, so its value comes from the database, and it is read
        ' back by the next load before HASH_ACT can be computed.
        If ParmExecute(sql, paramname, paramvalue, True) = False Then
            Return False
        End If

        Dim rKey As Long
        If GetUnitData(rKey, versionnum) = False Then
            Return False
        End If

        sql = "Update m_unit_ver2 set [HASH_ACT] = ? Where version_info = ? "
        Dim param() As String = {"", ""}
        Dim paramval() As String = {"", ""}
        Dim md5str As String = ""
        ' HASH_ACT is the MD5 of the unit ID with hyphens removed and uppercased, the value
        ' CheckKey recomputes first. The update applies to every row with this version_info.
        If GetMD5(_unit_id.Replace("-", "").ToUpper, md5str) = False Then
            Return False
        End If
        param(0) = "HASH_ACT"
        paramval(0) = md5str
        param(1) = "version_info"
        paramval(1) = versionnum
        If ParmExecute(sql, param, paramval, True) = False Then
            Return False
        End If
        rKey = 0
        ' The second load leaves the fields, including _hash_act, matching the stored row for the
        ' caller.
        If GetUnitData(rKey, versionnum) = False Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' ユニットキーの更新日時を更新する
    ''' </summary>
    Private Function UpdateUnitDt(versionnum As String) As Boolean
        ' Stamps koshin_dt with the current time and rehashes HASH_KEY as the MD5 of _toroku_dt
        ' followed by that time, keeping consistent the pair that CheckUnit verifies. It needs
        ' _toroku_dt from an earlier GetUnitData, and it does not refresh _koshin_dt in memory.
        Dim sql As String = ""
        Dim paramname() As String = {"", "", ""}
        Dim paramvalue() As String = {"", "", ""}

        sql = "Update m_unit_ver2 set [koshin_dt] = ?, HASH_KEY = ? Where version_info = ? "

        Dim nw As Date = Now
        Dim md5str As String = ""
        If GetMD5(_toroku_dt & nw.ToString("yyyy/MM/dd HH:mm:ss"), md5str) = False Then
            Return False
        End If

        paramname(0) = "koshin_dt"
        ' The stored date and the hashed date are the same formatted string, so the check
        ' recomputes an identical input; storing a different format would break the hash match.
        paramvalue(0) = nw.ToString("yyyy/MM/dd HH:mm:ss")
        paramname(1) = "HASH_KEY"
        paramvalue(1) = md5str
        paramname(2) = "version_info"
        paramvalue(2) = versionnum
        If ParmExecute(sql, paramname, paramvalue, True) = False Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' 指定されたバージョンの認証プログラムをアクティベーションする
    ''' </summary>
    ''' <param name="kaijokey"></param>

    Public Function UpdateUnitKey(ByVal kaijokey As String, versionnum As String) As Boolean
        ' Activates the version's row with an unlock key made of three hyphen-separated segments.
        ' The row is loaded and duplicates are rejected, the key is verified against the unit ID,
        ' the key is written with fresh hashes, and CheckUnit then runs on the stored result.
        Dim sql As String = ""
        Dim paramname() As String = {"", "", "", "", "", "", ""}
        Dim paramvalue() As String = {"", "", "", "", "", "", ""}
        Dim rowcount As Long
        If GetUnitData(rowcount, versionnum) = False Then
            Return False
        End If
        If rowcount > 1 Then
            MessageBox.Show("ユニットキーが2件見つかりました。")
            Return False
        End If

        ' With no row, a trial row is created but the call still returns False, so activation
        ' needs a second call once the row exists.
        If rowcount = 0 Then
            If CreateUnit(versionnum) = False Then
                Return False
            End If
            Return False
        End If


        Dim unitkey As String = ""
        ' Without an activation date, CheckKey checks only the unit-ID hash, the key's letters and
        ' its two check segments, because HASH_KAIJO and UNIT_ACT are not written yet.
        If CheckKey(_unit_id, kaijokey, _hash_act) = False Then
            MessageBox.Show("解除キーが違っています。")
            Return False
        End If

        sql = "Update m_unit_ver2 set [koshin_dt] = ?, HASH_KEY = ?, ACT_KEY = ?, [UNIT_ACT] = ?, HASH_KAIJO = ?, UNIT_NO = ? Where version_info = ? "

        ' One timestamp is used for koshin_dt, UNIT_ACT and both hashes. CheckUnit later hashes
        ' the key with UNIT_ACT as GetUnitData reads it back in the same yyyy/MM/dd HH:mm:ss form,
        ' so both sides must use this format.
        Dim nw As Date = Now
        Dim hash_key As String = ""
        If GetMD5(_toroku_dt & nw.ToString("yyyy/MM/dd HH:mm:ss"), hash_key) = False Then
            Return False
        End If

        paramname(0) = "koshin_dt"
        paramvalue(0) = nw.ToString("yyyy/MM/dd HH:mm:ss")
        paramname(1) = "HASH_KEY"
        paramvalue(1) = hash_key
        paramname(2) = "ACT_KEY"
        paramvalue(2) = kaijokey
        paramname(3) = "UNIT_ACT"
        paramvalue(3) = nw.ToString("yyyy/MM/dd HH:mm:ss")

        Dim kaijomd5 As String = ""
        If GetMD5(kaijokey.ToUpper & nw.ToString("yyyy/MM/dd HH:mm:ss"), kaijomd5) = False Then
            Return False
        End If
        paramname(4) = "HASH_KAIJO"
        paramvalue(4) = kaijomd5
        paramname(5) = "UNIT_NO"
        ' UNIT_NO becomes the key's first segment, the unit letters, and CheckKey later requires
        ' the stored UNIT_NO to equal that segment. For a key such as "VP-CC-22" the value is
        ' "VP".
        paramvalue(5) = kaijokey.Split("-")(0)
        paramname(6) = "version_info"
        paramvalue(6) = versionnum
        If ParmExecute(sql, paramname, paramvalue, True) = False Then
            Return False
        End If

        ' Reloading refreshes _unit_act, _hash_kaijo and _unit_no, which the activated branch of
        ' CheckUnit compares.
        If GetUnitData(rowcount, versionnum) = False Then
            Return False
        End If

        Dim ubit As String = ""
        Dim unitno As String = ""
        ' CheckUnit now takes its activated branch because ACT_KEY is no longer empty, and its
        ' ByRef outputs are discarded here.
        If CheckUnit(ubit, unitno, versionnum) = False Then
            MessageBox.Show("解除キーが違います。")
            Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' ユニットキーの一覧を取得し、各フィールドの内容をプロパティに格納
    ''' </summary>

    Public Function GetUnitData(ByRef rowcount As Long, versionnum As String) As Boolean
        ' Reads every row for versionnum and copies each into the fields in turn, so with several
        ' rows the fields end up holding the last one while rowcount reports the count. rowcount
        ' is -1 when the query fails and 0 when nothing matches, and in that case the fields keep
        ' their earlier values.
        Dim sql As String = ""

        sql = "SELECT [UNIT_ID], [UNIT_NO] ,[UNIT_FLG] ,[UNIT_ACT]"
        sql += " ,[ACT_KEY] ,[HASH_KEY] ,[toroku_dt] ,[koshin_dt], HASH_ACT, HASH_KAIJO, version_info "
        ' Single quotes in versionnum are doubled so the value stays inside the string literal.
        sql += " FROM [m_unit_ver2] Where version_info = '" & Replace(versionnum, "'", "''") & "' "

        Dim ds As New DataSet

        If Not MySqlSelect(sql, ds, True) Then
            ds.Dispose()
            rowcount = -1
            Return False
        End If
        rowcount = ds.Tables(0).Rows.Count
        If rowcount > 0 Then
            For Each dr As DataRow In ds.Tables(0).Rows
                _unit_id = dr("UNIT_ID").ToString
                _unit_no = dr("UNIT_NO").ToString
                _unit_flg = dr("UNIT_FLG").ToString
                ' A value that does not convert, such as the null activation date of a trial row,
                ' is kept as its plain string form instead of failing the load.
                Try
                    _unit_act = Convert.ToDateTime(dr("UNIT_ACT")).ToString("yyyy/MM/dd HH:mm:ss")
                Catch ex As Exception
                    _unit_act = dr("UNIT_ACT").ToString
                End Try
                _act_key = dr("ACT_KEY").ToString
                _hash_key = dr("HASH_KEY").ToString
                ' An unreadable registration or update date fails the load, unlike UNIT_ACT,
                ' because the trial hash and the date checks depend on both.
                Try
                    _toroku_dt = Convert.ToDateTime(dr("toroku_dt")).ToString("yyyy/MM/dd HH:mm:ss")
                Catch ex As Exception
                    Return False
                End Try
                Try
                    _koshin_dt = Convert.ToDateTime(dr("koshin_dt")).ToString("yyyy/MM/dd HH:mm:ss")
                Catch ex As Exception
                    Return False
                End Try
                _hash_act = dr("HASH_ACT").ToString
                _hash_kaijo = dr("HASH_KAIJO").ToString
                _version_info = dr("version_info").ToString
            Next
        Else
            rowcount = 0
        End If

        ds.Dispose()
        Return True
    End Function
    ''' <summary>
    ''' ユニットキーの有効期間内かどうかを判断
    ''' </summary>

    Public Function CheckUnit(ByRef unitflg As String, ByRef unitno As String, versionnum As String) As Boolean
        ' Validates the license for a version and, on success, returns UNIT_FLG and the unit
        ' letters of ACT_KEY through the ByRef parameters. A missing row is first created as a
        ' trial, and every successful path ends with UpdateUnitDt moving koshin_dt to the current
        ' time.
        Dim rowcount As Long = 0
        If GetUnitData(rowcount, versionnum) = False Then
            Return False
        End If
        If rowcount > 1 Then
            MessageBox.Show("ユニットキーが2件見つかりました。")
            Return False
        End If
        If rowcount = 0 Then
            If CreateUnit(versionnum) = False Then
                Return False
            End If
        End If

        ' An empty ACT_KEY marks a row that has not been activated, so the trial checks apply.
        If _act_key = "" Then
            Dim hashkey As String = ""
            ' Recomputes the hash that CreateUnit and UpdateUnitDt store, so editing either date
            ' without rehashing makes the two differ.
            If GetMD5(_toroku_dt & _koshin_dt, hashkey) = False Then
                Return False
            End If
            If hashkey <> _hash_key Then
                MessageBox.Show("ユニットキーが不正に書き換えられています。", "DH")
                Return False
            End If

            Dim ToroKuDt As DateTime
            Dim KoshinDt As DateTime
            Dim val As Long
            Try
                ToroKuDt = Convert.ToDateTime(_toroku_dt)
            Catch ex As Exception
                MessageBox.Show("不正な日付形式です。" & vbCrLf & ex.Message)
                Return False
            End Try
            Try
                KoshinDt = Convert.ToDateTime(_koshin_dt)
            Catch ex As Exception
                MessageBox.Show("不正な日付形式です。" & vbCrLf & ex.Message)
                Return False
            End Try
            ' A registration later than the last update, or a last update later than the current
            ' clock, points to edited dates or a clock set back, so both cases are rejected.
            If ToroKuDt > KoshinDt Then
                MessageBox.Show("ユニットキーが不正に書き換えられています。", "D")
                Return False
            End If
            If DateTime.Now < KoshinDt Then
                MessageBox.Show("ユニットキーが不正に書き換えられています。", "SD")
                Return False
            End If
            ' DateDiff by day counts calendar-day boundaries from registration to the last update,
            ' not to now. A row registered on day 1 and last updated on day 11 gives 10, so 5 days
            ' remain; any value above 15 counts as expired.
            val = DateDiff(DateInterval.Day, ToroKuDt, KoshinDt)
            ' The authentication form is offered whether or not the trial has expired. If the form
            ' reports success, CheckUnit reruns from the database so a key entered there is
            ' validated, and execution then continues to UpdateUnitDt here.
            If val > 15 Then
                MessageBox.Show("使用期限が切れています。" & vbCrLf & "購入手続きを行ってください。")
                If OpenNinsyo() Then
                    If CheckUnit(unitflg, unitno, versionnum) = False Then
                        Return False
                    End If
                Else
                    Return False
                End If
            Else
                If OpenNinsyo() Then
                    If CheckUnit(unitflg, unitno, versionnum) = False Then
                        Return False
                    End If
                Else
                    ' Reached only when the form closes without success during the trial, and the
                    ' count shown is 15 minus the days already elapsed.
                    MessageBox.Show("あと、" & (15 - val).ToString & "日間利用可能です。")
                End If
            End If

        Else
            ' For an activated row, CheckKey also recomputes HASH_KAIJO from ACT_KEY and UNIT_ACT,
            ' and compares UNIT_NO with the key's letters.
            If Not CheckKey(_unit_id, _act_key, _hash_act, _unit_act, _hash_kaijo) Then
                MessageBox.Show("ユニットキーが不正に書き換えられています。", "CD")
                Return False
            End If

        End If
        If UpdateUnitDt(versionnum) = False Then
            MessageBox.Show("キーの更新失敗しました。")
            Return False
        Else
            unitflg = _unit_flg
            ' For a trial row ACT_KEY is empty, so unitno comes back as an empty string.
            unitno = _act_key.Split("-")(0)
            Return True
        End If

    End Function
    Public Function OpenNinsyo() As Boolean
        ' Shows the form modally and reports its ib_rt value once it closes.
        Dim f As New Frm_ninsyo
        f.ShowDialog()
        If f.ib_rt = False Then
            Return False
        Else
            f.Dispose()
            Return True
        End If
    End Function
    ''' <summary>
    ''' 認証キーを照合
    ''' </summary>
    ''' <param name="key"></param>

    Public Function CheckKey(ByVal key As String, ByVal kaijokey As String, ByVal hashact As String, Optional ByVal unitactdt As String = Nothing, Optional hashkaijo As String = Nothing) As Boolean
        ' Validates an unlock key of three hyphen-separated segments against a unit ID. The ID
        ' must hash to hashact, the first segment may contain only V, P, G, S, D, H, K, U, W and
        ' J, and the second and third segments must equal the check values derived from the ID as
        ' in CreateKey. When unitactdt is given, hashkaijo and the stored _unit_no are checked as
        ' well.
        Dim retval As String = ""
        key = key.Replace("-", "").ToUpper

        If GetMD5(key, retval) = False Then
            Return False
        End If

        If Not hashact = retval Then
            Return False
        End If

        Dim kaijo() As String = kaijokey.Split("-")
        If kaijo.Length < 3 Then
            Return False
        End If

        ' Length / 2 is at most zero only when the first segment is empty, so this rejects a key
        ' that starts with a hyphen.
        If kaijo(0).Length / 2 <= 0 Then
            Return False
        End If

        Try
            For count As Long = 0 To kaijo(0).Length - 1
                Dim chk As String = ""
                chk = kaijo(0).Substring(count, 1)
                Select Case chk
                    Case "V"
                    Case "P"
                    Case "G"
                    Case "S"
                    Case "D"
                    Case "H"
                    Case "K"
                    Case "U"
                    Case "W"
                    Case "J"
                    Case Else
                        Return False
                End Select
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        End Try

        If Not IsNothing(unitactdt) Then
            Dim kaijomd5 As String = ""
            If GetMD5(kaijokey.ToUpper & unitactdt, kaijomd5) = False Then
                Return False
            End If
            If Not kaijomd5 = hashkaijo Then
                Return False
            End If
            ' The comparison uses the _unit_no field, so it relies on GetUnitData having loaded
            ' the row first.
            If _unit_no <> kaijo(0) Then
                Return False
            End If
        End If


        Dim arr() As String = {"A", "B", "C", "D", "E", "F", "G", "H", "I",
                               "J", "K", "L", "M", "N", "O", "P", "Q", "R",
                               "S", "T", "U", "V", "W", "X", "Y", "Z"}
        Dim num() As String = {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9"}

        ' The ID must be exactly 32 characters once hyphens are removed, and each character must
        ' be a letter or a digit.
        If key.Length <> 32 Then
            Return False
        End If

        ' The names are crossed: keystr gathers the digits as they are, and keyno gathers each
        ' letter's alphabet index as text, from "0" for A up to "25" for Z.
        Dim keystr As New List(Of String)
        Dim keyno As New List(Of String)
        For Each c As String In key.ToUpper
            If Array.IndexOf(arr, CStr(c).ToUpper) < 0 Then
                If Array.IndexOf(num, CStr(c).ToUpper) < 0 Then
                    Return False
                Else
                    keystr.Add(CStr(c).ToUpper)
                End If
            Else
                keyno.Add(Array.IndexOf(arr, CStr(c).ToUpper))
            End If
        Next

        Dim diginum As String = ""
        Dim diginoint As String = ""
        ' Each sequence becomes a check number through checkdigit, and the letter check is then
        ' spelled with letters, where digit d becomes the letter at index d of arr. For example,
        ' digits "123" give 1×4 + 2×6 + 3×2 = 22, so diginum is "22", and a diginoint of "22"
        ' gives digino "CC".
        diginum = checkdigit(String.Join("", keystr.ToArray))
        diginoint = checkdigit(String.Join("", keyno.ToArray))

        Dim digino As String = ""
        For Each s As String In diginoint
            digino &= arr(s)
        Next

        ' The second segment must equal the letter-spelled check and the third segment the digit
        ' check.
        If digino <> kaijo(1) Then
            Return False
        End If

        If diginum <> kaijo(2) Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' 解除キーを作成
    ''' </summary>
    ''' <param name="key"></param>
    ''' <param name="kaijokey"></param>

    Public Function CreateKey(ByVal key As String, ByRef kaijokey As String) As Boolean
        ' Builds the two check segments of an unlock key from a unit ID with the same derivation
        ' CheckKey repeats, and returns them as "letters-digits". CheckKey expects these as its
        ' second and third segments after a segment of unit letters, which this method does not
        ' add.
        Dim str As String = ""
        key = key.Replace("-", "").ToUpper

        Dim keystr As New List(Of String)
        Dim keyno As New List(Of String)
        Dim arr() As String = {"A", "B", "C", "D", "E", "F", "G", "H", "I",
                               "J", "K", "L", "M", "N", "O", "P", "Q", "R",
                               "S", "T", "U", "V", "W", "X", "Y", "Z"}
        Dim num() As String = {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9"}

        If key.Length <> 32 Then
            MessageBox.Show("認証キーが不正です。")
            Return False
        End If

        ' Uses the same split as CheckKey. A character that is neither a letter nor a digit fails
        ' without a message, while a wrong length shows one.
        For Each c As String In key
            If Array.IndexOf(arr, CStr(c).ToUpper) < 0 Then
                If Array.IndexOf(num, CStr(c).ToUpper) < 0 Then
                    Return False
                Else
                    keystr.Add(CStr(c))
                End If
            Else
                keyno.Add(Array.IndexOf(arr, CStr(c).ToUpper))
            End If
        Next

        Dim diginum As String = ""
        Dim diginoint As String = ""
        diginum = checkdigit(String.Join("", keystr.ToArray))
        diginoint = checkdigit(String.Join("", keyno.ToArray))

        Dim digino As String = ""
        For Each s As String In diginoint
            digino &= arr(s)
        Next

        kaijokey = digino & "-" & diginum

        Return True
    End Function
    Private Function checkdigit(ByVal num As String) As String
        ' Sums the digit value of each character times a weight from cal, whose cycle 4, 6, 2, 3,
        ' 1, 5 repeats over 32 positions, and returns the sum modulo 9973 as decimal text. An
        ' empty input yields "0", and every character must be a digit or Convert.ToInt64 throws.
        Dim numberpower As Long = 0
        Dim com As Integer = 0
        Dim cal() As Integer = {4, 6, 2, 3, 1, 5, 4, 6, 2, 3, 1, 5, 4, 6, 2, 3, 1, 5, 4, 6, 2, 3, 1, 5, 4, 6, 2, 3, 1, 5, 4, 6}

        num = num.Replace("-", "")
        For Each c As String In num
            numberpower += Convert.ToInt64(c) * cal(com)
            com += 1
        Next
        ' With at most 32 digits the sum is at most 9 × 115 = 1035, which is below 9973, so the
        ' remainder equals the sum. For example, "1111111" gives 4+6+2+3+1+5+4 = 25, returned as
        ' "25".
        numberpower = numberpower Mod 9973
        Dim retstr As String = ""
        retstr = numberpower.ToString
        Return retstr.ToString
    End Function


    ''' <summary>
    ''' 文字列からＭD5ハッシュを生成するメソッド
    ''' </summary>
    ''' <param name="str"></param>
    Public Function GetMD5(ByVal str As String, ByRef strMD5 As String) As Boolean
        ' Uppercases the input before hashing, so inputs that differ only in case give the same
        ' hash, and encodes it as ASCII, where each non-ASCII character becomes "?". The result is
        ' 32 lowercase hex characters, and False is returned only if hashing throws, leaving
        ' strMD5 unchanged.
        Try
            Dim str_up As String = str.ToUpper
            Dim bs As Byte() =
            New System.Security.Cryptography. _
              MD5CryptoServiceProvider().ComputeHash( _
              System.Text.Encoding.ASCII.GetBytes(str_up))

            Dim sb As New System.Text.StringBuilder()
            For Each b As Byte In bs
                sb.Append(b.ToString("x2"))
            Next b

            strMD5 = sb.ToString()
        Catch ex As Exception
            Return False
        End Try


        Return True
    End Function

    Public Function EncryptString(ByVal sourceString As String, ByVal password As String) As String
        ' Encrypts UTF-8 text with Rijndael at its default key and block sizes, takes the key and
        ' IV from GenerateKeyFromPassword, and returns Base64. The same password always derives
        ' the same key and IV, so DecryptString can reverse the result given only the password.
        Dim RijndaelMa As New RijndaelManaged()
        Dim bufferIV As Byte()
        Dim bufferKey As Byte()
        GenerateKeyFromPassword(password, RijndaelMa.KeySize, bufferKey, RijndaelMa.BlockSize, bufferIV)
        RijndaelMa.Key = bufferKey
        RijndaelMa.IV = bufferIV
        Dim byteSource As Byte() = System.Text.Encoding.UTF8.GetBytes(sourceString)
        Dim Decryptor As ICryptoTransform = RijndaelMa.CreateEncryptor()
        Dim EncryptData As Byte() = Decryptor.TransformFinalBlock(byteSource, 0, byteSource.Length)
        Decryptor.Dispose()
        Return Convert.ToBase64String(EncryptData)
    End Function
    ''' <summary>
    ''' データを復号化する
    ''' </summary>
    ''' <param name="sourceString">string 暗号化されたデータ</param>
    ''' <param name="password">string パスワード</param>
    ''' <returns>復号化されたデータ</returns>
    Public Function DecryptString(ByVal sourceString As String, ByVal password As String) As String
        Dim RijndaelMa As New RijndaelManaged()
        Dim byteSourceIV As Byte()
        Dim byteSourceKey As Byte()
        GenerateKeyFromPassword(password, RijndaelMa.KeySize, byteSourceKey, RijndaelMa.BlockSize, byteSourceIV)
        RijndaelMa.Key = byteSourceKey
        RijndaelMa.IV = byteSourceIV
        Try
            ' Invalid Base64, a different password or altered data throw here, and the user sees
            ' the message while the caller gets an empty string, the same result as decrypting an
            ' encrypted empty string.
            Dim byteSource As Byte() = System.Convert.FromBase64String(sourceString)
            Dim Decryptor As ICryptoTransform = RijndaelMa.CreateDecryptor()
            Dim DecryptData As Byte() = Decryptor.TransformFinalBlock( _
                byteSource, 0, byteSource.Length)
            Decryptor.Dispose()
            Return System.Text.Encoding.UTF8.GetString(DecryptData)
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & "設定ファイルが変更されています。")
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' パスワードから共有キーと初期化ベクタを生成する
    ''' </summary>
    ''' <param name="password">string パスワード</param>
    ''' <param name="keySize">int 共有キーのサイズ(ビット)</param>
    ''' <param name="key">byte[] 共有キー</param>
    ''' <param name="blockSize">int ブロックサイズ(ビット)</param>
    ''' <param name="iv">byte[] 初期化ベクタ</param>
    Private Sub GenerateKeyFromPassword(ByVal password As String, ByVal keySize As Integer, ByRef key As Byte(), ByVal blockSize As Integer, ByRef iv As Byte())
        'Salt
        Const saltValue As String = "SALT_PLACEHOLDER"
        ' keySize and blockSize are in bits, so the default 256 and 128 give 32 and 16 bytes. The
        ' key is taken from the derived stream first and the IV from the bytes that follow, so
        ' swapping the two GetBytes calls would change both values and stop existing data from
        ' decrypting.
        Dim saltValueBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(saltValue)

        'パスワードから共有キーと初期化ベクタを作成する
        Dim deriveBytes As New Rfc2898DeriveBytes(password, saltValueBytes)

        '反復処理回数を指定する デフォルトで1000回
        deriveBytes.IterationCount = 1000

        '共有キーと初期化ベクタを生成する
        key = deriveBytes.GetBytes(keySize \ 8)
        iv = deriveBytes.GetBytes(blockSize \ 8)
    End Sub
    ''' <summary>
    ''' The disposing branch is empty, so this only records that disposal happened and holds no
    ''' resources to release.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "

    ' このコードは、破棄可能なパターンを正しく実装するために Visual Basic によって追加されました。
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(ByVal disposing As Boolean) に記述します。
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region
End Class
