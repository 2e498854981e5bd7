' Fills the form's lookup combo boxes, copies the on-screen company settings into the shared
' ClsGloval object, seeds default rows for companies, and keeps the four transfer-destination
' combos from claiming the same slot. GetDentype and GetNyukin fill each combo and a parallel code
' list (ListDentype, ListNyukin) in the same order, so SetGlovalValiable can turn a selected index
' back into a code. InitialSetup builds the label arrays that SetAccountNo and SetAccountNo2
' spread account digits across, so it has to run before those. CheckEdit walks the controls and
' compares them with the values kept in ht to tell whether anything was edited.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports System
Imports system.math
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Imports cmn             ' 共通クラス
Imports cmn.cmnModule          ' 共通クラス
Imports cmn.modMSSSql          ' 共通クラス
Imports print.prnModule          ' 共通クラス
Imports KogutiPrint

Partial Public Class Frm_company
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

#Region "変数"

#End Region

    ''' <summary>
    ''' Pushes the form's current values into ClsGloval so that code reading the globals sees what
    ''' is on screen; the combo values are mapped back to codes through the parallel lists.
    ''' </summary>
    Private Sub SetGlovalValiable()

        ' The company code set here is the one GetDentype, GetNyukin, InsertCustZero and UpdNyukin
        ' filter on.
        ClsGloval.gs_company = is_dbcd
        ' With no selection the blank entry at index 0 is used, so the stored code is then
        ' empty.
        ClsGloval.gs_inidenpyo = ListDentype(Max(cbo_ini_dentype.SelectedIndex, 0))
        ClsGloval.gs_nyukin = ListNyukin(Max(cbo_ini_nyukin.SelectedIndex, 0))
        ' Appending "/01" turns a year/month entry such as "yyyy/MM" into the first day of that
        ' month; with Option Strict Off the string is converted to Date implicitly, so a blank or
        ' malformed entry throws and falls to the catch.
        Try
            ClsGloval.gdt_season = (txt_season_dt.Text & "/01")
        Catch ex As Exception
            ClsGloval.gdt_season = System.DateTime.MinValue   '未設定の場合 
        End Try
        ' The base date starts out equal to the season start date.
        ClsGloval.gdt_kijun = ClsGloval.gdt_season

        ' The rate is typed as a percentage and stored as a fraction: 8 becomes 0.08 and 10
        ' becomes 0.1.
        If (CDec(BlankCheckValue(txt_tax_rates.Text, TypeS.Num)) <> 0) Then
            ClsGloval.gde_tax = CDec(BlankCheckValue(txt_tax_rates.Text, TypeS.Num)) / 100
        Else
            ClsGloval.gde_tax = 0
        End If

        ' Only the outer-tax button selects sotosei; every other state, including neither button
        ' checked, gives uchisei.
        If (rb_outtax.Checked) Then
            ClsGloval.gs_taxkbn = cls.Cls_GlovalValiable.EnumTaxKbn.sotosei
        Else
            ClsGloval.gs_taxkbn = cls.Cls_GlovalValiable.EnumTaxKbn.uchisei
        End If

    End Sub

    ''' <summary>
    ''' Makes sure the current company has customer 0, a generic walk-in customer with blank contact
    ''' fields, payment code "001", honorific code "001" and sendflg/recflg set to "1".
    ''' </summary>
    Private Sub InsertCustZero()
        Dim cCustomer As New cls.Cls_customer

        cCustomer.Cname = "上様"
        cCustomer.Ckana = "ｳｴｻﾏ"
        cCustomer.Czip = ""
        cCustomer.Cadd1 = ""
        cCustomer.Cadd2 = ""
        cCustomer.Cadd3 = ""
        cCustomer.Ctel = ""
        cCustomer.Cfax = ""
        cCustomer.Ckeitai = ""
        cCustomer.Cemail = ""
        cCustomer.Cnyukin = "001"
        cCustomer.Churikomi = ""
        cCustomer.Ctyukai = ""
        cCustomer.Cname2 = ""
        cCustomer.Csendflg = "1"
        cCustomer.Crecflg = "1"
        cCustomer.Cseikyuflg = "0"
        cCustomer.Ckeisyo = "001"

        ' Inserting only when the lookup for code 0 fails means repeated runs do not add a second
        ' customer 0.
        If cCustomer.SearchKeyCustomer(0, ClsGloval.gs_company, Nothing, Nothing) = False Then
            cCustomer.InsertCustomer(0, ClsGloval.gs_company, "", Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Copies the inquiry-number control rows of company "001" to every other company that lacks
    ''' them, not just the current one. The inner query pairs every company except "001" with each
    ''' m_ctrl_toiawase row of "001". The left join then keeps only pairs with no matching row, so
    ''' reruns insert nothing twice. For example, if "001" has 3 rows, company A already has all 3
    ''' and company B has none, only B's 3 rows are inserted. New rows get empty range strings, 0
    ''' for wariatesu, null for riyokigen and the server's current time for both timestamps.
    ''' </summary>
    Private Sub InsertCtrlToiawase()
        Dim strSQL As String = ""

        strSQL = "INSERT INTO [m_ctrl_toiawase]" & vbNewLine
        strSQL &= "           ([company_cd]" & vbNewLine
        strSQL &= "           ,[gyosya_cd]" & vbNewLine
        strSQL &= "           ,[syubetu]" & vbNewLine
        strSQL &= "           ,[toiawase_s]" & vbNewLine
        strSQL &= "           ,[toiawase_e]" & vbNewLine
        strSQL &= "           ,[toiawase]" & vbNewLine
        strSQL &= "           ,[wariatesu]" & vbNewLine
        strSQL &= "           ,[riyokigen]" & vbNewLine
        strSQL &= "           ,[toroku_dt]" & vbNewLine
        strSQL &= "           ,[koshin_dt])" & vbNewLine
        strSQL &= "select temp.company_cd," & vbNewLine
        strSQL &= "        temp.gyosya_cd, temp.syubetu,'','','',0,null,getdate(),getdate() " & vbNewLine
        strSQL &= "      From (  " & vbNewLine
        strSQL &= " select m_company.company_cd," & vbNewLine
        strSQL &= "        gyosya_cd, syubetu" & vbNewLine
        strSQL &= "        From m_company , m_ctrl_toiawase" & vbNewLine
        strSQL &= "      where m_ctrl_toiawase.company_cd = '001'  and" & vbNewLine
        strSQL &= "      m_company.company_cd <> '001' ) as temp left outer join" & vbNewLine
        strSQL &= "      m_ctrl_toiawase toi on toi.company_cd = temp.company_cd and" & vbNewLine
        strSQL &= "      toi.gyosya_cd = temp.gyosya_cd and" & vbNewLine
        strSQL &= "      toi.syubetu = temp.syubetu" & vbNewLine
        strSQL &= "      Where toi.company_cd is null"

        If MySqlInsert(strSQL, True) = False Then
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Makes payment method "001" the initial one for the current company, but only when no payment
    ''' method of that company is already flagged nyukin_syoki = '1'.
    ''' </summary>
    Private Sub UpdNyukin()
        Dim DsCount As New DataSet
        Dim iRow As Integer
        Dim iCount As Integer = 0
        Dim strSQL As String

        strSQL = "select Count(*) as count from Nyukin where nyukin_syoki = '1' and "
        strSQL = strSQL & "company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "'"
        If MySqlSelect(strSQL, DsCount, True) = False Then
            Exit Sub
        End If

        iRow = 0
        If (DsCount.Tables(0).Rows.Count > 0) Then
            For Each dr As DataRow In DsCount.Tables(0).Rows
                ' In VB a string compared with Nothing is compared as empty, so a blank count is
                ' skipped and iCount stays 0.
                If dr("count").ToString <> Nothing Then
                    iCount = CInt(dr("count").ToString)
                End If
            Next
        End If

        If iCount = 0 Then
            Dim prmName() As String = {""}
            Dim prmValue() As String = {""}

            ' The company code goes in as a parameter here instead of being concatenated with
            ' quotes doubled, as the count query does.
            strSQL = "Update Nyukin set nyukin_syoki = '1'"
            strSQL &= "Where company_cd = ? and nyukin_cd = '001'"
            prmName(0) = "@company_cd"
            prmValue(0) = ClsGloval.gs_company
            If ParmExecute(strSQL, prmName, prmValue, True) = False Then
                Exit Sub
            End If
        End If
    End Sub

#Region "振込先1の設定チェック"

    ''' <summary>
    ''' Each of the four bank and postal combos can pick index 1 (destination 1) or 2 (destination
    ''' 2), and each of those indexes may belong to only one of the four combos. On a clash a
    ''' message is shown and the combo goes back to its last accepted index, kept in bank_flg1.
    ''' Example: bank 2 holds 1 and the user picks 1 here, so the combo is set back to bank_flg1.
    ''' Setting SelectedIndex raises this event again, and the restored value passes the check
    ''' because no other combo changed.
    ''' </summary>
    Private Sub cbx_company_bank_flg_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbx_company_bank_flg.SelectedIndexChanged
        If (cbx_company_bank_flg.SelectedIndex = 1) Then
            If (cbx_company_bank_flg2.SelectedIndex = 1 OrElse _
            cbx_company_yubinaccount_flg.SelectedIndex = 1 OrElse _
            cbx_company_yubinaccount_flg2.SelectedIndex = 1) Then
                MessageBox.Show("「振込先1」は既に指定されています。")
                cbx_company_bank_flg.SelectedIndex = bank_flg1
                Exit Sub
            End If
        Else
            ' The sender is this same combo, so this reads the index that was just chosen.
            If (CType(sender, ComboBox).SelectedIndex = 2) Then
                If (cbx_company_bank_flg2.SelectedIndex = 2 OrElse _
                cbx_company_yubinaccount_flg.SelectedIndex = 2 OrElse _
                cbx_company_yubinaccount_flg2.SelectedIndex = 2) Then
                    MessageBox.Show("「振込先2」は既に指定されています。")
                    cbx_company_bank_flg.SelectedIndex = bank_flg1
                    Exit Sub
                End If
            End If
        End If

        ' Only selections that passed the check reach this point; index 0 and any index above 2
        ' are accepted without a check.
        bank_flg1 = cbx_company_bank_flg.SelectedIndex

    End Sub


    ''' <summary>
    ''' Same rule as the first bank combo, with bank_flg2 remembering the last accepted index.
    ''' </summary>
    Private Sub cbx_company_bank_flg2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbx_company_bank_flg2.SelectedIndexChanged
        If (Me.cbx_company_bank_flg2.SelectedIndex = 1) Then
            If (cbx_company_bank_flg.SelectedIndex = 1 OrElse _
            cbx_company_yubinaccount_flg.SelectedIndex = 1 OrElse _
            cbx_company_yubinaccount_flg2.SelectedIndex = 1) Then
                MessageBox.Show("「振込先1」は既に指定されています。")
                cbx_company_bank_flg2.SelectedIndex = bank_flg2
                Exit Sub
            End If
        Else
            If (Me.cbx_company_bank_flg2.SelectedIndex = 2) Then
                If (cbx_company_bank_flg.SelectedIndex = 2 OrElse _
                 cbx_company_yubinaccount_flg.SelectedIndex = 2 OrElse _
                 cbx_company_yubinaccount_flg2.SelectedIndex = 2) Then
                    MessageBox.Show("「振込先2」は既に指定されています。")
                    cbx_company_bank_flg2.SelectedIndex = bank_flg2
                    Exit Sub
                End If
            End If
        End If

        bank_flg2 = cbx_company_bank_flg2.SelectedIndex

    End Sub

    ''' <summary>
    ''' Same rule for the first postal account combo, with yubin_flg1 as the value to restore.
    ''' </summary>
    Private Sub cbx_company_yubinaccount_flg_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbx_company_yubinaccount_flg.SelectedIndexChanged
        If (cbx_company_yubinaccount_flg.SelectedIndex = 1) Then
            If (cbx_company_bank_flg.SelectedIndex = 1 OrElse _
            cbx_company_bank_flg2.SelectedIndex = 1 OrElse _
            cbx_company_yubinaccount_flg2.SelectedIndex = 1) Then
                MessageBox.Show("「振込先1」は既に指定されています。")
                cbx_company_yubinaccount_flg.SelectedIndex = yubin_flg1
                Exit Sub
            End If
        Else
            If (cbx_company_yubinaccount_flg.SelectedIndex = 2) _
            Then
                If (cbx_company_bank_flg.SelectedIndex = 2 OrElse _
                cbx_company_bank_flg2.SelectedIndex = 2 OrElse _
                cbx_company_yubinaccount_flg2.SelectedIndex = 2) Then
                    MessageBox.Show("「振込先2」は既に指定されています。")
                    cbx_company_yubinaccount_flg.SelectedIndex = yubin_flg1
                    Exit Sub
                End If
            End If
        End If
        yubin_flg1 = cbx_company_yubinaccount_flg.SelectedIndex
    End Sub

    ''' <summary>
    ''' Same rule for the second postal account combo, with yubin_flg2 as the value to restore.
    ''' </summary>
    Private Sub cbx_company_yubinaccount_flg2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbx_company_yubinaccount_flg2.SelectedIndexChanged
        If (cbx_company_yubinaccount_flg2.SelectedIndex = 1) Then
            If (cbx_company_bank_flg.SelectedIndex = 1 OrElse _
            cbx_company_bank_flg2.SelectedIndex = 1 OrElse _
            cbx_company_yubinaccount_flg.SelectedIndex = 1) Then
                MessageBox.Show("「振込先1」は既に指定されています。")
                cbx_company_yubinaccount_flg2.SelectedIndex = yubin_flg2
                Exit Sub
            End If
        Else
            If (cbx_company_yubinaccount_flg2.SelectedIndex = 2) Then
                If (cbx_company_bank_flg.SelectedIndex = 2 OrElse _
                cbx_company_bank_flg2.SelectedIndex = 2 OrElse _
                cbx_company_yubinaccount_flg.SelectedIndex = 2) Then
                    MessageBox.Show("「振込先2」は既に指定されています。")
                    cbx_company_yubinaccount_flg2.SelectedIndex = yubin_flg2
                    Exit Sub
                End If
            End If
        End If
        yubin_flg2 = cbx_company_yubinaccount_flg2.SelectedIndex
    End Sub
#End Region

    Private Sub cb_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub

    Private Sub cb_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_update.Click
        'データの記録
        ue_update()
    End Sub

    Private Sub cb_new_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_new.Click
        ue_new()

    End Sub

    Private Sub cb_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_delete.Click
        ue_delete()
    End Sub

    ''' <summary>
    ''' Fills the three lookup combos and builds the label arrays: 13 labels for the first postal
    ''' account number and 14 for the second, one character per label.
    ''' </summary>
    Private Sub InitialSetup()

        Call GetDentype()
        Call GetNyukin()
        Call SetHasusyori()

        AccountNo = New Label() {lbl_1, _
                                                lbl_2, _
                                                lbl_3, _
                                                lbl_4, _
                                                lbl_5, _
                                                lbl_6, _
                                                lbl_7, _
                                                lbl_8, _
                                                lbl_9, _
                                                lbl_10, _
                                                lbl_11, _
                                                lbl_12, _
                                                lbl_13}
        AccountNo2 = New Label() {lbl_d1, _
                                                lbl_d2, _
                                                lbl_d3, _
                                                lbl_d4, _
                                                lbl_d5, _
                                                lbl_d6, _
                                                lbl_d7, _
                                                lbl_d8, _
                                                lbl_d9, _
                                                lbl_d10, _
                                                lbl_d11, _
                                                lbl_d12, _
                                                lbl_d13, _
                                                lbl_d14}
    End Sub

    ''' <summary>
    ''' Fills the combo with slip-type names and ListDentype with the matching codes, putting a
    ''' blank entry first in both so combo index n maps to ListDentype(n). Rows (A,"x") and (B,"y")
    ''' give combo "", x, y and list "", A, B, so picking y selects index 2 and code B.
    ''' </summary>
    Private Sub GetDentype()
        Dim DsDenname As New DataSet
        Dim strSQL As String

        Me.cbo_ini_dentype.Items.Clear()

        strSQL = "Select dentype, denname From dentype " & vbNewLine
        strSQL = strSQL + "Where company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' Order By sort_no"
        ' If the query fails the method returns before the blank entry is added, leaving the combo
        ' empty.
        If MySqlSelect(strSQL, DsDenname, True) = False Then
            Exit Sub
        End If

        ListDentype.Add("")
        Me.cbo_ini_dentype.Items.Add("")

        Dim iRow As Integer = 0
        If (DsDenname.Tables(0).Rows.Count > 0) Then
            For Each dr As DataRow In DsDenname.Tables(0).Rows
                ListDentype.Add(BlankCheckValue(dr("dentype"), TypeS.Str))
                Me.cbo_ini_dentype.Items.Add(BlankCheckValue(dr("denname"), TypeS.Str))
            Next
            ' Index 0 selects the blank entry; this runs only when at least one row came back.
            Me.cbo_ini_dentype.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as GetDentype for payment methods, ordered by code, with ListNyukin holding the
    ''' codes SetGlovalValiable reads.
    ''' </summary>
    Private Sub GetNyukin()
        Dim DsNyukin As New DataSet
        Dim strSQL As String

        cbo_ini_nyukin.Items.Clear()

        strSQL = "Select nyukin_cd, nyukin_name From Nyukin " & vbNewLine
        strSQL = strSQL + "Where company_cd = '" & Replace(ClsGloval.gs_company, "'", "''") & "' Order By nyukin_cd"
        If MySqlSelect(strSQL, DsNyukin, True) = False Then
            Exit Sub
        End If
        ListNyukin.Add("")
        Me.cbo_ini_nyukin.Items.Add("")
        Dim iRow As Integer = 0
        If (DsNyukin.Tables(0).Rows.Count > 0) Then
            For Each dr As DataRow In DsNyukin.Tables(0).Rows
                ListNyukin.Add(BlankCheckValue(dr("nyukin_cd"), TypeS.Str))
                Me.cbo_ini_nyukin.Items.Add(BlankCheckValue(dr("nyukin_name"), TypeS.Str))
            Next
            Me.cbo_ini_nyukin.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Binds the rounding-mode choices 0, 1 and 2 (round half up, truncate, round up) so that
    ''' ValueMember yields the code and DisplayMember the label, and starts on round half up.
    ''' </summary>
    Private Sub SetHasusyori()
        Dim list As New ArrayList

        list.Add(New clsComboList(0, "四捨五入"))
        list.Add(New clsComboList(1, "切捨て"))
        list.Add(New clsComboList(2, "切上げ"))

        Me.cbo_hasusyori_kbn.DataSource = list
        Me.cbo_hasusyori_kbn.DisplayMember = "strDisplay"
        Me.cbo_hasusyori_kbn.ValueMember = "strValue"
        Me.cbo_hasusyori_kbn.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Puts the postal account number one character per label by taking Mid(str, i, 1) with i
    ''' counting from 1. Mid returns "" past the end, so "12345" fills labels 1 to 5 and blanks 6 to
    ''' 13, while characters after the 13th are not shown.
    ''' </summary>
    Private Sub SetAccountNo()
        Dim i As Integer = 1
        Dim str As String

        str = txt_company_yubinaccount_no.Text

        If str = "" Then
            For Each h As Label In AccountNo
                h.Text = ""
                i = i + 1
            Next
        Else
            For Each h As Label In AccountNo
                h.Text = Mid(str, i, 1)
                i = i + 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Validating runs as focus leaves the box, so the digit labels update only then and not on
    ''' each keystroke.
    ''' </summary>
    Private Sub txt_company_yubinaccount_no_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_company_yubinaccount_no.Validating
        Call SetAccountNo()
    End Sub

    ''' <summary>
    ''' The box is highlighted yellow with its text selected while it has focus; Leave puts back the
    ''' default color.
    ''' </summary>
    Private Sub txt_company_zip_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_company_zip.Enter
        Me.txt_company_zip.SelectAll()
        Me.txt_company_zip.BackColor = Color.FromArgb(255, 255, 128)
    End Sub

    Private Sub txt_company_zip_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_company_zip.Leave
        Me.txt_company_zip.ResetBackColor()
    End Sub

    ''' <summary>
    ''' Same as SetAccountNo for the second account number across 14 labels.
    ''' </summary>
    Private Sub SetAccountNo2()
        Dim i As Integer = 1
        Dim str As String

        str = txt_company_yubinaccount_no2.Text

        If str = "" Then
            For Each h As Label In AccountNo2
                h.Text = ""
                i = i + 1
            Next
        Else
            For Each h As Label In AccountNo2
                h.Text = Mid(str, i, 1)
                i = i + 1
            Next
        End If
    End Sub

    Private Sub txt_company_yubinaccount_no2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_company_yubinaccount_no2.Validating
        Call SetAccountNo2()
    End Sub

    ''' <summary>
    ''' Returns False at the first control under o whose value differs from the entry stored in ht
    ''' under its name, and True when all of them match. Text is compared for ExTextBox and
    ''' MaskedTextBox, Checked for check and radio buttons, and SelectedIndex for combos, while
    ''' Panel and GroupBox are searched recursively. Matching is on the exact type name, so other
    ''' control types, subclasses included, are skipped. With Option Strict Off the member access
    ''' and the comparisons are late-bound.
    ''' </summary>
    Private Function CheckEdit(ByVal o As Object) As Boolean

        Dim ty As String

        For Each v As Object In o.Controls

            ty = v.GetType.Name
            Select Case ty
                Case "ExTextBox"
                    If ht.Item(v.name.ToString) <> v.text Then
                        Return False
                    End If
                Case "CheckBox"
                    If ht.Item(v.name.ToString) <> v.checked Then
                        Return False
                    End If
                Case "RadioButton"
                    If ht.Item(v.name.ToString) <> v.checked Then
                        Return False
                    End If
                Case "ComboBox"
                    If ht.Item(v.name.ToString) <> v.SelectedIndex Then
                        Return False
                    End If
                Case "Panel"
                    If CheckEdit(v) = False Then
                        Return False
                    End If
                Case "GroupBox"
                    If CheckEdit(v) = False Then
                        Return False
                    End If
                Case "MaskedTextBox"
                    If ht.Item(v.name.ToString) <> v.text Then
                        Return False
                    End If
            End Select

        Next
        Return True

    End Function


End Class
