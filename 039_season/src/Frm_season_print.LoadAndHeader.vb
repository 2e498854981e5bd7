' Hosts a maximized plugin form whose list grid columns keep their width and visibility between
' sessions. The host hands in the shared global value object through SetValue, and Load reads its
' zoom flag, so it must be set before the form loads. On load, saved column settings are applied
' from three comma-separated user settings, and then a header context menu is built for toggling
' columns. On closing, the current column state is written back to the same settings.
Partial Public Class Frm_season_print
    Inherits System.Windows.Forms.Form
    Implements cls.If_plugin

    ReadOnly Property GetValue() As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property
    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ' CType throws if val is not a Cls_GlovalValiable, so the host must pass that type.
        ClsGloval = CType(val, cls.Cls_GlovalValiable)
    End Sub

    Private Sub Frm_season_print_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Saving on every close lets the next load restore the columns as the user left them.
        Call ColumnConditionSave()
    End Sub

    Private Sub Frm_season_print_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ClsGloval.gs_zoom = True Then
            Me.GcResize1.AllowResize = True
        Else
            Me.GcResize1.AllowResize = False
        End If
        'WindowStateを最大化にする
        Me.WindowState = FormWindowState.Maximized
        ' ColumnConditionSet runs before CreateHeader so the menu check marks show the restored
        ' visibility, and it fills tags, which ToolStrip_Click loops over.
        Call CustomizeCheck()
        Call InitialSetup()
        ue_query()
        '章印字列の表示レ点制御(ホワイトリスト方式)
        Call ColumnConditionSet()
        'ヘッダーメニューの生成
        Call CreateHeader()
    End Sub

    Private Sub CustomizeCheck()
        Try
            ' The customer option turns on only if DraretorNoen.dll is in the application folder.
            ' Any error during the check counts as not installed.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\DraretorNoen.dll") = True Then
                Me.DraretorFlg = True
            Else
                Me.DraretorFlg = False
            End If
        Catch ex As Exception
            Me.DraretorFlg = False
        End Try
    End Sub

    Private Sub CreateHeader()
        Dim cmslist As New List(Of ToolStripMenuItem)
        ' One menu item is built for each of columns 5 through 20, sixteen in all, labelled with
        ' the header text; if reading visibility fails the item stays unchecked.
        For i As Integer = 5 To 20
            Dim tsddl As New ToolStripMenuItem()
            tsddl.Text = Me.fps_list.ColumnHeader.Cells(0, i).Text
            Try
                ' The item shows whether the column is visible now.
                If Me.fps_list.Columns(i).Visible Then
                    tsddl.Checked = True
                Else
                    tsddl.Checked = False
                End If
            Catch ex As Exception
            End Try
            AddHandler tsddl.Click, AddressOf ToolStrip_Click
            cmslist.Add(tsddl)
        Next
        Me.cms_header.Items.AddRange(cmslist.ToArray)
    End Sub

    Private Sub ToolStrip_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        DirectCast(sender, ToolStripMenuItem).Checked = Not DirectCast(sender, ToolStripMenuItem).Checked
        ' The outer loop only repeats the same header-text match tags.Length times, so with an
        ' empty tags array no column changes; every column whose header equals the item text takes
        ' the new check state.
        For i As Integer = 0 To tags.Length - 1 Step 1
            For j As Integer = 0 To Me.fps_list.ColumnCount - 1 Step 1
                If Me.fps_list.ColumnHeader.Cells(0, j).Text = DirectCast(sender, ToolStripMenuItem).Text Then
                    Me.fps_list.Columns(j).Visible = DirectCast(sender, ToolStripMenuItem).Checked
                End If
            Next
        Next
    End Sub

    Private Sub ColumnConditionSet()
        ' Any failure, such as fewer widths than tags or a value CSng or CBool cannot parse,
        ' silently ends the loop, and columns already matched keep their new settings.
        Try
            tags = Split(My.Settings.tagname, ",")
            wid = Split(My.Settings.columnwidth, ",")
            vis = Split(My.Settings.visikbn, ",")

            ' The three settings pair by index: with tagname "A,B", columnwidth "80,120" and
            ' visikbn "True,False", the column headed B gets width 120 and is hidden.
            For i As Integer = 0 To tags.Length - 1
                For ii As Integer = 0 To Me.fps_list.ColumnCount - 1
                    If Not IsNothing(Me.fps_list.ColumnHeader.Cells(0, ii).Text) Then
                        If Me.fps_list.ColumnHeader.Cells(0, ii).Text.ToString = tags(i) Then
                            Me.fps_list.Columns(ii).Width = CSng(wid(i))
                            Me.fps_list.Columns(ii).Visible = CBool(vis(i))
                        End If
                    End If
                Next
            Next
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ColumnConditionSave()
        Try
            Dim tagList As New List(Of String)
            Dim widList As New List(Of String)
            Dim visList As New List(Of String)
            For i As Integer = 0 To Me.fps_list.ColumnCount - 1
                ' Columns without header text are skipped in all three lists together, so the
                ' lists stay aligned index for index.
                If Not IsNothing(Me.fps_list.ColumnHeader.Cells(0, i).Text) Then
                    tagList.Add(Me.fps_list.ColumnHeader.Cells(0, i).Text.ToString())
                    widList.Add(Me.fps_list.Columns(i).Width)
                    ' Visible.ToString gives True or False, which CBool reads back in
                    ' ColumnConditionSet.
                    visList.Add(Me.fps_list.Columns(i).Visible.ToString())
                End If
            Next
            My.Settings.tagname = Join(tagList.ToArray, ",")
            My.Settings.columnwidth = Join(widList.ToArray, ",")
            My.Settings.visikbn = Join(visList.ToArray, ",")
            ' An exception earlier in this block skips Save, so nothing from this close is
            ' persisted.
            My.Settings.Save()
        Catch ex As Exception
        End Try
    End Sub
End Class
