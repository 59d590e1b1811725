''' <summary>
''' 003's chart: 002's DataChart under 003's member names. Points are DataChart's items, a
''' point's percent is a series value and its data is the item text; an index is a page.
''' </summary>
Public Class ChartPanel
    Inherits DataChart

    Public Property Series() As Integer
        Get
            Return ItemSeriesCount
        End Get
        Set(ByVal value As Integer)
            ItemSeriesCount = value
        End Set
    End Property

    Public Property SeriesName(ByVal series As Integer) As String
        Get
            Return ItemSeriesName(series)
        End Get
        Set(ByVal value As String)
            ItemSeriesName(series) = value
        End Set
    End Property

    Public Property Color(ByVal series As Integer) As System.Drawing.Color
        Get
            Return ItemSeriesColor(series)
        End Get
        Set(ByVal value As System.Drawing.Color)
            ItemSeriesColor(series) = value
        End Set
    End Property

    Public Sub Set_Percent(ByVal index As Integer, ByVal series As Integer, ByVal value As Single, ByVal redraw As Boolean)
        SetValue(index, series, value, redraw)
    End Sub

    ' Clears the value of one series at index.
    Public Sub Set_Percent(ByVal index As Integer, ByVal series As Integer, ByVal redraw As Boolean)
        SetValue(index, series, redraw)
    End Sub

    Public Sub Set_Data(ByVal index As Integer, ByVal text As String, ByVal redraw As Boolean)
        SetItemText(index, text, redraw)
    End Sub

    Public Function Get_Percent(ByVal index As Integer, ByVal series As Integer) As Single
        Return GetValue(index, series)
    End Function

    Public Function Get_Data(ByVal index As Integer) As String
        Return GetItemText(index)
    End Function

    Public Sub Reset(ByVal redraw As Boolean)
        ResetAllValues(redraw)
    End Sub

    Public Sub PrepareGraph()
        AllUpdated()
    End Sub

    Public Sub Move_First(ByVal redraw As Boolean)
        MoveFirst(redraw)
    End Sub

    Public Sub Move_Previous(ByVal redraw As Boolean)
        MovePrevious(redraw)
    End Sub

    Public Sub Move_Next(ByVal redraw As Boolean)
        MoveNext(redraw)
    End Sub

    Public Sub Move_Last(ByVal redraw As Boolean)
        MoveLast(redraw)
    End Sub

    Public Sub Move_Index(ByVal index As Integer, ByVal redraw As Boolean)
        MoveTo(index, redraw)
    End Sub

    Public ReadOnly Property Current_Index() As Integer
        Get
            Return CurrentPage
        End Get
    End Property

    Public ReadOnly Property Data_Count() As Integer
        Get
            Return PageCount
        End Get
    End Property

    ' The value at the top of the plot.
    Public WriteOnly Property Vmax_Default() As Single
        Set(ByVal value As Single)
            MaxValue = value
        End Set
    End Property

    ' The value at the bottom of the plot.
    Public WriteOnly Property Vmin_Default() As Single
        Set(ByVal value As Single)
            MinValue = value
        End Set
    End Property

    ' The value step between grid lines.
    Public WriteOnly Property HighValue() As Single
        Set(ByVal value As Single)
            AxisYIntervalValue = value
        End Set
    End Property

    ' The value step between value labels.
    Public WriteOnly Property DragValue() As Single
        Set(ByVal value As Single)
            AxisXIntervalValue = value
        End Set
    End Property

    ' The number of points on a page.
    Public WriteOnly Property Imax_Default() As Integer
        Set(ByVal value As Integer)
            MaxItems = value
        End Set
    End Property

    ' The point step between grid lines.
    Public WriteOnly Property Imin_Default() As Integer
        Set(ByVal value As Integer)
            AxisYIntervalItems = value
        End Set
    End Property

    ' The point step between point labels.
    Public WriteOnly Property Istep_Default() As Integer
        Set(ByVal value As Integer)
            AxisXIntervalItems = value
        End Set
    End Property

    ' The plot background.
    Public WriteOnly Property GraphBackColor() As System.Drawing.Color
        Set(ByVal value As System.Drawing.Color)
            PlotBackColor = value
        End Set
    End Property

    ' The margin around the plot.
    Public WriteOnly Property PaintColor() As System.Drawing.Color
        Set(ByVal value As System.Drawing.Color)
            FrameColor = value
        End Set
    End Property

    ' The axis lines round the plot.
    Public WriteOnly Property GridColor() As System.Drawing.Color
        Set(ByVal value As System.Drawing.Color)
            AxisLineColor = value
        End Set
    End Property

    ' The legend text.
    Public WriteOnly Property AxisColor() As System.Drawing.Color
        Set(ByVal value As System.Drawing.Color)
            LegendTextColor = value
        End Set
    End Property

    ' The value labels.
    Public WriteOnly Property SelectColor() As System.Drawing.Color
        Set(ByVal value As System.Drawing.Color)
            AxisYTextColor = value
        End Set
    End Property

    ' The point labels.
    Public WriteOnly Property HideColor() As System.Drawing.Color
        Set(ByVal value As System.Drawing.Color)
            AxisXTextColor = value
        End Set
    End Property

    ' The value grid lines.
    Public WriteOnly Property DragColor() As System.Drawing.Color
        Set(ByVal value As System.Drawing.Color)
            AxisYIntervalColor = value
        End Set
    End Property

    ' The point grid lines.
    Public WriteOnly Property HighColor() As System.Drawing.Color
        Set(ByVal value As System.Drawing.Color)
            AxisXIntervalColor = value
        End Set
    End Property

End Class
