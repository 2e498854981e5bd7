''' <summary>
''' A dialog for choosing a printer and one of its papers: the lists come from Mod_Printer using the
''' printer name plus the port from GetPrinterInfo, and the label shows the selected paper's number.
''' Changing either combo refreshes the items below it. Button1 copies the choices into the public
''' fields and returns OK, while Button2 just closes.
''' </summary>
Public Class Frm_printerSet

    ''' <summary>
    ''' They stay empty until the set button is pressed.
    ''' </summary>
    Public printer_name As String = ""
    Public paperno As String = ""
    Public paper_name As String = ""

    Private Sub Frm_printerSet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.cmb_printer.Items.AddRange(GetPrinters.ToArray())


        If cmb_printer.Items.Count > 0 Then

            ' Setting SelectedIndex from -1 to 0 also raises cmb_printer_SelectedIndexChanged, so
            ' the paper list is filled there first; the Clear below stops Load from adding it a
            ' second time.
            cmb_printer.SelectedIndex = 0

            ' GetPapers and GetPaperNumber both take the printer name together with the port name
            ' read from PRINTER_INFO_2.
            Dim info As PRINTER_INFO_2 = GetPrinterInfo(Me.cmb_printer.Text)
            Dim portName As String = info.pPortName

            cmb_paper.Items.Clear()
            cmb_paper.Items.AddRange(Mod_Printer.GetPapers(Me.cmb_printer.Text, portName).ToArray())

            If cmb_paper.Items.Count > 0 Then
                cmb_paper.SelectedIndex = 0
                Me.lbl_paperno.Text = CStr(Mod_Printer.GetPaperNumber(Me.cmb_printer.Text, portName, Me.cmb_paper.Text))
            End If


        End If


    End Sub

    Private Sub cmb_printer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_printer.SelectedIndexChanged


        ' Clearing keeps the previous printer's papers out of the list, and blanking the label
        ' means a printer with no papers shows no number.
        cmb_paper.Items.Clear()
        Me.lbl_paperno.Text = ""

        Dim info As PRINTER_INFO_2 = GetPrinterInfo(Me.cmb_printer.Text)
        Dim portName As String = info.pPortName

        cmb_paper.Items.AddRange(Mod_Printer.GetPapers(Me.cmb_printer.Text, portName).ToArray())

        If cmb_paper.Items.Count > 0 Then
            ' Selecting the first paper also raises cmb_paper_SelectedIndexChanged, which sets the
            ' same label.
            cmb_paper.SelectedIndex = 0
            Me.lbl_paperno.Text = CStr(Mod_Printer.GetPaperNumber(Me.cmb_printer.Text, portName, Me.cmb_paper.Text))
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub cmb_paper_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_paper.SelectedIndexChanged

        Dim info As PRINTER_INFO_2 = GetPrinterInfo(Me.cmb_printer.Text)
        Dim portName As String = info.pPortName

        Me.lbl_paperno.Text = CStr(Mod_Printer.GetPaperNumber(Me.cmb_printer.Text, portName, Me.cmb_paper.Text))

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        printer_name = cmb_printer.Text
        ' paperno is the label's text, so it is "" when the printer offered no papers.
        paperno = lbl_paperno.Text
        paper_name = cmb_paper.Text

        ' Only this button returns OK; closing with Button2 leaves the fields empty, so callers
        ' should check DialogResult first.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub
End Class
