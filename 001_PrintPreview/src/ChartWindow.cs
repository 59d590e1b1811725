using System.Windows.Forms;

/// <summary>
/// A window with a graph of every point.
/// </summary>
public class ChartWindow : Form
{
    public ChartWindow(ChartData data)
    {
        this.Text = "DsaGraph_PE";
        this.ClientSize = new System.Drawing.Size(740, 400);
        data.Dock = DockStyle.Fill;
        this.Controls.Add(data);
    }
}
