' Extends the standard TextBox so that a chosen input type controls the IME mode, the permitted
' characters and a display format. On entry the text has its format removed and is saved, and
' Escape puts that saved text back. On leaving, disallowed characters are removed and the format
' is applied again, with MaxLength passed along. The AvailableType setter drives everything else:
' it loads the permitted characters and, in the designer only, resets format, IME mode, alignment
' and user-defined characters for that type. The fields _Perm, _Format and _OldText are shared by
' these handlers, so the entry work must run before Escape or Leave for their values to match the
' current edit.
Option Strict On
Option Explicit On


Imports System.Windows.Forms

Public Class ExTextBox
    Inherits System.Windows.Forms.TextBox
    ''' <summary>
    ''' Same byte values as the enum in Cls_Cmn, cast by value to Mod_Cmn.EnumAvailableType before
    ''' each shared call. The handlers below match members as single values with Select Case, so
    ''' HalfChar (96) is its own case even though it equals HalfKana plus HalfRoma (32 + 64).
    ''' </summary>
    Public Enum EnumAvailableType As Byte
        ''' <summary>利用可能扱いとされる文字列を定義しません</summary>
        None = 0
        ''' <summary>利用可能扱いとされる文字列を定義します</summary>
        UserDefine = 255
        ''' <summary>数字のみ</summary>
        Number = CByte(1)
        ''' <summary>符号なし数字</summary>
        UInt = CByte(2)
        ''' <summary>符号付き数字</summary>
        Int = CByte(4)
        ''' <summary>符号なし数字、コンマ、ピリオド</summary>
        UValue = CByte(8)
        ''' <summary>符号付き数字、コンマ、ピリオド</summary>
        Value = CByte(16)
        ''' <summary>半角仮名のみ</summary>
        HalfKana = CByte(32)
        ''' <summary>半角ローマ字のみ</summary>
        HalfRoma = CByte(64)
        ''' <summary>半角文字全部</summary>
        HalfChar = CByte(96)
        ''' <summary>全角文字全部</summary>
        FullChar = CByte(128)
        ''' <summary>日付書式(yyyy/mm/dd)</summary>
        [Date] = CByte(160)
    End Enum
    ''' <summary>
    ''' Raised every time the Format setter is assigned, even when the value is unchanged, including
    ''' the designer defaults written by SetDefaultSetting.
    ''' </summary>
    Public Event FormatChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' Raised from Validating only when the form's active control is another control; handlers
    ''' receive the same CancelEventArgs, so setting Cancel there cancels the underlying validation.
    ''' </summary>
    Public Event Validate(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

    ''' <summary>
    ''' True once a click after entering has already selected all text; OnLeave clears it, so the
    ''' next entry again gets one select-all click.
    ''' </summary>
    Private ib_focus As Boolean = False

    '===============================================================
    '各種変数
    '===============================================================
    Private _AvailableType As EnumAvailableType
    Private _Format As String
    ''' <summary>
    ''' Text as it was on entry, after the format was removed; Escape restores it.
    ''' </summary>
    Private _OldText As String
    ''' <summary>
    ''' Characters allowed to remain when filtering on leave and on key press; it is filled from
    ''' GetPermString when AvailableType is set, or from PermDefine under UserDefine.
    ''' </summary>
    Private _Perm As String
    Private _PermDefine As String

    Public Sub New()
        MyBase.New()

        '===============================================================
        '標準処理
        '===============================================================
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' MyBase.OnEnter raises Enter, so ExTextBox_Enter has already removed the format and stored
    ''' OldText before this method continues. The read-only check below therefore skips only the
    ''' highlight and the selection.
    ''' </summary>
    Protected Overrides Sub OnEnter(ByVal e As System.EventArgs)
        '===============================================================
        '[MS] 標準処理
        '当該コントロールにフォーカスが移った際に発生
        '===============================================================
        MyBase.OnEnter(e)

        '===============================================================
        '================================================
        '参照モードの場合処理を抜ける
        '================================================
        If Me.ReadOnly Then Return

        '===============================================================
        '================================================
        '選択コントロールの背景色を黄色にする
        '================================================
        ' Yellow（黄色）RGB(255, 255, 128)
        Me.BackColor = System.Drawing.Color.FromArgb(CByte(255), CByte(255), CByte(128))

        '===============================================================
        '================================================
        '選択コントロールの全選択
        '================================================
        Me.SelectAll()
    End Sub

    ''' <summary>
    ''' MyBase.OnLeave raises Leave, so ExTextBox_Leave filters and reformats the text before the
    ''' back colour is restored here.
    ''' </summary>
    Protected Overrides Sub OnLeave(ByVal e As System.EventArgs)
        '===============================================================
        '[MS] 標準処理
        '当該コントロールからフォーカスが離れた際に発生
        '===============================================================
        MyBase.OnLeave(e)

        '===============================================================
        '================================================
        '選択コントロールの背景色を元に戻す
        '================================================
        If Me._OriginalBackColor = Color.White Then
            '================================================
            '通常の場合
            '================================================
            Me.ResetBackColor()
        Else
            '================================================
            '再ロード時
            '================================================
            Me.BackColor = Me._OriginalBackColor
        End If

        ib_focus = False
    End Sub

    Protected Overrides Sub OnClick(ByVal e As System.EventArgs)
        '===============================================================
        '[MS] 標準処理
        '当該コントロールがマウスでクリックされた際に発生
        '===============================================================
        MyBase.OnClick(e)

        '================================================
        'クリック中のフォーカス確認
        '================================================
        If Not (ib_focus) Then
            ' The first click after entering selects everything again. Later clicks place the
            ' caret normally until the control is left.
            Me.SelectAll()
            ib_focus = True
        End If
    End Sub

    ''' <summary>
    ''' The IME mode is chosen by type on each entry, so a change of AvailableType at run time takes
    ''' effect at the next focus. UserDefine uses NoControl and leaves the IME alone.
    ''' </summary>
    Private Sub ExTextBox_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Enter
        Select Case Me.AvailableType
            Case EnumAvailableType.None
                Me.ImeMode = Me.ImeMode
            Case EnumAvailableType.Number
                Me.ImeMode = System.Windows.Forms.ImeMode.Disable
            Case EnumAvailableType.UInt
                Me.ImeMode = System.Windows.Forms.ImeMode.Disable
            Case EnumAvailableType.Int
                Me.ImeMode = System.Windows.Forms.ImeMode.Disable
            Case EnumAvailableType.UValue
                Me.ImeMode = System.Windows.Forms.ImeMode.Disable
            Case EnumAvailableType.Value
                Me.ImeMode = System.Windows.Forms.ImeMode.Disable
            Case EnumAvailableType.HalfKana
                Me.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
            Case EnumAvailableType.HalfRoma
                Me.ImeMode = System.Windows.Forms.ImeMode.Disable
            Case EnumAvailableType.HalfChar
                Me.ImeMode = System.Windows.Forms.ImeMode.Off
            Case EnumAvailableType.FullChar
                Me.ImeMode = System.Windows.Forms.ImeMode.Hiragana
            Case EnumAvailableType.Date
                Me.ImeMode = System.Windows.Forms.ImeMode.Disable
            Case EnumAvailableType.UserDefine
                Me.ImeMode = System.Windows.Forms.ImeMode.NoControl
        End Select

        '===============================================================
        'フォーマットを解除して、値をスタックし全タイプ全選択
        '===============================================================
        Me.Text = GetReleaseFormatText(Me.Text, Me.Format, CType(Me.AvailableType, Mod_Cmn.EnumAvailableType))
        ' OldText is taken after the format is removed, so Escape restores the editable form
        ' rather than the formatted display.
        Me.OldText = Me.Text
        Me.SelectAll()
    End Sub

    Private Sub ExTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        '===============================================================
        'esc入力時にフォーカスを得た時に保存した文字列に戻す
        '===============================================================
        If e.KeyCode = Keys.Escape Then
            ' Escape does not move focus. The restored text is filtered and formatted again when
            ' the control is left.
            Me.Text = Me.OldText
            Me.SelectAll()
        End If
    End Sub

    Private Sub ExTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        '===============================================================
        '入力許可されていない文字を削除し、フォーマットを設定する
        '===============================================================
        Me.Text = GetDeleteNotPermString(Me.Text, Me.Perm, CType(Me.AvailableType, Mod_Cmn.EnumAvailableType))
        ' Filtering runs first so the format routine only sees permitted characters. MaxLength is
        ' passed on to the format routine as well.
        Me.Text = GetRestoreFormatText(Me.Text, Me.Format, CType(Me.AvailableType, Mod_Cmn.EnumAvailableType), Me.MaxLength)
    End Sub

    Private Sub ExTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Validating
        ' Comparing the form's active control with Me raises Validate only when the active control
        ' is some other control.
        Dim nControl As Control = Me.FindForm.ActiveControl
        If Not (Me Is nControl) Then
            RaiseEvent Validate(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Backspace (code 8) always passes. Any other key is cancelled when filtering that single
    ''' character against Perm leaves an empty string.
    ''' </summary>
    Private Sub ExTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        '===============================================================
        '入力許可されていない文字の入力を取り消す
        '===============================================================
        Select Case Asc(e.KeyChar)
            Case System.Windows.Forms.Keys.Back
            Case Else
                If GetDeleteNotPermString(CStr(e.KeyChar), Me.Perm, CType(Me.AvailableType, Mod_Cmn.EnumAvailableType)) = "" Then
                    e.Handled = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Runs only when the control is sited and the site is in design mode. At run time, changing
    ''' AvailableType updates the permitted characters but leaves format, IME mode and alignment as
    ''' they were.
    ''' </summary>
    Private Sub SetDefaultSetting()
        '===============================================================
        'AvailableTypeによってImeModeの状態と初期書式を設定し、入力許可文字をセット
        '===============================================================
        If Not (Me.Site Is Nothing) AndAlso (Me.Site.DesignMode = True) Then
            ' Number, UInt, Int, UValue, Value, HalfKana, HalfRoma and Date keep the Perm just
            ' loaded from GetPermString. None, HalfChar, FullChar and UserDefine clear it.
            Select Case Me.AvailableType
                Case EnumAvailableType.None
                    Me.Format = ""
                    Me.ImeMode = System.Windows.Forms.ImeMode.NoControl
                    Me.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
                    Me.Perm = ""
                    Me.PermDefine = ""
                Case EnumAvailableType.Number
                    ' A Number format is one zero per allowed character, e.g. MaxLength 6 gives
                    ' 000000. Above 20, the existing Format is kept.
                    If Me.MaxLength <= 20 Then
                        Me.Format = CStr(New String("0"c, (Me.MaxLength)))
                    End If
                    Me.ImeMode = System.Windows.Forms.ImeMode.Disable
                    Me.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
                    Me.PermDefine = ""
                Case EnumAvailableType.UInt
                    Me.Format = "#,##0"
                    Me.ImeMode = System.Windows.Forms.ImeMode.Disable
                    Me.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
                    Me.PermDefine = ""
                Case EnumAvailableType.Int
                    Me.Format = "#,##0"
                    Me.ImeMode = System.Windows.Forms.ImeMode.Disable
                    Me.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
                    Me.PermDefine = ""
                Case EnumAvailableType.UValue
                    Me.Format = "#,##0.00"
                    Me.ImeMode = System.Windows.Forms.ImeMode.Disable
                    Me.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
                    Me.PermDefine = ""
                Case EnumAvailableType.Value
                    Me.Format = "#,##0.00"
                    Me.ImeMode = System.Windows.Forms.ImeMode.Disable
                    Me.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
                    Me.PermDefine = ""
                Case EnumAvailableType.HalfKana
                    Me.Format = ""
                    Me.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
                    Me.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
                    Me.PermDefine = ""
                Case EnumAvailableType.HalfRoma
                    Me.Format = ""
                    Me.ImeMode = System.Windows.Forms.ImeMode.Disable
                    Me.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
                    Me.PermDefine = ""
                Case EnumAvailableType.HalfChar
                    Me.Format = ""
                    Me.ImeMode = System.Windows.Forms.ImeMode.Off
                    Me.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
                    Me.Perm = ""
                    Me.PermDefine = ""
                Case EnumAvailableType.FullChar
                    Me.Format = ""
                    Me.ImeMode = System.Windows.Forms.ImeMode.Hiragana
                    Me.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
                    Me.Perm = ""
                    Me.PermDefine = ""
                Case EnumAvailableType.Date
                    Me.Format = "yyyy/MM/dd"
                    Me.ImeMode = System.Windows.Forms.ImeMode.Disable
                    Me.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
                    Me.PermDefine = ""
                ' Choosing UserDefine clears both PermDefine and Perm, so the custom character
                ' list has to be entered after the type is chosen.
                Case EnumAvailableType.UserDefine
                    Me.Format = ""
                    Me.ImeMode = System.Windows.Forms.ImeMode.NoControl
                    Me.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
                    Me.Perm = ""
                    Me.PermDefine = ""
            End Select
        End If
    End Sub

