' Validates the order-form search conditions entered on the form and turns them into filter
' settings before the next step runs. GetValue and SetValue pass a shared object in and out
' through the plugin interface, and loading the form runs InitialSetup. ue_ok reads the page-break
' and zero-quantity check boxes and checks both reception dates. It then builds two SQL condition
' fragments from the date range and the chosen product filter mode. Last, it calls ue_ok_t, which
' works from the fields set here.
Imports cmn
Imports cmn.Defines
Imports cls
Imports VB = Microsoft.VisualBasic
Imports FarPoint.Win.Spread

''' <summary>
''' 発注書
''' </summary>
Partial Public Class Frm_con_tyumonsyo2Free
    Inherits System.Windows.Forms.Form
    Implements If_plugin

    ''' <summary>
    ''' Returns whatever object was last stored in ClsGloval through SetValue, so the host and this
    ''' form share the same object.
    ''' </summary>
    Public ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            GetValue = ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub

    'Public Property bln_syohin As Boolean '商品ごとに改頁する
    'Public Property bln_suryo As Boolean '数量が0のものを対象外とする
    'Public Property SyoKbn As EnumSyoKbn
    'Public Property is_syohin1 As String
    'Public Property is_syohin2 As String
    'Public Property is_syohin3 As String
    'Public Property is_addwhere As String
    'Public Property is_addwhereVer2 As String

    'Public Property syohin_cd As List(Of String)
    'Public Property hinsyu_cd As List(Of String)
    'Public Property dt_s As String
    'Public Property dt_e As String

    Private Sub Frm_con_tyumonsyo2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        InitialSetup()
    End Sub
    ''' <summary>
    ''' Stops at the first invalid date and leaves the focus on it, so ue_ok_t runs only when both
    ''' dates parse and pass CheckDate.
    ''' </summary>
    Private Sub ue_ok()
        '改頁、0発注
        bln_syohin = chk_syohin.Checked
        bln_suryo = chk_suryo.Checked

        '受付日
        Dim dts As DateTime
        Try
            ' CDate throws on text it cannot parse, and the Catch shows a message. A parsed date
            ' that fails CheckDate exits without that message. Both paths switch from tab 1 back
            ' to tab 0 so the date box can be seen.
            dts = CDate(txt_dts.Text)
            If calcCommon.CheckDate(dts, "受付日") = False Then
                If GcTabControl1.SelectedIndex = 1 Then
                    GcTabControl1.SelectedIndex = 0
                End If
                txt_dts.Focus()
                Exit Sub
            End If
            dt_s = dts.ToString("yyyy/MM/dd")
        Catch ex As Exception
            MessageBox.Show("受付日の指定に誤りがあります。" & vbCrLf &
                            "確認して入力し直して下さい。")
            If GcTabControl1.SelectedIndex = 1 Then
                GcTabControl1.SelectedIndex = 0
            End If
            txt_dts.Select()
            Exit Sub
        End Try

        Dim dte As DateTime
        Try
            dte = CDate(txt_dte.Text)
            If calcCommon.CheckDate(dte, "受付日") = False Then
                If GcTabControl1.SelectedIndex = 1 Then
                    GcTabControl1.SelectedIndex = 0
                End If
                txt_dte.Focus()
                Exit Sub
            End If
            dt_e = dte.ToString("yyyy/MM/dd")
        Catch ex As Exception
            MessageBox.Show("受付日の指定に誤りがあります。" & vbCrLf &
                            "確認して入力し直して下さい。")
            If GcTabControl1.SelectedIndex = 1 Then
                GcTabControl1.SelectedIndex = 0
            End If
            txt_dte.Select()
            Exit Sub
        End Try

        ' is_addwhere and is_addwhereVer2 both start with the same den_toroku_dt range, written as
        ' yyyy/MM/dd text with both ends included by BETWEEN.
        is_addwhere = "and ( Buy.den_toroku_dt between '" + dts.ToString("yyyy/MM/dd") + "' "
        is_addwhere += "and '" + dte.ToString("yyyy/MM/dd") + "' ) "
        '
        is_addwhereVer2 = "and ( Buy.den_toroku_dt between '" + dts.ToString("yyyy/MM/dd") + "' "
        is_addwhereVer2 += "and '" + dte.ToString("yyyy/MM/dd") + "' ) "

        Dim hoge As String = ""
        Dim List As List(Of String) = New List(Of String)
        If rb_syo_nasi.Checked Then
            SyoKbn = EnumSyoKbn.UnSelect
        ElseIf rb_syohin.Checked Then
            SyoKbn = EnumSyoKbn.Syohin
            Dim idx
            ' Each checked index is mapped through ListSyohin to its code, and each code is added
            ' to hoge with a trailing quote-comma-quote.
            For Each idx In ckxlb_syohin.CheckedIndices
                List.Add(ListSyohin(idx))
                hoge = hoge + ListSyohin(idx) + "','"
            Next
            Me.syohin_cd.Clear()
            Me.syohin_cd = List
            If List.Count > 0 Then
                ' Cuts the last three characters, the separator after the final code. With codes A
                ' and B, hoge "A','B','" becomes "A','B", which builds in ( 'A','B' ). With
                ' nothing checked, no product condition is added.
                hoge = Mid(hoge, 1, hoge.Length - 3)
                is_addwhere = is_addwhere + "and ( v_syohin_detail.syohin_id1 in ( '"
                is_addwhere = is_addwhere + hoge + "' ) ) "
                is_addwhereVer2 = is_addwhereVer2 + "and (  buy_detail.syohin_id1 in ( '"
                ' The Ver2 fragment matches the codes against any of the three product id columns
                ' on buy_detail, not just the first.
                is_addwhereVer2 = is_addwhereVer2 + hoge + "' ) or " + vbCrLf
                is_addwhereVer2 = is_addwhereVer2 + "  buy_detail.syohin_id2 in ( '"
                is_addwhereVer2 = is_addwhereVer2 + hoge + "' ) or " + vbCrLf
                is_addwhereVer2 = is_addwhereVer2 + "  buy_detail.syohin_id3 in ( '"
                is_addwhereVer2 = is_addwhereVer2 + hoge + "' )  ) " + vbCrLf
            End If
        ElseIf rb_syo_bunrui.Checked Then
            SyoKbn = EnumSyoKbn.SyoBunrui
            Dim idx
            ' Category mode follows the product loop, but takes codes from ListSyoBunrui and
            ' stores the list in hinsyu_cd.
            For Each idx In ckxlb_syo_bunrui.CheckedIndices
                List.Add(ListSyoBunrui(idx))
                hoge = hoge + ListSyoBunrui(idx) + "','"
            Next
            Me.hinsyu_cd.Clear()
            Me.hinsyu_cd = List
            If List.Count > 0 Then
                hoge = Mid(hoge, 1, hoge.Length - 3)
                is_addwhere = is_addwhere + "and ( m_syohin.hinsyu_cd in ( '"
                is_addwhere = is_addwhere + hoge + "' ) ) "
                ' Each of ms1, ms2 and ms3 is checked against the category codes, joined by OR.
                is_addwhereVer2 = is_addwhereVer2 + "and (  ms1.hinsyu_cd in ( '"
                is_addwhereVer2 = is_addwhereVer2 + hoge + "' ) or" + vbCrLf
                is_addwhereVer2 = is_addwhereVer2 + "  ms2.hinsyu_cd in ( '"
                is_addwhereVer2 = is_addwhereVer2 + hoge + "' ) or" + vbCrLf
                is_addwhereVer2 = is_addwhereVer2 + "  ms3.hinsyu_cd in ( '"
                is_addwhereVer2 = is_addwhereVer2 + hoge + "' ) " + vbCrLf
                is_addwhereVer2 = is_addwhereVer2 + " ) "
            End If
        ElseIf rb_syo_kotei.Checked Then
            SyoKbn = EnumSyoKbn.Kotei
            ' Fixed-product mode clears both fragments, date range included, and keeps only the
            ' three product text boxes.
            is_addwhere = ""
            is_addwhereVer2 = ""
            Me.is_syohin1 = txt_syohin1.Text
            Me.is_syohin2 = txt_syohin2.Text
            Me.is_syohin3 = txt_syohin3.Text
        End If
        ' By this point, SyoKbn, the date strings and the matching code list or text fields have
        ' all been set.
        ue_ok_t()
    End Sub
End Class
