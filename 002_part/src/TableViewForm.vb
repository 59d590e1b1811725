''' <summary>
''' A window with every item in a table: its text, then one column per series. An unset value is
''' an empty cell.
''' </summary>
Public Class TableViewForm
  Inherits System.Windows.Forms.Form

  Public Sub New(ByVal data As DataChart)
    Dim grid As New DataGridView()
    grid.Dock = DockStyle.Fill
    grid.ReadOnly = True
    grid.AllowUserToAddRows = False
    grid.Columns.Add("Text", "")
    For series As Integer = 0 To data.ItemSeriesCount - 1
      grid.Columns.Add("Series" & series, data.ItemSeriesName(series))
    Next series
    For item As Integer = 0 To data.itemTexts.Count - 1
      Dim row(data.ItemSeriesCount) As Object
      row(0) = data.GetItemText(item)
      For series As Integer = 0 To data.ItemSeriesCount - 1
        Dim value As Single = data.GetValue(item, series)
        row(series + 1) = If(Single.IsNaN(value), "", value.ToString())
      Next series
      grid.Rows.Add(row)
    Next item
    Me.Text = Application.ProductName
    Me.ClientSize = New Size(420, 400)
    Me.Controls.Add(grid)
  End Sub

End Class
