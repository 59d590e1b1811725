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
    private float maxValue = 100;
    private float minValue = -100;
    private float valueGridStep = 20;
    private float valueLabelStep = 20;
    private int pointsPerPage = 100;
    private int pointGridStep = 10;
    private int pointLabelStep = 10;
    private bool dashedAxisLine = true;
    private Color backColor = Color.White;
    private Color marginalColor = Color.White;
    private Color axisLineColor = Color.Black;
    private Color legendTextColor = Color.Black;
    private Color valueLabelColor = Color.Gray;
    private Color pointLabelColor = Color.Gray;
    private Color valueGridColor = Color.LightGray;
    private Color pointGridColor = Color.LightGray;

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
        SetCurrentPage(1, redraw);
    }

    public void MoveBackward(bool redraw)
    {
        SetCurrentPage(position - 1, redraw);
    }

    public void MoveForward(bool redraw)
    {
        SetCurrentPage(position + 1, redraw);
    }

    // Moves to the last page, where the newest point is.
    public void MoveToLast(bool redraw)
    {
        SetCurrentPage(GetPageCount(), redraw);
    }

    // Shows the given page, kept between 1 and the page count.
    public void SetCurrentPage(int page, bool redraw)
    {
        position = Math.Max(1, Math.Min(page, GetPageCount()));
        Redraw(redraw);
    }

    public int GetCurrentPage()
    {
        return position;
    }

    // The number of pages, at least 1.
    public int GetPageCount()
    {
        return Math.Max(1, (labels.Count + pointsPerPage - 1) / pointsPerPage);
    }

    public void SetUseDashedAxisLine(bool value)
    {
        dashedAxisLine = value;
        Invalidate();
    }

    // The value at the top of the plot.
    public void SetMaxValue(float value)
    {
        maxValue = value;
        Invalidate();
    }

    // The value at the bottom of the plot.
    public void SetMinValue(float value)
    {
        minValue = value;
        Invalidate();
    }

    // The value step between grid lines.
    public void SetValueGridStep(float value)
    {
        valueGridStep = value;
        Invalidate();
    }

    // The value step between value labels.
    public void SetValueLabelStep(float value)
    {
        valueLabelStep = value;
        Invalidate();
    }

    // The number of points on a page. The page shown is not changed.
    public void SetPointsPerPage(int value)
    {
        pointsPerPage = value;
        Invalidate();
    }

    // The point step between grid lines.
    public void SetPointGridStep(int value)
    {
        pointGridStep = value;
        Invalidate();
    }

    // The point step between point labels.
    public void SetPointLabelStep(int value)
    {
        pointLabelStep = value;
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
    public void SetAxisLineColor(Color color)
    {
        axisLineColor = color;
        Invalidate();
    }

    // The legend text.
    public void SetLegendTextColor(Color color)
    {
        legendTextColor = color;
        Invalidate();
    }

    // The value labels.
    public void SetValueLabelColor(Color color)
    {
        valueLabelColor = color;
        Invalidate();
    }

    // The point labels.
    public void SetPointLabelColor(Color color)
    {
        pointLabelColor = color;
        Invalidate();
    }

    // The value grid lines.
    public void SetValueGridColor(Color color)
    {
        valueGridColor = color;
        Invalidate();
    }

    // The point grid lines.
    public void SetPointGridColor(Color color)
    {
        pointGridColor = color;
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
        copy.maxValue = maxValue;
        copy.minValue = minValue;
        copy.valueGridStep = valueGridStep;
        copy.valueLabelStep = valueLabelStep;
        copy.pointsPerPage = Math.Max(1, labels.Count);
        copy.pointGridStep = Math.Max(1, labels.Count / 10);
        copy.pointLabelStep = copy.pointGridStep;
        copy.dashedAxisLine = dashedAxisLine;
        copy.backColor = backColor;
        copy.marginalColor = marginalColor;
        copy.axisLineColor = axisLineColor;
        copy.legendTextColor = legendTextColor;
        copy.valueLabelColor = valueLabelColor;
        copy.pointLabelColor = pointLabelColor;
        copy.valueGridColor = valueGridColor;
        copy.pointGridColor = pointGridColor;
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
        int first = (position - 1) * pointsPerPage;
        float span = maxValue - minValue;
        float X(int k) => plot.Left + k * (float)plot.Width / Math.Max(1, pointsPerPage - 1);
        float Y(float v) => plot.Bottom - (v - minValue) * plot.Height / span;

        using (Pen grid = new Pen(valueGridColor))
        using (Brush text = new SolidBrush(valueLabelColor))
        {
            for (int j = 0; j * valueGridStep <= span + valueGridStep / 2; j++)
            {
                g.DrawLine(grid, plot.Left, Y(minValue + j * valueGridStep), plot.Right, Y(minValue + j * valueGridStep));
            }
            for (int j = 0; j * valueLabelStep <= span + valueLabelStep / 2; j++)
            {
                float v = minValue + j * valueLabelStep;
                g.DrawString(Math.Round(v, 4).ToString(), Font, text, 2, Y(v) - Font.Height / 2);
            }
        }
        using (Pen grid = new Pen(pointGridColor))
        using (Brush text = new SolidBrush(pointLabelColor))
        using (StringFormat centred = new StringFormat { Alignment = StringAlignment.Center })
        {
            for (int k = 0; k < pointsPerPage; k += pointGridStep)
            {
                g.DrawLine(grid, X(k), plot.Top, X(k), plot.Bottom);
            }
            for (int k = 0; k < pointsPerPage; k += pointLabelStep)
            {
                g.DrawString((first + k).ToString(), Font, text, X(k), plot.Bottom + 4, centred);
            }
        }
        using (Pen axis = new Pen(axisLineColor))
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
                for (int k = 0; k < pointsPerPage && first + k < values.Count; k++)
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
        using (Brush text = new SolidBrush(legendTextColor))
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
