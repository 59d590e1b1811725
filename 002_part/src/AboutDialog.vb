''' <summary>
''' What the About dialog is for; its name becomes the window title.
''' </summary>
Public Enum DialogKind
  About
End Enum

''' <summary>
''' The About dialog: the program's icon, a message and a link to the web site.
''' </summary>
Public Class AboutDialog
  Inherits System.Windows.Forms.Form

  Private ReadOnly picture As New PictureBox()
  Private ReadOnly messageLabel As New Label()
  Private ReadOnly linkLabel As New LinkLabel()

  Public Sub New()
    Dim okButton As New Button()
    okButton.Text = "OK"
    okButton.DialogResult = System.Windows.Forms.DialogResult.OK
    Me.picture.SetBounds(12, 12, 32, 32)
    Me.messageLabel.SetBounds(56, 12, 290, 140)
    Me.linkLabel.SetBounds(56, 155, 290, 20)
    okButton.SetBounds(270, 185, 75, 25)
    AddHandler Me.linkLabel.LinkClicked, AddressOf Me.linkLabel_LinkClicked
    ' The OK button is held only in Controls, not in a field.
    Me.Controls.AddRange(New Control() {Me.picture, Me.messageLabel, Me.linkLabel, okButton})
    Me.AcceptButton = okButton
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.StartPosition = FormStartPosition.CenterParent
    Me.ClientSize = New Size(360, 220)
  End Sub

  Public Sub SetIcon(ByVal icon As Icon)
    ' The icon is turned into a bitmap because the picture box shows an Image; until SetIcon is
    ' called the box stays empty.
    Me.picture.Image = icon.ToBitmap()
  End Sub

  Public Sub SetKind(ByVal kind As DialogKind)
    ' The enum member's name becomes the title, so DialogKind.About gives "About".
    Me.Text = kind.ToString()
  End Sub

  Public Sub SetMessage(ByVal message As String)
    Me.messageLabel.Text = message
  End Sub

  Public Sub SetLinkUrl(ByVal url As String)
    ' The link shows the URL itself, and the click handler opens that same text.
    Me.linkLabel.Text = url
  End Sub

  Private Sub linkLabel_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
    Try
      ' Any failure to open the link is caught and ignored, so the dialog stays as it was.
      System.Diagnostics.Process.Start(Me.linkLabel.Text)
    Catch
    End Try
  End Sub

End Class
