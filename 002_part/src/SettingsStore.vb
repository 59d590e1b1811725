''' <summary>
''' Options kept between runs in an INI-style file beside the program: "[section]" lines, each
''' followed by its "key=value" lines. Every call reads the file again, and every WriteValue writes
''' it back at once.
''' </summary>
Public NotInheritable Class SettingsStore

  Private ReadOnly filePath As String = System.IO.Path.ChangeExtension(GetType(SettingsStore).Assembly.Location, ".ini")

  ' The value stored for key in section, or defaultValue when there is none.
  Public Function ReadValue(ByVal section As String, ByVal key As String, ByVal defaultValue As String) As String
    Dim lines As List(Of String) = Me.ReadLines()
    Dim index As Integer = FindKey(lines, section, key)
    If index < 0 Then
      Return defaultValue
    End If
    Return lines(index).Substring(key.Length + 1)
  End Function

  Public Sub WriteValue(ByVal section As String, ByVal key As String, ByVal value As String)
    Dim lines As List(Of String) = Me.ReadLines()
    Dim index As Integer = FindKey(lines, section, key)
    If index >= 0 Then
      lines(index) = key & "=" & value
    Else
      Dim sectionIndex As Integer = lines.IndexOf("[" & section & "]")
      If sectionIndex < 0 Then
        lines.Add("[" & section & "]")
        sectionIndex = lines.Count - 1
      End If
      lines.Insert(sectionIndex + 1, key & "=" & value)
    End If
    System.IO.File.WriteAllLines(Me.filePath, lines)
  End Sub

  Private Function ReadLines() As List(Of String)
    If System.IO.File.Exists(Me.filePath) Then
      Return New List(Of String)(System.IO.File.ReadAllLines(Me.filePath))
    End If
    Return New List(Of String)()
  End Function

  ' The line of key within section, or -1.
  Private Shared Function FindKey(ByVal lines As List(Of String), ByVal section As String, ByVal key As String) As Integer
    Dim inSection As Boolean = False
    For i As Integer = 0 To lines.Count - 1
      If lines(i).StartsWith("[") Then
        inSection = (lines(i) = "[" & section & "]")
      ElseIf inSection AndAlso lines(i).StartsWith(key & "=") Then
        Return i
      End If
    Next i
    Return -1
  End Function

End Class
