<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The jobs of the main window, each from a start as the program makes it: a first start with no
''' saved options, answered No. Handlers that would open a dialog are called by reflection.
''' </summary>
Public Class MainFormTests
  Implements IDisposable

  ''' <summary>
  ''' GetTempFileName creates an empty file at once; the save and load tests write into it, and
  ''' Dispose deletes it.
  ''' </summary>
  Private ReadOnly dataPath As String = Path.GetTempFileName()
  ''' <summary>
  ''' Kept so that Dispose can restore the culture after a test switches it to de-DE.
  ''' </summary>
  Private ReadOnly culture As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CurrentCulture
  Private form As MainForm

  Public Sub New()
    ' Deleting the settings file beside the assembly makes every test start as a first run with no
    ' saved options.
    File.Delete(SettingsPath)
    Me.form = Start(DialogResult.No)
  End Sub

  Public Sub Dispose() Implements IDisposable.Dispose
    ' Leaves no window open, so the next test's Application.OpenForms checks with Single find only
    ' its own previews.
    CloseAll()
    System.Globalization.CultureInfo.CurrentCulture = Me.culture
    File.Delete(Me.dataPath)
  End Sub

  Private Function Member(Of T)(ByVal name As String) As T
    Return FormDriver.Member(Of T)(Me.form, name)
  End Function

  Private Function Run(ByVal method As String, ByVal ParamArray arguments As Object()) As Object
    Return FormDriver.Run(Me.form, method, arguments)
  End Function

  ''' <summary>
  ''' Calls the named handler directly, with the form as sender, in place of a click on its control.
  ''' </summary>
  Private Sub Click(ByVal handler As String)
    Me.Run(handler, Me.form, EventArgs.Empty)
  End Sub

  Private Sub Check(ByVal radioButton As String)
    Me.Member(Of RadioButton)(radioButton).Checked = True
  End Sub

  ''' <summary>
  ''' Each call runs the timer handler at once, without waiting for the interval; each tick is
  ''' expected to add one item.
  ''' </summary>
  Private Sub Tick(ByVal count As Integer)
    For i As Integer = 1 To count
      Me.Click("timer1_Tick")
    Next i
  End Sub

  Private ReadOnly Property Chart() As DataChart
    Get
      Return Me.Member(Of DataChart)("vcg")
    End Get
  End Property

  Private ReadOnly Property Position() As String
    Get
      Return Me.Member(Of Label)("labelPosition").Text
    End Get
  End Property

  <Fact>
  Public Sub AnsweringYesAtTheStartChecksAutomaticUpdateAndStartsTheTimer()
    ' The window from the constructor is disposed first, so that only the one started with Yes is
    ' open.
    Me.form.Dispose()
    Me.form = Start(DialogResult.Yes)

    Assert.True(Me.Member(Of RadioButton)("radioDataAuto").Checked)
    Assert.True(Me.Member(Of Timer)("timer1").Enabled)
    Assert.Equal(1000, Me.Member(Of Timer)("timer1").Interval)
  End Sub

  <Fact>
  Public Sub ClosingKeepsTheOptionsThatTheNextStartRestores()
    Me.Check("radioDataManual")
    Me.Member(Of NumericUpDown)("numericDataAutoInterval").Value = 500
    Me.Check("radioColor0")
    Me.Check("radioItemRange0")
    Me.form.Close()

    Me.form = Start(DialogResult.No)

    Assert.True(Me.Member(Of RadioButton)("radioDataManual").Checked)
    Assert.Equal(500D, Me.Member(Of NumericUpDown)("numericDataAutoInterval").Value)
    Assert.True(Me.Member(Of RadioButton)("radioColor0").Checked)
    Assert.True(Me.Member(Of RadioButton)("radioItemRange0").Checked)
  End Sub

  <Fact>
  Public Sub ATimerTickAddsAnItemInTheChosenRangeAndUpdatesThePageLabel()
    Me.Check("radioValueRange0")
    Me.Check("radioItemRange0")

    ' With item range 0, 11 ticks are expected to give two pages and to leave the view on the last
    ' one.
    Me.Tick(11)

    For series As Integer = 0 To 2
      Assert.InRange(Me.Chart.GetValue(10, series), -1.0F, 1.0F)
    Next series
    Assert.Equal("2 / 2", Me.Position)
  End Sub

  <Fact>
  Public Sub SetWritesTheValuesAndTextAndClearsASeriesWhoseTextDoesNotParseOrIsOff()
    Me.Check("radioDataManual")
    Me.Member(Of NumericUpDown)("numericItemIndex").Value = 3
    ' "high" does not parse, so series 1 is expected to be cleared to NaN rather than keep a
    ' value.
    Me.Member(Of TextBox)("text1ValueForSeries").Text = "12.5"
    Me.Member(Of TextBox)("text2ValueForSeries").Text = "high"
    Me.Member(Of TextBox)("textValueForItem").Text = "entered"

    ' The third series box holds "-100.00", as the designer leaves it.
    Me.Click("buttonSet_Click")

    Assert.Equal(12.5F, Me.Chart.GetValue(3, 0))
    Assert.True(Single.IsNaN(Me.Chart.GetValue(3, 1)))
    Assert.Equal(-100.0F, Me.Chart.GetValue(3, 2))
    Assert.Equal("entered", Me.Chart.GetItemText(3))

    ' With its check box off, the third series is cleared even though its box still holds a
    ' number.
    Me.Member(Of CheckBox)("checkSeries3").Checked = False
    Me.Click("buttonSet_Click")

    Assert.True(Single.IsNaN(Me.Chart.GetValue(3, 2)))
  End Sub

  <Fact>
  Public Sub ResetClearsTheItemsAndRestartsTheWalk()
    Me.Tick(30)

    Me.Click("buttonReset_Click")

    Assert.Equal("1 / 1", Me.Position)
    Assert.Throws(Of ArgumentOutOfRangeException)(Function() Me.Chart.GetItemText(0))
    Me.Tick(1)
    ' The first tick after the reset is expected near the walk's start again, between 39 and 61,
    ' and to add exactly one item.
    Assert.InRange(Me.Chart.GetValue(0, 0), 39.0F, 61.0F)
    Assert.Throws(Of ArgumentOutOfRangeException)(Function() Me.Chart.GetItemText(1))
  End Sub

  <Fact>
  Public Sub TheMoveButtonsMoveThePage()
    Me.Check("radioItemRange0")
    Me.Tick(25)
    Assert.Equal("3 / 3", Me.Position)

    Me.Click("buttonMoveFirst_Click")
    Assert.Equal("1 / 3", Me.Position)
    Assert.False(Me.Member(Of CheckBox)("checkDataLastItemOnly").Checked)
    Me.Click("buttonMoveNext_Click")
    Assert.Equal("2 / 3", Me.Position)
    Me.Click("buttonMovePrevious_Click")
    Assert.Equal("1 / 3", Me.Position)
    Me.Click("buttonMoveLast_Click")
    Assert.Equal("3 / 3", Me.Position)
  End Sub

  <Fact>
  Public Sub TheItemOptionSetsThePageSizeAndKeepsThePageWithinTheCount()
    ' Under the starting item option, 25 items fit on one page.
    Me.Tick(25)
    Assert.Equal("1 / 1", Me.Position)

    Me.Check("radioItemRange0")
    ' The smaller page keeps page 1 shown while the count grows to 3.
    Assert.Equal("1 / 3", Me.Position)
    Me.Click("buttonMoveLast_Click")
    Me.Check("radioItemRange1")

    ' From page 3, the larger page leaves one page in all, and the page shown is expected to come
    ' back to 1 rather than stay at 3.
    Assert.Equal("1 / 1", Me.Position)
  End Sub

  <Fact>
  Public Sub TheValueColourAndBorderOptionsReachTheChart()
    Me.Check("radioValueRange0")
    Me.Check("radioColor0")
    Me.Check("radioCrossBorderFalse")

    Assert.Equal(1.0F, Me.Chart.MaxValue)
    Assert.Equal(-1.0F, Me.Chart.MinValue)
    Assert.Equal(Color.Black, Me.Chart.PlotBackColor)
    Assert.Equal(Color.Magenta, Me.Chart.ItemSeriesColor(0))
    Assert.False(Me.Chart.CrossBorder)
  End Sub

  <Fact>
  Public Sub SavedItemsOpenAgainWithTheirTextsAndGaps()
    ' Two ticks make items 0 and 1; Set then overwrites item 1 and leaves series 1 unset, so the
    ' file must hold a gap.
    Me.Tick(2)
    Me.Check("radioDataManual")
    Me.Member(Of NumericUpDown)("numericItemIndex").Value = 1
    Me.Member(Of TextBox)("text2ValueForSeries").Text = "high"
    Me.Member(Of TextBox)("textValueForItem").Text = "second"
    Me.Click("buttonSet_Click")
    Dim first As Single = Me.Chart.GetValue(0, 2)
    Dim firstText As String = Me.Chart.GetItemText(0)
    ' A culture whose decimal separator is the comma between values.
    System.Globalization.CultureInfo.CurrentCulture = New System.Globalization.CultureInfo("de-DE")

    ' Calling the save and load methods with a path skips the file dialogs; each returns whether
    ' it succeeded.
    Assert.True(CBool(Me.Run("Save_TextData", Me.dataPath)))
    Me.Click("buttonReset_Click")
    Assert.True(CBool(Me.Run("Load_TextData", Me.dataPath)))

    Assert.Equal(first, Me.Chart.GetValue(0, 2))
    Assert.Equal(firstText, Me.Chart.GetItemText(0))
    Assert.Equal(-50.0F, Me.Chart.GetValue(1, 0))
    Assert.True(Single.IsNaN(Me.Chart.GetValue(1, 1)))
    Assert.Equal("second", Me.Chart.GetItemText(1))
  End Sub

  ''' <summary>
  ''' The three files name another application, give another version, and join the text and values
  ''' with a space where a tab is expected.
  ''' </summary>
  <Theory>
  <InlineData("<DSAExchange><AppName>Other</AppName><Data><Series>a" & vbTab & "1,2,3</Series></Data></DSAExchange>")>
  <InlineData("<DSAExchange><AppVersion>0.9</AppVersion><Data><Series>a" & vbTab & "1,2,3</Series></Data></DSAExchange>")>
  <InlineData("<DSAExchange><Data><Series>a 1,2,3</Series></Data></DSAExchange>")>
  Public Sub AFileOfAnotherApplicationOrVersionOrABrokenOneIsRefused(ByVal content As String)
    File.WriteAllText(Me.dataPath, content)

    Assert.False(CBool(Me.Run("Load_TextData", Me.dataPath)))
  End Sub

  <Fact>
  Public Sub PreviewShowsEveryItemAsATableOrAGraph()
    Me.Tick(3)

    Me.Click("buttonPreview_Click")
    Dim table As DataGridView = Application.OpenForms.OfType(Of TableViewForm)().Single().Controls.OfType(Of DataGridView)().Single()
    ' Three rows for three items, since the table adds no empty new row; cell 2 is series 1, after
    ' the text column, in the same ToString form.
    Assert.Equal(3, table.Rows.Count)
    Assert.Equal(Me.Chart.GetItemText(2), table.Rows(2).Cells(0).Value)
    Assert.Equal(Me.Chart.GetValue(2, 1).ToString(), table.Rows(2).Cells(2).Value)

    Me.Check("radioPreviewGraph")
    Me.Click("buttonPreview_Click")
    Dim graph As DataChart = Application.OpenForms.OfType(Of GraphViewForm)().Single().Controls.OfType(Of DataChart)().Single()
    ' The graph preview's copy of the chart puts every item on one page.
    Assert.Equal(1, graph.PageCount)
    Assert.Equal(Me.Chart.GetValue(2, 1), graph.GetValue(2, 1))
  End Sub

  <Fact>
  Public Sub HelpShowsTheAboutDialogAndReportsAMissingHelpFile()
    ' Answer is armed before the click, because the dialog is modal and the click does not return
    ' until the timer closes it with OK.
    Dim about As List(Of Form) = Answer(DialogResult.OK)
    Me.Member(Of ToolStripMenuItem)("menuHelpAbout").PerformClick()
    Assert.Equal("About", Assert.IsType(Of AboutDialog)(about.Single()).Text)

    Dim message As List(Of Form) = Answer(DialogResult.OK)
    Me.Member(Of ToolStripMenuItem)("menuHelpReadme").PerformClick()
    ' The readme item is expected to open some other modal window, one that reports the missing
    ' help file.
    Assert.IsNotType(Of AboutDialog)(message.Single())
  End Sub

End Class
