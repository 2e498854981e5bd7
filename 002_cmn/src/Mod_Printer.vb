Imports System.Drawing.Printing

' Printers and their papers as the print system reports them (PrinterSettings), for Frm_printerSet.
Public Module Mod_Printer

    Public Structure PRINTER_INFO_2
        Public pPrinterName As String
        Public pPortName As String
    End Structure

    ''' <summary>The names of the installed printers.</summary>
    Public Function GetPrinters() As List(Of String)
        Dim list As New List(Of String)
        For Each name As String In PrinterSettings.InstalledPrinters
            list.Add(name)
        Next
        Return list
    End Function

    ''' <summary>The printer's name and port (the print system names no port apart from the printer).</summary>
    Public Function GetPrinterInfo(ByVal printerName As String) As PRINTER_INFO_2
        Dim info As New PRINTER_INFO_2
        info.pPrinterName = printerName
        info.pPortName = printerName
        Return info
    End Function

    Private Function PaperSizes(ByVal printerName As String) As PrinterSettings.PaperSizeCollection
        Dim ps As New PrinterSettings
        ps.PrinterName = printerName
        Return ps.PaperSizes
    End Function

    ''' <summary>The names of the papers the printer takes.</summary>
    Public Function GetPapers(ByVal printerName As String, ByVal portName As String) As List(Of String)
        Dim list As New List(Of String)
        For Each p As PaperSize In PaperSizes(printerName)
            list.Add(p.PaperName)
        Next
        Return list
    End Function

    ''' <summary>The paper's number (its kind), or 0 when the printer has no paper of that name.</summary>
    Public Function GetPaperNumber(ByVal printerName As String, ByVal portName As String, ByVal paperName As String) As Integer
        For Each p As PaperSize In PaperSizes(printerName)
            If p.PaperName = paperName Then Return p.RawKind
        Next
        Return 0
    End Function

End Module
