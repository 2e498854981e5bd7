' Hides and shows the pages of a tab control by their original index, keeping their order.
Public Class TabPageManager

    Private ReadOnly tab As TabControl
    Private ReadOnly pages As New List(Of TabPage)

    Public Sub New(ByVal tabControl As TabControl)
        tab = tabControl
        For Each p As TabPage In tab.TabPages
            pages.Add(p)
        Next
    End Sub

    Public Sub ChangeTabPageVisible(ByVal index As Integer, ByVal visible As Boolean)
        Dim page As TabPage = pages(index)
        If Not visible Then
            tab.TabPages.Remove(page)
        ElseIf Not tab.TabPages.Contains(page) Then
            Dim pos As Integer = 0
            For i As Integer = 0 To index - 1
                If tab.TabPages.Contains(pages(i)) Then pos += 1
            Next
            tab.TabPages.Insert(pos, page)
        End If
        ' Mono leaves a page hidden that comes to the selected index by an insert or a removal: show it.
        If tab.SelectedTab IsNot Nothing Then tab.SelectedTab.Show()
    End Sub

End Class