#Region "Public PropertyItem"
    <System.ComponentModel.Category("追加定義プロパティ"), _
    System.ComponentModel.DefaultValue(GetType(EnumAvailableType), "None"), _
    System.ComponentModel.RefreshProperties(System.ComponentModel.RefreshProperties.All), _
    System.ComponentModel.ParenthesizePropertyName(True), _
    System.ComponentModel.Description("コントロールに利用可能な入力タイプを設定します。")> _
    Public Property AvailableType() As EnumAvailableType
        Get
            Return (Me._AvailableType)
        End Get
        Set(ByVal nValue As EnumAvailableType)
            Me._AvailableType = nValue
            '===============================================================
            '初期入力許可文字設定
            '===============================================================
            Me._Perm = GetPermString(CType(nValue, Mod_Cmn.EnumAvailableType))
            ' Order matters here. _Perm is loaded first so that SetDefaultSetting can clear it for
            ' types without a filter, and any PermDefine value assigned before this setter is
            ' overwritten in _Perm.
            Me.SetDefaultSetting()
        End Set
    End Property
    <System.ComponentModel.Category("追加定義プロパティ"), _
    System.ComponentModel.DefaultValue(""), _
    System.ComponentModel.ParenthesizePropertyName(True), _
    System.ComponentModel.Description("コントロールがフォーカスを失った際の再フォーマットの書式です。")> _
    Public Property Format() As String
        Get
            Return (Me._Format)
        End Get
        Set(ByVal nValue As String)
            Me._Format = nValue
            RaiseEvent FormatChanged(Me, New EventArgs())
        End Set
    End Property
    Private Property OldText() As String
        Get
            Return (Me._OldText)
        End Get
        Set(ByVal nValue As String)
            Me._OldText = nValue
        End Set
    End Property
    Private Property Perm() As String
        Get
            Return (Me._Perm)
        End Get
        Set(ByVal nValue As String)
            Me._Perm = nValue
        End Set
    End Property
    <System.ComponentModel.Category("追加定義プロパティ"), _
    System.ComponentModel.DefaultValue(""), _
    System.ComponentModel.ParenthesizePropertyName(True), _
    System.ComponentModel.Description("ユーザ定義の入力許可文字です。編集するには、TypeプロパティをUserDefineにする必要があります")> _
    Public Property PermDefine() As String
        Get
            Return (Me._PermDefine)
        End Get
        Set(ByVal nValue As String)
            ' An empty value always clears the stored list. A non-empty value is accepted only
            ' while AvailableType is UserDefine and is otherwise ignored, so it cannot change
            ' filtering for other types.
            If StrComp(nValue, "") = 0 Then
                Me._PermDefine = ""
            End If
            '===============================================================
            '選択状態がユーザー定義文字の場合、入力許可文字を設定
            '===============================================================
            If Me.AvailableType = EnumAvailableType.UserDefine Then
                Me._PermDefine = nValue
                ' Copying into _Perm makes the filter used by Leave and KeyPress change at once.
                Me._Perm = nValue
            End If
        End Set
    End Property
