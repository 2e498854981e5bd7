Imports System.IO
Imports System.Text

' An INI file read and written in managed code: sections and keys match without regard to case,
' lines starting with ; or # are comments (a commented key is still listed by GetKeys).
Public Class IniFile

    ''' <summary>One key line of a section.</summary>
    Public Class IniKey
        Public Name As String
        Public value As String
        Public iscommented As Boolean
    End Class

    Private ReadOnly _path As String

    ''' <summary>Opens the file at path; a missing file is created empty when create is True, otherwise it is an error.</summary>
    Public Sub New(ByVal path As String, ByVal create As Boolean)
        If Not File.Exists(path) Then
            If Not create Then Throw New FileNotFoundException("設定ファイルが見つかりません。" & path, path)
            File.WriteAllText(path, "")
        End If
        _path = path
    End Sub

    ''' <summary>The keys of section, commented ones included, in file order.</summary>
    Public Function GetKeys(ByVal section As String) As ArrayList
        Dim list As New ArrayList
        Dim inSection As Boolean = False
        For Each line As String In ReadLines(_path, Nothing)
            Dim t As String = line.Trim
            Dim name As String = SectionName(t)
            If name IsNot Nothing Then
                inSection = String.Equals(name, section, StringComparison.OrdinalIgnoreCase)
                Continue For
            End If
            If Not inSection OrElse t = "" Then Continue For
            Dim k As New IniKey
            k.iscommented = t.StartsWith(";") OrElse t.StartsWith("#")
            If k.iscommented Then t = t.Substring(1).Trim
            Dim eq As Integer = t.IndexOf("="c)
            If eq < 0 Then Continue For
            k.Name = t.Substring(0, eq).Trim
            k.value = Unquote(t.Substring(eq + 1).Trim)
            list.Add(k)
        Next
        Return list
    End Function

    ''' <summary>The value of key in section, or "" when the file, section or key is missing.</summary>
    Public Shared Function ReadValue(ByVal path As String, ByVal section As String, ByVal key As String, Optional ByVal missing As String = "") As String
        If Not File.Exists(path) Then Return missing
        For Each k As IniKey In New IniFile(path, False).GetKeys(section)
            If Not k.iscommented AndAlso String.Equals(k.Name, key, StringComparison.OrdinalIgnoreCase) Then Return k.value
        Next
        Return missing
    End Function

    ''' <summary>Sets key in section to value: the key line is replaced, or added at the end of the section, or a new section is added at the end.</summary>
    Public Shared Sub WriteValue(ByVal path As String, ByVal section As String, ByVal key As String, ByVal value As String)
        Dim enc As Encoding = New UTF8Encoding(False)
        Dim lines As New List(Of String)
        If File.Exists(path) Then lines.AddRange(ReadLines(path, enc))
        Dim inSection As Boolean = False
        Dim sectionEnd As Integer = -1
        For i As Integer = 0 To lines.Count - 1
            Dim t As String = lines(i).Trim
            Dim name As String = SectionName(t)
            If name IsNot Nothing Then
                inSection = String.Equals(name, section, StringComparison.OrdinalIgnoreCase)
                If inSection Then sectionEnd = i + 1
                Continue For
            End If
            If Not inSection Then Continue For
            Dim eq As Integer = t.IndexOf("="c)
            If eq > 0 AndAlso Not t.StartsWith(";") AndAlso Not t.StartsWith("#") AndAlso String.Equals(t.Substring(0, eq).Trim, key, StringComparison.OrdinalIgnoreCase) Then
                lines(i) = key & "=" & value
                File.WriteAllLines(path, lines, enc)
                Return
            End If
            If t <> "" Then sectionEnd = i + 1
        Next
        If sectionEnd < 0 Then
            lines.Add("[" & section & "]")
            sectionEnd = lines.Count
        End If
        lines.Insert(sectionEnd, key & "=" & value)
        File.WriteAllLines(path, lines, enc)
    End Sub

    ' UTF-8 (or a BOM's encoding) when the bytes are valid UTF-8, otherwise Shift_JIS as Windows writes it.
    Private Shared Function ReadLines(ByVal path As String, ByRef enc As Encoding) As String()
        Dim bytes As Byte() = File.ReadAllBytes(path)
        Dim text As String
        If bytes.Length >= 2 AndAlso bytes(0) = &HFF AndAlso bytes(1) = &HFE Then
            enc = Encoding.Unicode
            text = enc.GetString(bytes, 2, bytes.Length - 2)
        Else
            Try
                Dim skip As Integer = If(bytes.Length >= 3 AndAlso bytes(0) = &HEF AndAlso bytes(1) = &HBB AndAlso bytes(2) = &HBF, 3, 0)
                text = New UTF8Encoding(False, True).GetString(bytes, skip, bytes.Length - skip)
                enc = New UTF8Encoding(skip = 3)
            Catch ex As DecoderFallbackException
                enc = Encoding.GetEncoding(932)
                text = enc.GetString(bytes)
            End Try
        End If
        text = text.Replace(vbCrLf, vbLf).TrimEnd(ChrW(10))
        If text = "" Then Return New String() {}
        Return text.Split(ChrW(10))
    End Function

    Private Shared Function SectionName(ByVal t As String) As String
        If t.StartsWith("[") AndAlso t.EndsWith("]") Then Return t.Substring(1, t.Length - 2).Trim
        Return Nothing
    End Function

    Private Shared Function Unquote(ByVal v As String) As String
        If v.Length >= 2 AndAlso v.StartsWith("""") AndAlso v.EndsWith("""") Then Return v.Substring(1, v.Length - 2)
        Return v
    End Function

End Class
