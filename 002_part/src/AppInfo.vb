''' <summary>
''' The program's own facts: its name, edition, version, texts and icon, for the About dialog and
''' the data files.
''' </summary>
Public NotInheritable Class AppInfo

  ' The edition of this build. The plain edition has no name, and 002's MainForm enables the file
  ' items and the preview for it.
  Public Const Edition As String = ""

  Public Const LicenseText As String = "All rights reserved."

  Public Const Description As String = "Draws three series of data as a line chart, page by page."

  ' The assembly version. A data file is read only when it holds the same text.
  Public Shared ReadOnly Property Version() As String
    Get
      Return GetType(AppInfo).Assembly.GetName().Version.ToString()
    End Get
  End Property

  Public Shared ReadOnly Property ProductName() As String
    Get
      Return Application.ProductName
    End Get
  End Property

  ' The icon of the main window.
  Public Shared ReadOnly Property Icon() As Icon
    Get
      Return CType(New System.ComponentModel.ComponentResourceManager(GetType(MainForm)).GetObject("$this.Icon"), Icon)
    End Get
  End Property

  Public Shared ReadOnly Property AppIcon() As Icon
    Get
      Return Icon
    End Get
  End Property

End Class
