''' <summary>
''' Reads and writes plain INI files: [section] lines, then key=value lines. Names compare without case.
''' </summary>
Public Class iniReader

    ''' <summary>
    ''' The key's value as a number; 0 when the file, the section or the key is missing.
    ''' </summary>
    Public Function ReadINIPara(ByVal section As String, ByVal key As String, ByVal file As String) As Double
        If Not IO.File.Exists(file) Then Return 0
        Dim current As String = ""
        For Each line As String In IO.File.ReadAllLines(file)
            Dim t As String = line.Trim()
            If t.StartsWith("[") AndAlso t.EndsWith("]") Then
                current = t.Substring(1, t.Length - 2).Trim()
            ElseIf String.Equals(current, section, StringComparison.OrdinalIgnoreCase) AndAlso t.Contains("=") Then
                If String.Equals(t.Substring(0, t.IndexOf("=")).Trim(), key, StringComparison.OrdinalIgnoreCase) Then
                    Return Val(t.Substring(t.IndexOf("=") + 1))
                End If
            End If
        Next
        Return 0
    End Function

    ''' <summary>
    ''' Sets key=value in the section, adding the key, the section or the file where missing; other lines stay.
    ''' </summary>
    Public Sub WriteINIPara(ByVal section As String, ByVal key As String, ByVal value As String, ByVal file As String)
        Dim lines As New List(Of String)
        If IO.File.Exists(file) Then lines.AddRange(IO.File.ReadAllLines(file))
        Dim current As String = ""
        Dim sectionEnd As Integer = -1
        For i As Integer = 0 To lines.Count - 1
            Dim t As String = lines(i).Trim()
            If t.StartsWith("[") AndAlso t.EndsWith("]") Then
                current = t.Substring(1, t.Length - 2).Trim()
                If String.Equals(current, section, StringComparison.OrdinalIgnoreCase) Then sectionEnd = i + 1
            ElseIf String.Equals(current, section, StringComparison.OrdinalIgnoreCase) Then
                If t.Contains("=") AndAlso String.Equals(t.Substring(0, t.IndexOf("=")).Trim(), key, StringComparison.OrdinalIgnoreCase) Then
                    lines(i) = key & "=" & value
                    IO.File.WriteAllLines(file, lines)
                    Return
                End If
                If t <> "" Then sectionEnd = i + 1
            End If
        Next
        If sectionEnd < 0 Then
            lines.Add("[" & section & "]")
            sectionEnd = lines.Count
        End If
        lines.Insert(sectionEnd, key & "=" & value)
        IO.File.WriteAllLines(file, lines)
    End Sub

End Class
