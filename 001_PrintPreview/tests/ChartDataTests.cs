/*
 * Tests ChartData by itself, with no window around it. Each test gets a fresh chart that the
 * constructor gives one axis, and xUnit disposes it afterwards through Dispose. Paging, gaps and
 * axis resizing are checked through the public getters. Drawing is checked by rendering the
 * control into a bitmap with Pixel and reading single pixels.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using Xunit;

/// <summary>
/// The chart's own rules: pages, unset values, axis growth and drawing.
/// </summary>
public class ChartDataTests : IDisposable
{
    private readonly ChartData chart = new ChartData();

    public ChartDataTests()
    {
        chart.AxisCount = 1;
    }

    public void Dispose()
    {
        chart.Dispose();
    }

    // The colour of one pixel of what the control draws.
    public static int Pixel(Control control, int x, int y)
    {
        // The bitmap is the control's size, so x and y must lie inside it or GetPixel throws.
        using (Bitmap bitmap = new Bitmap(control.Width, control.Height))
        {
            control.DrawToBitmap(bitmap, new Rectangle(0, 0, control.Width, control.Height));
            return bitmap.GetPixel(x, y).ToArgb();
        }
    }

    [Fact]
    public void PagesStayBetweenOneAndThePageCount()
    {
        chart.SetPointsPerPage(10);
        Assert.Equal(1, chart.GetPageCount());
        // With 10 points per page, index 9 makes 10 points, and (10 + 9) / 10 = 1 page; index 10
        // makes 11 points, and (11 + 9) / 10 = 2 pages.
        chart.SetDataPoint(9, 0, 1f, false);
        Assert.Equal(1, chart.GetPageCount());
        chart.SetDataPoint(10, 0, 1f, false);
        Assert.Equal(2, chart.GetPageCount());

        chart.MoveBackward(false);
        Assert.Equal(1, chart.GetCurrentPage());
        // 5 is clamped down to the page count of 2, MoveForward cannot pass it, and 0 is raised to
        // 1.
        chart.SetCurrentPage(5, false);
        Assert.Equal(2, chart.GetCurrentPage());
        chart.MoveForward(false);
        Assert.Equal(2, chart.GetCurrentPage());
        chart.SetCurrentPage(0, false);
        Assert.Equal(1, chart.GetCurrentPage());

        chart.MoveToLast(false);
        // Clearing resets the position even from the last page, and an empty chart still counts as
        // one page.
        chart.ClearDataPoints(false);
        Assert.Equal(1, chart.GetCurrentPage());
        Assert.Equal(1, chart.GetPageCount());
    }

    [Fact]
    public void APointPastTheEndAddsUnsetPointsAndClearingUnsetsAValue()
    {
        chart.AxisCount = 2;
        // Index 2 on an empty chart first adds indexes 0 and 1 with empty labels and NaN on both
        // axes, and axis 0 of index 2 stays NaN.
        chart.SetDataPoint(2, 1, 5f, false);

        Assert.Equal("", chart.GetDataPointLabel(0));
        Assert.True(float.IsNaN(chart.GetDataPointValue(0, 1)));
        Assert.True(float.IsNaN(chart.GetDataPointValue(2, 0)));
        Assert.Equal(5f, chart.GetDataPointValue(2, 1));

        chart.SetDataPoint(2, 1, false);
        Assert.True(float.IsNaN(chart.GetDataPointValue(2, 1)));
    }

    [Fact]
    public void NewAxesKeepTheValuesAndStartUnnamedAndBlack()
    {
        chart.SetDataPoint(0, 0, 4f, false);

        // Growing from 1 to 3 axes rebuilds every point's array through NewValues, which keeps the
        // old value and pads with NaN; shrinking cuts the arrays.
        chart.AxisCount = 3;

        Assert.Equal(4f, chart.GetDataPointValue(0, 0));
        Assert.True(float.IsNaN(chart.GetDataPointValue(0, 2)));
        Assert.Equal("", chart.AxisText()[2]);
        Assert.Equal(Color.Black, chart.AxisColor()[2]);
        chart.AxisCount = 2;
        Assert.Equal(2, chart.AxisColor().Length);
    }

    [Fact]
    public void ValuesAreDrawnAtTheirHeightAndTheAxisLinesDashedOnlyWhenAsked()
    {
        // The plot is 100 by 100 from (50, 25); one page of 2 points spans its width.
        chart.Size = new Size(170, 150);
        chart.SetPointsPerPage(2);
        chart.AxisColor()[0] = Color.Red;
        // The plot is 100 high with its bottom at 125, so Y(50) = 125 - (50 + 100) * 100 / 200 =
        // 50, and the line from x 50 to x 150 crosses (100, 50); with a top of 200 the span is 300
        // and Y(50) = 125 - 50 = 75.
        chart.SetDataPoint(0, 0, 50f, false);
        chart.SetDataPoint(1, 0, 50f, false);

        Assert.Equal(Color.Red.ToArgb(), Pixel(chart, 100, 50));
        chart.SetMaxValue(200);
        Assert.NotEqual(Color.Red.ToArgb(), Pixel(chart, 100, 50));
        Assert.Equal(Color.Red.ToArgb(), Pixel(chart, 100, 75));

        chart.SetUseDashedAxisLine(false);
        // With a solid pen the whole middle of the top edge at y 25 is black.
        for (int x = 55; x < 145; x++)
        {
            Assert.Equal(Color.Black.ToArgb(), Pixel(chart, x, 25));
        }
        chart.SetUseDashedAxisLine(true);
        bool gap = false;
        for (int x = 55; x < 145; x++)
        {
            // A dashed pen leaves at least one gap on that edge where something other than black
            // shows through.
            gap |= Pixel(chart, x, 25) != Color.Black.ToArgb();
        }
        Assert.True(gap);
    }
}
