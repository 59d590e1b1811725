<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The jobs of the main window, each from a start as the program makes it, answered No. The
''' product-name check keeps File and Preview disabled, so their handlers' logic is called by
''' reflection, as are handlers that would open a dialog.
''' </summary>
Public Class MainFormTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own temporary data file from GetTempFileName, and Dispose
    ''' deletes it.
    ''' </summary>
    Private ReadOnly dataPath As String = Path.GetTempFileName()
    ''' <summary>
    ''' The culture is captured before any test changes it. SavedPointsOpenAgainWithTheirDataAndGaps
    ''' switches to de-DE, and Dispose puts this value back.
    ''' </summary>
    Private ReadOnly culture As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CurrentCulture
    Private form As MainForm

    Public Sub New()
        ' Close writes the options to the settings file, as ClosingWritesTheOptions asserts.
        ' Deleting that file first keeps options written by an earlier test out of this start.
        File.Delete(SettingsPath)
        form = Start(DialogResult.No)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
        System.Globalization.CultureInfo.CurrentCulture = Me.culture
        File.Delete(dataPath)
    End Sub

    ''' <summary>
    ''' Looks up a member of the form by name, so private controls such as "_MainGraph" and "label8"
    ''' can be reached.
    ''' </summary>
    Private Function Member(Of T)(ByVal name As String) As T
        Return FormDriver.Member(Of T)(form, name)
    End Function

    ''' <summary>
    ''' Returns the invoked method's result. The tests cast it to Boolean for SavePoints and
    ''' LoadPoints.
    ''' </summary>
    Private Function Run(ByVal method As String, ByVal ParamArray arguments As Object()) As Object
        Return FormDriver.Run(form, method, arguments)
    End Function

    Private Sub Click(ByVal handler As String)
        ' Passes the form as sender and EventArgs.Empty, which fits the (sender, e) handler
        ' signature.
        Run(handler, form, EventArgs.Empty)
    End Sub

    Private Sub Check(ByVal radioButton As String)
        ' The option tests assert right after this assignment, so the form must react when Checked
        ' changes.
        Member(Of RadioButton)(radioButton).Checked = True
    End Sub

    Private Sub Tick(ByVal count As Integer)
        For i As Integer = 1 To count
            ' Calls the handler directly, so each point is added at once instead of after the
            ' timer interval.
            Click("timer1_Tick")
        Next
    End Sub

    Private ReadOnly Property Chart() As ChartPanel
        Get
            Return Member(Of ChartPanel)("_MainGraph")
        End Get
    End Property

    ' The separator between page and page count is a hidden string, empty here: "2" and "3" show as "23".
    Private ReadOnly Property Position() As String
        Get
            Return Member(Of Label)("label8").Text
        End Get
    End Property

    <Fact>
    Public Sub TheProductNameCheckStaysAndAnsweringYesStartsTheTimer()
        ' The form from the constructor is disposed before a second form is started with Yes.
        form.Dispose()
        form = Start(DialogResult.Yes)

        Assert.False(Member(Of ToolStripMenuItem)("menuFileOpen").Enabled)
        Assert.False(Member(Of ToolStripMenuItem)("menuFileSave").Enabled)
        Assert.False(Member(Of Button)("buttonPreview").Enabled)
        Assert.True(Member(Of RadioButton)("radioDataAuto").Checked)
        Assert.True(Member(Of Timer)("timer1").Enabled)
        Assert.Equal(1000, Member(Of Timer)("timer1").Interval)
    End Sub

    <Fact>
    Public Sub ClosingWritesTheOptions()
        Check("radioButton13")
        Member(Of NumericUpDown)("numericUpDownIntervalTime1").Value = 500
        Check("radioButton10")

        form.Close()

        Dim settings As New SettingsStore()
        ' Options are read from the "Form1" section. Checking radioButton10 clears
        ' radioItemRange1, which is why "False" is stored for it.
        Assert.Equal("True", settings.ReadValue("Form1", "radioButton13", ""))
        Assert.Equal("500", settings.ReadValue("Form1", "numericUpDownIntervalTime1", ""))
        Assert.Equal("False", settings.ReadValue("Form1", "radioItemRange1", ""))
    End Sub

    <Fact>
    Public Sub ATimerTickAddsAPointInTheChosenRangeAndUpdatesThePositionLabel()
        Check("radioButton12")
        Check("radioButton10")

        ' Eleven ticks give indexes 0 through 10. The label then reads "22", page 2 of 2, so the
        ' eleventh point opened a second page and the view moved to it.
        Tick(11)

        For series As Integer = 0 To 2
            Assert.InRange(Chart.Get_Percent(10, series), -1.0F, 1.0F)
        Next
        Assert.Equal("22", Position)
    End Sub

    <Fact>
    Public Sub SetWritesTheValuesAndDataAndClearsASeriesWhoseTextDoesNotParseOrIsOff()
        Check("radioButton13")
        Member(Of NumericUpDown)("numericUpDown1").Value = 3
        Member(Of TextBox)("textBoxSeries1").Text = "12.5"
        Member(Of TextBox)("textBox1").Text = "high"
        Member(Of TextBox)("textBox3").Text = "entered"

        ' The third series box holds "10", as the designer leaves it.
        Click("buttonSet_Click")

        ' numericUpDown1 chose index 3, and the "12.5" from textBoxSeries1 lands in series 0.
        Assert.Equal(12.5F, Chart.Get_Percent(3, 0))
        Assert.True(Single.IsNaN(Chart.Get_Percent(3, 1)))
        Assert.Equal(10.0F, Chart.Get_Percent(3, 2))
        Assert.Equal("entered", Chart.GetItemText(3))

        ' Unchecking the box makes the next Set clear series 2, although its text box still holds
        ' "10".
        Member(Of CheckBox)("checkSeries3").Checked = False
        Click("buttonSet_Click")

        Assert.True(Single.IsNaN(Chart.Get_Percent(3, 2)))
    End Sub

    <Fact>
    Public Sub ResetClearsThePointsAndRestartsTheWalk()
        Tick(30)

        Click("buttonReset_Click")

        Assert.Equal("11", Position)
        ' No item 0 exists after Reset, so the points list is empty.
        Assert.Throws(Of ArgumentOutOfRangeException)(Function() Chart.GetItemText(0))
        Tick(1)
        ' One tick after Reset gives exactly one point, whose first value lies between 39 and 61.
        Assert.InRange(Chart.Get_Percent(0, 0), 39.0F, 61.0F)
        Assert.Throws(Of ArgumentOutOfRangeException)(Function() Chart.GetItemText(1))
    End Sub

    <Fact>
    Public Sub TheMoveButtonsMoveThePage()
        Check("radioButton10")
        Tick(25)
        ' After 25 ticks under radioButton10 the label reads "33", page 3 of 3, because the view
        ' follows the newest point.
        Assert.Equal("33", Position)

        Click("buttonMoveFirst_Click")
        Assert.Equal("13", Position)
        ' Moving to the first page leaves checkBoxResetData unchecked.
        Assert.False(Member(Of CheckBox)("checkBoxResetData").Checked)
        Click("buttonMoveNext_Click")
        Assert.Equal("23", Position)
        Click("buttonMovePrevious_Click")
        Assert.Equal("13", Position)
        Click("buttonMoveLast_Click")
        Assert.Equal("33", Position)
    End Sub

    <Fact>
    Public Sub TheItemOptionSetsThePageSizeAndKeepsThePageWithinTheCount()
        Tick(25)
        ' Under the default option all 25 points fit on one page: "11".
        Assert.Equal("11", Position)

        Check("radioButton10")
        Assert.Equal("13", Position)
        Click("buttonMoveLast_Click")
        ' MoveLast put the view on page 3. Returning to one page brings the page back to 1, not 3.
        Check("radioItemRange1")

        Assert.Equal("11", Position)
    End Sub

    <Fact>
    Public Sub TheValueColourAndBorderOptionsReachTheChart()
        Check("radioButton12")
        Check("radioButton8")
        Check("radioButton6")

        ' These are the values the three options give together; the range is -1 to 1, as the timer
        ' test expects.
        Assert.Equal(1.0F, Chart.MaxValue)
        Assert.Equal(-1.0F, Chart.MinValue)
        Assert.Equal(Color.Black, Chart.PlotBackColor)
        Assert.Equal(Color.Magenta, Chart.Color(0))
        Assert.False(Chart.CrossBorder)
    End Sub

    <Fact>
    Public Sub SavedPointsOpenAgainWithTheirDataAndGaps()
        Tick(2)
        Check("radioButton13")
        Member(Of NumericUpDown)("numericUpDown1").Value = 1
        Member(Of TextBox)("textBox1").Text = "high"
        Member(Of TextBox)("textBox3").Text = "second"
        Click("buttonSet_Click")
        Dim first As Single = Chart.Get_Percent(0, 2)
        Dim firstData As String = Chart.GetItemText(0)
        ' A culture whose decimal separator is the comma between values.
        System.Globalization.CultureInfo.CurrentCulture = New System.Globalization.CultureInfo("de-DE")

        ' SavePoints and LoadPoints report success as a Boolean. Reset between them empties the
        ' chart, so every asserted point must come from the file.
        Assert.True(CBool(Run("SavePoints", dataPath)))
        Click("buttonReset_Click")
        Assert.True(CBool(Run("LoadPoints", dataPath)))

        Assert.Equal(first, Chart.Get_Percent(0, 2))
        Assert.Equal(firstData, Chart.GetItemText(0))
        Assert.Equal(-0.7F, Chart.Get_Percent(1, 0))
        Assert.True(Single.IsNaN(Chart.Get_Percent(1, 1)))
        Assert.Equal("second", Chart.GetItemText(1))
        ' The next point goes after the points read.
        Tick(1)
        Assert.NotEmpty(Chart.GetItemText(2))
    End Sub

    <Theory>
    <InlineData("<DSAExchange><AppName>Other</AppName><AppVersion>0.0.0.0</AppVersion><Data><Series>a" & vbTab & "1,2,3</Series></Data></DSAExchange>")>
    <InlineData("<DSAExchange><AppName>{0}</AppName><AppVersion>0.9</AppVersion><Data><Series>a" & vbTab & "1,2,3</Series></Data></DSAExchange>")>
    <InlineData("<DSAExchange><Data><Series>a 1,2,3</Series></Data>")>
    Public Sub AFileOfAnotherApplicationOrVersionOrABrokenOneIsRefused(ByVal content As String)
        ' Only the second case has a {0}; it becomes the real product name, so that file is
        ' refused for its version alone. The other two strings pass through String.Format
        ' unchanged.
        File.WriteAllText(dataPath, String.Format(content, Application.ProductName))

        Assert.False(CBool(Run("LoadPoints", dataPath)))
    End Sub

    <Fact>
    Public Sub PreviewShowsEveryPointAsATableOrAGraph()
        Tick(3)

        Click("buttonPreview_Click")
        ' Single() also asserts that exactly one table window and one grid are open.
        Dim table As DataGridView = Application.OpenForms.OfType(Of TableViewForm)().Single().Controls.OfType(Of DataGridView)().Single()
        Assert.Equal(3, table.Rows.Count)
        Assert.Equal(Chart.GetItemText(2), table.Rows(2).Cells(0).Value)

        ' radioButton3 makes Preview open a graph. A PageCount of 1 means every point is on one
        ' page.
        Check("radioButton3")
        Click("buttonPreview_Click")
        Dim graph As DataChart = Application.OpenForms.OfType(Of GraphViewForm)().Single().Controls.OfType(Of DataChart)().Single()
        Assert.Equal(1, graph.PageCount)
        Assert.Equal(Chart.Get_Percent(2, 1), graph.GetValue(2, 1))
    End Sub

    <Fact>
    Public Sub HelpShowsTheInformationDialogAndReportsAMissingReadme()
        Dim about As List(Of Form) = Answer(DialogResult.OK)
        Member(Of ToolStripMenuItem)("menuHelpAbout").PerformClick()
        ' The title is the name of the ChartKind value that Mode turned into text.
        Assert.Equal("InformationAndCredits", Assert.IsType(Of InfoDialog)(about.Single()).Text)

        Dim message As List(Of Form) = Answer(DialogResult.OK)
        Member(Of ToolStripMenuItem)("menuHelpReadme").PerformClick()
        ' With no readme, the click still shows exactly one form, and it is not the information
        ' dialog.
        Assert.IsNotType(Of InfoDialog)(message.Single())
    End Sub

End Class
