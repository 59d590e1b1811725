''' <summary>
''' A line chart of items. Each item has a text and one value per series; a value never set, or
''' cleared, is NaN and leaves a gap in its line. Setting an item past the last one adds the items
''' up to it. The chart shows one page of MaxItems items at a time; pages count from 1. A method
''' whose last argument is redraw repaints at once when it is True; otherwise the chart waits for
''' AllUpdated.
''' </summary>
Public Class DataChart
  Inherits System.Windows.Forms.UserControl

  ' The text and the values of each item, by index; each values array has one entry per series.
  Friend ReadOnly itemTexts As New List(Of String)()
  Friend ReadOnly itemValues As New List(Of Single())()
  Private ReadOnly seriesNames As New List(Of String)()
  Private ReadOnly seriesColors As New List(Of Color)()
  Private page As Integer = 1

  ' The defaults are those of the options that the main window starts with.
  Private _crossBorder As Boolean = True
  Private _maxValue As Single = 100
  Private _minValue As Single = -100
  Private _axisYIntervalValue As Single = 20
  Private _axisXIntervalValue As Single = 20
  Private _maxItems As Integer = 100
  Private _axisYIntervalItems As Integer = 10
  Private _axisXIntervalItems As Integer = 10
  Private _plotBackColor As Color = Color.White
  Private _frameColor As Color = Color.White
  Private _axisLineColor As Color = Color.Black
  Private _legendTextColor As Color = Color.Black
  Private _axisYTextColor As Color = Color.Gray
  Private _axisXTextColor As Color = Color.Gray
  Private _axisYIntervalColor As Color = Color.LightGray
  Private _axisXIntervalColor As Color = Color.LightGray

  Public Sub New()
    Me.DoubleBuffered = True
    Me.ResizeRedraw = True
  End Sub

  '----------------------------------------------------------------------------
  ' Series: a new one has an empty name and black lines.
  '----------------------------------------------------------------------------
  Public Property ItemSeriesCount() As Integer
    Get
      Return Me.seriesNames.Count
    End Get
    Set(ByVal value As Integer)
      While Me.seriesNames.Count < value
        Me.seriesNames.Add("")
        Me.seriesColors.Add(Color.Black)
      End While
      If Me.seriesNames.Count > value Then
        Me.seriesNames.RemoveRange(value, Me.seriesNames.Count - value)
        Me.seriesColors.RemoveRange(value, Me.seriesColors.Count - value)
      End If
      For i As Integer = 0 To Me.itemValues.Count - 1
        Me.itemValues(i) = NewValues(Me.itemValues(i), value)
      Next i
      Me.Invalidate()
    End Set
  End Property

  Public Property ItemSeriesName(ByVal series As Integer) As String
    Get
      Return Me.seriesNames(series)
    End Get
    Set(ByVal value As String)
      Me.seriesNames(series) = value
      Me.Invalidate()
    End Set
  End Property

  Public Property ItemSeriesColor(ByVal series As Integer) As Color
    Get
      Return Me.seriesColors(series)
    End Get
    Set(ByVal value As Color)
      Me.seriesColors(series) = value
      Me.Invalidate()
    End Set
  End Property

  '----------------------------------------------------------------------------
  ' Items
  '----------------------------------------------------------------------------
  Public Sub SetValue(ByVal item As Integer, ByVal series As Integer, ByVal value As Single, ByVal redraw As Boolean)
    Me.ItemValuesAt(item)(series) = value
    Me.Redraw(redraw)
  End Sub

  ' Clears the value of one series at item.
  Public Sub SetValue(ByVal item As Integer, ByVal series As Integer, ByVal redraw As Boolean)
    Me.ItemValuesAt(item)(series) = Single.NaN
    Me.Redraw(redraw)
  End Sub

  Public Sub SetItemText(ByVal item As Integer, ByVal text As String, ByVal redraw As Boolean)
    Me.ItemValuesAt(item)
    Me.itemTexts(item) = text
    Me.Redraw(redraw)
  End Sub

  Public Function GetValue(ByVal item As Integer, ByVal series As Integer) As Single
    Return Me.itemValues(item)(series)
  End Function

  Public Function GetItemText(ByVal item As Integer) As String
    Return Me.itemTexts(item)
  End Function

  Public Sub ResetAllValues(ByVal redraw As Boolean)
    Me.itemTexts.Clear()
    Me.itemValues.Clear()
    Me.page = 1
    Me.Redraw(redraw)
  End Sub

  Public Sub AllUpdated()
    Me.Invalidate()
  End Sub

  ' A new chart with a copy of every item, the same series, colours and value range, that shows
  ' all items on one page. The preview windows show it.
  Public ReadOnly Property ChartData() As DataChart
    Get
      Dim copy As New DataChart()
      copy.seriesNames.AddRange(Me.seriesNames)
      copy.seriesColors.AddRange(Me.seriesColors)
      copy.itemTexts.AddRange(Me.itemTexts)
      For Each values As Single() In Me.itemValues
        copy.itemValues.Add(CType(values.Clone(), Single()))
      Next values
      copy._crossBorder = Me._crossBorder
      copy._maxValue = Me._maxValue
      copy._minValue = Me._minValue
      copy._axisYIntervalValue = Me._axisYIntervalValue
      copy._axisXIntervalValue = Me._axisXIntervalValue
      copy._maxItems = Math.Max(1, Me.itemTexts.Count)
      copy._axisYIntervalItems = Math.Max(1, Me.itemTexts.Count \ 10)
      copy._axisXIntervalItems = copy._axisYIntervalItems
      copy._plotBackColor = Me._plotBackColor
      copy._frameColor = Me._frameColor
      copy._axisLineColor = Me._axisLineColor
      copy._legendTextColor = Me._legendTextColor
      copy._axisYTextColor = Me._axisYTextColor
      copy._axisXTextColor = Me._axisXTextColor
      copy._axisYIntervalColor = Me._axisYIntervalColor
      copy._axisXIntervalColor = Me._axisXIntervalColor
      Return copy
    End Get
  End Property

  '----------------------------------------------------------------------------
  ' Pages
  '----------------------------------------------------------------------------
  Public Sub MoveFirst(ByVal redraw As Boolean)
    Me.MoveTo(1, redraw)
  End Sub

  Public Sub MovePrevious(ByVal redraw As Boolean)
    Me.MoveTo(Me.page - 1, redraw)
  End Sub

  Public Sub MoveNext(ByVal redraw As Boolean)
    Me.MoveTo(Me.page + 1, redraw)
  End Sub

  Public Sub MoveLast(ByVal redraw As Boolean)
    Me.MoveTo(Me.PageCount, redraw)
  End Sub

  ' Shows the given page, kept between 1 and the page count.
  Public Sub MoveTo(ByVal page As Integer, ByVal redraw As Boolean)
    Me.page = Math.Max(1, Math.Min(page, Me.PageCount))
    Me.Redraw(redraw)
  End Sub

  Public ReadOnly Property CurrentPage() As Integer
    Get
      Return Me.page
    End Get
  End Property

  ' The number of pages, at least 1.
  Public ReadOnly Property PageCount() As Integer
    Get
      Return Math.Max(1, (Me.itemTexts.Count + Me._maxItems - 1) \ Me._maxItems)
    End Get
  End Property

  '----------------------------------------------------------------------------
  ' Ranges
  '----------------------------------------------------------------------------
  ' True lets the lines run past the plot border; False clips them at it.
  Public Property CrossBorder() As Boolean
    Get
      Return Me._crossBorder
    End Get
    Set(ByVal value As Boolean)
      Me._crossBorder = value
      Me.Invalidate()
    End Set
  End Property

  ' The value at the top of the plot.
  Public Property MaxValue() As Single
    Get
      Return Me._maxValue
    End Get
    Set(ByVal value As Single)
      Me._maxValue = value
      Me.Invalidate()
    End Set
  End Property

  ' The value at the bottom of the plot.
  Public Property MinValue() As Single
    Get
      Return Me._minValue
    End Get
    Set(ByVal value As Single)
      Me._minValue = value
      Me.Invalidate()
    End Set
  End Property

  ' The value step between grid lines.
  Public Property AxisYIntervalValue() As Single
    Get
      Return Me._axisYIntervalValue
    End Get
    Set(ByVal value As Single)
      Me._axisYIntervalValue = value
      Me.Invalidate()
    End Set
  End Property

  ' The value step between value labels.
  Public Property AxisXIntervalValue() As Single
    Get
      Return Me._axisXIntervalValue
    End Get
    Set(ByVal value As Single)
      Me._axisXIntervalValue = value
      Me.Invalidate()
    End Set
  End Property

  ' The number of items on a page. The page shown is not changed.
  Public Property MaxItems() As Integer
    Get
      Return Me._maxItems
    End Get
    Set(ByVal value As Integer)
      Me._maxItems = value
      Me.Invalidate()
    End Set
  End Property

  ' The item step between grid lines.
  Public Property AxisYIntervalItems() As Integer
    Get
      Return Me._axisYIntervalItems
    End Get
    Set(ByVal value As Integer)
      Me._axisYIntervalItems = value
      Me.Invalidate()
    End Set
  End Property

  ' The item step between item labels.
  Public Property AxisXIntervalItems() As Integer
    Get
      Return Me._axisXIntervalItems
    End Get
    Set(ByVal value As Integer)
      Me._axisXIntervalItems = value
      Me.Invalidate()
    End Set
  End Property

  '----------------------------------------------------------------------------
  ' Colours
  '----------------------------------------------------------------------------
  ' The plot background.
  Public Property PlotBackColor() As Color
    Get
      Return Me._plotBackColor
    End Get
    Set(ByVal value As Color)
      Me._plotBackColor = value
      Me.Invalidate()
    End Set
  End Property

  ' The margin around the plot.
  Public Property FrameColor() As Color
    Get
      Return Me._frameColor
    End Get
    Set(ByVal value As Color)
      Me._frameColor = value
      Me.Invalidate()
    End Set
  End Property

  ' The axis lines round the plot.
  Public Property AxisLineColor() As Color
    Get
      Return Me._axisLineColor
    End Get
    Set(ByVal value As Color)
      Me._axisLineColor = value
      Me.Invalidate()
    End Set
  End Property

  ' The legend text.
  Public Property LegendTextColor() As Color
    Get
      Return Me._legendTextColor
    End Get
    Set(ByVal value As Color)
      Me._legendTextColor = value
      Me.Invalidate()
    End Set
  End Property

  ' The value labels.
  Public Property AxisYTextColor() As Color
    Get
      Return Me._axisYTextColor
    End Get
    Set(ByVal value As Color)
      Me._axisYTextColor = value
      Me.Invalidate()
    End Set
  End Property

  ' The item labels.
  Public Property AxisXTextColor() As Color
    Get
      Return Me._axisXTextColor
    End Get
    Set(ByVal value As Color)
      Me._axisXTextColor = value
      Me.Invalidate()
    End Set
  End Property

  ' The value grid lines.
  Public Property AxisYIntervalColor() As Color
    Get
      Return Me._axisYIntervalColor
    End Get
    Set(ByVal value As Color)
      Me._axisYIntervalColor = value
      Me.Invalidate()
    End Set
  End Property

  ' The item grid lines.
  Public Property AxisXIntervalColor() As Color
    Get
      Return Me._axisXIntervalColor
    End Get
    Set(ByVal value As Color)
      Me._axisXIntervalColor = value
      Me.Invalidate()
    End Set
  End Property

  '----------------------------------------------------------------------------
  ' Drawing
  '----------------------------------------------------------------------------
  ' The values of the item, adding the items up to it.
  Private Function ItemValuesAt(ByVal item As Integer) As Single()
    While Me.itemValues.Count <= item
      Me.itemTexts.Add("")
      Me.itemValues.Add(NewValues(Nothing, Me.ItemSeriesCount))
    End While
    Return Me.itemValues(item)
  End Function

  ' An array of count values that keeps those of old and is NaN after them.
  Private Shared Function NewValues(ByVal old As Single(), ByVal count As Integer) As Single()
    Dim result(count - 1) As Single
    For series As Integer = 0 To count - 1
      If old IsNot Nothing AndAlso series < old.Length Then
        result(series) = old(series)
      Else
        result(series) = Single.NaN
      End If
    Next series
    Return result
  End Function

  Private Sub Redraw(ByVal redraw As Boolean)
    If redraw Then
      Me.Invalidate()
    End If
  End Sub

  Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
    MyBase.OnPaint(e)
    Dim g As Graphics = e.Graphics
    g.Clear(Me._frameColor)
    Dim plot As New Rectangle(50, 25, Math.Max(1, Me.Width - 70), Math.Max(1, Me.Height - 50))
    Using back As New SolidBrush(Me._plotBackColor)
      g.FillRectangle(back, plot)
    End Using
    Dim first As Integer = (Me.page - 1) * Me._maxItems
    Dim x As Func(Of Integer, Single) = Function(k) plot.Left + k * CSng(plot.Width) / Math.Max(1, Me._maxItems - 1)
    Dim span As Single = Me._maxValue - Me._minValue
    Dim y As Func(Of Single, Single) = Function(v) plot.Bottom - (v - Me._minValue) * plot.Height / span

    Using grid As New Pen(Me._axisYIntervalColor), text As New SolidBrush(Me._axisYTextColor)
      Dim j As Integer = 0
      While j * Me._axisYIntervalValue <= span + Me._axisYIntervalValue / 2
        g.DrawLine(grid, plot.Left, y(Me._minValue + j * Me._axisYIntervalValue), plot.Right, y(Me._minValue + j * Me._axisYIntervalValue))
        j += 1
      End While
      j = 0
      While j * Me._axisXIntervalValue <= span + Me._axisXIntervalValue / 2
        Dim v As Single = Me._minValue + j * Me._axisXIntervalValue
        g.DrawString(Math.Round(v, 4).ToString(), Me.Font, text, 2, y(v) - Me.Font.Height \ 2)
        j += 1
      End While
    End Using
    Using grid As New Pen(Me._axisXIntervalColor), text As New SolidBrush(Me._axisXTextColor), centred As New StringFormat()
      centred.Alignment = StringAlignment.Center
      For k As Integer = 0 To Me._maxItems - 1 Step Me._axisYIntervalItems
        g.DrawLine(grid, x(k), plot.Top, x(k), plot.Bottom)
      Next k
      For k As Integer = 0 To Me._maxItems - 1 Step Me._axisXIntervalItems
        g.DrawString((first + k).ToString(), Me.Font, text, x(k), plot.Bottom + 4, centred)
      Next k
    End Using
    Using axis As New Pen(Me._axisLineColor)
      g.DrawRectangle(axis, plot)
    End Using

    ' Lines join the values of neighbouring items; a NaN value breaks the line.
    If Not Me._crossBorder Then
      g.SetClip(plot)
    End If
    For series As Integer = 0 To Me.ItemSeriesCount - 1
      Using line As New Pen(Me.seriesColors(series), 2), mark As New SolidBrush(Me.seriesColors(series))
        Dim last As PointF? = Nothing
        For k As Integer = 0 To Math.Min(Me._maxItems, Me.itemValues.Count - first) - 1
          Dim v As Single = Me.itemValues(first + k)(series)
          If Single.IsNaN(v) Then
            last = Nothing
          Else
            Dim p As New PointF(x(k), y(v))
            If last.HasValue Then
              g.DrawLine(line, last.Value, p)
            End If
            g.FillRectangle(mark, p.X - 2, p.Y - 2, 4, 4)
            last = p
          End If
        Next k
      End Using
    Next series
    g.ResetClip()

    Dim legendX As Single = plot.Left
    Using text As New SolidBrush(Me._legendTextColor)
      For series As Integer = 0 To Me.ItemSeriesCount - 1
        Using swatch As New SolidBrush(Me.seriesColors(series))
          g.FillRectangle(swatch, legendX, 8, 12, 10)
        End Using
        g.DrawString(Me.seriesNames(series), Me.Font, text, legendX + 14, 5)
        legendX += 24 + g.MeasureString(Me.seriesNames(series), Me.Font).Width
      Next series
    End Using
  End Sub

End Class
