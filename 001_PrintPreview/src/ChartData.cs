using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

/// <summary>
/// A line chart of data points. Each point has a label and one value per axis (series); a value
/// never set, or cleared, is NaN and leaves a gap in its line. Setting a point past the last one
/// adds the points up to it. The chart shows one page of points at a time; pages count from 1.
/// A method whose last argument is redraw repaints at once when it is true; otherwise the chart
/// waits for Draw.
/// </summary>
public class ChartData : UserControl
{
    // The label and the values of each point, by index; each values array has one entry per axis.
    internal readonly List<string> labels = new List<string>();
    internal readonly List<float[]> values = new List<float[]>();
    private string[] axisText = new string[0];
    private Color[] axisColor = new Color[0];
    private int position = 1;

    // The defaults are those of the options that the main window starts with.
    private float axisHeight = 100;
    private float dataPointSize = -100;
    private float valueGridStep = 20;
    private float valueLabelStep = 20;
    private int areaInterval = 100;
    private int itemGridStep = 10;
    private int itemLabelStep = 10;
    private bool dashedAxisLine = true;
    private Color backColor = Color.White;
    private Color marginalColor = Color.White;
    private Color axisBackColor = Color.Black;
    private Color axisTextColor = Color.Black;
    private Color axisIntervalColor = Color.Gray;
    private Color axisObserverColor = Color.Gray;
    private Color areaIntervalColor = Color.LightGray;
    private Color areaObserverColor = Color.LightGray;

    public ChartData()
    {
        this.DoubleBuffered = true;
        this.ResizeRedraw = true;
    }

    /// <summary>
    /// The number of axes. A new axis has an empty name and black lines.
    /// </summary>
    public int AxisCount
    {
        get { return axisText.Length; }
        set
        {
            int oldCount = axisText.Length;
            Array.Resize(ref axisText, value);
            Array.Resize(ref axisColor, value);
            for (int s = oldCount; s < value; s++)
            {
                axisText[s] = "";
                axisColor[s] = Color.Black;
            }
            for (int i = 0; i < values.Count; i++)
            {
                values[i] = NewValues(values[i], value);
            }
            Invalidate();
        }
    }

    // The names and the line colours of the axes; a caller may write to the arrays.
    public string[] AxisText()
    {
        return axisText;
    }

    public Color[] AxisColor()
    {
        return axisColor;
    }

    public void SetDataPoint(int index, int axis, float value, bool redraw)
    {
        PointValues(index)[axis] = value;
        Redraw(redraw);
    }

    // Clears the value of one axis at index.
    public void SetDataPoint(int index, int axis, bool redraw)
    {
        PointValues(index)[axis] = float.NaN;
        Redraw(redraw);
    }

    public void SetDataPoint(int index, string label, bool redraw)
    {
        PointValues(index);
        labels[index] = label;
        Redraw(redraw);
    }

    public float GetDataPointValue(int index, int axis)
    {
        return values[index][axis];
    }

    public string GetDataPointLabel(int index)
    {
        return labels[index];
    }

    public void ClearDataPoints(bool redraw)
    {
        labels.Clear();
        values.Clear();
        position = 1;
        Redraw(redraw);
    }

    public void Draw()
    {
        Invalidate();
    }

    public void MoveToFirst(bool redraw)
    {
        SetDisplayPosition(1, redraw);
    }

    public void MoveBackward(bool redraw)
    {
        SetDisplayPosition(position - 1, redraw);
    }

    public void MoveForward(bool redraw)
    {
        SetDisplayPosition(position + 1, redraw);
    }

    // Moves to the last page, where the newest point is.
    public void AutoResettingAxes(bool redraw)
    {
        SetDisplayPosition(GetDataPointCount(), redraw);
    }

    // Shows the given page, kept between 1 and the page count.
    public void SetDisplayPosition(int page, bool redraw)
    {
        position = Math.Max(1, Math.Min(page, GetDataPointCount()));
        Redraw(redraw);
    }

