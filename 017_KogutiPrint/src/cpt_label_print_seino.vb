' Prints sheets of labels from PrintKoguti rows through a PrintDocument. Each slot shows the
' niuke_ address block at its top, then the TEL, the date parts ls_yy, ls_mm and ls_dd, the irai_
' block with an honorific, and the print_kogutimaisu value. ue_query loads the rows for the
' current SQL login and gs_dentype and adds placeholder rows at the front; pd_PrintPage then draws
' one grid per page. The key field carries the next row index across PrintPage calls, and
' pageStartKey records each page's first row while previewing, so that a range print can jump to
' FromPage. ue_query must run before pd prints.
Imports cmn

Public Class Cpt_label_print_seino
    Inherits System.ComponentModel.Component

    'Component は コンポーネント デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so that pd_PrintPage handles its PrintPage events; InitializeComponent
    ''' creates it.
    ''' </summary>
    Public WithEvents pd As System.Drawing.Printing.PrintDocument

    ''' <summary>
    ''' Holds the loaded rows plus any placeholder rows at the front; only Tables(0) is read.
    ''' </summary>
    Dim ds As New DataSet
    Public LabelClass As KogutiInfo
    ''' <summary>
    ''' Index of the next row to draw. It persists between PrintPage calls so that pages continue in
    ''' sequence, and it resets to 0 when a job ends.
    ''' </summary>
    Public key As Integer
    ''' <summary>
    ''' Number of the page being drawn: set to FromPage on a range jump, advanced when rows remain,
    ''' and reset to 1 at the end of a job.
    ''' </summary>
    Public il_page As Integer
    Public il_totalpage As Integer
    Public ag_status As Boolean = True
    ''' <summary>
    ''' Entry n-1 holds the first row index of page n. Only the preview pass fills it, and ue_query
    ''' empties it.
    ''' </summary>
    Private pageStartKey As New ArrayList
    ''' <summary>
    ''' While True, pages record their start rows. It is cleared when a job draws the last row, so
    ''' the next run takes the range-print path.
    ''' </summary>
    Public pagePreViewFlg As Boolean = True
    ''' <summary>
    ''' True only on a job's first page, so the FromPage jump is done once.
    ''' </summary>
    Private printStart As Boolean = True
    Private startno As Integer
    ''' <summary>
    ''' Given to ue_query; pd_PrintPage divides both by 10 before setmargin.
    ''' </summary>
    Public leftmargin As Decimal = 0
    Public topmargin As Decimal = 0

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' Runs the parameterless constructor so that pd is created before the container adds this
        ' component.
        MyClass.New()
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'メモ: 以下のプロシージャは Component デザイナで必要です。
    'Component デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pd = New System.Drawing.Printing.PrintDocument()
    End Sub

    ''' <summary>
    ''' Stores the layout and margins and reloads the rows. startno is the 1-based slot on the first
    ''' sheet for the first real record.
    ''' </summary>
    Public Sub ue_query(ByVal ag_label As KogutiInfo, ByVal startno As Integer, ByVal leftm As Decimal, ByVal topm As Decimal)
        Dim ls_MySQL As String

        LabelClass = ag_label
        startno = startno
        leftmargin = leftm
        topmargin = topm
        ls_MySQL = ""
        ' Emptied so that the new rows start without old page starts; a new preview pass must
        ' record them again.
        ds.Clear()
        pageStartKey.Clear()

        ' Doubling single quotes keeps gs_dentype inside the SQL string literal; rows are ordered
        ' by auto_no.
        ls_MySQL = "SELECT * From PrintKoguti Where UserName = SYSTEM_USER AND denno = '" & Replace(gs_dentype, "'", "''") & "' " &
                   "ORDER BY auto_no "
        ' On failure, the method returns with ds empty and no placeholders.
        If cmn.modMSSSql.MySqlSelect(ls_MySQL, ds, True) = False Then
            Exit Sub
        End If

        ' Adds startno - 1 rows at index 0 with irai_id 9999999. For example, startno 4 adds three
        ' rows, so the first record lands in slot 4; with startno 1 or less, nothing is added.
        For i As Integer = 1 To startno - 1
            Dim dr As DataRow = ds.Tables(0).NewRow
            dr.Item("irai_id") = 9999999
            ds.Tables(0).Rows.InsertAt(dr, 0)
        Next
    End Sub
    ''' <summary>
    ''' Draws one page from row key onward, then decides from the remaining rows and the print range
    ''' whether another page follows.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pd.PrintPage

        If pagePreViewFlg = True And pageStartKey.Count = 0 Then
            pageStartKey.Add(0)
        End If
        ' For a range print beginning after page 1, the first page jumps key to
        ' pageStartKey(FromPage - 1); for example, FromPage 2 reads entry 1. That entry exists
        ' only after a preview pass.
        If e.PageSettings.PrinterSettings.PrintRange = Printing.PrintRange.SomePages Then
            If e.PageSettings.PrinterSettings.FromPage > 1 And printStart = True Then

                Dim pag As Integer = e.PageSettings.PrinterSettings.FromPage
                key = pageStartKey(pag - 1)
                il_page = e.PageSettings.PrinterSettings.FromPage
            End If
        End If

        e.Graphics.PageUnit = GraphicsUnit.Millimeter
        ' 描画用クラスのインスタンスを生成
        Dim dw As New c_listdraw
        ' 描画領域を設定

        dw.list = e

        ' フォントを設定
        dw.SetFontType("ＭＳ ゴシック")

        ' 描画したい文字列を設定
        Dim s As String = ""
        Dim n As String = ""

        '印字開始位置調整
        Dim dblmargin_y As Decimal = topmargin

        Dim dblmargin_x As Decimal = leftmargin

        ' A stored margin of 30 reaches setmargin as 3.
        dblmargin_y = dblmargin_y / 10
        dblmargin_x = dblmargin_x / 10
        dw.setmargin(dblmargin_x, dblmargin_y)

        Dim col As Integer = LabelClass.ColumnCount
        Dim row As Integer = LabelClass.RowCount
        Dim width As Decimal = LabelClass.Width
        Dim height As Decimal = LabelClass.Height
        Dim topm As Decimal = LabelClass.TopMargin

        Dim leftm As Decimal = LabelClass.LeftMargin
        Dim col_space As Decimal = LabelClass.ColumnSpace
        Dim row_space As Decimal = LabelClass.RowSpace

        'ラベルカウント（プリンターのフィーダーに合わせる）
        Dim cntlabel As Integer = 1
        ' Labels per page equal columns times rows, so 2 columns by 6 rows gives 12.
        Dim maxlabel As Integer = col * row
        Dim setleft As Decimal = leftm
        Dim settop As Decimal = topm


        ' Reset on every page; it holds the real count only after a job ends.
        il_totalpage = 1

        Dim i As Integer = 0
        Dim Rowct As Integer = 1
        ' Rowct counts labels on this page. The loop exits after maxlabel labels, leaving key on
        ' the first row of the next page.
        For i = key To ds.Tables(0).Rows.Count() - 1
            Dim dr As DataRow = ds.Tables(0).Rows(i)

            If Rowct > maxlabel Then
                Exit For
            End If

            Dim dspdata As String = ""
            ' Placeholder rows have irai_id 9999999 and skip the zip. A zip of 1234567 prints as
            ' 123-4567, and an empty zip prints a fixed dash pattern to keep the address aligned.
            If dr.Item("irai_id") <> "9999999" Then
                If BlankCheckValue(dr.Item("niuke_zip"), TypeS.Str) = "" Then
                    dspdata = "   -    "
                Else
                    dspdata = Mid(BlankCheckValue(dr.Item("niuke_zip"), TypeS.Str), 1, 3) + "-" + Mid(BlankCheckValue(dr.Item("niuke_zip"), TypeS.Str), 4)
                End If
            End If
            ' Both address lines form one block, with a CRLF between them.
            dspdata = dspdata + "  " + BlankCheckValue(dr.Item("niuke_address1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr.Item("niuke_address2"), TypeS.Str)

            ' The niuke_ block starts at the slot's corner. The following lines stack by each
            ' call's last argument: address at 0 with 0.8, yagou at 0.8 with 0.4, and name at 1.2.
            dw.stringLT(dspdata, _
                        setleft, _
                        settop, _
                        12, _
                        width, _
                        0.8)

            dspdata = BlankCheckValue(dr.Item("niuke_yagou"), TypeS.Str)
            dw.stringLT(dspdata, _
                        setleft, _
                        settop + 0.8, _
                        12, _
                        width, _
                        0.4)
            dspdata = BlankCheckValue(dr.Item("niuke_name1"), TypeS.Str) + " "
            If dr.Item("irai_id") <> "9999999" Then

                dw.stringLC(dspdata, _
                            setleft, _
                            settop + 0.8 + 0.4, _
                            14, _
                            width, _
                            0.8)
            End If

            ' The TEL has no prefix, sits at 1.3 across and 1.9 down, and is drawn even for
            ' placeholder rows.
            dspdata = BlankCheckValue(dr.Item("niuke_tel"), TypeS.Str)
            dw.stringLC(dspdata, _
                        setleft + 1.3, _
                        settop + 0.7 + 0.4 + 0.8, _
                        14, _
                        width, _
                        0.8)


            dspdata = BlankCheckValue(dr.Item("ls_yy"), TypeS.Str)
            dw.stringLC(dspdata, _
                        setleft + 6.4, _
                        settop + 2.8, _
                        11, _
                        width, _
                        0.8)

            dspdata = BlankCheckValue(dr.Item("ls_mm"), TypeS.Str)
            dw.stringLC(dspdata, _
                        setleft + 7.3, _
                        settop + 2.8, _
                        11, _
                        width, _
                        0.8)

            dspdata = BlankCheckValue(dr.Item("ls_dd"), TypeS.Str)
            dw.stringLC(dspdata, _
                        setleft + 8.4, _
                        settop + 2.8, _
                        11, _
                        width, _
                        0.8)
            ' Reset so that a placeholder row's irai_ block does not begin with text left over
            ' from the date fields.
            dspdata = ""
            If dr.Item("irai_id") <> "9999999" Then
                If BlankCheckValue(dr.Item("irai_zip"), TypeS.Str) = "" Then
                    dspdata = "   -    "
                Else
                    dspdata = Mid(BlankCheckValue(dr.Item("irai_zip"), TypeS.Str), 1, 3) + "-" + Mid(BlankCheckValue(dr.Item("irai_zip"), TypeS.Str), 4)
                End If
            End If
            dspdata = dspdata + "  " + BlankCheckValue(dr.Item("irai_address1"), TypeS.Str) + vbCrLf + BlankCheckValue(dr.Item("irai_address2"), TypeS.Str)

            dw.stringLT(dspdata, _
                        setleft, _
                        settop + 3.7, _
                        12, _
                        width, _
                        0.8)
            dspdata = BlankCheckValue(dr.Item("irai_yagou"), TypeS.Str)
            dw.stringLT(dspdata, _
                        setleft, _
                        settop + 3.7 + 0.8, _
                        12, _
                        width, _
                        0.4)


            dspdata = BlankCheckValue(dr.Item("irai_name1"), TypeS.Str) + " "
            ' Any code other than 001, 002 or 003, including blank, falls back to 様. The irai_
            ' block follows the same stacking as the niuke_ block, from 3.7.
            Select Case BlankCheckValue(dr.Item("irai_keisyo"), TypeS.Str)
                Case "001" '様
                    dspdata = dspdata + "様"
                Case "002" '御中 
                    dspdata = dspdata + "御中"
                Case "003" '先生 
                    dspdata = dspdata + "先生"
                Case Else
                    dspdata = dspdata + "様"
            End Select

            If dr.Item("irai_id") <> "9999999" Then
                dw.stringLC(dspdata, _
                            setleft, _
                            settop + 3.7 + 0.8 + 0.4, _
                            14, _
                            width, _
                            0.8)
            End If

            ' The count is drawn at 7.5 across and 4.0 down, for every row including placeholders.
            dspdata = BlankCheckValue(dr.Item("print_kogutimaisu"), TypeS.Str)
            dw.stringLT(dspdata, _
                        setleft + 7.5, _
                        settop + 4.0, _
                        12, _
                        width, _
                        0.7)
            ' Steps right by width + col_space. When cntlabel passes col, it goes back to leftm
            ' and down by height + row_space. For example, with col 3, leftm 0, width 6 and
            ' col_space 0.5, labels sit at 0, 6.5 and 13, then at 0 on the next row.
            Rowct = Rowct + 1
            cntlabel = cntlabel + 1
            '列数を超えたので改行
            If cntlabel > col Then
                setleft = leftm
                settop = settop + height + row_space
                cntlabel = 1
            Else
                setleft = setleft + width + col_space
            End If
            ' Advances only for drawn rows, so an Exit For leaves key on the next page's first
            ' row.
            key = key + 1
        Next

        '明細が残っている場合
        If key <= ds.Tables(0).Rows.Count() - 1 Then
            ' Rows remain, so another page follows; in preview, its start row is stored at the
            ' index matching the new il_page.
            il_page = il_page + 1
            e.HasMorePages = True
            If pagePreViewFlg Then
                pageStartKey.Add(key)
            End If

            '範囲印刷の場合は最終ページで印刷を終了
            If pagePreViewFlg = False Then
                ' A range job stops once il_page passes ToPage and resets the state as at the end
                ' of a job. For example, with ToPage 3, printing ends after page 3, when il_page
                ' reaches 4.
                If e.PageSettings.PrinterSettings.PrintRange <> Printing.PrintRange.SomePages OrElse il_page <= e.PageSettings.PrinterSettings.ToPage Then
                    printStart = False
                Else
                    e.HasMorePages = False
                    key = 0
                    il_totalpage = il_page
                    il_page = 1
                    printStart = True
                End If
            End If
        Else
            ' Last row drawn: key and il_page are rewound, and pagePreViewFlg is cleared so that
            ' the next run uses the recorded page starts.
            e.HasMorePages = False
            key = 0
            il_totalpage = il_page
            il_page = 1
            pagePreViewFlg = False
            printStart = True
        End If

    End Sub
End Class
