''' <summary>
''' 003's chart: 002's DataChart, with 003's names for its series, values, repaint and paging. A
''' point's percent is a series value.
''' </summary>
Public Class ChartPanel
    Inherits DataChart

    ''' <summary>
    ''' Reads and writes ItemSeriesCount directly, with no check added here, so any range rule on
    ''' the series count comes from DataChart.
    ''' </summary>
    Public Property Series() As Integer
        Get
            Return ItemSeriesCount
        End Get
        Set(ByVal value As Integer)
            ItemSeriesCount = value
        End Set
    End Property

    ''' <summary>
    ''' The series number passes straight through to ItemSeriesName, so it follows the same indexing
    ''' as DataChart.
    ''' </summary>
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

    ''' <summary>
    ''' A point's percent is stored as its series value. The redraw flag passes through unchanged,
    ''' so callers that set many points can pass False and repaint once.
    ''' </summary>
    Public Sub Set_Percent(ByVal index As Integer, ByVal series As Integer, ByVal value As Single, ByVal redraw As Boolean)
        SetValue(index, series, value, redraw)
    End Sub

    ' Clears the value of one series at index.
    Public Sub Set_Percent(ByVal index As Integer, ByVal series As Integer, ByVal redraw As Boolean)
        SetValue(index, series, redraw)
    End Sub

    ''' <summary>
    ''' Reads the value that either Set_Percent overload stored at that index and series.
    ''' </summary>
    Public Function Get_Percent(ByVal index As Integer, ByVal series As Integer) As Single
        Return GetValue(index, series)
    End Function

    Public Sub Reset(ByVal redraw As Boolean)
        ResetAllValues(redraw)
    End Sub

    ''' <summary>
    ''' Calls AllUpdated and takes no arguments.
    ''' </summary>
    Public Sub PrepareGraph()
        AllUpdated()
    End Sub

    ''' <summary>
    ''' The four Move_ wrappers forward the redraw flag to the matching DataChart paging call.
    ''' </summary>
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

End Class
