Imports System.IO
Imports System.Net
Imports System.Net.Sockets

' Shared helpers of every part: blank checks, the settings file takuhai.ini, timed messages, colours.
Public Module cmnModule

    ' The kinds of BlankCheckValue, under every name the parts write them: a string kind gives "" for a
    ' blank value, a numeric kind 0. The literals 0 (string), 2 and 3 (numeric) are accepted as well.
    Public Enum TypeSKind
        ' string kinds: "" when blank (StrS too: kihon's category grid needs "" for a blank cell)
        StrS = 0
        _String = 0
        asString = 0
        [Char] = 0
        Character = 0
        chr = 0
        ConStr = 0
        CType_Str = 0
        DbString = 0
        EnmString = 0
        ForH = 0
        GetString = 0
        gs_string = 0
        HenF = 0
        isString = 0
        KeyS = 0
        Lbl = 0
        LengthZro = 0
        none = 0
        [Null] = 0
        NullToBlank = 0
        nullToString = 0
        NvChar = 0
        PostCode_JP = 0
        q = 0
        ReturnString = 0
        S = 0
        S_Char = 0
        S_String = 0
        SHO = 0
        Sstring = 0
        Str = 0
        str_type = 0
        [String] = 0
        string_ = 0
        string_t = 0
        String_type = 0
        Strings = 0
        StringType = 0
        strTyp = 0
        strType = 0
        t_String = 0
        [Text] = 0
        toStg = 0
        ToString = 0
        TS_String = 0
        TStr = 0
        ty_String = 0
        Type0 = 0
        Type1 = 0
        type_s = 0
        TYPE_STRING = 0
        TypeDate = 0
        TypeIsString = 0
        TypeS = 0
        typeStr = 0
        TypeString = 0
        typString = 0
        VarChar = 0
        vs_string = 0
        WithBlank = 0
        ZEN = 0
        zero = 0
        ZeroNo_ = 0
        ブランク = 0
        中身半角文字列 = 0
        入力チェックしない = 0
        戻 = 0
        文字列 = 0
        Ｔ = 0
        ' numeric kinds: 0 when blank
        asNumeric = 2
        T = 2
        BigInt = 2
        BitInt = 2
        BLank0_ = 2
        cDcml = 2
        curTyp = 2
        D = 2
        Dec = 2
        DECE = 2
        [Decimal] = 2
        decimal_3 = 2
        DecimalType = 2
        def = 2
        EnmNumber = 2
        ForD = 2
        gs_long = 2
        I = 2
        int = 2
        int_type = 2
        [Integer] = 2
        intTyp = 2
        LNG = 2
        lngType = 2
        [Long] = 2
        LongNumber = 2
        More = 2
        n = 2
        No_type = 2
        Num = 2
        Numb = 2
        Number = 2
        numbertype = 2
        Numeric = 2
        NumString = 2
        Paln = 2
        Patam = 2
        ProductNo = 2
        ReturnDecimal_Zero = 2
        S_Currency = 2
        S_decimal = 2
        S_Num = 2
        S_number = 2
        Sinteger = 2
        Suu = 2
        TCur = 2
        TInt = 2
        TLng = 2
        TS_Decimal = 2
        typDecimal = 2
        Type3 = 2
        Type4 = 2
        type_d = 2
        type_int = 2
        type_l = 2
        TYPE_NUMERIC_INTEGER = 2
        TypeDec = 2
        TypeDecimal = 2
        TypeI = 2
        TypeInt = 2
        TypeInt64 = 2
        TypeIsNumeric = 2
        TypeL2 = 2
        TypeN = 2
        TypeNone = 2
        TypeNum = 2
        TypeNumber = 2
        TypeNumeric = 2
        vs_decimal = 2
        vs_long = 2
        WithZero = 2
        ブランク_数値02 = 2
        ブランク_数値03 = 2
        金金 = 2
        Ｒ = 2
    End Enum

    ' TypeS stands for the kinds: TypeS.Str, cmnModule.TypeS.Num, and TypeS alone is the string kind.
    Public Const TypeS As TypeSKind = TypeSKind.Str
    Public Const TypeI As TypeSKind = TypeSKind.Num
    Public Const TypeM As TypeSKind = TypeSKind.Num
    Public Const TypeN As TypeSKind = TypeSKind.Num

    ''' <summary>Nothing, DBNull or "" become "" (string kind) or 0 (numeric kind); any other value comes back as it is (as text in the string kind).</summary>
    Public Function BlankCheckValue(ByVal value As Object, Optional ByVal kind As TypeSKind = TypeSKind.Str) As Object
        Dim numeric As Boolean = (kind = 2 OrElse kind = 3)
        If value Is Nothing OrElse IsDBNull(value) OrElse (TypeOf value Is String AndAlso CStr(value) = "") Then
            If numeric Then Return 0
            Return ""
        End If
        If numeric Then Return value
        Return value.ToString
    End Function

    ''' <summary>takuhai.ini beside the program.</summary>
    Public Function IniPath() As String
        Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "takuhai.ini")
    End Function

    ''' <summary>Reads key of section from takuhai.ini into value; a missing key leaves value as the caller seeded it.</summary>
    Public Sub GetIniFile(ByVal section As String, ByVal key As String, ByRef value As String)
        value = IniFile.ReadValue(IniPath(), section, key, value)
    End Sub

    ''' <summary>Writes key of section into takuhai.ini, adding the section or key when missing.</summary>
    Public Sub SetIniFile(ByVal section As String, ByVal key As String, ByVal value As String)
        IniFile.WriteValue(IniPath(), section, key, value)
    End Sub

    ''' <summary>Shows message in a small window for waitTime milliseconds, then closes it.</summary>
    Public Sub sWaitTime(ByVal waitTime As Integer, ByVal message As String)
        Using f As New Form, lbl As New Label
            f.FormBorderStyle = FormBorderStyle.FixedToolWindow
            f.StartPosition = FormStartPosition.CenterScreen
            f.ShowInTaskbar = False
            f.TopMost = True
            f.ControlBox = False
            f.Size = New Size(300, 100)
            lbl.Dock = DockStyle.Fill
            lbl.TextAlign = ContentAlignment.MiddleCenter
            lbl.Text = message
            f.Controls.Add(lbl)
            f.Show()
            f.Refresh()
            Dim until As Date = Now.AddMilliseconds(waitTime)
            Do While Now < until
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            Loop
            f.Close()
        End Using
    End Sub

    ''' <summary>The colours of a selected grid row.</summary>
    Public Sub GetSelectionColor(ByRef backColor As Color, ByRef foreColor As Color)
        backColor = SystemColors.Highlight
        foreColor = SystemColors.HighlightText
    End Sub

    ''' <summary>This machine's first IPv4 address ("" when it has none).</summary>
    Public Function GetIpAddress() As String
        For Each a As IPAddress In Dns.GetHostAddresses(Dns.GetHostName())
            If a.AddressFamily = AddressFamily.InterNetwork AndAlso Not IPAddress.IsLoopback(a) Then Return a.ToString
        Next
        Return ""
    End Function

End Module
