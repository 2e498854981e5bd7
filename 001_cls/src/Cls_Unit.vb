''' <summary>
''' Holds which program modules are enabled as Boolean flags derived from a unit-number string, and
''' separately looks up a noshi code and name from the database. Assigning UNITNO recomputes the
''' flags: it clears them, then applies a preset for "TA", "J" or "C", or otherwise reads the string
''' letter by letter. For each letter, GetMunuFlg lets the m_unit_menu table override that letter's
''' flag for the current database login. Cls_nosi fills its two properties through SearchKeyNosi.
''' Both classes implement IDisposable but hold nothing to release.
''' </summary>
Public Class Cls_Unit : Implements IDisposable

    ''' <summary>
    ''' Until UNITNO is assigned, every module flag starts True except Cloud_, which matches the
    ''' flags the "TA" preset produces for the initial _unitno.
    ''' </summary>
    Private Premium_ As Boolean = True
    Private V3_ As Boolean = True
    Private Keikaku_ As Boolean = True
    Private Web_ As Boolean = True
    Private Hassou_ As Boolean = True
    Private Seikyu_ As Boolean = True
    Private Syukei_ As Boolean = True
    Private Season_ As Boolean = True
    Private Etc_ As Boolean = True
    ''' <summary>
    ''' No code in this class sets SealType_ to False, so it keeps its initial True; the "J" preset
    ''' only assigns True again.
    ''' </summary>
    Private SealType_ As Boolean = True
    ''' <summary>
    ''' _unitno is a public field, so writing it directly bypasses the UNITNO setter and leaves
    ''' every flag unchanged.
    ''' </summary>
    Public _unitno As String = "TA"
    ''' <summary>
    ''' Stored only; the menu query in GetMunuFlg filters on SQL Server's SYSTEM_USER, not on this
    ''' value.
    ''' </summary>
    Private username_ As String = ""
    Private Cloud_ As Boolean = False
    ''' <summary>
    ''' Cloud becomes True through the "C" preset, a "C" letter in a custom unit string, or a direct
    ''' assignment here.
    ''' </summary>
    Public Property Cloud() As Boolean
        Get
            Return Cloud_
        End Get

        Set(value As Boolean)
            Cloud_ = value
        End Set
    End Property
    Public Property Hassou() As Boolean
        Get
            Return Hassou_
        End Get

        Set(value As Boolean)
            Hassou_ = value
        End Set
    End Property
    Public Property Seikyu() As Boolean
        Get
            Return Seikyu_
        End Get

        Set(value As Boolean)
            Seikyu_ = value
        End Set
    End Property
    Public Property Syukei() As Boolean
        Get
            Return Syukei_
        End Get

        Set(value As Boolean)
            Syukei_ = value
        End Set
    End Property
    Public Property Season() As Boolean
        Get
            Return Season_
        End Get

        Set(value As Boolean)
            Season_ = value
        End Set
    End Property
    Public Property Etc() As Boolean
        Get
            Return Etc_
        End Get

        Set(value As Boolean)
            Etc_ = value
        End Set
    End Property
    Public Property V3() As Boolean
        Get
            Return V3_
        End Get

        Set(value As Boolean)
            V3_ = value
        End Set
    End Property
    Public Property Premium() As Boolean
        Get
            Return Premium_
        End Get

        Set(value As Boolean)
            Premium_ = value
        End Set
    End Property
    Public Property Keikaku() As Boolean
        Get
            Return Keikaku_
        End Get

        Set(value As Boolean)
            Keikaku_ = value
        End Set
    End Property
    Public Property SealType() As Boolean
        Get
            Return SealType_
        End Get

        Set(value As Boolean)
            SealType_ = value
        End Set
    End Property
    Public Property Web() As Boolean
        Get
            Return Web_
        End Get

        Set(value As Boolean)
            Web_ = value
        End Set
    End Property

    Public Property user_name() As String
        Get
            Return username_
        End Get
        Set(ByVal value As String)
            username_ = value
        End Set
    End Property
    ''' <summary>
    ''' Reading returns the stored string; writing rebuilds every module flag except SealType from
    ''' the new value, and an empty string is stored as "TA".
    ''' </summary>
    Public Property UNITNO() As String
        Get
            Return _unitno
        End Get
        Set(ByVal value As String)
            _unitno = value
            If value = "" Then _unitno = "TA"
            ' Start from all flags off so that only the preset or the letters below turn modules
            ' on; SealType_ is left as it was.
            Premium_ = False
            V3_ = False
            Keikaku_ = False
            Web_ = False
            Hassou_ = False
            Seikyu_ = False
            Syukei_ = False
            Season_ = False
            Etc_ = False
            Cloud_ = False
            If _unitno <> "" Then
                ' The presets compare the whole string: "TA" enables everything but Cloud, "J"
                ' leaves everything off and sets SealType_, and "C" enables everything including
                ' Cloud.
                If _unitno = "TA" Then
                    Premium_ = True
                    V3_ = True
                    Keikaku_ = True
                    Web_ = True
                    Hassou_ = True
                    Seikyu_ = True
                    Syukei_ = True
                    Season_ = True
                    Etc_ = True
                ElseIf _unitno = "J" Then
                    Premium_ = False
                    V3_ = False
                    Keikaku_ = False
                    Web_ = False
                    Hassou_ = False
                    Seikyu_ = False
                    Syukei_ = False
                    Season_ = False
                    Etc_ = False
                    SealType_ = True
                ElseIf _unitno = "C" Then
                    Premium_ = True
                    V3_ = True
                    Keikaku_ = True
                    Web_ = True
                    Hassou_ = True
                    Seikyu_ = True
                    Syukei_ = True
                    Season_ = True
                    Etc_ = True
                    Cloud_ = True
                Else
                    ' Any other string is read one character at a time. For example, "VPX" turns
                    ' on V3 and Premium, while "X" matches no case. After each letter, GetMunuFlg
                    ' may switch that letter's flag back off or on from the database.
                    For i As Int64 = 0 To _unitno.Length - 1
                        Dim ot As String = ""
                        ot = _unitno.Substring(i, 1)
                        Select Case ot
                            Case "V"
                                V3_ = True
                            Case "P"
                                Premium_ = True
                            Case "G"
                                Etc_ = True
                            Case "S"
                                Seikyu_ = True
                            Case "D"
                                Season_ = True
                            Case "H"
                                Hassou_ = True
                            Case "K"
                                Keikaku_ = True
                            Case "U"
                                Syukei_ = True
                            Case "W"
                                Web_ = True
                            ' A "C" inside a longer string turns on all modules and Cloud, like
                            ' the "C" preset. GetMunuFlg has no case for "C", so its own lookup
                            ' changes nothing, though lookups for later letters can still clear
                            ' their flags.
                            Case "C"
                                Premium_ = True
                                V3_ = True
                                Keikaku_ = True
                                Web_ = True
                                Hassou_ = True
                                Seikyu_ = True
                                Syukei_ = True
                                Season_ = True
                                Etc_ = True
                                Cloud_ = True
                        End Select
                        ' Called after the Select so the database value, when a row exists,
                        ' overrides the letter's flag; with no row the flag keeps what the letter
                        ' set.
                        GetMunuFlg(ot)
                    Next
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Queries m_unit_menu for the current login and one unit letter, then sets that letter's flag
    ''' from unit_flg: "0" clears it and any other value sets it. Every path returns False,
    ''' including query failure and swallowed exceptions, so callers rely only on the flag changes.
    ''' </summary>
    Private Function GetMunuFlg(ByVal no As String) As Boolean
        Try
            Dim SQL As String = ""
            SQL = " Select [unit_flg]"
            SQL += " FROM [m_unit_menu] "
            ' Single quotes in the letter are doubled so the value stays inside the SQL string
            ' literal.
            SQL += " Where username = SYSTEM_USER and UNIT_NO = '" & Replace(no, "'", "''") & "'"

            Dim ds As New DataSet
            ' When the query fails, the flags are left as the caller set them.
            If cmn.modMSSSql.MySqlSelect(SQL, ds, True) = False Then
                Return False
            End If
            If ds.Tables(0).Rows.Count > 0 Then
                ' If several rows match, each one overwrites the same flag, so the last row
                ' decides.
                For Each r As DataRow In ds.Tables(0).Rows
                    If cmn.cmnModule.BlankCheckValue(r("unit_flg"), cmn.cmnModule.TypeS.Str).ToString = "0" Then
                        Select Case no
                            Case "V"
                                V3_ = False
                            Case "P"
                                Premium_ = False
                            Case "G"
                                Etc_ = False
                            Case "S"
                                Seikyu_ = False
                            Case "D"
                                Season_ = False
                            Case "H"
                                Hassou_ = False
                            Case "K"
                                Keikaku_ = False
                            Case "U"
                                Syukei_ = False
                            Case "W"
                                Web_ = False
                        End Select
                    Else
                        Select Case no
                            Case "V"
                                V3_ = True
                            Case "P"
                                Premium_ = True
                            Case "G"
                                Etc_ = True
                            Case "S"
                                Seikyu_ = True
                            Case "D"
                                Season_ = True
                            Case "H"
                                Hassou_ = True
                            Case "K"
                                Keikaku_ = True
                            Case "U"
                                Syukei_ = True
                            Case "W"
                                Web_ = True
                        End Select
                    End If
                Next
            End If
        Catch ex As Exception

        End Try
        Return False
    End Function
#Region "IDisposable Support"
    ''' <summary>
    ''' Set on the first Dispose call; the class holds no resources, so disposing only records that
    ''' it happened.
    ''' </summary>
    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' Visual Basic が正しくコーディングされたディスポーザブル パターンを実装するために追加したコード。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(disposing As Boolean) に記述します。
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
''' <summary>
''' Holds one noshi code and name, filled by SearchKeyNosi from the m_noshi table.
''' </summary>
Public Class Cls_nosi : Implements IDisposable

    Private nosi_cd_ As String
    Private nosi_name_ As String
    Public Property nosi_cd() As String
        Get
            Return nosi_cd_
        End Get
        Set(ByVal value As String)
            nosi_cd_ = value
        End Set
    End Property
    Public Property nosi_name() As String
        Get
            Return nosi_name_
        End Get
        Set(ByVal value As String)
            nosi_name_ = value
        End Set
    End Property
    ''' <summary>
    ''' Looks up a noshi by code within a company (default "001") and copies its code and name into
    ''' the properties. Returns False when the query fails, when no row matches, or when reading the
    ''' rows throws; otherwise it returns True.
    ''' </summary>
    Public Function SearchKeyNosi(ByVal nosicd As String, Optional ByVal compcd As String = "001") As Boolean
        Dim SQL As String
        Dim ds As New DataSet
        ' Both values have their single quotes doubled before being placed in the SQL literals.
        SQL = "select noshi_cd, noshi_name from m_noshi where company_cd = '" & Replace(compcd, "'", "''") & "' and noshi_cd = '" & Replace(nosicd, "'", "''") & "'"
        If cmn.modMSSSql.MySqlSelect(SQL, ds, True) = False Then
            SearchKeyNosi = False
            Exit Function
        End If
        Try
            With ds.Tables(0)
                If .Rows.Count <= 0 Then Return False
                ' With several matching rows, the last row's values remain.
                For Each DR As DataRow In ds.Tables(0).Rows
                    ' VB treats Nothing as an empty string in this comparison. An empty code
                    ' therefore leaves nosi_cd_ unchanged, while an empty name resets nosi_name_
                    ' to an empty string.
                    If DR("noshi_cd").ToString <> Nothing Then nosi_cd_ = DR("noshi_cd").ToString
                    If DR("noshi_name").ToString <> Nothing Then
                        nosi_name_ = DR("noshi_name").ToString
                    Else
                        nosi_name_ = ""
                    End If
                Next
            End With
        Catch EX As Exception
            ' Errors while reading rows are shown in a message box instead of being raised.
            MsgBox(EX.Message)
            Return False
        End Try
        Return True
    End Function
#Region "IDisposable Support"
    Private disposedValue As Boolean ' 重複する呼び出しを検出するには

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' Visual Basic が正しくコーディングされたディスポーザブル パターンを実装するために追加したコード。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(disposing As Boolean) に記述します。
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
