Imports CrystalDecisions.CrystalReports.Engine
Imports YoteiKanryo.daListTableAdapters

''' <summary>
''' The lists of the menu: fills the daList table of list_name for the period typed at the top and shows and prints it.
''' </summary>
Public Class Frm_Preview
    Inherits Form

    Public w_title As String = ""
    Public list_name As String = ""
    Public idt_s As Date = Date.Today
    Public idt_e As Date = Date.Today

    Public ds As New daList
    Public report As ReportDocument

    Friend WithEvents dtp_s As New TextBox With {.Name = "dtp_s", .Dock = DockStyle.Left, .Width = 110}
    Friend WithEvents dtp_e As New TextBox With {.Name = "dtp_e", .Dock = DockStyle.Left, .Width = 110}
    Friend WithEvents cb_retrieve As New Button With {.Name = "cb_retrieve", .Text = "表示", .Dock = DockStyle.Left, .Width = 80}
    Friend WithEvents cb_print As New Button With {.Name = "cb_print", .Text = "印刷", .Dock = DockStyle.Left, .Width = 80}
    Friend WithEvents cb_close As New Button With {.Name = "cb_close", .Text = "閉じる", .Dock = DockStyle.Right, .Width = 80}
    Friend WithEvents CrystalReportViewer1 As New CrystalDecisions.Windows.Forms.CrystalReportViewer With {.Name = "CrystalReportViewer1", .Dock = DockStyle.Fill}

    Public Sub New()
        Dim pnl As New Panel With {.Dock = DockStyle.Top, .Height = 32}
        pnl.Controls.Add(cb_print)
        pnl.Controls.Add(cb_retrieve)
        pnl.Controls.Add(dtp_e)
        pnl.Controls.Add(New Label With {.Text = "～", .Dock = DockStyle.Left, .Width = 24, .TextAlign = ContentAlignment.MiddleCenter})
        pnl.Controls.Add(dtp_s)
        pnl.Controls.Add(New Label With {.Text = "期間", .Dock = DockStyle.Left, .Width = 50, .TextAlign = ContentAlignment.MiddleCenter})
        pnl.Controls.Add(cb_close)
        Me.Controls.Add(CrystalReportViewer1)
        Me.Controls.Add(pnl)
        Me.Size = New Size(1000, 700)
    End Sub

    Private Sub Frm_Preview_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = w_title
        dtp_s.Text = idt_s.ToString("yyyy/MM/dd")
        dtp_e.Text = idt_e.ToString("yyyy/MM/dd")
        ue_retrieve()
    End Sub

    ''' <summary>Fills the list's table for the period; False when a date is not a date.</summary>
    Public Function ue_retrieve() As Boolean
        If Not Date.TryParse(dtp_s.Text, idt_s) OrElse Not Date.TryParse(dtp_e.Text, idt_e) Then
            MessageBox.Show("期間が指定されていないか、日付の形式が違っています。")
            Return False
        End If
        Dim table As DataTable
        Select Case list_name
            Case "suryo"
                Call New yoteisyukeiTableAdapter().Fill(ds.yoteisyukei, idt_s.ToString("yyyy/MM/dd"), idt_e.ToString("yyyy/MM/dd"))
                table = ds.yoteisyukei
            Case "mihasou"
                Call New mihasouListTableAdapter().Fill(ds.mihasouList, idt_s, idt_e)
                table = ds.mihasouList
            Case "yoteigai"
                Call New mihasouListTableAdapter().FillBy(ds.mihasouList, idt_s, idt_e)
                table = ds.mihasouList
            Case Else
                Return False
        End Select
        report = New ReportDocument With {.Name = w_title}
        report.SetDataSource(table)
        CrystalReportViewer1.ReportSource = report
        Return True
    End Function

    Private Sub cb_retrieve_Click(sender As Object, e As EventArgs) Handles cb_retrieve.Click
        ue_retrieve()
    End Sub

    Private Sub cb_print_Click(sender As Object, e As EventArgs) Handles cb_print.Click
        If report IsNot Nothing Then
            report.PrintToPrinter(1, False, 0, 0)
        End If
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub
End Class
