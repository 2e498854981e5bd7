' Drives an invoice-editing form that totals row amounts from a grid and shares a global settings
' object with the parent menu. On load it sets up the screen, queries the list and records the
' panel's starting state. Closing and Ctrl+S use that state and the update routine to decide
' whether to save. Totals are recomputed after a successful save.
Imports System.Windows.Forms
Imports GrapeCity.Win.Buttons
Imports cls
Imports cmn
Imports cmn.DB2Data
Imports cmn_db
Imports tyumon_entry.mdl_tyu
Imports seikyu.Mod_variable

Partial Public Class Frm_modify_seikyu
    Inherits System.Windows.Forms.Form
    Implements If_plugin '親メニューから呼ばれるので必須

    Private WithEvents GcLabel1 As GrapeCity.Win.Buttons.GcLabel
    Private WithEvents lbl_seikyu_name As GrapeCity.Win.Buttons.GcLabel
    Private WithEvents GcLabel3 As GrapeCity.Win.Buttons.GcLabel
    Private WithEvents GcLabel2 As GrapeCity.Win.Buttons.GcLabel
    Private WithEvents GcLabel5 As GrapeCity.Win.Buttons.GcLabel
    Private WithEvents lbl_total As GrapeCity.Win.Buttons.GcLabel

    Private Sub Frm_entry_seikyudt_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' A False result from CheckEdit on Panel2 marks the form modified, even if mod_flg was not
        ' already set.
        If CheckEdit(Panel2) = False Then mod_flg = True

        If mod_flg = True Then	'内容変更があれば登録確認

            Dim rtn As DialogResult

            ' The default button is No, so pressing Enter discards the changes rather than saving
            ' them.
            rtn = MessageBox.Show("表示されているデータには変更が加えられています。保存しますか？", "保存の確認", _
                MessageBoxButtons.YesNo, MessageBoxIcon.None, _
                  MessageBoxDefaultButton.Button2)

            If rtn = DialogResult.Yes Then

                ue_update(True)

            End If
        Else
            ' Deletion is considered only when nothing was modified and the grid holds no rows.
            If fps_list.RowCount <= 0 Then
                ue_delete()
                seikyudeleteflg = True
            End If

        End If

    End Sub


    Private Sub Frm_entry_seikyudt_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' Modifiers must equal Control alone, so Ctrl+Shift+S does not trigger a save.
        If e.KeyCode = Keys.S AndAlso e.Modifiers = Keys.Control Then

            cb_update.Focus()

            ' Totals and the saved message appear only when ue_update returns True.
            If ue_update(False) Then     '常にDBを更新する

                TotalSum()

                Call cmn.cmnModule.sWaitTime(1000, "保存しました")

            End If
        End If

    End Sub

    Private Sub Frm_entry_seikyudt_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If ClsGloval.gs_zoom = True Then

            GcResize1.AllowResize = True

        Else

            GcResize1.AllowResize = False

        End If
        Me.WindowState = FormWindowState.Maximized
        ' The row-add button is shown only when gs_tyumon_entry is exactly "v3".
        If ClsGloval.gs_tyumon_entry = "v3" Then
            cb_row_add.Visible = True
        Else
            cb_row_add.Visible = False
        End If
    
        Call InitialSetup()   '初期処理      

        Call ue_query()       '一覧読込

        '変更がない事をチェック
        CheckOrginal(Panel2)
        mod_flg = False
        txt_seikyu_dt.Select() 'フォーカス設定
     
    End Sub


    Public ReadOnly Property GetValue() As Object Implements If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property


    ''' <summary>
    ''' Replaces this form's ClsGloval with the object handed in by the parent menu.
    ''' </summary>
    Public Sub SetValue(ByRef val As Object) Implements If_plugin.SetValue
        ClsGloval = val
    End Sub

  
    Private Sub TotalSum()
        Dim llg_total As Long

        Dim llg_nebiki As Long
        llg_total = 0

        Try
            ' Commas are removed before parsing, and unparsable text counts as a zero discount.
            llg_nebiki = Convert.ToInt64(txt_nebiki.Text.Replace(",", ""))
        Catch ex As Exception
            llg_nebiki = 0
        End Try


        Dim llg_row As Long

        For llg_row = 0 To fps_list.RowCount - 1 Step 1

            Dim llg_amount As Long
            Dim llg_tax As Long = 0
            Try
                llg_amount = Convert.ToInt64(fps_list.Cells(llg_row, 10).Value)

            Catch ex As Exception
                llg_amount = 0
            End Try

            Try
                llg_tax = Convert.ToInt64(fps_list.Cells(llg_row, 9).Value)
            Catch ex As Exception
                llg_tax = 0
            End Try
            
            ' Column 9 holds the tax and column 10 the amount, and a cell that fails conversion
            ' adds 0.
            llg_total = llg_total + llg_tax + llg_amount
        Next

        llg_total = llg_total - llg_nebiki

        ' Tax is recalculated only when is_taxkbn is "0", otherwise lbl_tax and lbl_seikyu_gokei
        ' keep their values. For example, amounts of 1000 and 2000 minus a discount of 500 give
        ' 2500, and a rate of 0.1 gives a tax of 250 and a total of 2750.
        If is_taxkbn = "0" Then
            Dim ldc_tax As Decimal
            Dim ldc_total As Decimal
            ldc_tax = 0
            ldc_total = 0

            ldc_tax = cmn.calcCommon.f_calchasusyori(llg_total * idc_taxrate, 0, is_hasusyori)
            ldc_total = llg_total + ldc_tax
            lbl_tax.Text = "\" & ldc_tax.ToString("#,##0")
            lbl_seikyu_gokei.Text = "\" & ldc_total.ToString("#,##0")


        End If

        ' lbl_total shows the total after the discount and before any computed tax.
        lbl_total.Text = "\" & llg_total.ToString("#,##0")

    End Sub

End Class
