/*
 * Drives MainForm the way a user would, through its private fields and handlers reached by
 * reflection, and checks what the chart, the position label and the saved files show afterwards.
 * The constructor deletes the settings file so that each test is a first start, and starts a form
 * whose opening question Answer closes with No. Dispose disposes every open form, deletes the
 * temporary data file and restores the culture. Parallel runs are off for the assembly because all
 * tests share the settings file, the process-wide OpenForms list and the current culture.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

/// <summary>
/// The jobs of the main window, each from a start as the program makes it: a first start with no
/// saved options, answered No. Handlers that would open a dialog are called by reflection.
/// </summary>
public class MainFormTests : IDisposable
{
    /// <summary>
    /// This is the same path SettingsStore uses, since both take the assembly's location and change
    /// its extension to .ini.
    /// </summary>
    private static readonly string SettingsPath = Path.ChangeExtension(typeof(SettingsStore).Assembly.Location, ".ini");
    /// <summary>
    /// GetTempFileName creates an empty file with a fresh name, so each test instance has its own
    /// data file.
    /// </summary>
    private readonly string dataPath = Path.GetTempFileName();
    /// <summary>
    /// Kept so that Dispose can put it back after a test switches to another culture.
    /// </summary>
    private readonly CultureInfo culture = CultureInfo.CurrentCulture;
    private MainForm form;

    public MainFormTests()
    {
        File.Delete(SettingsPath);
        form = Start(DialogResult.No);
    }

    public void Dispose()
    {
        foreach (Form open in Application.OpenForms.Cast<Form>().ToList())
        {
            open.Dispose();
        }
        File.Delete(dataPath);
        CultureInfo.CurrentCulture = culture;
    }

    // Shows a new main window, answering the question it asks at its start.
    private static MainForm Start(DialogResult answer)
    {
        MainForm started = new MainForm();
        // The timer is started before Show, so it is already running when the start-up question
        // opens modally, and the dialog's message loop delivers its ticks.
        Answer(answer);
        started.Show();
        return started;
    }

    // Closes the next dialog that opens with answer, and names it in the list returned.
    private static List<Form> Answer(DialogResult answer)
    {
        List<Form> answered = new List<Form>();
        Timer timer = new Timer();
        timer.Interval = 20;
        timer.Tick += delegate
        {
            // The first modal form found is taken as the dialog; setting its DialogResult closes
            // it, and ShowDialog returns that value.
            Form dialog = Application.OpenForms.Cast<Form>().FirstOrDefault(open => open.Modal);
            if (dialog != null)
            {
                // Disposing the timer at the first dialog keeps it from answering any later one,
                // so each call answers at most one dialog.
                timer.Dispose();
                answered.Add(dialog);
                dialog.DialogResult = answer;
            }
        };
        timer.Start();
        return answered;
    }

    private T Get<T>(string field)
    {
        // If the name is misspelt, GetField returns null and the cast call throws.
        return (T)typeof(MainForm).GetField(field, BindingFlags.NonPublic | BindingFlags.Instance).GetValue(form);
    }

    private object Run(string method, params object[] arguments)
    {
        // An exception thrown inside the method comes out wrapped in a TargetInvocationException.
        return typeof(MainForm).GetMethod(method, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(form, arguments);
    }

    private void Click(string handler)
    {
        // Handlers take a sender and EventArgs, and the form itself serves as the sender.
        Run(handler, form, EventArgs.Empty);
    }

    private void Check(string radioButton)
    {
        // Setting Checked raises CheckedChanged only when the state changes, so checking a button
        // that is already checked runs no handler.
        Get<RadioButton>(radioButton).Checked = true;
    }

    private void Tick(int count)
    {
        for (int i = 0; i < count; i++)
        {
            // Each call runs the form's tick handler once and at once, without waiting for the
            // timer's interval.
            Click("AutoResettingTimerTick");
        }
    }

    private ChartData Chart
    {
        get { return Get<ChartData>("GraphPanel1"); }
    }

    private string Position
    {
        get { return Get<Label>("PositionLabel").Text; }
    }

    [Fact]
    public void AnsweringYesAtTheStartChecksAutomaticPlotAndStartsTheTimer()
    {
        form.Dispose();
        form = Start(DialogResult.Yes);

        Assert.True(Get<RadioButton>("AutoResettingStartRB").Checked);
        Assert.True(Get<Timer>("AutoResettingTimer").Enabled);
        Assert.Equal(1000, Get<Timer>("AutoResettingTimer").Interval);
    }

    [Fact]
    public void ClosingKeepsTheOptionsThatTheNextStartRestores()
    {
        Check("AutoResettingStopRB");
        Get<NumericUpDown>("TimeIdlNUD").Value = 500;
        Check("ColorRB");
        Check("BigRB");
        // The test expects closing to store the options, which the next Start reads back from the
        // same settings file.
        form.Close();

        form = Start(DialogResult.No);

        Assert.True(Get<RadioButton>("AutoResettingStopRB").Checked);
        Assert.Equal(500, Get<NumericUpDown>("TimeIdlNUD").Value);
        Assert.True(Get<RadioButton>("ColorRB").Checked);
        Assert.True(Get<RadioButton>("BigRB").Checked);
        Assert.Equal(Color.Magenta, Chart.AxisColor()[0]);
    }

    [Fact]
    public void ATimerTickAddsAPointInTheChosenRangeAndMovesThePositionLabel()
    {
        Check("WideRb");
        Check("BigRB");

        // Eleven ticks fill indexes 0 to 10, which with this page size spill onto a second page;
        // the label reads as the page, then the page count.
        Tick(11);

        for (int axis = 0; axis < 3; axis++)
        {
            Assert.InRange(Chart.GetDataPointValue(10, axis), -1f, 1f);
        }
        Assert.Equal("2,2", Position);
    }

    [Fact]
    public void ManualEntrySetsTheValuesAndClearsAnAxisWhoseTextDoesNotParseOrIsOff()
    {
        Check("AutoResettingStopRB");
        Get<NumericUpDown>("PointNow").Value = 3;
        Get<TextBox>("AxisXTextBox").Text = "12.5";
        Get<TextBox>("PointLabelTextBox").Text = "entered";

        // The Y box holds "high" and the Z box "37.2", as the designer leaves them.
        Click("ModeAxisApplyButtonClick");

        Assert.Equal(12.5f, Chart.GetDataPointValue(3, 0));
        Assert.True(float.IsNaN(Chart.GetDataPointValue(3, 1)));
        Assert.Equal(37.2f, Chart.GetDataPointValue(3, 2));
        Assert.Equal("entered", Chart.GetDataPointLabel(3));

        // Unchecking the Z range box turns that axis off, so the next apply clears it even though
        // "37.2" still parses.
        Get<CheckBox>("RangeZCB").Checked = false;
        Click("ModeAxisApplyButtonClick");

        Assert.True(float.IsNaN(Chart.GetDataPointValue(3, 2)));
    }

    [Fact]
    public void ResetClearsThePointsAndRestartsTheWalk()
    {
        Tick(30);

        Click("ModeResetBtnClick");

        Assert.Equal("1,1", Position);
        // With no points left, the list indexer throws for index 0.
        Assert.Throws<ArgumentOutOfRangeException>(() => Chart.GetDataPointLabel(0));
        Tick(1);
        Assert.InRange(Chart.GetDataPointValue(0, 0), 39f, 61f);
        Assert.Throws<ArgumentOutOfRangeException>(() => Chart.GetDataPointLabel(1));
    }

    [Fact]
    public void TheNavigationButtonsMoveThePage()
    {
        Check("BigRB");
        Tick(25);
        Assert.Equal("3,3", Position);

        Click("FirstBtnClick");
        Assert.Equal("1,3", Position);
        Assert.False(Get<CheckBox>("AutoResettingCB").Checked);
        Click("NextBtnClick");
        Assert.Equal("2,3", Position);
        Click("BackwardBtnClick");
        Assert.Equal("1,3", Position);
        Click("LastBtnClick");
        Assert.Equal("3,3", Position);
    }

    [Fact]
    public void TheItemOptionSetsThePageSizeAndKeepsThePageWithinTheCount()
    {
        // Under the starting page size all 25 points fit on one page; under BigRB they take 3.
        Tick(25);
        Assert.Equal("1,1", Position);

        Check("BigRB");
        Assert.Equal("1,3", Position);
        Click("LastBtnClick");
        Check("SmallRB");

        // SetPointsPerPage leaves the page unchanged, so the return to page 1 of 1 shows that the
        // option's handler also brings the page back within the new count.
        Assert.Equal("1,1", Position);
    }

    [Fact]
    public void TheValueAndColourOptionsChangeWhatTheChartDraws()
    {
        Check("AutoResettingStopRB");
        Get<TextBox>("AxisXTextBox").Text = "0.5";
        Click("ModeAxisApplyButtonClick");
        // The plot starts at (50, 25) and is 70 narrower and 50 lower than the chart.
        int y = 25 + (Chart.Height - 50) / 4;

        // With a range of -1 to 1, Y(0.5) = bottom - 1.5 * h / 2 lies a quarter of the height
        // below the top, where point 0 is drawn at x 50; before WideRb the value is drawn
        // somewhere else.
        Assert.NotEqual(Color.Red.ToArgb(), ChartDataTests.Pixel(Chart, 50, y));
        Check("WideRb");
        Assert.Equal(Color.Red.ToArgb(), ChartDataTests.Pixel(Chart, 50, y));

        Assert.Equal(Color.White.ToArgb(), ChartDataTests.Pixel(Chart, 100, 60));
        Check("ColorRB");
        Assert.Equal(Color.Black.ToArgb(), ChartDataTests.Pixel(Chart, 100, 60));
        Assert.Equal(Color.Magenta.ToArgb(), ChartDataTests.Pixel(Chart, 50, y));
    }

    [Fact]
    public void SavedPointsOpenAgainWithTheirLabelsAndGaps()
    {
        Tick(2);
        Check("AutoResettingStopRB");
        Get<NumericUpDown>("PointNow").Value = 1;
        Get<TextBox>("PointLabelTextBox").Text = "second";
        Click("ModeAxisApplyButtonClick");
        float first = Chart.GetDataPointValue(0, 2);
        string firstLabel = Chart.GetDataPointLabel(0);
        // A culture whose decimal separator is the comma between values.
        CultureInfo.CurrentCulture = new CultureInfo("de-DE");

        // The reset empties the chart, so every value read back after CreateMyGraph comes from the
        // file written under the comma-decimal culture.
        Assert.True((bool)Run("CreateMyFile", dataPath));
        Click("ModeResetBtnClick");
        Assert.True((bool)Run("CreateMyGraph", dataPath));

        Assert.Equal(first, Chart.GetDataPointValue(0, 2));
        Assert.Equal(firstLabel, Chart.GetDataPointLabel(0));
        Assert.Equal(0f, Chart.GetDataPointValue(1, 0));
        // The NaN left by the Y text "high" comes back as a gap, not as zero.
        Assert.True(float.IsNaN(Chart.GetDataPointValue(1, 1)));
        Assert.Equal("second", Chart.GetDataPointLabel(1));
    }

    /// <summary>
    /// The three files hold another application's name, a version other than the assembly's, and a
    /// row whose label and values are split by a space instead of a tab.
    /// </summary>
    [Theory]
    [InlineData("<DataSet><Application>Other</Application><Data><Row>a\t1,2,3</Row></Data></DataSet>")]
    [InlineData("<DataSet><Version>0.9</Version><Data><Row>a\t1,2,3</Row></Data></DataSet>")]
    [InlineData("<DataSet><Data><Row>a 1,2,3</Row></Data></DataSet>")]
    public void AFileOfAnotherApplicationOrVersionOrABrokenOneIsRefused(string content)
    {
        File.WriteAllText(dataPath, content);

        Assert.False((bool)Run("CreateMyGraph", dataPath));
    }

    [Fact]
    public void TheDataWindowShowsEveryPointAsAGraphOrATable()
    {
        Tick(3);

        Click("ShowDataWindow");
        // The graph window's chart is a GetData copy, so all three points sit on its single page.
        ChartData graph = Application.OpenForms.OfType<ChartWindow>().Single().Controls.OfType<ChartData>().Single();
        Assert.Equal(1, graph.GetPageCount());
        Assert.Equal(Chart.GetDataPointValue(2, 1), graph.GetDataPointValue(2, 1));

        Check("EightRB");
        Click("ShowDataWindow");
        DataGridView table = Application.OpenForms.OfType<TableWindow>().Single().Controls.OfType<DataGridView>().Single();
        // AllowUserToAddRows is off, so the grid has no blank row for new entries and holds
        // exactly one row per point.
        Assert.Equal(3, table.Rows.Count);
        Assert.Equal(Chart.GetDataPointLabel(2), table.Rows[2].Cells[0].Value);
        Assert.Equal(Chart.GetDataPointValue(2, 1).ToString(), table.Rows[2].Cells[2].Value);
    }

    [Fact]
    public void HelpShowsTheAboutDialogAndReportsAMissingManual()
    {
        // Answer is armed before the click because the dialog opens modally and PerformClick does
        // not return until it closes.
        List<Form> about = Answer(DialogResult.OK);
        Get<ToolStripMenuItem>("Information").PerformClick();
        Assert.Equal(AppInfo.ToolsName, Assert.IsType<AboutDialog>(about.Single()).Text);

        List<Form> message = Answer(DialogResult.OK);
        Get<ToolStripMenuItem>("Manual").PerformClick();
        // The manual is not found, so the dialog that opens is a message and not the About dialog.
        Assert.IsNotType<AboutDialog>(message.Single());
    }
}
