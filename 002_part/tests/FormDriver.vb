''' <summary>
''' Drives a main window for the tests of 002 and 003, which both compile this file: starts it as
''' the program does, answers the dialogs it opens, and reaches its controls and handlers by name.
''' </summary>
Friend Module FormDriver

  Friend ReadOnly SettingsPath As String = Path.ChangeExtension(GetType(SettingsStore).Assembly.Location, ".ini")

  ' Shows a new main window, answering the question it asks at its start.
  Friend Function Start(ByVal result As DialogResult) As MainForm
    Dim started As New MainForm()
    Answer(result)
    started.Show()
    Return started
  End Function

  ' Closes the next dialog that opens with result, and names it in the list returned.
  Friend Function Answer(ByVal result As DialogResult) As List(Of Form)
    Dim answered As New List(Of Form)()
    Dim timer As New Timer()
    timer.Interval = 20
    AddHandler timer.Tick,
      Sub()
        Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(open) open.Modal)
        If dialog IsNot Nothing Then
          timer.Dispose()
          answered.Add(dialog)
          dialog.DialogResult = result
        End If
      End Sub
    timer.Start()
    Return answered
  End Function

  ' A control or value of the form; a WithEvents control is a property.
  Friend Function Member(Of T)(ByVal form As MainForm, ByVal name As String) As T
    Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
    Dim withEventsControl As PropertyInfo = GetType(MainForm).GetProperty(name, flags)
    If withEventsControl IsNot Nothing Then
      Return CType(withEventsControl.GetValue(form, Nothing), T)
    End If
    Return CType(GetType(MainForm).GetField(name, flags).GetValue(form), T)
  End Function

  Friend Function Run(ByVal form As MainForm, ByVal method As String, ByVal ParamArray arguments As Object()) As Object
    Return GetType(MainForm).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, arguments)
  End Function

  ' Closes every window that a test left open.
  Friend Sub CloseAll()
    For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
      open.Dispose()
    Next open
  End Sub

End Module
