Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

' Writes a resized JPEG copy of a picture.
Public Class cls_resize

    ''' <summary>
    ''' width or height 0 keeps the picture's proportions; mode names an InterpolationMode.
    ''' </summary>
    Public Shared Sub ResizeImage(ByVal src As String, ByVal dest As String, ByVal width As Integer, ByVal height As Integer, ByVal mode As String)
        src = src.Replace("\"c, IO.Path.DirectorySeparatorChar)
        dest = dest.Replace("\"c, IO.Path.DirectorySeparatorChar)
        Using img As Image = Image.FromFile(src)
            If width <= 0 AndAlso height <= 0 Then
                width = img.Width
                height = img.Height
            ElseIf height <= 0 Then
                height = Math.Max(1, CInt(img.Height * width / img.Width))
            ElseIf width <= 0 Then
                width = Math.Max(1, CInt(img.Width * height / img.Height))
            End If
            Using bmp As New Bitmap(width, height)
                Using g As Graphics = Graphics.FromImage(bmp)
                    g.InterpolationMode = CType([Enum].Parse(GetType(InterpolationMode), mode, True), InterpolationMode)
                    g.DrawImage(img, 0, 0, width, height)
                End Using
                bmp.Save(dest, ImageFormat.Jpeg)
            End Using
        End Using
    End Sub

End Class
