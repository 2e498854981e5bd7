' Part of a customer-entry user control. It shows a priority balloon tip and colour on the
' customer-ID button, offers pop-up menus that fill the prefecture, city, town and postal code
' fields, and owner-draws combo items in per-priority colours. ListPriority and ListPriority_Color
' are parallel lists indexed alike. Menu clicks store codes in SelectedPrefecture, is_city and
' is_town, and picking a higher level clears the lower codes.
Imports cmn.cmnModule

Partial Public Class Uct_cust
    Inherits System.Windows.Forms.UserControl

    Public Delegate Sub ue_parent_queryEventHandler(id As Long)
    Public Delegate Sub SetModFlgEventHandler(flg As Boolean)
    Public Delegate Sub SetKenModFlgEventHandler(flg As Boolean)
    Public Delegate Sub ChangedCustFlgEventHandler()

#Region "ｶｽﾀﾑｲﾍﾞﾝﾄ（BalloonTip関連）"

    'balloonTip表示
    Private Sub ShowBalloonTip(ByVal priority_cd As String, ByVal priority_comment As String)
        If priority_cd <> "" Then
            Dim color As String = ""
            ' IndexOf returns -1 for an unknown code, so the colour stays empty; the Try covers a
            ' ListPriority_Color shorter than ListPriority.
            If ListPriority.IndexOf(priority_cd) >= 0 Then
                Try
                    color = ListPriority_Color(ListPriority.IndexOf(priority_cd))
                Catch ex As Exception
                    color = ""
                End Try
            Else
                color = ""
            End If

            Dim bll As New cmn.cls_balloontip
            Me.GcBalloonTip1.SetBalloonTipInformation(cb_Customer_id, bll.BallontipInfo(ClsGloval.gs_company, priority_cd, priority_comment, color))
            cb_Customer_id.Visible = False
            lbl_Customer_id.Visible = False

            If color <> "" Then
                Try
                    ' FromHtml accepts names such as "Red" or "#FF0000"; a value it can't parse is
                    ' ignored, and the previous back colour stays.
                    cb_Customer_id.BackColor = System.Drawing.ColorTranslator.FromHtml(color)
                Catch ex As Exception
                End Try
            Else
                cb_Customer_id.BackColor = System.Drawing.SystemColors.Control
            End If
            cb_Customer_id.Visible = True
            TipShown = True
        Else
            Me.GcBalloonTip1.SetBalloonTipInformation(cb_Customer_id, "")
            lbl_Customer_id.Visible = True
            cb_Customer_id.Visible = False
            cb_Customer_id.BackColor = System.Drawing.SystemColors.Control
            TipShown = False
        End If
    End Sub

    'Tip表示
    Private Sub cb_Customer_id_Click(sender As Object, e As EventArgs) Handles cb_Customer_id.Click
        Me.GcBalloonTip1.Show(cb_Customer_id, GrapeCity.Win.Components.TipPosition.RightTop)
    End Sub