#End Region

#Region "Except PropertyItem"
    ''' <summary>
    ''' Passes straight through to the base Text and adds the empty DefaultValue attribute for the
    ''' designer.
    ''' </summary>
    <System.ComponentModel.DefaultValue("")> _
    Public Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal value As String)
            MyBase.Text = value
        End Set
     End Property
    ''' <summary>
    ''' Returns the display text with the current Format removed, using the same routine that runs
    ''' on entry.
    ''' </summary>
    Public Property GetNonFormatText() As String
        Get
            '===============================================================
            'フォーマットされていない文字列を送る
            '===============================================================
            Return (ExTextBoxs.GetReleaseFormatText(Me.Text, Me.Format, CType(Me.AvailableType, Mod_Cmn.EnumAvailableType)))
        End Get
        Set(Value As String)

        End Set
    End Property
#End Region

    Private _OriginalText As String
    ''' <summary>
    ''' White marks the absence of a custom colour. OnLeave calls ResetBackColor when this is White
    ''' and assigns this colour otherwise.
    ''' </summary>
    Private _OriginalBackColor As System.Drawing.Color = System.Drawing.Color.White
    Public Property OriginalText() As String
        Get
            Return Me._OriginalText
        End Get
        Set(ByVal Value As String)
            Me._OriginalText = Value
        End Set
    End Property
    ''' <summary>
    ''' Set this when the intended background is not the default; otherwise leaving the control
    ''' after the yellow highlight resets it to the standard colour.
    ''' </summary>
    Public Property OriginalBackColor() As System.Drawing.Color
        Get
            Return Me._OriginalBackColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Me._OriginalBackColor = value
        End Set
    End Property
End Class
