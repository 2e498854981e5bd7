Imports CrystalDecisions.CrystalReports.Engine
Imports mitumori.Ds_mitumoriTableAdapters

''' <summary>
''' The part's report viewer: fills the Ds_mitumori table of list_name for the company and shows and prints it.
''' The monthly lists cover twelve months from idt_s (asked through Frm_con_nengetu when not set).
''' </summary>
Public Class Frm_Preview
    Inherits Form
    Implements cls.If_plugin

    Public w_title As String = ""
    Public list_name As String = ""
    Public il_denno As Long
    Public idt_regdt As Date
    Public idt_s As Date
    Public idt_e As Date

    Public ds As New Ds_mitumori
    Public report As ReportDocument

    Friend WithEvents cb_print As New Button With {.Name = "cb_print", .Text = "印刷", .Dock = DockStyle.Left, .Width = 100}
    Friend WithEvents cb_close As New Button With {.Name = "cb_close", .Text = "閉じる", .Dock = DockStyle.Right, .Width = 100}
    Friend WithEvents CrystalReportViewer1 As New CrystalDecisions.Windows.Forms.CrystalReportViewer With {.Name = "CrystalReportViewer1", .Dock = DockStyle.Fill}

    Public Sub New()
        Dim pnl As New Panel With {.Dock = DockStyle.Top, .Height = 36}
        pnl.Controls.Add(cb_print)
        pnl.Controls.Add(cb_close)
        Me.Controls.Add(CrystalReportViewer1)
        Me.Controls.Add(pnl)
        Me.Size = New Size(1000, 700)
    End Sub

    Public ReadOnly Property GetValue As Object Implements cls.If_plugin.GetValue
        Get
            Return ClsGloval
        End Get
    End Property

    Public Sub SetValue(ByRef val As Object) Implements cls.If_plugin.SetValue
        ClsGloval = val
    End Sub

    Private Sub Frm_Preview_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = w_title
        If Not ue_retrieve() Then
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End If
        CrystalReportViewer1.ReportSource = report
    End Sub

    ''' <summary>Fills the list's table; False when the period is not given.</summary>
    Public Function ue_retrieve() As Boolean
        Dim com As String = ClsGloval.gs_company
        Dim table As DataTable
        Select Case list_name
            Case "Mitumorisyo"
                Call New MitumorisyoTableAdapter().Fill(ds.Mitumorisyo, com, il_denno, idt_regdt)
                table = ds.Mitumorisyo
            Case "Seikyusyo"
                Call New SeikyusyoTableAdapter().Fill(ds.Seikyusyo, com, il_denno, idt_regdt)
                table = ds.Seikyusyo
            Case "Nouhinsyo"
                Call New NouhinsyoTableAdapter().Fill(ds.Nouhinsyo, com, il_denno, idt_regdt)
                table = ds.Nouhinsyo
            Case "MinyukinList"
                Call New MinyukinListTableAdapter().Fill(ds.MinyukinList, com)
                table = ds.MinyukinList
            Case Else
                If Not GetPeriod() Then
                    Return False
                End If
                Select Case list_name
                    Case "SeikyusyoIkkatu"
                        Call New SeikyusyoTableAdapter().FillBy(ds.Seikyusyo, com, idt_s, idt_e)
                        table = ds.Seikyusyo
                    Case "TukiJutyuItiran"
                        Call New TukiJutyuItiranTableAdapter().Fill(ds.TukiJutyuItiran, idt_s, com, idt_e)
                        table = ds.TukiJutyuItiran
                    Case "TukiSeikyuYotei"
                        Call New TukiSeikyuYoteiTableAdapter().Fill(ds.TukiSeikyuYotei, idt_s, com, idt_e)
                        table = ds.TukiSeikyuYotei
                    Case "TukiNyukinYotei"
                        Call New TukiNyukinYoteiTableAdapter().Fill(ds.TukiNyukinYotei, idt_s, com, idt_e)
                        table = ds.TukiNyukinYotei
                    Case "TukiJisseki"
                        Call New jissekiTableAdapter().Fill(ds.jisseki, idt_s, com, idt_e)
                        table = ds.jisseki
                    Case Else
                        Return False
                End Select
        End Select
        report = New ReportDocument With {.Name = w_title}
        report.SetDataSource(table)
        Return True
    End Function

    ''' <summary>The monthly lists and the bulk print cover a year or a month from the chosen month.</summary>
    Private Function GetPeriod() As Boolean
        If idt_s = Nothing Then
            Dim frm As New Frm_con_nengetu
            frm.list_name = list_name
            If frm.ShowDialog() <> DialogResult.OK Then
                Return False
            End If
            idt_s = frm.idt_hiduke
        End If
        If idt_e = Nothing Then
            If list_name = "SeikyusyoIkkatu" Then
                idt_e = idt_s.AddMonths(1).AddDays(-1)
            Else
                idt_e = idt_s.AddMonths(12).AddDays(-1)
            End If
        End If
        Return True
    End Function

    Private Sub cb_print_Click(sender As Object, e As EventArgs) Handles cb_print.Click
        report.PrintToPrinter(1, False, 0, 0)
    End Sub

    Private Sub cb_close_Click(sender As Object, e As EventArgs) Handles cb_close.Click
        Me.Close()
    End Sub
End Class
