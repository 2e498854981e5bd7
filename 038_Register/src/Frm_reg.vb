' Runs a checkout register screen. Each 15-character code typed or scanned into txtBarCode is
' looked up in m_syohin and added to fps_list as one row with quantity 1. Entries starting with
' "*" or "/" overwrite the quantity or unit price of the active row instead, and each change
' recomputes the row amount and the grand total. The subtotal key copies all rows into a
' Reg_Header and hands it to Frm_total, and the list is cleared only when that dialog returns OK.
' Session state lives in shared globals (gblnEnd, gblnTounyuuSumi, gintRegNo, gclsLCD), which
' SetValue resets before use.
Imports cmn.cmnModule
Imports cmn.modMSSSql
Imports GrapeCity.Win.PlusPak


''' <summary>
''' Host plugin form; the shared settings object ClsGloval goes in through the constructor or
''' SetValue and comes back out through GetValue.
''' </summary>
Public Class Frm_reg
    Implements cls.If_plugin

    Private mblnFirst As Boolean

    ''' <summary>
    ''' The settings object stored here supplies the company code used in product lookups and the
    ''' serial port number used for the LCD.
    ''' </summary>
    Public Sub New(ByVal c As Cls_GlovalValiable)
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        Call InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します。

        ClsGloval = c
    End Sub
    ''' <summary>
    ''' 合計金額を計算
    ''' </summary>
    Private Sub msubCalcTotal()
        ' Reset first so an empty list shows "0" and no stale total remains.
        lblGrandTotal.Text = "0"

        If fps_list.RowCount > 0 Then
            ' Amount cells can hold formatted text such as "1,200", so commas are stripped before
            ' parsing. For amounts 100, 250 and "1,200" the sum is 1550, shown as "1,550".
            Dim lint_Total As Long = 0
            Dim lint_Suryo As Long = 0

            For i As Integer = 0 To fps_list.RowCount - 1
                lint_Total = lint_Total + CDbl(fps_list.Cells(i, 4).Value.ToString.Replace(",", ""))
            Next

            lblGrandTotal.Text = lint_Total.ToString("#,##0")
        End If
    End Sub

    ''' <summary>
    ''' 該当行の金額を計算
    ''' </summary>
    Private Sub msubCalcYen(ByVal pintIndex As Integer)
        ' Quantity (column 2) and unit price (column 3) may be formatted strings after "*" or "/"
        ' edits, hence the comma removal; quantity 3 and price "1,200" give 3600, stored
        ' unformatted in column 4.
        Dim lint_Suryo As Long = CLng(fps_list.Cells(pintIndex, 2).Value.ToString.Replace(",", ""))
        Dim lint_Tanka As Long = CLng(fps_list.Cells(pintIndex, 3).Value.ToString.Replace(",", ""))

        fps_list.Cells(pintIndex, 4).Value = lint_Suryo * lint_Tanka
    End Sub

    ''' <summary>
    ''' 画面クリア
    ''' </summary>
    Private Sub msubDispClear()
        ' The slip number is re-read from the database here, so clearing the screen after a
        ' completed sale can show the next number.
        lblDenban.Text = gintRegNo.ToString() & mfstrGetDenban() '伝票番号を表示

        ' Empties the list; the total label is blanked rather than set to "0", and the buttons are
        ' put back into the empty-list state.
        fps_list.RowCount = 0
        lblGrandTotal.Text = ""
        msubSetEnabled(False)
    End Sub

    ''' <summary>
    ''' LCD表示
    ''' </summary>
    Private Sub msubDispLCD(ByVal pintIndex As Integer)

        ' The LCD shows the product name from column 1 on the left and the unit price from column
        ' 3 on the right; a price of "1200" becomes "1,200" in full-width digits after "＠ ". With
        ' the "#,###" format a zero price yields an empty string.
        Dim strCD, strKin As String
        strCD = fps_list.Cells(pintIndex, 1).Value.ToString
        strKin = fps_list.Cells(pintIndex, 3).Value.ToString.Replace(",", "")
        strKin = Convert.ToInt64(strKin).ToString("#,###")

        ' Only the fifth and sixth text slots are filled; every other slot is passed empty with NO
        ' alignment.
        gclsLCD.DispLCD("", clsLCD.EnumAlign.NO, _
                        "", clsLCD.EnumAlign.NO, _
                        "", clsLCD.EnumAlign.NO, _
                        "", clsLCD.EnumAlign.NO, _
                        strCD, clsLCD.EnumAlign.LEFT, _
                        "＠ " & StrConv(strKin, VbStrConv.Wide, 0) & "円", clsLCD.EnumAlign.RIGHT, _
                        "", clsLCD.EnumAlign.NO, _
                        "", clsLCD.EnumAlign.NO, _
                        "", clsLCD.EnumAlign.NO, _
                        "", clsLCD.EnumAlign.NO)
    End Sub


    ''' <summary>
    ''' 　取消•小計ボタンのEnabled設定
    ''' </summary>
    ''' <param name="pblnEnabled"></param>
    ''' <remarks></remarks>
    Private Sub msubSetEnabled(ByVal pblnEnabled As Boolean)

        ' Delete, subtotal and change follow the flag, while cash check takes the opposite, so
        ' cash check is enabled only when this is called with False.
        cmdDelete.Enabled = pblnEnabled
        cmdTotal.Enabled = pblnEnabled
        cmdGenkin.Enabled = Not pblnEnabled

        ' The barcode panel is made visible on every call, which is how callers return from change
        ' mode.
        pnlBarCode.Visible = True
        cmdChange.Enabled = pblnEnabled
    End Sub

    ''' <summary>
    ''' バーコードチェック
    ''' </summary>
    Private Function mfblnCheck(ByRef pstrShohin As String, ByRef pstrShohinName As String, ByRef pstrTanka As String) As Boolean
        ' In change mode the barcode panel is hidden, so the code is read from txt_Syohin;
        ' otherwise it comes from txtBarCode.
        Dim strIN As String = ""

        If pnlBarCode.Visible Then
            strIN = txtBarCode.Text
        Else
            strIN = txt_Syohin.Text
        End If

        lblmess.Text = ""
        ' A valid entry is exactly 15 characters: the first 10 are the product code and the last 5
        ' are the unit price. For example, "123456789000350" gives code "1234567890" and price
        ' "00350", which is 350.
        If strIN.Length = 15 Then
            pstrShohin = strIN.Substring(0, 10)
            pstrTanka = strIN.Substring(10, 5)

            '値段チェック
            If IsNumeric(pstrTanka) Then
            Else
                lblmess.Text = "入力文字列が正しくありません。"
                Return False
            End If

            Dim strSql As String = ""
            Dim blnExit As Boolean = False
            Dim dsData As New DataSet

            ' "+" is removed from the code, and single quotes are doubled in both values before
            ' they are concatenated into the query text.
            strSql = "SELECT syohin_name FROM m_syohin Where syohin_cd = '" & pstrShohin.Replace("+", "").Replace("'", "''") & "'" & _
                     " And company_cd = '" & ClsGloval.gs_company.Replace("'", "''") & "'"

            ' If the query call fails, this method returns False without setting a message of its
            ' own. Only the first matching row's name is used.
            If MySqlSelect(strSql, dsData, True) Then
                For Each cRow As DataRow In dsData.Tables(0).Rows
                    pstrShohinName = CType(cRow("syohin_name").ToString, String)
                    blnExit = True
                    Exit For

                Next

                If blnExit = False Then
                    lblmess.Text = "商品コードが正しくありません"
                    Return False
                End If
            Else
                Return False
            End If

        Else
            lblmess.Text = "入力桁数は15桁で指定してください。"
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Accepts "*" or "/" followed by a number, as in "*12", and returns "12" with commas removed.
    ''' Any other first character, or input shorter than 2 characters, returns False and leaves
    ''' pstrSuryo untouched.
    ''' </summary>
    Private Function mfblnSuryoCheck(ByVal pstrIN As String, ByRef pstrSuryo As String) As Boolean
        Dim blnExit As Boolean = False

        If pstrIN.Length >= 2 Then
            Dim DATE1 As String = ""

            If pstrIN(0) = "*" Or pstrIN(0) = "/" Then
                DATE1 = pstrIN.Substring(1, pstrIN.Length - 1)
            End If

            If DATE1 <> "" And IsNumeric(DATE1) Then
                pstrSuryo = DATE1.Replace(",", "")
                blnExit = True
            End If


        End If

        Return blnExit
    End Function
    ''' <summary>
    ''' 伝票番号を取得
    ''' </summary>
    Private Function mfintGetDenbanDB() As Long
        ' Keeps one counter row per sale date (formatted "yyyy/MM/dd") and terminal. A stored
        ' value of 41 returns 42, and this method never writes the incremented value back.
        Dim strsql As String = "Select denno From m_ctrl_denno_regi "
        Dim dsData As New DataSet
        Dim blnExit As Boolean = False
        Dim iintDenban As Integer

        strsql = strsql & " Where uriage_dt = '" & Now.ToString("yyyy/MM/dd") & "'" & _
                          " And terminal_no =  " & gintRegNo.ToString

        If MySqlSelect(strsql, dsData, True) Then

            For Each cRow As DataRow In dsData.Tables(0).Rows
                iintDenban = Convert.ToInt64(cRow("denno")) + 1
                blnExit = True
            Next

            ' When no row exists for today, a row holding 0 is inserted and 1 is returned. The
            ' insert result is ignored, and if the first query fails the method returns 0.
            If blnExit = False Then

                iintDenban = 1

                strsql = "Insert Into m_ctrl_denno_regi(uriage_dt,terminal_no,denno)"

                strsql = strsql & " Values ('" & Now.ToString("yyyy/MM/dd") & "'," & gintRegNo.ToString & ",0)"

                If MySqlSelect(strsql, dsData, True) Then
                End If
            End If

        End If

        Return iintDenban

    End Function

    ''' <summary>
    ''' 伝票番号を取得
    ''' </summary>
    Private Function mfstrGetDenban() As String
        Dim SDENBAN As String = ""

        ' Zero-pads the number to four digits, so 42 becomes the prefix followed by "0042"; values
        ' above 9999 simply get more digits.
        Return SDENBAN & gstrDenban_Prefix & Format(mfintGetDenbanDB(), "0000")
    End Function

    Private Sub Frm_reg_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Opens the cash-in dialog modally on every activation for as long as both flags stay
        ' False; this class sets gblnEnd to True only while closing.
        If gblnEnd = False AndAlso gblnTounyuuSumi = False Then
            Dim Frm As New Frm_tounyu()

            Call Frm.ShowDialog()

            Frm.Dispose()
        End If

        If mblnFirst Then
            mblnFirst = False
        End If

    End Sub
    Private Sub Frm_reg_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The LCD is closed only when it was opened in Load under the same flag.
        If gblnDisp Then
            gclsLCD.Close()
        End If

    End Sub
    Private Sub Frm_reg_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' gblnEnd is set before the cash check dialog opens, so that when this form regains focus
        ' Activated does not show the cash-in dialog again.
        gblnEnd = True

        ' The cash check dialog is always shown on close, whatever the Enabled state of its
        ' button.
        Call Me.cmdGenkin_Click(Nothing, Nothing)

    End Sub
    Private Sub Frm_reg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Function keys run their button handlers only while the button is enabled (F9 only while
        ' the change panel is visible), so the keyboard follows the same rules as the mouse. F12
        ' always asks to end.
        Select Case e.KeyCode
            Case Keys.F1
                If cmdChange.Enabled Then
                    Call cmdChange_Click(Nothing, Nothing)
                End If
            Case Keys.F3
                If cmdDelete.Enabled Then
                    Call cmdDelete_Click(Nothing, Nothing)
                End If
            Case Keys.F8
                If cmdGenkin.Enabled Then
                    Call cmdGenkin_Click(Nothing, Nothing)
                End If
            Case Keys.F9
                If pnlChange.Visible Then
                    Call Button1_Click(Nothing, Nothing)
                End If

            Case Keys.F10
                If cmdTotal.Enabled Then
                    Call cmdTotal_Click(Nothing, Nothing)
                End If
            Case Keys.F12
                Call cmdEnd_Click(Nothing, Nothing)
            Case Keys.Down

                '一覧選択行下移動
                If fps_list.ActiveRowIndex >= 0 Then
                    ' Moving past the last row can raise an exception, which is discarded, so the
                    ' key then has no further effect.
                    Try
                        fps_list.ActiveRowIndex = fps_list.ActiveRowIndex + 1
                        FpSpread1.ShowRow(0, fps_list.ActiveRowIndex, FarPoint.Win.Spread.VerticalPosition.Nearest)
                        fps_list.AddSelection(fps_list.ActiveRowIndex, 0, 1, fps_list.ColumnCount)
                    Catch ex As Exception
                    End Try
                End If

            Case Keys.Up

                '一覧選択行上移動
                If fps_list.RowCount > 0 Then
                    Try
                        fps_list.ActiveRowIndex = fps_list.ActiveRowIndex - 1
                        FpSpread1.ShowRow(0, fps_list.ActiveRowIndex, FarPoint.Win.Spread.VerticalPosition.Nearest)
                        fps_list.AddSelection(fps_list.ActiveRowIndex, 0, 1, fps_list.ColumnCount)
                    Catch ex As Exception

                    End Try
                End If

        End Select

    End Sub


    Private Sub Frm_reg_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim s As String
        ' Enter moves focus to the next tab-stop control, including nested ones, and wraps around.
        ' A text box that receives focus has all its text selected, so the next input replaces it.
        If e.KeyChar = ChrW(Keys.Enter) Then
            '非表示項目等を除いて次のコントロールを選択
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            s = Me.ActiveControl.ToString.ToLower
            If TypeOf Me.ActiveControl Is TextBox Then
                'フォーカス取得時に全選択状態にする
                CType(Me.ActiveControl, TextBox).SelectAll()
            End If
        End If
    End Sub
    Private Sub Frm_reg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Today's year, month and day are shown in separate labels.
        lblYY.Text = Format(Now, "yyyy")
        lblMM.Text = Format(Now, "MM")
        lblDD.Text = Format(Now, "dd")
        lblDenban.Text = gintRegNo.ToString() & mfstrGetDenban() '伝票番号を表示

        ' The LCD is opened on the serial port number taken from the settings object, converted to
        ' Short.
        If gblnDisp Then
            gclsLCD = New clsLCD()
            gclsLCD.Open(CShort(ClsGloval.gs_portno), SerialPort1)
        End If
        Me.Focus()

        ' msubDispClear reads the slip number again and sets the initial button state.
        Call msubDispClear()

        txtBarCode.Select()
        txtBarCode.Focus()

    End Sub

    ''' <summary>
    ''' 小計ボタン押下
    ''' </summary>
    Private Sub cmdTotal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTotal.Click
        ' Nothing happens on an empty list. The total is parsed from the label, which has been
        ' recomputed every time a row was added, changed or removed.
        If fps_list.RowCount > 0 Then
            Dim Frm As New Frm_total()
            Dim Reg_Header As Global_val.Reg_Header
            Reg_Header.DENNO = lblDenban.Text
            Reg_Header.TOTAL = Convert.ToInt64(lblGrandTotal.Text.Replace(",", ""))
            Reg_Header.LINE_SU = fps_list.RowCount
            Dim lintLineSU As Integer = Reg_Header.LINE_SU - 1
            ' The array gets one element per grid row, with upper bound RowCount - 1.
            ReDim Reg_Header.REG_DETAIL(lintLineSU)


            For i As Integer = 0 To lintLineSU
                Reg_Header.REG_DETAIL(i).SYOCD = (BlankCheckValue(fps_list.Cells(i, 0).Value, TypeS.Str)).ToString.Replace("+", "")

                Reg_Header.REG_DETAIL(i).SYONAME = fps_list.Cells(i, 1).Value
                Reg_Header.REG_DETAIL(i).SU = Convert.ToInt64(fps_list.Cells(i, 2).Value.ToString.Replace(",", ""))
                Reg_Header.REG_DETAIL(i).TANKA = Convert.ToInt64(fps_list.Cells(i, 3).Value.ToString.Replace(",", ""))
                Reg_Header.REG_DETAIL(i).KINGAKU = Convert.ToInt64(fps_list.Cells(i, 4).Value.ToString.Replace(",", ""))
                ' Every detail row is given RegInsertKbn "1".
                Reg_Header.REG_DETAIL(i).RegInsertKbn = "1"
            Next

            ' The header reaches Frm_total through its Tag property.
            Frm.Tag = Reg_Header
            ' The list is cleared, and a fresh slip number fetched, only when the subtotal dialog
            ' returns OK; otherwise the sale stays on screen.
            If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                Call msubDispClear()
                txtBarCode.Focus()
            End If

            Frm.Dispose()

            txtBarCode.Focus()

        End If
    End Sub


    ''' <summary>
    '''  一覧の削除ボタン
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click

        If fps_list.RowCount > 0 Then

            ' Removes the active row and then recomputes the total. When the last row is removed,
            ' the buttons switch back to the empty-list state.
            fps_list.RemoveRows(fps_list.ActiveRowIndex, 1)

            msubCalcTotal()

            msubSetEnabled(fps_list.RowCount > 0)

        End If

        txtBarCode.Focus()

    End Sub

    ''' <summary>
    ''' 変更ボタン押下
    ''' </summary>
    Private Sub cmdChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChange.Click

        ' Enters change mode, in which the next code typed into txt_Syohin replaces the product on
        ' the active row.
        If fps_list.RowCount > 0 Then
            '合計を計算
            msubCalcTotal()
            '処理モードに応じて入力項目を設定
            msubSetEnabled(False)
            ' This must come after msubSetEnabled, which forces the barcode panel visible.
            pnlBarCode.Visible = False
            pnlChange.Visible = True
            txt_Syohin.Text = ""
            txt_Syohin.Focus()

            ' msubSetEnabled(False) has just enabled cash check, so it is disabled again here.
            cmdGenkin.Enabled = False
        End If
        txt_Syohin.Focus()
    End Sub

    ''' <summary>
    ''' 現金照合
    ''' </summary>
    Private Sub cmdGenkin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGenkin.Click
        ' Shows the cash check dialog modally and returns focus to the barcode box afterwards.
        Dim Frm As New Frm_syogo()

        Frm.ShowDialog()

        Frm.Dispose()

        txtBarCode.Focus()

    End Sub

    ''' <summary>
    ''' 終了ボタン押下
    ''' </summary>
    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click
        '確認メッセージ
        If MessageBox.Show("レジ処理を終了しますか", _
                           "確認", _
                           MessageBoxButtons.YesNo, _
                           MessageBoxIcon.Question, _
                           MessageBoxDefaultButton.Button2 _
                           ) = Windows.Forms.DialogResult.Yes Then

            ' Closing raises FormClosing, which then shows the cash check dialog.
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' Returns the settings object this form is currently using.
    ''' </summary>
    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ' Resets per-session globals so each start begins with an empty detail list, zero customer
        ' count, zero cash-in amount and zero sales total, and with the cash-in dialog still
        ' pending.
        ClsGloval = val
        gs_finish = "start"                 '終了時に最初からvalue.gs_finishを更新
        gs_regdetail = New List(Of Reg_detail) '2015/10/5 gs_regdetailをリセットする


        gblnEnd = False
        gblnTounyuuSumi = False
        gintKyakusu = 0         '釣銭精算時客数
        gintTounyugaku = 0      '釣銭精算時現預り金
        gintUriTotal = 0

    End Sub

    ''' <summary>
    ''' 取消ボタン押下
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        '取消モードの場合入力項目と画面を再設定
        msubSetEnabled(fps_list.RowCount > 0)
        pnlChange.Visible = False

        txtBarCode.Text = ""
        txtBarCode.Focus()


    End Sub


    ''' <summary>
    ''' 商品変更時バーコード入力チェック
    ''' </summary>
    Private Sub txt_Syohin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Syohin.KeyPress
        ' Only digits, "-", backspace, "$" and "+" reach the box. Enter is also marked handled
        ' here, so it is not inserted, but it is still processed below.
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And _
            e.KeyChar <> "-" And _
            e.KeyChar <> vbBack And _
            e.KeyChar <> "$" And _
            e.KeyChar <> "+" Then

            e.Handled = True
        End If

        If e.KeyChar = ControlChars.Cr Then   'エンターキー
            Dim Shohin As String = ""
            Dim ShohinName As String = ""
            Dim Tanka As String = ""


            ' If column 10 of the active row holds "1", Enter does nothing and change mode stays
            ' open.
            If fps_list.RowCount > 0 And fps_list.Cells(fps_list.ActiveRowIndex, 10).Value = "1" Then
            Else
                ' "$" is turned into "8" before validation, so "$" can stand for that digit when
                ' typing.
                txt_Syohin.Text = txt_Syohin.Text.Replace("$", "8")
                If fps_list.RowCount > 0 And mfblnCheck(Shohin, ShohinName, Tanka) Then
                    lblmess.Text = ""
                    fps_list.Cells(fps_list.ActiveRowIndex, 1).Value = ShohinName
                    ' The replacement resets the row to quantity 1 with the looked-up price as
                    ' both unit price and amount.
                    fps_list.Cells(fps_list.ActiveRowIndex, 0).Value = txt_Syohin.Text.Substring(0, 10).Replace("+", "")
                    fps_list.Cells(fps_list.ActiveRowIndex, 2).Value = 1
                    fps_list.Cells(fps_list.ActiveRowIndex, 3).Value = Convert.ToInt64(Tanka)
                    fps_list.Cells(fps_list.ActiveRowIndex, 4).Value = Convert.ToInt64(Tanka)

                    '合計を計算
                    msubCalcTotal()

                    '処理モードに応じて入力項目を設定
                    msubSetEnabled(fps_list.RowCount > 0)

                    pnlChange.Visible = False '2016/07/06 追加
                    pnlBarCode.Visible = True
                    txt_Syohin.Text = "" '2016/07/06 追加
                    txtBarCode.Focus()
                    txtBarCode.Text = ""

                Else

                    '処理モードに応じて入力項目を設定
                    msubSetEnabled(fps_list.RowCount > 0)

                    pnlChange.Visible = False '2016/07/06 追加
                    pnlBarCode.Visible = True
                    txt_Syohin.Text = "" '2016/07/06 追加
                    txtBarCode.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub txtBarCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBarCode.KeyPress


        ' The barcode box also accepts "*" (quantity) and "/" (unit price) prefixes.
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And _
            e.KeyChar <> "-" And _
            e.KeyChar <> vbBack And _
            e.KeyChar <> "*" And _
            e.KeyChar <> "/" And _
            e.KeyChar <> "$" And _
            e.KeyChar <> "+" Then

            e.Handled = True
        End If

        If txtBarCode.Text <> "" Then
            ' The length is checked before the key is added, so "*" allows up to 4 digits
            ' (quantity up to 9999) and "/" up to 5 digits (price up to 99999). At "*1234" every
            ' further key except backspace is blocked.
            If txtBarCode.Text(0) = "*" Then
                If txtBarCode.Text.Length = 5 And e.KeyChar <> vbBack Then
                    e.Handled = True
                End If
            ElseIf txtBarCode.Text(0) = "/" Then
                If txtBarCode.Text.Length = 6 And e.KeyChar <> vbBack Then
                    e.Handled = True
                End If
            End If
        End If

        'エンターキー
        If e.KeyChar = ChrW(Keys.Enter) Then
            Dim DATE1 As String = txtBarCode.Text

            ' Enter on an empty box acts as the subtotal key when the list has rows.
            If txtBarCode.Text = "" Then

                If fps_list.RowCount > 0 Then
                    '合計ボタン
                    Call cmdTotal_Click(Nothing, Nothing)
                Else
                    txtBarCode.Focus()
                End If
            Else
                If txtBarCode.Text(0) = "*" Or txtBarCode.Text(0) = "/" Then
                    Dim buf As String = ""
                    If fps_list.RowCount > 0 And mfblnSuryoCheck(txtBarCode.Text, buf) Then
                        If txtBarCode.Text(0) = "*" Then
                            ' Quantity or price is written as formatted text such as "1,200",
                            ' which is why every reader of these cells strips commas.
                            fps_list.Cells(fps_list.ActiveRowIndex, 2).Value = Convert.ToInt64(buf).ToString("#,##0")
                        Else
                            fps_list.Cells(fps_list.ActiveRowIndex, 3).Value = Convert.ToInt64(buf).ToString("#,##0")
                        End If

                        If gblnDisp Then
                            Call msubDispLCD(fps_list.ActiveRowIndex)
                        End If

                        ' The row amount must be recomputed before the grand total, which sums
                        ' column 4.
                        msubCalcYen(fps_list.ActiveRowIndex)
                        Call msubCalcTotal()
                        txtBarCode.Text = ""
                        txtBarCode.Focus()
                    Else
                        txtBarCode.Focus()
                    End If
                Else

                    Dim Shohin As String = ""
                    Dim ShohinName As String = ""
                    Dim Tanka As String = ""

                    txtBarCode.Text = txtBarCode.Text.Replace("$", "8")

                    If mfblnCheck(Shohin, ShohinName, Tanka) Then
                        lblmess.Text = ""
                        ' Appends the row. Column 5 keeps the full scanned text and column 6 the
                        ' row's zero-based position at insertion.
                        fps_list.RowCount = fps_list.RowCount + 1
                        fps_list.Cells(fps_list.RowCount - 1, 5).Value = txtBarCode.Text
                        fps_list.Cells(fps_list.RowCount - 1, 0).Value = txtBarCode.Text.Substring(0, 10).Replace("+", "")
                        fps_list.Cells(fps_list.RowCount - 1, 1).Value = ShohinName
                        fps_list.Cells(fps_list.RowCount - 1, 2).Value = 1
                        fps_list.Cells(fps_list.RowCount - 1, 3).Value = Convert.ToInt64(Tanka)
                        fps_list.Cells(fps_list.RowCount - 1, 4).Value = Convert.ToInt64(Tanka)

                        fps_list.Cells(fps_list.RowCount - 1, 6).Value = fps_list.RowCount - 1

                        ' The new row becomes the active one and is scrolled into view, so later
                        ' "*" and "/" entries apply to it.
                        fps_list.ActiveRowIndex = fps_list.RowCount - 1
                        FpSpread1.ShowRow(0, fps_list.RowCount - 1, FarPoint.Win.Spread.VerticalPosition.Nearest)
                        fps_list.AddSelection(fps_list.ActiveRowIndex, 0, 1, fps_list.ColumnCount)

                        If gblnDisp Then
                            Call msubDispLCD(fps_list.RowCount - 1)
                        End If

                        '合計を計算
                        Call msubCalcTotal()

                        '処理モードに応じて入力項目を設定
                        msubSetEnabled(True)

                        txtBarCode.Focus()
                        txtBarCode.Text = ""
                    Else
                        txtBarCode.Focus()
                    End If
                End If
            End If
        End If

    End Sub


End Class
