''' <summary>
''' The open and save file dialogs. Each returns the chosen path, or "" when cancelled.
''' </summary>
Public NotInheritable Class FilePicker

  ''' <summary>
  ''' Shows an open dialog set up by Ask; the Using block disposes the dialog even though Ask
  ''' returns from inside it.
  ''' </summary>
  Public Shared Function GetFileNameForImport(ByVal filter As String, ByVal initialDirectory As String, ByVal fileName As String, ByVal defaultExt As String) As String
    Using dialog As New OpenFileDialog()
      Return Ask(dialog, filter, initialDirectory, fileName, defaultExt)
    End Using
  End Function

  Public Shared Function GetFileNameForExport(ByVal filter As String, ByVal initialDirectory As String, ByVal fileName As String, ByVal defaultExt As String) As String
    Using dialog As New SaveFileDialog()
      Return Ask(dialog, filter, initialDirectory, fileName, defaultExt)
    End Using
  End Function

  ''' <summary>
  ''' Serves both dialog kinds through their common FileDialog base, and any result other than OK,
  ''' such as Cancel, gives "" rather than the name typed in.
  ''' </summary>
  Private Shared Function Ask(ByVal dialog As FileDialog, ByVal filter As String, ByVal initialDirectory As String, ByVal fileName As String, ByVal defaultExt As String) As String
    dialog.Filter = filter
    dialog.InitialDirectory = initialDirectory
    dialog.FileName = fileName
    dialog.DefaultExt = defaultExt
    If dialog.ShowDialog() = DialogResult.OK Then
      Return dialog.FileName
    End If
    Return ""
  End Function

End Class