#End Region


    '****************************************************************************************************
    '***   住所入力サれた住所を補間する                                                             ***
    '****************************************************************************************************

    Private Sub txt_Customer_add2_GotFocus(sender As Object, e As EventArgs) Handles txt_Customer_add2.GotFocus

        ' Offers the city list only when a phone number and prefecture are entered but the postal
        ' code and city are still empty.
        If txt_Customer_tel.Text <> "" And txt_Customer_zip.Text = "" And txt_Customer_add1.Text <> "" And txt_Customer_add2.Text = "" Then
            cm_city.Items.Clear()
            ' The prefecture text must still match the last menu pick; if the user edited it,
            ' PreviousPrefecture differs and no list appears. The first two characters of
            ' m_KenList(0, code) go through CInt to Get_City.
            If SelectedPrefecture <> "" And PreviousPrefecture = txt_Customer_add1.Text Then
                Call Get_City(CInt(Mid(m_KenList(0, SelectedPrefecture), 1, 2)), 1)     '都道府県名
                cm_city.Show(txt_Customer_add2, New Point(0, txt_Customer_add2.Height))   'ハンディコンテキスト（住所リスト）をコントロールの下部に表示
            End If
        End If

    End Sub

    '都道府県リスト、選択用
    Private Sub cm_ken_KeyPress(sender As Object, e As KeyPressEventArgs) Handles PrefectureMenu.KeyPress
        ' Any key press closes the prefecture menu and selects all of the city field's text.
        PrefectureMenu.Hide()
        txt_Customer_add2.SelectAll()
    End Sub
    Private Sub ToolStripken_Click(sender As Object, e As EventArgs)
        ' Menu text is split on single spaces: element 0 is the code and element 2 is the name.
        ' For "13 - Name", the code is "13" and the name is "Name". Text starting with a space
        ' gives an empty code and is ignored.
        If CType(sender, ToolStripMenuItem).Text.Split(" "c)(0) <> "" Then
            SelectedPrefecture = CType(sender, ToolStripMenuItem).Text.Split(" "c)(0)        '都道府県（ｺｰﾄﾞ）
            txt_Customer_add1.Text = CType(sender, ToolStripMenuItem).Text.Split(" "c)(2)        '都道府県（名称）
            ' Remembering the chosen name lets txt_Customer_add2_GotFocus detect whether the field
            ' was edited since.
            PreviousPrefecture = txt_Customer_add1.Text
            txt_Customer_add1.Select(txt_Customer_add1.Text.Length, 0)
            is_city = ""        '市区町村コードクリア
            is_town = ""        '町域コードクリア
        End If
    End Sub

    '市区町村
    Private Sub cm_city_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cm_city.KeyPress
        ' Any key press closes the city menu and selects all of the town field's text.
        cm_city.Hide()
        txt_Customer_add3.SelectAll()
    End Sub
    Private Sub ToolStripcity_Click(sender As Object, e As EventArgs)
        If CType(sender, ToolStripMenuItem).Text.Split(" "c)(0) <> "" Then
            is_city = CType(sender, ToolStripMenuItem).Text.Split(" "c)(0)        '市区町村（ｺｰﾄﾞ）
            txt_Customer_add2.Text = CType(sender, ToolStripMenuItem).Text.Split(" "c)(2)        '市区町村（名称）
            txt_Customer_add2.Select(txt_Customer_add2.Text.Length, 0)
            is_town = ""        '町域コードクリア
        End If

    End Sub


    '町域
    Private Sub cm_town_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cm_town.KeyPress

    End Sub
    '町域名データ
    Private Sub ToolStriptown_Click(sender As Object, e As EventArgs)
        If CType(sender, ToolStripMenuItem).Text.Split(" "c)(0) <> "" Then
            is_town = CType(sender, ToolStripMenuItem).Text.Split(" "c)(0)        '町域名（ｺｰﾄﾞ）
            If is_town <> "" Then
                ' Copies the town name and puts the trimmed m_TownList(0, code) value into the
                ' postal code field; a blank entry leaves that field empty.
                If Trim(m_TownList(0, is_town)) = "" Then
                    txt_Customer_add3.Text = CType(sender, ToolStripMenuItem).Text.Split(" "c)(2)        '町域（名称）
                    txt_Customer_zip.Text = Trim(m_TownList(0, is_town))
                    txt_Customer_add3.Select(txt_Customer_add3.Text.Length, 0)
                Else
                    txt_Customer_add3.Text = CType(sender, ToolStripMenuItem).Text.Split(" "c)(2)        '町域（名称）
                    txt_Customer_zip.Text = Trim(m_TownList(0, is_town))
                    txt_Customer_add3.Select(txt_Customer_add3.Text.Length, 0)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Paints each item in the colour at its index in ListPriority_Color. It falls back to the
    ''' default fore colour when that entry is blank, unreadable or out of range, or when the index
    ''' is -1.
    ''' </summary>
    Private Sub cmb_kamoku_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs)

        e.DrawFocusRectangle()
        e.DrawBackground()

        Dim cmb As ComboBox = CType(sender, ComboBox)

        '表示する文字列を取得
        Dim txt As String
        If e.Index > -1 Then
            txt = cmb.Items(e.Index).ToString()
        Else
            txt = cmb.Text
        End If

        Dim fnt As Font = New Font(cmb.Font.FontFamily, cmb.Font.Size)
        Dim sb As SolidBrush
        Dim tx As Single
        Try
            If e.Index > -1 Then
                If BlankCheckValue(ListPriority_Color(e.Index), TypeS.Str).ToString = "" Then
                    sb = New SolidBrush(e.ForeColor)  '無色の場合，システム標準とする
                Else
                    sb = New SolidBrush(System.Drawing.ColorTranslator.FromHtml(ListPriority_Color(e.Index)))
                End If
            Else
                sb = New SolidBrush(e.ForeColor)  '無色の場合，システム標準とする
            End If
        Catch ex As Exception
            sb = New SolidBrush(e.ForeColor)  '無色の場合，システム標準とする
        End Try
        ' Centres the text vertically: with a 20-pixel row and 14-pixel text, tx is 3.
        tx = (e.Bounds.Height - e.Graphics.MeasureString(txt, fnt).Height) / 2

        '項目の描画
        e.Graphics.DrawString(txt, fnt, sb, e.Bounds.X, e.Bounds.Y + tx)
        ' The font and brush are created for each item, so they are disposed here.
        fnt.Dispose()
        sb.Dispose()

        e.DrawFocusRectangle()

    End Sub

End Class