    public int GetDisplayPosition()
    {
        return position;
    }

    // The number of pages, at least 1.
    public int GetDataPointCount()
    {
        return Math.Max(1, (labels.Count + areaInterval - 1) / areaInterval);
    }

    public void SetUseDashedAxisLine(bool value)
    {
        dashedAxisLine = value;
        Invalidate();
    }

    // The value at the top of the plot.
    public void SetAxisHeight(float value)
    {
        axisHeight = value;
        Invalidate();
    }

    // The value at the bottom of the plot.
    public void SetDataPointSize(float value)
    {
        dataPointSize = value;
        Invalidate();
    }

    // The value step between grid lines.
    public void AutoResettingAxesHeightOffset(float value)
    {
        valueGridStep = value;
        Invalidate();
    }

    // The value step between value labels.
    public void AutoResettingDataPointsHeightOffset(float value)
    {
        valueLabelStep = value;
        Invalidate();
    }

    // The number of points on a page. The page shown is not changed.
    public void SetAreaInterval(int value)
    {
        areaInterval = value;
        Invalidate();
    }

    // The point step between grid lines.
    public void SetAxisInterval(int value)
    {
        itemGridStep = value;
        Invalidate();
    }

    // The point step between point labels.
    public void SetCrossingScreenJumpDistance(int value)
    {
        itemLabelStep = value;
        Invalidate();
    }

    // The plot background.
    public void SetBackColor(Color color)
    {
        backColor = color;
        Invalidate();
    }

    // The margin around the plot.
    public void SetMarginalColor(Color color)
    {
        marginalColor = color;
        Invalidate();
    }

    // The axis lines round the plot.
    public void SetAxisBackColor(Color color)
    {
        axisBackColor = color;
        Invalidate();
    }

    // The legend text.
    public void SetAxisTextColor(Color color)
    {
        axisTextColor = color;
        Invalidate();
    }

    // The value labels.
    public void SetAxisIntervalColor(Color color)
    {
        axisIntervalColor = color;
        Invalidate();
    }

    // The point labels.
    public void SetAxisObserverColor(Color color)
    {
        axisObserverColor = color;
        Invalidate();
    }

    // The value grid lines.
    public void SetAreaIntervalColor(Color color)
    {
        areaIntervalColor = color;
        Invalidate();
    }

    // The point grid lines.
    public void SetAreaObserverColor(Color color)
    {
        areaObserverColor = color;
        Invalidate();
    }

    /// <summary>
    /// A new chart with a copy of every point, the same axes, colours and value range, that shows
    /// all points on one page. The data windows show it.
    /// </summary>
    public ChartData GetData()
    {
        ChartData copy = new ChartData();
        copy.AxisCount = AxisCount;
        axisText.CopyTo(copy.axisText, 0);
        axisColor.CopyTo(copy.axisColor, 0);
        copy.labels.AddRange(labels);
        foreach (float[] point in values)
        {
            copy.values.Add((float[])point.Clone());
        }
        copy.axisHeight = axisHeight;
        copy.dataPointSize = dataPointSize;
        copy.valueGridStep = valueGridStep;
        copy.valueLabelStep = valueLabelStep;
        copy.areaInterval = Math.Max(1, labels.Count);
        copy.itemGridStep = Math.Max(1, labels.Count / 10);
        copy.itemLabelStep = copy.itemGridStep;
        copy.dashedAxisLine = dashedAxisLine;
        copy.backColor = backColor;
        copy.marginalColor = marginalColor;
        copy.axisBackColor = axisBackColor;
        copy.axisTextColor = axisTextColor;
        copy.axisIntervalColor = axisIntervalColor;
        copy.axisObserverColor = axisObserverColor;
        copy.areaIntervalColor = areaIntervalColor;
        copy.areaObserverColor = areaObserverColor;
        return copy;
    }

    // The values of the point at index, adding the points up to it.
    private float[] PointValues(int index)
    {
        while (values.Count <= index)
        {
            labels.Add("");
            values.Add(NewValues(null, AxisCount));
        }
        return values[index];
    }

