using System.Windows.Forms;

/// <summary>
/// A window with every point in a table: its label, then one column per axis. An unset value is
/// an empty cell.
/// </summary>
public class TableWindow : Form
{
    public TableWindow(ChartData data)
    {
        DataGridView grid = new DataGridView();
        grid.Dock = DockStyle.Fill;
        grid.ReadOnly = true;
        grid.AllowUserToAddRows = false;
        grid.Columns.Add("Label", "");
        for (int s = 0; s < data.AxisCount; s++)
        {
            grid.Columns.Add("Axis" + s, data.AxisText()[s]);
        }
        for (int i = 0; i < data.labels.Count; i++)
        {
            object[] row = new object[data.AxisCount + 1];
            row[0] = data.labels[i];
            for (int s = 0; s < data.AxisCount; s++)
            {
                row[s + 1] = float.IsNaN(data.values[i][s]) ? "" : data.values[i][s].ToString();
            }
            grid.Rows.Add(row);
        }
        this.Text = "DsaGraph_PE";
        this.ClientSize = new System.Drawing.Size(420, 400);
        this.Controls.Add(grid);
    }
}
