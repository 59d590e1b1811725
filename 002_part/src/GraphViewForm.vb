''' <summary>
''' A window with a graph of every item.
''' </summary>
Public Class GraphViewForm
  Inherits System.Windows.Forms.Form

  Public Sub New(ByVal data As DataChart)
    data.Dock = DockStyle.Fill
    Me.Controls.Add(data)
    Me.Text = Application.ProductName
    Me.ClientSize = New Size(740, 400)
  End Sub

End Class
