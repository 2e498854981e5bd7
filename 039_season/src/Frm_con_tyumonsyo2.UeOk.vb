' Lets a host exchange a shared object with this form and, on confirmation, turns the form's
' inputs into filter settings held in form fields. GetValue and SetValue read and write the same
' ClsGloval field, and loading the form runs InitialSetup. ue_ok checks the start and end dates
' first and returns early if either fails. It then builds two WHERE fragments from the chosen
' product option, stores the remark boxes in fields and in the TYUMONSYO ini section, and finally
' calls ue_ok_t.
Partial Public Class Frm_con_tyumonsyo2
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    ''' <summary>
    ''' Returns ClsGloval exactly as SetValue last stored it, so the host and this form share one
    ''' object.
    ''' </summary>
    Public ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub

    Private Sub Frm_con_tyumonsyo2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '初期設定
        InitialSetup()
    End Sub

    ''' <summary>
    ''' The two checkbox flags are stored before any validation, so they change even when a date
    ''' check makes the method exit early; the filters, codes and remarks change only after both
    ''' dates pass.
    ''' </summary>
    Private Sub ue_ok()
        bln_syohin = chk_syohin.Checked
        bln_suryo = chk_suryo.Checked

        '受付日（開始）のチェック
        Try
            ' Text that CDate cannot parse throws and reaches the Catch below, which shows the
            ' message. A parsed date that CheckDate rejects leaves without showing a message here.
            Dim dt_s As Date = CDate(txt_dts.Text)
            If cmn.calcCommon.CheckDate(dt_s, "受付日") = False Then
                If GcTabControl1.SelectedIndex = 1 Then
                    GcTabControl1.SelectedIndex = 0
                End If
                txt_dts.Focus()
                Exit Sub
            End If
            ' Keeps the date as a zero-padded yyyy/MM/dd string rather than a Date.
            Me.dt_s = dt_s.ToString("yyyy/MM/dd")
        Catch ex As Exception
            MessageBox.Show("受付日の指定に誤りがあります。" & vbCrLf & "確認して入力し直して下さい。")
            If GcTabControl1.SelectedIndex = 1 Then
                GcTabControl1.SelectedIndex = 0
            End If
            txt_dts.Select()
            Exit Sub
        End Try

        '受付日（終了）のチェック
        Try
            Dim dt_e As Date = CDate(txt_dte.Text)
            If cmn.calcCommon.CheckDate(dt_e, "受付日") = False Then
                If GcTabControl1.SelectedIndex = 1 Then
                    GcTabControl1.SelectedIndex = 0
                End If
                txt_dte.Focus()
                Exit Sub
            End If
            Me.dt_e = dt_e.ToString("yyyy/MM/dd")
        Catch ex As Exception
            MessageBox.Show("受付日の指定に誤りがあります。" & vbCrLf & "確認して入力し直して下さい。")
            If GcTabControl1.SelectedIndex = 1 Then
                GcTabControl1.SelectedIndex = 0
            End If
            txt_dte.Select()
            Exit Sub
        End Try

        '受付日指定
        is_addwhere = "and ( Buy.den_toroku_dt between '" & CDate(txt_dts.Text).ToString("yyyy/MM/dd") & "' and '" & CDate(txt_dte.Text).ToString("yyyy/MM/dd") & "' ) "
        'Ver2
        is_addwhereVer2 = "and ( Buy.den_toroku_dt between '" & CDate(txt_dts.Text).ToString("yyyy/MM/dd") & "' and '" & CDate(txt_dte.Text).ToString("yyyy/MM/dd") & "' ) "

        '商品区分
        Dim strwk As String = ""
        ' Collects the codes of the checked list items, looked up by their checked index.
        Dim cdwk As New List(Of String)
        If rb_syo_nasi.Checked = True Then
            SyoKbn = EnumSyoKbn.UnSelect
        ElseIf rb_syohin.Checked = True Then
            SyoKbn = EnumSyoKbn.Syohin
            For Each itm In ckxlb_syohin.CheckedIndices
                cdwk.Add(ListSyohin(itm))
                ' Each code is followed by "','". For codes A and B, strwk becomes "A','B','" and
                ' the trim below cuts it to "A','B".
                strwk = strwk & ListSyohin(itm) & "','"
            Next
            ' The field is emptied and then pointed at the new list, even when nothing is checked.
            syohin_cd.Clear()
            syohin_cd = cdwk

            ' With no boxes checked, SyoKbn stays Syohin but only the date range filters.
            If cdwk.Count > 0 Then
                strwk = Mid(strwk, 1, strwk.Length - 3)
                'V2用の構文は記録する
                is_addwhere = is_addwhere & "and ( v_syohin_detail.syohin_id1 in ( '"
                is_addwhere = is_addwhere & strwk & "' ) ) "
                'SYUSEKI Ver2のWHERE構文を作成
                is_addwhereVer2 = is_addwhereVer2 & "and (  buy_detail.syohin_id1 in ( '"
                is_addwhereVer2 = is_addwhereVer2 & strwk & "' ) or " & vbCrLf
                is_addwhereVer2 = is_addwhereVer2 & "  buy_detail.syohin_id2 in ( '"
                is_addwhereVer2 = is_addwhereVer2 & strwk & "' ) or " & vbCrLf
                is_addwhereVer2 = is_addwhereVer2 & "  buy_detail.syohin_id3 in ( '"
                is_addwhereVer2 = is_addwhereVer2 & strwk & "' )  ) " & vbCrLf
            End If
        ElseIf rb_syo_bunrui.Checked = True Then
            SyoKbn = EnumSyoKbn.SyoBunrui
            For Each itm In ckxlb_syo_bunrui.CheckedIndices
                cdwk.Add(ListSyoBunrui(itm))
                strwk = strwk & ListSyoBunrui(itm) & "','"
            Next
            hinsyu_cd.Clear()
            hinsyu_cd = cdwk
            If cdwk.Count > 0 Then
                strwk = Mid(strwk, 1, strwk.Length - 3)
                'V2用の構文は記録する
                is_addwhere = is_addwhere & "and ( m_syohin.hinsyu_cd in ( '"
                is_addwhere = is_addwhere & strwk & "' ) ) "
                'SYUSEKI Ver2のWHERE構文を作成
                is_addwhereVer2 = is_addwhereVer2 & "and (  ms1.hinsyu_cd in ( '"
                is_addwhereVer2 = is_addwhereVer2 & strwk & "' ) or" & vbCrLf
                is_addwhereVer2 = is_addwhereVer2 & "  ms2.hinsyu_cd in ( '"
                is_addwhereVer2 = is_addwhereVer2 & strwk & "' ) or" & vbCrLf
                is_addwhereVer2 = is_addwhereVer2 & "  ms3.hinsyu_cd in ( '"
                is_addwhereVer2 = is_addwhereVer2 & strwk & "' ) " & vbCrLf
                is_addwhereVer2 = is_addwhereVer2 & " ) "
            End If
        ElseIf rb_syo_kotei.Checked = True Then
            SyoKbn = EnumSyoKbn.Kotei
            ' This option clears both fragments, dropping the date range as well, and keeps the
            ' three product texts instead.
            is_addwhere = ""
            is_addwhereVer2 = ""

            is_syohin1 = txt_syohin1.Text
            is_syohin2 = txt_syohin2.Text
            is_syohin3 = txt_syohin3.Text
        End If

        ' Each remark is saved under a key with the same name in the TYUMONSYO section, whichever
        ' product option is chosen.
        biko1 = txt_biko1.Text
        cmn.cmnModule.SetIniFile("TYUMONSYO", "biko1", biko1)
        biko2 = txt_biko2.Text
        cmn.cmnModule.SetIniFile("TYUMONSYO", "biko2", biko2)
        dbiko1 = txt_detbiko1.Text
        cmn.cmnModule.SetIniFile("TYUMONSYO", "dbiko1", dbiko1)
        dbiko2 = txt_detbiko2.Text
        cmn.cmnModule.SetIniFile("TYUMONSYO", "dbiko2", dbiko2)
        dbiko3 = txt_detbiko3.Text
        cmn.cmnModule.SetIniFile("TYUMONSYO", "dbiko3", dbiko3)
        dbiko4 = txt_detbiko4.Text
        cmn.cmnModule.SetIniFile("TYUMONSYO", "dbiko4", dbiko4)
        dbiko5 = txt_detbiko5.Text
        cmn.cmnModule.SetIniFile("TYUMONSYO", "dbiko5", dbiko5)
        dbiko6 = txt_detbiko6.Text
        cmn.cmnModule.SetIniFile("TYUMONSYO", "dbiko6", dbiko6)

        ' Runs only after both dates pass their checks, and after every field above is set.
        ue_ok_t()

    End Sub
End Class
