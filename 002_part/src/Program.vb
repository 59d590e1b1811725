''' <summary>
''' The start: runs the main window.
''' </summary>
Friend Module Program

  <System.STAThread()>
  Friend Sub Main()
    Application.Run(New MainForm())
  End Sub

End Module
