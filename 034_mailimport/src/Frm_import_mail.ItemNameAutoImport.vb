' Builds the choices for the import grid's field-mapping column from the header row of a
' tab-delimited file, and handles the form's auto-import settings section. CreateItemName reads
' only the first line of the file named in txt_filepath and turns its headers into combo-box items
' for column 1 of fps_import. Some headers are dropped, and some become combined entries. The
' settings handlers set ibl_modflg whenever a setting changes. Enter moves focus from field to
' field. The footer text is loaded from m_company and saved back to it, and the plugin members
' pass the shared global object to and from the host.
Imports cmn.modMSSSql
Imports cmn.cmnModule
Imports FarPoint.Win
Imports FarPoint.Win.Spread

Imports Microsoft.VisualBasic.FileIO
Imports System.Text

Partial Public Class Frm_import_mail
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

#Region "項目名取得"

    ''' <summary>
    ''' 取り込みファイルの項目名を取得する
    ''' </summary>
    Private Function CreateItemName() As Boolean

        '処理概要：取り込みファイルの１行目を取得する
        Dim FilePaht As String

        ' An empty path returns False before any file is opened, so the column's existing combo
        ' cell type stays as it is.
        If txt_filepath.Text <> "" Then
            FilePaht = txt_filepath.Text
        Else
            Return False
        End If

        Dim ls_cbuf As New List(Of String)
        ' The leading blank entry gives every cell an empty choice. An empty file still returns
        ' True, with this as the only item.
        ls_cbuf.Add("")

        Try
            ' The file is read as code page 932 text, split on tabs only. Whitespace is not
            ' trimmed, so a header with padding falls to Case Else and is listed unchanged.
            Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(FilePaht, System.Text.Encoding.GetEncoding(932))
            MyReader.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.Delimited
            MyReader.Delimiters = New String() {vbTab}
            MyReader.TrimWhiteSpace = False

            'フィールドが区切り文字で区切られている限り反復
            While Not MyReader.EndOfData
                'フィールドを読む

                Dim ai_currentRow As String() = MyReader.ReadFields()

                '1行目の項目名のみ読込
                For Each ai_currentField As String In ai_currentRow

                    ' The empty cases on this and the following lines drop those headers from the
                    ' list. Blank header cells are dropped too.
                    Select Case ai_currentField          '取り込み項目名
                        Case ""
                        Case "order-item-id"
                        Case "payments-date"
                        Case "buyer-email"
                        Case "currency"
                        Case "item-tax"
                        Case "shipping-tax"
                        Case "gift-wrap-price"
                        Case "gift-wrap-tax"
                        Case "ship-service-level"
                        Case "ship-country"
                        Case "bill-country"
                        Case "item-promotion-discount"
                        Case "item-promotion-id"
                        Case "ship-promotion-discount"
                        Case "ship-promotion-id"
                        Case "delivery-start-date"
                        Case "delivery-end-date"
                        Case "delivery-time-zone"
                        Case "delivery-instructions"
                        Case "payment-method"
                        Case "cod-collectible-amount"
                        Case "already-paid"
                        Case "payment-method-fee"

                        ' These parts are not listed on their own. They only appear inside the
                        ' combined entry added when the matching postal-code header is seen.
                        Case "ship-address-1", "ship-address-2", "ship-address-3", "ship-city", "ship-state"

                        Case "bill-address-1", "bill-address-2", "bill-address-3", "bill-city", "bill-state"

                        ' The postal code adds four items at its own position: the code, a
                        ' combined state+city+address-1 entry, address-2 and address-3. The
                        ' address lines are listed here even though their own headers were
                        ' dropped.
                        Case "bill-postal-code"
                            ls_cbuf.Add(ai_currentField)
                            ls_cbuf.Add("bill-state + bill-city + bill-address-1")
                            ls_cbuf.Add("bill-address-2")
                            ls_cbuf.Add("bill-address-3")

                        Case "ship-postal-code"
                            ls_cbuf.Add(ai_currentField)
                            ls_cbuf.Add("ship-state + ship-city + ship-address-1")
                            ls_cbuf.Add("ship-address-2")
                            ls_cbuf.Add("ship-address-3")

                        ' Adds the raw price and also a per-unit entry derived from the quantity.
                        ' One header gives two items.
                        Case "item-price"
                            ls_cbuf.Add(ai_currentField)
                            ls_cbuf.Add("item-price ÷ quantity-purchased")

                        Case Else
                            ls_cbuf.Add(ai_currentField)

                    End Select

                Next
                '1行目のみ取得
                Exit While

            End While
            End Using

            '項目名コンボボックス取得
            Dim item As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
            ' Items and ItemData get the same array, so the value stored in a cell is the label
            ' text shown. An example is "item-price ÷ quantity-purchased".
            item.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
            item.Items = ls_cbuf.ToArray
            item.ItemData = ls_cbuf.ToArray
            fps_import.ActiveSheet.Columns.Item(1).CellType = item

        Catch ex As Exception
            ' Any read or parse error lands here. The message shows the exception text, and column
            ' 1's cell type is left untouched.
            MessageBox.Show("項目名の取得に失敗しました。" & vbCrLf &
                            "指定したファイルを確認してください。" & vbCrLf &
                            ex.Message)
            Return False
        End Try

        Return True

    End Function

#End Region

#Region "自動取り込み設定"
    Private Sub cbx_auto_CheckedChanged(sender As Object, e As EventArgs) Handles cbx_auto.CheckedChanged
        ' Layout is suspended so the three row-height changes apply in a single relayout.
        TableLayoutPanel1.SuspendLayout()

        With TableLayoutPanel1.RowStyles
            ' Row 2 is shown at 118 only when auto-import is checked. Row 3 is zero in both
            ' branches.
            If cbx_auto.Checked = True Then
                .Item(1).Height = 52.0F
                .Item(2).Height = 118.0F
                .Item(3).Height = 0.0F
            Else
                .Item(1).Height = 52.0F
                .Item(2).Height = 0.0F
                .Item(3).Height = 0.0F
            End If
        End With

        TableLayoutPanel1.ResumeLayout(True)
        ' A checkbox toggle always counts as a settings change, even without typing.
        ibl_modflg = True

    End Sub

    Private Sub txt_filepath_Leave(sender As Object, e As EventArgs) Handles txt_filepath.Leave
        ' Modified is cleared so that leaving the box again with no new edit does not set the flag
        ' again. The same pattern repeats for each settings text box below.
        If txt_filepath.Modified = True Then
            txt_filepath.Modified = False
            ibl_modflg = True
        End If
    End Sub

    Private Sub txt_sellerId_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_sellerId.KeyPress
        ' Enter moves focus along the chain seller ID, marketplace ID, access key ID, secret
        ' access key.
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then
            txt_marketplaceId.Select()
        End If
    End Sub

    Private Sub txt_sellerId_Leave(sender As Object, e As EventArgs) Handles txt_sellerId.Leave
        If txt_sellerId.Modified = True Then
            txt_sellerId.Modified = False
            ibl_modflg = True
        End If
    End Sub

    Private Sub txt_marketplaceId_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_marketplaceId.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then
            txt_accessKeyId.Select()
        End If
    End Sub

    Private Sub txt_marketplaceId_Leave(sender As Object, e As EventArgs) Handles txt_marketplaceId.Leave
        If txt_marketplaceId.Modified = True Then
            txt_marketplaceId.Modified = False
            ibl_modflg = True
        End If
    End Sub

    Private Sub txt_accessKeyId_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_accessKeyId.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then
            txt_secretAccessKey.Select()
        End If
    End Sub

    Private Sub txt_accessKeyId_Leave(sender As Object, e As EventArgs) Handles txt_accessKeyId.Leave
        If txt_accessKeyId.Modified = True Then
            txt_accessKeyId.Modified = False
            ibl_modflg = True
        End If
    End Sub

    Private Sub txt_secretAccessKey_Leave(sender As Object, e As EventArgs) Handles txt_secretAccessKey.Leave
        If txt_secretAccessKey.Modified = True Then
            txt_secretAccessKey.Modified = False
            ibl_modflg = True
        End If
    End Sub

    Private Sub cbx_auto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cbx_auto.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then
            ' Enter on the checkbox goes to the first auto-import field when it is checked,
            ' otherwise to the file path.
            If cbx_auto.Checked = True Then
                txt_sellerId.Select()
            Else
                txt_filepath.Select()
            End If
        End If
    End Sub

#End Region

#Region "メール"
    Private Sub GetECCubeFooter()
        Dim myDS As New DataSet
        Dim sql As String = ""

        sql = "SELECT eccube_footer "
        ' Single quotes in the company code are doubled so the value stays inside the SQL string
        ' literal.
        sql += "FROM m_company WHERE company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "'"
        ' If the query fails, the method exits without changing the footer box.
        If MySqlSelect(sql, myDS, True) = False Then
            Exit Sub
        End If

        ' If several rows come back, the last one's value stays in the box. If no rows come back,
        ' the box keeps its text.
        For Each dataRow As DataRow In myDS.Tables(0).Rows
            txt_ec_footer.Text = BlankCheckValue(dataRow.Item("eccube_footer"), TypeS.Str)
        Next

    End Sub

    Private Function SaveECCubeFotter() As Boolean
        Dim sql As String = "UPDATE m_company SET eccube_footer = ? WHERE company_cd = ?"

        ' Name and value are parallel arrays. Each index pairs a name with its value, in the order
        ' the placeholders appear in the statement.
        Dim name(1) As String
        Dim value(1) As String
        name(0) = "@eccube_footer" : value(0) = txt_ec_footer.Text
        name(1) = "@company_cd" : value(1) = ClsGloval.gs_company

        If ParmExecute(sql, name, value, True) = False Then
            Return False
        Else
            Return True
        End If

    End Function
#End Region

    ''IF_PLUGIN IMPLEMENT
    Public ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue
        Get
            ' Hands the host the shared global object held in Mod_variable.
            Return Mod_variable.ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef Val As Object) Implements cls.If_plugin.SetValue
        ' Replaces that shared object with whatever the host passes in. Later reads of
        ' Mod_variable.ClsGloval see the new object.
        Mod_variable.ClsGloval = Val
    End Sub

End Class