    // An array of count values that keeps those of old and is NaN after them.
    private static float[] NewValues(float[] old, int count)
    {
        float[] result = new float[count];
        for (int s = 0; s < count; s++)
        {
            result[s] = (old != null && s < old.Length) ? old[s] : float.NaN;
        }
        return result;
    }

    private void Redraw(bool redraw)
    {
        if (redraw)
        {
            Invalidate();
        }
    }

    protected override void OnPaint(PaintEventArgs e)
    {
        base.OnPaint(e);
        Graphics g = e.Graphics;
        g.Clear(marginalColor);
        Rectangle plot = new Rectangle(50, 25, Math.Max(1, Width - 70), Math.Max(1, Height - 50));
        using (Brush back = new SolidBrush(backColor))
        {
            g.FillRectangle(back, plot);
        }
        int first = (position - 1) * areaInterval;
        float span = axisHeight - dataPointSize;
        float X(int k) => plot.Left + k * (float)plot.Width / Math.Max(1, areaInterval - 1);
        float Y(float v) => plot.Bottom - (v - dataPointSize) * plot.Height / span;

        using (Pen grid = new Pen(areaIntervalColor))
        using (Brush text = new SolidBrush(axisIntervalColor))
        {
            for (int j = 0; j * valueGridStep <= span + valueGridStep / 2; j++)
            {
                g.DrawLine(grid, plot.Left, Y(dataPointSize + j * valueGridStep), plot.Right, Y(dataPointSize + j * valueGridStep));
            }
            for (int j = 0; j * valueLabelStep <= span + valueLabelStep / 2; j++)
            {
                float v = dataPointSize + j * valueLabelStep;
                g.DrawString(Math.Round(v, 4).ToString(), Font, text, 2, Y(v) - Font.Height / 2);
            }
        }
        using (Pen grid = new Pen(areaObserverColor))
        using (Brush text = new SolidBrush(axisObserverColor))
        using (StringFormat centred = new StringFormat { Alignment = StringAlignment.Center })
        {
            for (int k = 0; k < areaInterval; k += itemGridStep)
            {
                g.DrawLine(grid, X(k), plot.Top, X(k), plot.Bottom);
            }
            for (int k = 0; k < areaInterval; k += itemLabelStep)
            {
                g.DrawString((first + k).ToString(), Font, text, X(k), plot.Bottom + 4, centred);
            }
        }
        using (Pen axis = new Pen(axisBackColor))
        {
            axis.DashStyle = dashedAxisLine ? DashStyle.Dash : DashStyle.Solid;
            g.DrawRectangle(axis, plot);
        }

        // Lines join the values of neighbouring points; a NaN value breaks the line.
        g.SetClip(plot);
        for (int s = 0; s < AxisCount; s++)
        {
            using (Pen line = new Pen(axisColor[s], 2))
            using (Brush mark = new SolidBrush(axisColor[s]))
            {
                PointF? last = null;
                for (int k = 0; k < areaInterval && first + k < values.Count; k++)
                {
                    float v = values[first + k][s];
                    if (float.IsNaN(v))
                    {
                        last = null;
                        continue;
                    }
                    PointF p = new PointF(X(k), Y(v));
                    if (last.HasValue)
                    {
                        g.DrawLine(line, last.Value, p);
                    }
                    g.FillRectangle(mark, p.X - 2, p.Y - 2, 4, 4);
                    last = p;
                }
            }
        }
        g.ResetClip();

        float legendX = plot.Left;
        using (Brush text = new SolidBrush(axisTextColor))
        {
            for (int s = 0; s < AxisCount; s++)
            {
                using (Brush swatch = new SolidBrush(axisColor[s]))
                {
                    g.FillRectangle(swatch, legendX, 8, 12, 10);
                }
                g.DrawString(axisText[s], Font, text, legendX + 14, 5);
                legendX += 24 + g.MeasureString(axisText[s], Font).Width;
            }
        }
    }
}
