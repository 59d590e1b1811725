''' <summary>
''' The chart's own rules: pages, unset values, series growth and drawing.
''' </summary>
Public Class DataChartTests
  Implements IDisposable

  ''' <summary>
  ''' xUnit builds a new instance for each test, so each test gets a new chart with one series.
  ''' </summary>
  Private ReadOnly chart As New DataChart()

  Public Sub New()
    Me.chart.ItemSeriesCount = 1
  End Sub

  Public Sub Dispose() Implements IDisposable.Dispose
    Me.chart.Dispose()
  End Sub

  ' The colour of one pixel of what the control draws.
  Private Shared Function Pixel(ByVal control As Control, ByVal x As Integer, ByVal y As Integer) As Integer
    ' DrawToBitmap runs the control's painting without showing it, so values set with redraw False
    ' still appear.
    Using bitmap As New Bitmap(control.Width, control.Height)
      control.DrawToBitmap(bitmap, New Rectangle(0, 0, control.Width, control.Height))
      Return bitmap.GetPixel(x, y).ToArgb()
    End Using
  End Function

  <Fact>
  Public Sub PagesStayBetweenOneAndThePageCount()
    ' With 10 items a page, item 9 is the tenth item and fits page 1; item 10 makes 11 items, and
    ' (11 + 9) \ 10 = 2 pages.
    Me.chart.MaxItems = 10
    Assert.Equal(1, Me.chart.PageCount)
    Me.chart.SetValue(9, 0, 1.0F, False)
    Assert.Equal(1, Me.chart.PageCount)
    Me.chart.SetValue(10, 0, 1.0F, False)
    Assert.Equal(2, Me.chart.PageCount)

    ' Page 0, from MovePrevious or MoveTo(0), rises to 1; page 5, or a next page past 2, falls to
    ' the page count.
    Me.chart.MovePrevious(False)
    Assert.Equal(1, Me.chart.CurrentPage)
    Me.chart.MoveTo(5, False)
    Assert.Equal(2, Me.chart.CurrentPage)
    Me.chart.MoveNext(False)
    Assert.Equal(2, Me.chart.CurrentPage)
    Me.chart.MoveTo(0, False)
    Assert.Equal(1, Me.chart.CurrentPage)

    Me.chart.MoveLast(False)
    Me.chart.ResetAllValues(False)
    Assert.Equal(1, Me.chart.CurrentPage)
    Assert.Equal(1, Me.chart.PageCount)
  End Sub

  <Fact>
  Public Sub AnItemPastTheEndAddsUnsetItemsAndClearingUnsetsAValue()
    Me.chart.ItemSeriesCount = 2
    Me.chart.SetValue(2, 1, 5.0F, False)

    Assert.Equal("", Me.chart.GetItemText(0))
    Assert.True(Single.IsNaN(Me.chart.GetValue(0, 1)))
    Assert.True(Single.IsNaN(Me.chart.GetValue(2, 0)))
    Assert.Equal(5.0F, Me.chart.GetValue(2, 1))

    Me.chart.SetValue(2, 1, False)
    Assert.True(Single.IsNaN(Me.chart.GetValue(2, 1)))
  End Sub

  <Fact>
  Public Sub NewSeriesKeepTheValuesAndStartUnnamedAndBlack()
    ' Raising the count keeps value 0 and pads each item with NaN; lowering it again drops the
    ' third name and colour.
    Me.chart.SetValue(0, 0, 4.0F, False)

    Me.chart.ItemSeriesCount = 3

    Assert.Equal(4.0F, Me.chart.GetValue(0, 0))
    Assert.True(Single.IsNaN(Me.chart.GetValue(0, 2)))
    Assert.Equal("", Me.chart.ItemSeriesName(2))
    Assert.Equal(Color.Black, Me.chart.ItemSeriesColor(2))
    Me.chart.ItemSeriesCount = 2
    Assert.Throws(Of ArgumentOutOfRangeException)(Function() Me.chart.ItemSeriesColor(2))
  End Sub

  <Fact>
  Public Sub ValuesAreDrawnAtTheirHeightAndClippedAtThePlotBorderUnlessTheyMayCrossIt()
    ' The plot is 100 by 100 from (50, 25); one page of 2 items spans its width.
    Me.chart.Size = New Size(170, 150)
    ' The plot is 100 by 100, so the 2 items lie at x = 50 and 150, and 50 in -100..100 lies at y
    ' = 125 - 150 * 100 / 200 = 50.
    Me.chart.MaxItems = 2
    Me.chart.ItemSeriesColor(0) = Color.Red
    Me.chart.SetValue(0, 0, 50.0F, False)
    Me.chart.SetValue(1, 0, 50.0F, False)

    Assert.Equal(Color.Red.ToArgb(), Pixel(Me.chart, 100, 50))
    ' A span of 300 moves the value 50 to y = 125 - 150 * 100 / 300 = 75.
    Me.chart.MaxValue = 200
    Assert.NotEqual(Color.Red.ToArgb(), Pixel(Me.chart, 100, 50))
    Assert.Equal(Color.Red.ToArgb(), Pixel(Me.chart, 100, 75))

    Me.chart.MaxValue = 100
    ' 120 lies at y = 125 - 220 * 100 / 200 = 15, above the plot top at 25, so the pixel is red
    ' only while CrossBorder lets lines leave the plot.
    Me.chart.SetValue(0, 0, 120.0F, False)
    Me.chart.SetValue(1, 0, 120.0F, False)
    Assert.Equal(Color.Red.ToArgb(), Pixel(Me.chart, 100, 15))
    Me.chart.CrossBorder = False
    Assert.NotEqual(Color.Red.ToArgb(), Pixel(Me.chart, 100, 15))
  End Sub

End Class
