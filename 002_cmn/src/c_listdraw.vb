Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

' Print drawing on a page whose unit the caller sets to millimetres: positions and sizes in centimetres
' (wakuline in millimetres), shifted by the margin, font sizes in points. stringLT/LC take
' (text, x, y, size, width, height), the other string calls (text, x, y, width, height, size); a width and
' height of 0 place the text at the point. The brush set by setbrushColor serves the next drawing only.
Public Class c_listdraw

    Public list As PrintPageEventArgs
    Private fontName As String = "ＭＳ ゴシック"
    Private marginX As Single
    Private marginY As Single
    Private nextBrush As Brush

    Public Sub SetFontType(ByVal name As String)
        fontName = name
    End Sub

    Public Sub setmargin(ByVal x As Single, ByVal y As Single)
        marginX = x
        marginY = y
    End Sub

    Public Sub setbrushColor(ByVal b As Brush)
        nextBrush = b
    End Sub

    Private Function TakeBrush() As Brush
        Dim b As Brush = If(nextBrush, Brushes.Black)
        nextBrush = Nothing
        Return b
    End Function

    ' A rectangle in centimetres, as millimetres on the page.
    Private Function Box(ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single) As RectangleF
        Return New RectangleF((x + marginX) * 10, (y + marginY) * 10, w * 10, h * 10)
    End Function

    Private Sub DrawText(ByVal text As Object, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single, ByVal size As Single,
                         ByVal align As StringAlignment, ByVal lineAlign As StringAlignment, ByVal bold As Boolean, ByVal fit As Boolean, Optional ByVal wrap As Boolean = False)
        Using fmt As New StringFormat
            fmt.Alignment = align
            fmt.LineAlignment = lineAlign
            If Not wrap Then fmt.FormatFlags = StringFormatFlags.NoWrap Or StringFormatFlags.NoClip
            PutText(text, TakeBrush(), Box(x, y, w, h), size, If(bold, FontStyle.Bold, FontStyle.Regular), fmt, fit)
        End Using
    End Sub

    ' Draws text in a box given in millimetres (at its corner when it has no size). The text is laid out in
    ' device pixels, which every Graphics places the same, whatever page unit the caller set. A printer page
    ' under Mono is a PostScript surface whose device pixel is a point, whatever DpiX says; it shows no
    ' visible bounds, and text clipped to its box would vanish there.
    Private Sub PutText(ByVal text As Object, ByVal b As Brush, ByVal mm As RectangleF, ByVal size As Single, ByVal style As FontStyle, ByVal fmt As StringFormat, ByVal fit As Boolean)
        Dim s As String = If(text Is Nothing, "", text.ToString)
        Dim g As Graphics = list.Graphics
        Dim state As Drawing2D.GraphicsState = g.Save()
        g.ResetTransform()
        g.PageUnit = GraphicsUnit.Pixel
        g.PageScale = 1
        Dim postScript As Boolean = g.VisibleClipBounds.IsEmpty
        Dim px As Single = If(postScript, 72.0F, g.DpiX) / 25.4F
        Dim scale As Single = If(postScript, 72.0F, g.DpiY) / 72.0F
        If postScript Then fmt.FormatFlags = fmt.FormatFlags Or StringFormatFlags.NoClip
        Dim r As New RectangleF(mm.X * px, mm.Y * px, mm.Width * px, mm.Height * px)
        size = Math.Max(size, 1)
        Dim f As New Font(fontName, size * scale, style, GraphicsUnit.Pixel)
        If fit AndAlso r.Width > 0 Then
            Do While size > 1 AndAlso g.MeasureString(s, f).Width > r.Width
                size -= 0.5F
                f.Dispose()
                f = New Font(fontName, size * scale, style, GraphicsUnit.Pixel)
            Loop
        End If
        If r.Width <= 0 AndAlso r.Height <= 0 Then
            g.DrawString(s, f, b, r.Location, fmt)
        Else
            g.DrawString(s, f, b, r, fmt)
        End If
        f.Dispose()
        g.Restore(state)
    End Sub

    Public Sub stringLT(ByVal text As Object, ByVal x As Single, ByVal y As Single, ByVal size As Single, ByVal w As Single, ByVal h As Single)
        DrawText(text, x, y, w, h, size, StringAlignment.Near, StringAlignment.Near, False, False, w > 0)
    End Sub

    Public Sub stringLC(ByVal text As Object, ByVal x As Single, ByVal y As Single, ByVal size As Single, ByVal w As Single, ByVal h As Single)
        DrawText(text, x, y, w, h, size, StringAlignment.Near, StringAlignment.Center, False, False)
    End Sub

    Public Sub stringCC(ByVal text As Object, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single, ByVal size As Single)
        DrawText(text, x, y, w, h, size, StringAlignment.Center, StringAlignment.Center, False, False)
    End Sub

    Public Sub stringRC(ByVal text As Object, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single, ByVal size As Single)
        DrawText(text, x, y, w, h, size, StringAlignment.Far, StringAlignment.Center, False, False)
    End Sub

    Public Sub stringLCB(ByVal text As Object, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single, ByVal size As Single)
        DrawText(text, x, y, w, h, size, StringAlignment.Near, StringAlignment.Center, True, False)
    End Sub

    Public Sub stringCCB(ByVal text As Object, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single, ByVal size As Single)
        DrawText(text, x, y, w, h, size, StringAlignment.Center, StringAlignment.Center, True, False)
    End Sub

    Public Sub stringRCB(ByVal text As Object, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single, ByVal size As Single)
        DrawText(text, x, y, w, h, size, StringAlignment.Far, StringAlignment.Center, True, False)
    End Sub

    ''' <summary>As stringRC, the font made smaller until the text fits the width.</summary>
    Public Sub stringRC_AUTO(ByVal text As Object, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single, ByVal size As Single)
        DrawText(text, x, y, w, h, size, StringAlignment.Far, StringAlignment.Center, False, True)
    End Sub

    ''' <summary>As stringRCB, the font made smaller until the text fits the width.</summary>
    Public Sub stringRCB_AUTO(ByVal text As Object, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single, ByVal size As Single)
        DrawText(text, x, y, w, h, size, StringAlignment.Far, StringAlignment.Center, True, True)
    End Sub

    ''' <summary>A line from (x1, y1) to (x2, y2), penWidth in millimetres.</summary>
    Public Sub line(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal penWidth As Single)
        Using p As New Pen(TakeBrush(), penWidth)
            list.Graphics.DrawLine(p, (x1 + marginX) * 10, (y1 + marginY) * 10, (x2 + marginX) * 10, (y2 + marginY) * 10)
        End Using
    End Sub

    ''' <summary>A frame with corners (x1, y1) and (x2, y2), penWidth in millimetres.</summary>
    Public Sub pie(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal penWidth As Single)
        Using p As New Pen(TakeBrush(), penWidth)
            Dim r As RectangleF = Box(Math.Min(x1, x2), Math.Min(y1, y2), Math.Abs(x2 - x1), Math.Abs(y2 - y1))
            list.Graphics.DrawRectangle(p, r.X, r.Y, r.Width, r.Height)
        End Using
    End Sub

    ''' <summary>A frame at (x, y) of w by h, all in millimetres (the margin still in centimetres).</summary>
    Public Sub wakuline(ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single, ByVal penWidth As Single)
        Using p As New Pen(TakeBrush(), penWidth)
            list.Graphics.DrawRectangle(p, x + marginX * 10, y + marginY * 10, w, h)
        End Using
    End Sub

    ''' <summary>A filled box.</summary>
    Public Sub wakufill(ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single)
        list.Graphics.FillRectangle(TakeBrush(), Box(x, y, w, h))
    End Sub

    ''' <summary>A filled box with text centred in it in textBrush.</summary>
    Public Sub wakufillText(ByVal text As Object, ByVal textBrush As Brush, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single, ByVal size As Single)
        wakufill(x, y, w, h)
        nextBrush = textBrush
        stringCC(text, x, y, w, h, size)
    End Sub

    ''' <summary>A rounded box (corner radius in centimetres) filled with fillBrush, framed with lineBrush, its text centred (one character a line in a tall box).</summary>
    Public Sub FillRoundedRectangle(ByVal text As Object, ByVal textBrush As Brush, ByVal size As Single, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single,
                                    ByVal lineBrush As Brush, ByVal fillBrush As Brush, ByVal radius As Single, ByVal lineWidth As Single)
        Dim r As RectangleF = Box(x, y, w, h)
        Dim d As Single = Math.Min(radius * 20, Math.Min(r.Width, r.Height))
        Using path As New GraphicsPath, p As New Pen(lineBrush, lineWidth * 0.3528F), fmt As New StringFormat
            If d > 0 Then
                path.AddArc(r.X, r.Y, d, d, 180, 90)
                path.AddArc(r.Right - d, r.Y, d, d, 270, 90)
                path.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
                path.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
                path.CloseFigure()
            Else
                path.AddRectangle(r)
            End If
            list.Graphics.FillPath(fillBrush, path)
            list.Graphics.DrawPath(p, path)
            fmt.Alignment = StringAlignment.Center
            fmt.LineAlignment = StringAlignment.Center
            fmt.FormatFlags = StringFormatFlags.NoClip
            Dim s As String = If(text Is Nothing, "", text.ToString)
            If h > w Then s = String.Join(vbLf, s.ToCharArray().Select(Function(c) c.ToString()))
            PutText(s, textBrush, r, size, FontStyle.Regular, fmt, False)
        End Using
    End Sub

End Class
