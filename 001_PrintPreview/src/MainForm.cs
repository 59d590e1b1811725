/*
 * Plots three data series (X_P, Y_P, Z_P) in a chart control and lets the user fill them in three
 * ways: from a timer-driven random walk, by hand at a chosen index, or from an XML file whose rows
 * hold a label, a tab and comma-separated values, which CreateMyFile writes back in the same
 * format. The shared counter point holds the number of rows and the next index to write:
 * CreateMyGraph sets it to the rows loaded, each walk tick writes at it and then adds one, the
 * reset button sets it to zero, and CreateMyFile saves the rows below it. The walk position xp,
 * yp, zp and its step bounds carry over from one tick to the next. The margin radio pair links the
 * scale to the walk: with NarrowRb checked the scale is ±100 and the large-step walk runs,
 * otherwise the scale is ±1 and the small-step walk runs. Radio button states and the timer
 * interval are read from SettingsStore on Load and written back on FormClosing.
 */
using System;
using System.Diagnostics;
using System.Windows.Forms;
using System.Drawing;
using System.Xml;
using System.IO;
using System.Text;

public sealed class MainForm : System.Windows.Forms.Form
{
    /// <summary>
    /// Current Y value of the walk; it starts at 0 because no initializer is given, and
    /// ModeResetBtnClick sets it back to 0.
    /// </summary>
    private float yp;
    /// <summary>
    /// Row count and next write index. The walk methods write at this index, CreateMyFile saves
    /// rows 0 to point-1, and the manual entry button leaves it unchanged.
    /// </summary>
    private int point;
    /// <summary>
    /// Walk start values for X and Z; ModeResetBtnClick restores these same numbers.
    /// </summary>
    private float xp = 50;
    private float zp = -50;
    /// <summary>
    /// Exclusive upper bounds for Random.Next in DynamicMove_AP. The leading zeros are plain
    /// decimal. With the lower bound -9, an upper bound of 11 gives integers -9..10 (mean 0.5,
    /// upward drift), 9 gives -9..8 (mean -0.5) and 7 gives -9..6 (mean -1.5, downward drift).
    /// </summary>
    private int xw = 11;
    private int yw = 09;
    private int zw = 07;
    /// <summary>
    /// Inclusive lower bounds for the same Random.Next calls; no code in this class changes them.
    /// </summary>
    private int xm = -9;
    private int ym = -9;
    private int zm = -9;
    /// <summary>
    /// One generator shared by both walk methods, so consecutive ticks draw from a single sequence.
    /// </summary>
    private System.Random random = new System.Random();
    //
    //CreateMyGraph : My method to open a graph.
    //  
    private bool CreateMyGraph(string filePath)
    {
        //TrueFalse : If 'True', everything was carrid out.
        bool resultTrueFalse = true;
        //tdrLabel : Text read from the file.
        string tdrLabel;
        // Index of the next row to store; it counts Row elements and becomes this.point at the
        // end, also after a failure.
        int i = 0;

        // Initialize the graph.
        GraphPanel1.ClearDataPoints(true);

        // A file path was given.
        if (filePath != string.Empty)
        {
            // Starts as null so the finally block can tell whether the stream was ever opened.
            System.IO.FileStream fileStream = null;
            try
            {
                // FileMode.Open throws if the file is missing; the catch below turns that into a
                // false result.
                fileStream = new System.IO.FileStream(filePath, System.IO.FileMode.Open, System.IO.FileAccess.Read);

                // Read XML file.
                XmlTextReader xmlTextReader = new System.Xml.XmlTextReader(fileStream);
                // With DTD processing prohibited, a file that contains a DTD makes Read throw, and
                // the load fails with false.
                xmlTextReader.DtdProcessing = DtdProcessing.Prohibit;
                // The reader visits start tags, end tags and text nodes alike; Name is empty for
                // text, so only the element names listed below match.
                while (xmlTextReader.Read())
                {
                    switch (xmlTextReader.Name)
                    {   
                        // The file is only rejected when this element is present and differs; a
                        // file without it passes the check.
                        case "Application":
                            //Get the app name.
                            tdrLabel = xmlTextReader.ReadString();
                            //Only files of this application are accepted.
                            if (tdrLabel != Application.ProductName)
                            {
                                resultTrueFalse = false;
                            }
                            break;
                        // Like Application, a missing Version element is accepted, and only a
                        // different text stops the load.
                        case "Version":
                            //Get the version.
                            tdrLabel = xmlTextReader.ReadString();
                            //If the version differs, stop.
                            if (tdrLabel != AppInfo.Version)
                            {
                                resultTrueFalse = false;
                            }
                            break;
                        // The inner loop below reads to the end of the document. Any element that
                        // follows Data is therefore never seen by the outer switch, and the outer
                        // Read then returns false.
                        case "Data":
                            // Scoped to this Data element, so only the first Row decides the axis
                            // count.
                            bool axisCountSet = false;
                            //Get rows of data one by one.
                            while (xmlTextReader.Read())
                            {
                                // ReadString leaves the reader on the closing Row tag, and the
                                // next Read moves past it, so each row is handled once.
                                if (xmlTextReader.Name == "Row")
                                {
                                    // Split data by column and by evaluation value.
                                    string[] row = xmlTextReader.ReadString().Split('\t');
                                    // A row without a tab makes row[1] throw
                                    // IndexOutOfRangeException. That ends the load with false,
                                    // while the rows read before it stay.
                                    string[] val = row[1].Split(',');

                                    // If the data has been read at least once, 
                                    //      the number of axes has already been decided.
                                    if (!axisCountSet)
                                    {
                                        // Set the number of data.
                                        if (GraphPanel1.AxisCount < val.Length)
                                        {
                                            // The axis count only grows here. Example: the first
                                            // row "t1\t1.5,,2" splits into three values, so a
                                            // count of 1 becomes 3, while a count of 5 stays 5.
                                            GraphPanel1.AxisCount = val.Length;
                                        }
                                        
                                        axisCountSet = true;
                                    }

                                    // Write an array of floating-point numbers.
                                    for (int k = 0; k < GraphPanel1.AxisCount; k++)
                                    {
                                        // Only columns that hold data.
                                        if ((k < val.Length) && (val[k] != string.Empty))
                                        {
                                            //Make the number the data points.
                                            GraphPanel1.SetDataPoint(i, k, float.Parse(val[k], System.Globalization.CultureInfo.InvariantCulture), false);
                                        }
                                    }
                                    // Set the label of the row.
                                    GraphPanel1.SetDataPoint(i, row[0], false);
                                    //Next row.
                                    i++;
                                }
                            }
                            // Leaves only the switch; by this point the inner loop has consumed
                            // the rest of the file.
                            break;
                    }
                    // If something has gone wrong, stop loading.
                    if (!resultTrueFalse)
                    {
                        // Stops at the first mismatch, so no later element is read.
                        break;
                    }
                }
                
                // Only reached when no exception occurred; the finally block also closes the
                // stream on the failure path.
                xmlTextReader.Close();
                fileStream.Close();
            }
            catch
            {
                // Any exception counts as failure. Points already set stay in the graph and are
                // counted in point through i.
                resultTrueFalse = false;
            }
            finally
            {
                // A row that throws skips the Close calls above.
                if (fileStream != null)
                {
                    // Calling Close again after a successful read has no further effect on an
                    // already closed FileStream.
                    fileStream.Close();
                }
            }
        }
        else
        {
            // An empty path still leaves the graph cleared and redrawn with point 0.
            resultTrueFalse = false;
        }

        //Draw the graph.
        GraphPanel1.Draw();

        // Set after the try block, so both a full load and a partial load leave point equal to the
        // number of Row elements stored.
        this.point = i;

        // TrueFalse : If 'True', everything was carrid out.
        return resultTrueFalse;
    }


    //
    // CreateMyFile : Save data and make a file.
    //
    private bool CreateMyFile(string filePath)
    {
        //TrueFalse : If 'True', everything was carrid out.
        bool resultTrueFalse = true;

        //If the file path was given:
        if (filePath != string.Empty)
        {
            //Open the file.
            FileStream fileStream = null;
            // Both branches below start from an empty file: Create truncates an existing file, and
            // CreateNew makes a new one.
            try
            {
                if (File.Exists(filePath))
                {
                    fileStream = new FileStream(filePath, FileMode.Create, FileAccess.Write);
                }
                else
                {
                    fileStream = new FileStream(filePath, FileMode.CreateNew, FileAccess.Write);
                }

                // Initialize.
                XmlTextWriter xmlTextWriter = new System.Xml.XmlTextWriter(fileStream, System.Text.Encoding.UTF8);
                // Each element goes on its own indented line. This does not affect the Row text,
                // which is written as one string.
                xmlTextWriter.Formatting = Formatting.Indented;
                // Writes the XML declaration; UTF-8 comes from the encoding passed to the writer.
                xmlTextWriter.WriteStartDocument();
                // DataSet is the root. It is never closed explicitly, because XmlTextWriter.Close
                // closes any elements still open.
                xmlTextWriter.WriteStartElement("DataSet");

                //Write app name.
                xmlTextWriter.WriteElementString("Application", Application.ProductName);
                
                //Write the version.
                xmlTextWriter.WriteElementString("Version", AppInfo.Version);
                // CreateMyGraph accepts Application and Version before this element and reads
                // every Row after it.
                xmlTextWriter.WriteStartElement("Data");

                // Write the data one by one.
                for (int i = 0; i < this.point; i++)
                {
                    // Information of a row.
                    string tempString = GraphPanel1.GetDataPointLabel(i) + "\t";

                    //Write the data by column.
                    for (int j = 0; j < GraphPanel1.AxisCount; j++)
                    {
                        // Reads each axis up to AxisCount, so rows get as many fields as the chart
                        // has axes, including axes no row has set.
                        float tempValue = GraphPanel1.GetDataPointValue(i, j);
                        //If the data is a number (not NaN).
                        if (tempValue.Equals(float.NaN) == false)
                        {
                            //Make into strings.
                            tempString = tempString + tempValue.ToString(System.Globalization.CultureInfo.InvariantCulture) + ",";
                        }
                        else
                        {
                            // A NaN becomes an empty field, which CreateMyGraph skips on reading.
                            // Example: 1.5, NaN, 2 gives "1.5,,2,".
                            tempString += ",";
                        }
                    }
                    // If there is a comma at the end of the row, Remove it.
                    if (tempString.EndsWith(",") == true)
                    {
                        // Removes only one trailing comma. Example: "1.5,,2," becomes "1.5,,2",
                        // and 1.5, 2, NaN gives "1.5,2,,", which becomes "1.5,2,". The second case
                        // still splits into three fields.
                        tempString = tempString.Substring(0, tempString.Length - 1);
                    }
                    //Write the data.
                    xmlTextWriter.WriteElementString("Row", tempString);
                }
                // Closes Data; the writer closes DataSet when it is closed.
                xmlTextWriter.WriteEndElement();
                xmlTextWriter.Close();
                fileStream.Close();
            }
            catch
            {
                // Once the stream exists, FileMode.Create has already emptied the file, so a
                // failure can leave an empty or partly written file.
                resultTrueFalse = false;
            }
            finally
            {
                // A failed write skips the Close calls above.
                if (fileStream != null)
                {
                    // Runs on both paths, so a stream opened before a failed write is still
                    // released.
                    fileStream.Close();
                }
            }
        }
        else
        {
            // An empty path writes nothing and reports failure.
            resultTrueFalse = false;
        }

        // TrueFalse : Result if everything was carried out or not.
        return resultTrueFalse;
    }


    //====================================
    //      Private Domain
    //====================================

    //ShowGraphPE : Show the display position and the number of data points.
    private void ShowGraphPE()
    {
        // Shows "current page,page count"; every method that moves the view or changes paging
        // calls this afterwards.
        PositionLabel.Text = GraphPanel1.GetCurrentPage().ToString() + "," + GraphPanel1.GetPageCount().ToString();
    }


    //DynamicMove_AP : Random walk with large steps on the three axes;
    //      a value that reaches a border is pushed back.
    private void DynamicMove_AP()
    {                                       
        // Any exception ends the tick before point is increased, so the next tick writes to the
        // same index again.
        try
        {
            // Random step for X.
            float xStep = (float)(random.Next(xm, xw) + random.NextDouble() - random.NextDouble());
            // Random step for Y.
            float yStep = (float)(random.Next(ym, yw) + random.NextDouble() - random.NextDouble());
            // Random step for Z.
            float zStep = (float)(random.Next(zm, zw) + random.NextDouble() - random.NextDouble());
            // Each step is added to the value whose border sets its bound: xStep goes to xp, and
            // xp at a border resets xw, which shapes the next xStep.
            xp += xStep;
            // Y and Z follow the same rule with their own bounds yw and zw.
            yp += yStep;
            zp += zStep;
            // Rounding comes before the border test. The push-backs below add integers, so the
            // values keep two decimals.
            xp = (float)System.Math.Round(xp, 2);
            yp = (float)System.Math.Round(yp, 2);
            zp = (float)System.Math.Round(zp, 2);

            //If it is the border, push it back.
            if (xp <= -70)
            {
                // Adds 9..35 (the bound 36 is exclusive) and sets xw to 11, which gives the walk
                // an upward drift. The value is not clamped: -79.5 + 9 = -70.5 is stored as it is,
                // and the next tick pushes it again.
                xp = xp + random.Next(9, 36);
                xw = 11;
            }
            else if (70 <= xp)
            {
                // Example: 65 plus a step of 6.3 gives 71.3, which is at least 70. Subtracting
                // Next(9, 36), say 20, gives 51.3, and xw becomes 7, so the following steps drift
                // downward.
                xp = xp - random.Next(9, 36);
                xw = 7;
            }

            if (yp <= -70)
            {
                // Same rule for Y as for X, with yw as the bound that is reset.
                yp = yp + random.Next(9, 36);
                yw = 11;
            }
            else if (70 <= yp)
            {
                yp = yp - random.Next(9, 36);
                yw = 7;
            }

            if (zp <= -70)
            {
                // Same rule for Z as for X, with zw as the bound that is reset.
                zp = zp + random.Next(9, 36);
                zw = 11;
            }
            else if (70 <= zp)
            {
                zp = zp - random.Next(9, 36);
                zw = 7;
            }

            // Set the data.
            GraphPanel1.SetDataPoint(this.point, 0, xp, false);
            GraphPanel1.SetDataPoint(this.point, 1, yp, false);
            GraphPanel1.SetDataPoint(this.point, 2, zp, false);
            GraphPanel1.SetDataPoint(this.point, System.DateTime.Now.ToString("HH:mm:ss.fff"), false);

            // When the box is unchecked the view stays where the user moved it, while points are
            // still added.
            if (AutoResettingCB.Checked)
            {
                // Keep the newest data point in view.
                GraphPanel1.MoveToLast(false);
            }

            // Draw the graph.
            GraphPanel1.Draw();
            // Show the position in PositionLabel.
            ShowGraphPE();

            // Increase the number of plots by one.
            this.point = this.point + 1;
        }
        catch { }
    }


    //DynamicMove_PP : Random walk with small steps on the three axes;
    //      a value that reaches a border is reflected.
    private void DynamicMove_PP()
    {                                             
        // As in DynamicMove_AP, an exception skips the increase of point.
        try
        {
            // Random step for X.
            float xStep = (float)(random.NextDouble() - random.NextDouble());
            // Random step for Y.
            float yStep = (float)(random.NextDouble() - random.NextDouble());
            // Random step for Z.
            float zStep = (float)(random.NextDouble() - random.NextDouble());
            // The same scaled step is used again in the reflection below, so the step variables
            // must stay unscaled.
            xp += xStep * 0.1f;
            yp += yStep * 0.1f;
            zp += zStep * 0.1f;

            //If it is the border, make it look like a mirror.
            if (xp <= -0.7f)
            {
                // The step that crossed the border is reflected from the border itself. Example:
                // xp 0.68 with xStep 0.3 reaches 0.71, which is at or past 0.7, so it becomes
                // 0.7 - 0.03 = 0.67.
                xp = -0.7f - xStep * 0.1f;
            }
            else if (0.7f <= xp)
            {
                // The result depends only on the border and the step, not on how far the value
                // went past the border. The new value therefore lies within 0.1 of ±0.7.
                xp = 0.7f - xStep * 0.1f;
            }

            // Y is reflected by the same rule as X.
            if (yp <= -0.7f)
            {
                yp = -0.7f - yStep * 0.1f;
            }
            else if (0.7f <= yp)
            {
                yp = 0.7f - yStep * 0.1f;
            }

            // Z is reflected by the same rule as X.
            if (zp <= -0.7f)
            {
                zp = -0.7f - zStep * 0.1f;
            }
            else if (0.7f <= zp)
            {
                zp = 0.7f - zStep * 0.1f;
            }

            // Rounded to four places after reflection, which is finer than the two places used by
            // the ±100 walk.
            xp = (float)System.Math.Round(xp, 4);
            yp = (float)System.Math.Round(yp, 4);
            zp = (float)System.Math.Round(zp, 4);

            // Set the data.
            GraphPanel1.SetDataPoint(this.point, 0, xp, false);
            GraphPanel1.SetDataPoint(this.point, 1, yp, false);
            GraphPanel1.SetDataPoint(this.point, 2, zp, false);
            GraphPanel1.SetDataPoint(this.point, System.DateTime.Now.ToString("HH:mm:ss.fff"), false);

            // Navigating with First, Backward or Next clears this box, so the walk stops moving
            // the view.
            if (AutoResettingCB.Checked)
            {
                // Keep the newest data point in view.
                GraphPanel1.MoveToLast(false);
            }

            // Draw the graph.
            GraphPanel1.Draw();
            // Show the position in PositionLabel.
            ShowGraphPE();
                                    
            // Increase the number of plots by one.
            this.point = this.point + 1;
        }
        catch { }
    }


    //=======================================
    //      Component Designer Domain
    //=======================================

    #region GUI部品宣言

    private System.ComponentModel.IContainer components;
    private System.Windows.Forms.MenuStrip MyMenu;
    private System.Windows.Forms.ToolStripMenuItem MyMenuFile;
    private System.Windows.Forms.ToolStripMenuItem OpenGraphData;
    private System.Windows.Forms.ToolStripMenuItem SaveGraphData;
    private System.Windows.Forms.ToolStripSeparator MyMenuSeparator1;
    private System.Windows.Forms.ToolStripMenuItem Exit;
    private System.Windows.Forms.ToolStripMenuItem MyMenuHelp;
    private System.Windows.Forms.ToolStripMenuItem Information;
    private System.Windows.Forms.ToolStripMenuItem Manual;
    private System.Windows.Forms.ToolStripMenuItem WebSite;
    private System.Windows.Forms.Panel MyDA_Settiing;
    private System.Windows.Forms.GroupBox TwoOrEightGroupBox;
    private System.Windows.Forms.RadioButton EightRB;
    private System.Windows.Forms.RadioButton TwoRB;
    private System.Windows.Forms.GroupBox GraphTypeGroupBox;
    private System.Windows.Forms.RadioButton Type2DRb;
    private System.Windows.Forms.RadioButton Type3DRb;
    private System.Windows.Forms.GroupBox ColorSchemeGroupBox;
    private System.Windows.Forms.RadioButton ColorRB;
    private System.Windows.Forms.RadioButton BWRb;
    private System.Windows.Forms.GroupBox FontSizeGroupBox;
    private System.Windows.Forms.RadioButton BigRB;
    private System.Windows.Forms.RadioButton SmallRB;
    private System.Windows.Forms.GroupBox MarginGroupBox;
    private System.Windows.Forms.RadioButton WideRb;
    private System.Windows.Forms.RadioButton NarrowRb;
    private System.Windows.Forms.Panel MyDaGraph_Viewer;
    private System.Windows.Forms.GroupBox RangeGroupBx;
    private System.Windows.Forms.NumericUpDown PointNow;
    private System.Windows.Forms.Label ModeAxisZLabel;
    private System.Windows.Forms.Label ModeAxisXYLabel;
    private System.Windows.Forms.TextBox PointLabelTextBox;
    private System.Windows.Forms.Label AxisXColorLabel;
    private System.Windows.Forms.TextBox AxisZTextBox;
    private System.Windows.Forms.Label AxisYColorLabel;
    private System.Windows.Forms.Label AxisZColorLabel;
    private System.Windows.Forms.Button ModeAxisApplyButton;
    private System.Windows.Forms.TextBox AxisYTextBox;
    private System.Windows.Forms.CheckBox RangeXCB;
    private System.Windows.Forms.TextBox AxisXTextBox;
    private System.Windows.Forms.CheckBox RangeYCB;
    private System.Windows.Forms.CheckBox RangeZCB;
    private System.Windows.Forms.GroupBox AutoResettingGB;
    private System.Windows.Forms.Label TimeIntervalLabel;
    private System.Windows.Forms.RadioButton AutoResettingStopRB;
    private System.Windows.Forms.RadioButton AutoResettingStartRB;
    private System.Windows.Forms.GroupBox GraphViewerOptionsGB;
    private System.Windows.Forms.RadioButton TimerStopRB;
    private System.Windows.Forms.RadioButton TimerStartRB;
    private System.Windows.Forms.NumericUpDown TimeIdlNUD;
    private System.Windows.Forms.Label ButtonNameLabel;
    private System.Windows.Forms.Timer AutoResettingTimer;
    private System.Windows.Forms.Panel panel1;
    /// <summary>
    /// Chart control that holds the data points and does all drawing and paging; every data method
    /// of the form goes through it.
    /// </summary>
    private ChartData GraphPanel1;
    private System.Windows.Forms.Button DataWindowBtn;
    private System.Windows.Forms.Panel PointPanel;
    private System.Windows.Forms.Panel panel2;
    private System.Windows.Forms.Label PositionLabel;
    private System.Windows.Forms.Button BackwardBtn;
    private System.Windows.Forms.Button LastBtn;
    private System.Windows.Forms.Button FirstBtn;
    private System.Windows.Forms.Button NextBtn;
    private System.Windows.Forms.CheckBox AutoResettingCB;
    private System.Windows.Forms.Button ModeResetBtn;
    #endregion

    /// <summary>
    /// Line of constructor.
    /// </summary>
    public MainForm()
    {
        // Creates and lays out the controls; the Load event, wired there, later runs Initialize.
        InitializeComponent();
    }

    /// <summary>
    /// Line of event procedures.
    /// </summary>
    private void Initialize(object sender, System.EventArgs e)
    { 
        // Three axes with their titles and colors.
        GraphPanel1.AxisCount = 3;
        // AxisText() and AxisColor() are indexed at 0..2 and written in place, which relies on the
        // axis count of 3 set just above.
        GraphPanel1.AxisText()[0] = "X_P";
        GraphPanel1.AxisText()[1] = "Y_P";
        GraphPanel1.AxisText()[2] = "Z_P";
        GraphPanel1.AxisColor()[0] = Color.Red;
        GraphPanel1.AxisColor()[1] = Color.Blue;
        GraphPanel1.AxisColor()[2] = Color.Green;

        // Restore the settings of the last session.
        SettingsStore myDaGraph_IniValue = new SettingsStore();
        // One try covers every read, so the first value that fails to parse leaves all later
        // controls at their designer defaults.
        try
        {
            // Setting Checked fires the CheckedChanged handlers that are wired, so restoring these
            // values also applies scale, paging, colors and mode to the chart.
            AutoResettingStartRB.Checked = bool.Parse(myDaGraph_IniValue.GetValue(this.Name, "AutoResettingStartRB", "True"));
            AutoResettingStopRB.Checked = bool.Parse(myDaGraph_IniValue.GetValue(this.Name, "AutoResettingStopRB", "False"));
            // Values outside 100..10000 make the NumericUpDown throw, which ends the restore like
            // a parse error.
            TimeIdlNUD.Value = int.Parse(myDaGraph_IniValue.GetValue(this.Name, "TimeIdlNUD", "1000"));
            Type3DRb.Checked = bool.Parse(myDaGraph_IniValue.GetValue(this.Name, "Type3DRb", "True"));
            Type2DRb.Checked = bool.Parse(myDaGraph_IniValue.GetValue(this.Name, "Type2DRb", "False"));
            BWRb.Checked = bool.Parse(myDaGraph_IniValue.GetValue(this.Name, "BWRb", "True"));
            ColorRB.Checked = bool.Parse(myDaGraph_IniValue.GetValue(this.Name, "ColorRB", "False"));
            NarrowRb.Checked = bool.Parse(myDaGraph_IniValue.GetValue(this.Name, "NarrowRb", "True"));
            WideRb.Checked = bool.Parse(myDaGraph_IniValue.GetValue(this.Name, "WideRb", "False"));
            SmallRB.Checked = bool.Parse(myDaGraph_IniValue.GetValue(this.Name, "SmallRB", "True"));
            BigRB.Checked = bool.Parse(myDaGraph_IniValue.GetValue(this.Name, "BigRB", "False"));
            TwoRB.Checked = bool.Parse(myDaGraph_IniValue.GetValue(this.Name, "TwoRB", "True"));
            EightRB.Checked = bool.Parse(myDaGraph_IniValue.GetValue(this.Name, "EightRB", "False"));
        }
        catch
        {
        }

        // Only this application type gets file open and save, the data window and its chart/table
        // choice.
        if (AppInfo.ApplicationType == "StudentBio")
        {
            OpenGraphData.Enabled = true;
            SaveGraphData.Enabled = true;
            DataWindowBtn.Enabled = true;
            TwoOrEightGroupBox.Enabled = true;
        }
        else
        {
            OpenGraphData.Enabled = false;
            SaveGraphData.Enabled = false;
            DataWindowBtn.Enabled = false;
            TwoOrEightGroupBox.Enabled = false;
        }

        // Shows and paints the form first, so it appears behind the question box.
        this.Show();
        this.Update();

        string title = "RECOMMEND COLOR AND TRACE DOWN MODE!";
        DialogResult result = MessageBox.Show(title, "DsaGraph_PE", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk);
        // Yes selects the automatic plot mode and checks the timer start button, and the resulting
        // CheckedChanged events start the timer.
        if (result == DialogResult.Yes)
        {
            AutoResettingStartRB.Checked = true;
            TimerStartRB.Checked = true;
        }
    }

    /// <summary>
    /// Writes under this.Name, the same section Initialize reads. InitializeComponent sets that
    /// name to "DsaGraphControllerForm".
    /// </summary>
    private void TerminationProcedure(object sender, System.Windows.Forms.FormClosingEventArgs e)
    {
        SettingsStore myDaGraph_IniValue = new SettingsStore();
        // bool.ToString gives "True" or "False", which bool.Parse in Initialize reads back.
        myDaGraph_IniValue.SetValue(this.Name, "AutoResettingStartRB", AutoResettingStartRB.Checked.ToString());
        myDaGraph_IniValue.SetValue(this.Name, "AutoResettingStopRB", AutoResettingStopRB.Checked.ToString());
        // The up-down has no decimal places here, so the value prints as an integer that int.Parse
        // can read back.
        myDaGraph_IniValue.SetValue(this.Name, "TimeIdlNUD", TimeIdlNUD.Value.ToString());
        myDaGraph_IniValue.SetValue(this.Name, "Type3DRb", Type3DRb.Checked.ToString());
        myDaGraph_IniValue.SetValue(this.Name, "Type2DRb", Type2DRb.Checked.ToString());
        myDaGraph_IniValue.SetValue(this.Name, "BWRb", BWRb.Checked.ToString());
        myDaGraph_IniValue.SetValue(this.Name, "ColorRB", ColorRB.Checked.ToString());
        myDaGraph_IniValue.SetValue(this.Name, "ColorRB", ColorRB.Checked.ToString());
        myDaGraph_IniValue.SetValue(this.Name, "NarrowRb", NarrowRb.Checked.ToString());
        myDaGraph_IniValue.SetValue(this.Name, "WideRb", WideRb.Checked.ToString());
        myDaGraph_IniValue.SetValue(this.Name, "SmallRB", SmallRB.Checked.ToString());
        myDaGraph_IniValue.SetValue(this.Name, "BigRB", BigRB.Checked.ToString());
        myDaGraph_IniValue.SetValue(this.Name, "TwoRB", TwoRB.Checked.ToString());
        myDaGraph_IniValue.SetValue(this.Name, "EightRB", EightRB.Checked.ToString());
    }

    /// <summary>
    /// Load handler for the file menu; an empty path from the dialog skips loading entirely.
    /// </summary>
    private void OpenAlgorithmData(object sender, System.EventArgs e)
    {
        string filePath =
                    FileDialogs.OpenFile(
                        "DsaGraph データ (*.dga)|*.dga|すべてのファイル (*.*)|*.*",
                        "",
                        "",
                        "dga");
        // Repaints the area the dialog covered before the possibly slow load.
        Update();

        //If a file was chosen:
        if (filePath != string.Empty)
        {
            // Cursor = Wait.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor;

            // Load the file.
            bool resultTrueFalse = CreateMyGraph(filePath);

            // Show the position.
            ShowGraphPE();

            // A partial load still shows the rows that were read; the message only reports that
            // loading did not complete.
            if (!resultTrueFalse)
            {
                string message = "ファイルを開けません。";
                MessageBox.Show(message, "DsaGraph_PE", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
            }
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default;
        }
    }

    /// <summary>
    /// Saves rows 0..point-1 through CreateMyFile; an empty path skips saving.
    /// </summary>
    private void SaveAlgorithmData(object sender, System.EventArgs e)
    {
        string filePath =
            FileDialogs.SaveFileAs(
                    "DsaGraph データ (*.dga)|*.dga",
                    "",
                    "",
                    "dga");

        // Repaints the area the dialog covered before the save starts.
        Update();

        //If a file was chosen:
        if (filePath != string.Empty)
        {
            // Cursor = Wait.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor;

            // Save the file.
            bool resultTrueFalse = CreateMyFile(filePath);

            // Report a failure.
            if (!resultTrueFalse)
            {
                string message = "ファイルを保存できません。";
                MessageBox.Show(message, "DsaGraph_PE", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
            }

            // Cursor = Default.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default;
        }
    }

    /// <summary>
    /// Close raises FormClosing, so settings are saved on this path too.
    /// </summary>
    private void CloseApplication(object sender, System.EventArgs e)
    {
        // Close the form.
        Close();
    }


    // Manual Button Line.
    private void GetManual(object sender, System.EventArgs e)
    {
        // Open the Manual.
        string manualPath = Application.StartupPath + "\\Help.pdf";
        // The manual is looked up next to the executable; if it is not there, a message box is
        // shown.
        if (File.Exists(manualPath))
        {
            Process.Start(manualPath);
        }
        else
        {
            string message = "ファイルがありません。";
            MessageBox.Show(message, "DsaGraph_PE", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
        }
    }

    /// <summary>
    /// Exceptions from Process.Start are ignored, so a failure to open the site shows nothing.
    /// </summary>
    private void GetWebSiteInfo(object sender, System.EventArgs e)
    { 
        // Open the support web site.
        try
        {
            Process.Start("http://dsagraph.example/dga/");
        }
        catch
        {
        }
    }

    /// <summary>
    /// Builds the about text with CRLF line breaks and passes it to AboutDialog together with the
    /// tool name, icon and site.
    /// </summary>
    private void ShowVersionInformation(object sender, System.EventArgs e)
    {
        //Expressions for the information.
        string info = string.Empty;
        // The application type shown here is the same value that Initialize uses to enable the
        // file features.
        info += "[App] " + AppInfo.ApplicationType;
        info += "\r\n";
        info += "[Ver] " + AppInfo.VersionText;
        info += "\r\n";
        info += "\r\n";
        info += "Copyright: Example Laboratory";
        info += "\r\n";
        info += "Copyright: Example University";
        info += "\r\n";
        info += AppInfo.Copyright;
        
        // Show the information.
        AboutDialog myDsa_VersionInformation1 = new AboutDialog();
        // The dialog is shown modally with this form as owner, so the main form waits until it
        // closes.
        myDsa_VersionInformation1.SetToolsNameFrom(AppInfo.ToolsName);
        myDsa_VersionInformation1.SetVersionInformationFrom(AboutIcon.Full);
        myDsa_VersionInformation1.SetInformationFrom(info);
        myDsa_VersionInformation1.SetWebSiteFrom("http://dsagraph.example/dga/");
        myDsa_VersionInformation1.ShowDialog(this);
    }




    // Line of the data input component group:
    //      each check box enables the text box of its axis.
    private void RangeZCheckedChanged(object sender, System.EventArgs e)
    {
        // If 'RangeZCB' is checked, the Z value can be entered.
        AxisZTextBox.Enabled = RangeZCB.Checked;
    }

    /// <summary>
    /// Only the enabled boxes supply values to ModeAxisApplyButtonClick; disabled ones make it use
    /// the value-less call.
    /// </summary>
    private void RangeYCheckedChanged(object sender, System.EventArgs e)
    {
        // If 'RangeYCB' is checked, the Y value can be entered.
        AxisYTextBox.Enabled = RangeYCB.Checked;
    }

    /// <summary>
    /// RangeXCB starts checked, so the X box is editable from the start.
    /// </summary>
    private void RangeXCheckedChanged(object sender, System.EventArgs e)
    {
        // If 'RangeXCB' is checked, the X value can be entered.
        AxisXTextBox.Enabled = RangeXCB.Checked;
    }
    // Line of the data input component group.


    // Show the data as a chart or as a table.
    private void ShowDataWindow(object sender, System.EventArgs e)
    {
        // TwoRB opens the chart view; any other choice opens the table. Both receive the data from
        // GetData.
        if (TwoRB.Checked)
        {
            ChartWindow chartWindow = new ChartWindow(GraphPanel1.GetData());
            chartWindow.Show();
        }
        else
        {
            TableWindow tableWindow = new TableWindow(GraphPanel1.GetData());
            tableWindow.Show();
        }
    }

    /// <summary>
    /// Clears all data and restores the walk start point. The step bounds xw, yw and zw keep their
    /// last values.
    /// </summary>
    private void ModeResetBtnClick(object sender, System.EventArgs e)
    {
        // Initialize the graph.
        point = 0;
        GraphPanel1.ClearDataPoints(true);
        ShowGraphPE();
        xp = 50;
        yp = 0;
        zp = -50;
    }

    // Line of the navigation buttons.
    private void FirstBtnClick(object sender, System.EventArgs e)
    {
        // Unchecking keeps later walk ticks from jumping the view back to the newest point. These
        // calls pass true, while the walk methods pass false and call Draw themselves.
        AutoResettingCB.Checked = false;
        GraphPanel1.MoveToFirst(true);
        ShowGraphPE();
    }

    /// <summary>
    /// Same as First: unchecks auto-follow before moving.
    /// </summary>
    private void BackwardBtnClick(object sender, System.EventArgs e)
    {
        AutoResettingCB.Checked = false;
        GraphPanel1.MoveBackward(true);
        ShowGraphPE();
    }

    /// <summary>
    /// Same as First: unchecks auto-follow before moving.
    /// </summary>
    private void NextBtnClick(object sender, System.EventArgs e)
    {
        AutoResettingCB.Checked = false;
        GraphPanel1.MoveForward(true);
        ShowGraphPE();
    }

    /// <summary>
    /// Unlike the other buttons, this leaves auto-follow as it is, since it already shows the
    /// newest point.
    /// </summary>
    private void LastBtnClick(object sender, System.EventArgs e)
    {
        GraphPanel1.MoveToLast(true);
        ShowGraphPE();
    }
    // Line of the navigation buttons.


    //Line of the automatic plot component group.
    private void AutoResettingStartCheckedChanged(object sender, System.EventArgs e)
    {
        // Leaving the automatic plot stops the timer.
        if (!AutoResettingStartRB.Checked)
        {
            // Checking the stop button unchecks the start button, and its handler then stops the
            // timer.
            TimerStopRB.Checked = true;
        }
        // The timer is usable in automatic plot, the data input otherwise.
        GraphViewerOptionsGB.Enabled = AutoResettingStartRB.Checked;
        // The two groups are exclusive: the timer group is usable only in automatic mode, and
        // manual entry only outside it.
        RangeGroupBx.Enabled = !AutoResettingStartRB.Checked;
    }

    // Line for oper mode.
    private void TimerStartCheckedChanged(object sender, System.EventArgs e)
    {
        // The interval can be changed only while the timer is stopped.
        TimeIdlNUD.Enabled = !TimerStartRB.Checked;

        // If <TimerStartRB> is checked, 
        //      the timer becomes on.
        if (TimerStartRB.Checked)
        {
            // The interval comes from the up-down (100..10000 ms) only at start; because the
            // up-down is disabled while the timer runs, the shown value stays the one in use.
            AutoResettingTimer.Interval = (int)TimeIdlNUD.Value;
            AutoResettingTimer.Start();
        }
        else
        {
            // Stopping keeps the data and walk position, so a restart continues from the same
            // point.
            AutoResettingTimer.Stop();
        }
    }
    // Line for oper mode.

    // Line for application of a graph mode.
    private void Type3DCheckedChanged(object sender, System.EventArgs e)
    {
        // Keep one of the pair checked.
        if (!Type3DRb.Checked)
        {
            // Only Type3DRb has a handler wired, so this handler runs for changes in both
            // directions of the pair.
            Type2DRb.Checked = true;
        }

        // Dashed axis lines follow the check.
        GraphPanel1.SetUseDashedAxisLine(Type3DRb.Checked);

    }

    /// <summary>
    /// Only BWRb has a handler wired; it sets both the black-on-white and the color-on-black
    /// scheme.
    /// </summary>
    private void ColorSchemeBWCheckedChanged(object sender, System.EventArgs e)
    {
        // Keep one of the pair checked.
        if (!BWRb.Checked)
        {
            ColorRB.Checked = true;
        }

        // If the number of axes is smaller than 3, make it 3.
        if (GraphPanel1.AxisCount < 3)
        {
            // The color writes below use indices 0..2, so at least three axes must exist first.
            GraphPanel1.AxisCount = 3;
        }

        // Set the color scheme of the graph.
        if (BWRb.Checked)
        {
            // The same three colors that Initialize uses.
            GraphPanel1.AxisColor()[0] = Color.Red;
            GraphPanel1.AxisColor()[1] = Color.Blue;
            GraphPanel1.AxisColor()[2] = Color.Green;

            //Graph colors: white, white, black, black, gray, gray, light gray, light gray.
            GraphPanel1.SetBackColor(Color.White);
            GraphPanel1.SetMarginalColor(Color.White);
            GraphPanel1.SetAxisLineColor(Color.Black);
            GraphPanel1.SetLegendTextColor(Color.Black);
            GraphPanel1.SetValueLabelColor(Color.Gray);
            GraphPanel1.SetPointLabelColor(Color.Gray);
            GraphPanel1.SetValueGridColor(Color.LightGray);
            GraphPanel1.SetPointGridColor(Color.LightGray);
        }
        else
        {
            // Brighter axis colors for the dark background below.
            GraphPanel1.AxisColor()[0] = Color.Magenta;
            GraphPanel1.AxisColor()[1] = Color.Cyan;
            GraphPanel1.AxisColor()[2] = Color.Lime;

            //Graph colors: black, blue, white, white, white, white, silver, silver.
            GraphPanel1.SetBackColor(Color.Black);
            GraphPanel1.SetMarginalColor(Color.Blue);
            GraphPanel1.SetAxisLineColor(Color.White);
            GraphPanel1.SetLegendTextColor(Color.White);
            GraphPanel1.SetValueLabelColor(Color.White);
            GraphPanel1.SetPointLabelColor(Color.White);
            GraphPanel1.SetValueGridColor(Color.Silver);
            GraphPanel1.SetPointGridColor(Color.Silver);
        }

        // The small labels next to the input boxes mirror the axis colors, so entry matches
        // legend.
        AxisXColorLabel.BackColor = GraphPanel1.AxisColor()[0];
        AxisYColorLabel.BackColor = GraphPanel1.AxisColor()[1];
        AxisZColorLabel.BackColor = GraphPanel1.AxisColor()[2];
    }
    // Line for application of a graph mode.
    private void NarrowCheckedChanged(object sender, System.EventArgs e)
    {
        // Keep one of the pair checked.
        if (!NarrowRb.Checked)
        {
            // Only NarrowRb has a handler wired, so this handler covers both choices of the margin
            // pair.
            WideRb.Checked = true;
        }

        // If <NarrowRb> is checked, use the large sizes, otherwise the small ones.
        if (NarrowRb.Checked)
        {
            // The ±100 scale suits DynamicMove_AP, whose borders are ±70; AutoResettingTimerTick
            // picks that walk for this same check.
            GraphPanel1.SetMaxValue(100);
            GraphPanel1.SetMinValue(-100);
            GraphPanel1.SetValueGridStep(20);
            GraphPanel1.SetValueLabelStep(20);
        }
        else
        {
            // The ±1 scale suits DynamicMove_PP, whose borders are ±0.7.
            GraphPanel1.SetMaxValue(1);
            GraphPanel1.SetMinValue(-1);
            GraphPanel1.SetValueGridStep(0.2f);
            GraphPanel1.SetValueLabelStep(0.2f);
        }
    }

    /// <summary>
    /// Only SmallRB has a handler wired, so this handler covers both choices of the size pair.
    /// </summary>
    private void SmallCheckedChanged(object sender, System.EventArgs e)
    {
        // Keep one of the pair checked.
        if (!SmallRB.Checked)
        {
            BigRB.Checked = true;
        }

        //If <SmallRB> is checked, use the large intervals, otherwise the small ones.
        if (SmallRB.Checked)
        {
            // 100 points per page with a grid and label every 10 points.
            GraphPanel1.SetPointsPerPage(100);
            GraphPanel1.SetPointGridStep(10);
            GraphPanel1.SetPointLabelStep(10);
        }
        else
        {
            // 10 points per page with a grid and label every point.
            GraphPanel1.SetPointsPerPage(10);
            GraphPanel1.SetPointGridStep(1);
            GraphPanel1.SetPointLabelStep(1);
        }

        // A change of page size can change the page count. Example: page 25 with a new count of 3
        // moves the view to page 3.
        if (GraphPanel1.GetPageCount() < GraphPanel1.GetCurrentPage())
        {
            GraphPanel1.SetCurrentPage(GraphPanel1.GetPageCount(), true);
        }

        ShowGraphPE();
    }

    // Add the entered values at the chosen position.
    private void ModeAxisApplyButtonClick(object sender, System.EventArgs e)
    {
        // Set values of X mode.
        if (AxisXTextBox.Enabled)
        {
            // float.Parse here uses the current culture, unlike the file code, so the decimal
            // separator depends on system settings. Text that does not parse falls to the catch.
            try
            {
                GraphPanel1.SetDataPoint((int)PointNow.Value, 0, float.Parse(AxisXTextBox.Text), false);
            }
            catch
            {
                // The value-less call is the same one used for a disabled box, so bad text and an
                // unchecked box end the same way.
                GraphPanel1.SetDataPoint((int)PointNow.Value, 0, false);
            }
        }
        else
        {
            // This value-less call runs when the X box is disabled.
            GraphPanel1.SetDataPoint((int)PointNow.Value, 0, false);
        }

        // Set values of Y mode.
        if (AxisYTextBox.Enabled)
        {
            try
            {
                // The designer text of the Y box does not parse, so with the defaults the catch
                // path runs.
                GraphPanel1.SetDataPoint((int)PointNow.Value, 1, float.Parse(AxisYTextBox.Text), false);
            }
            catch
            {
                // Same fallback as X for text that does not parse.
                GraphPanel1.SetDataPoint((int)PointNow.Value, 1, false);
            }
        }
        else
        {
            // This value-less call runs when the Y box is disabled.
            GraphPanel1.SetDataPoint((int)PointNow.Value, 1, false);
        }


        // Set values of Z mode.
        if (AxisZTextBox.Enabled)
        {
            try
            {
                // With a "." decimal separator, the designer text "37.2" parses.
                GraphPanel1.SetDataPoint((int)PointNow.Value, 2, float.Parse(AxisZTextBox.Text), false);
            }
            catch
            {
                // Same fallback as X for text that does not parse.
                GraphPanel1.SetDataPoint((int)PointNow.Value, 2, false);
            }
        }
        else
        {
            // This value-less call runs when the Z box is disabled.
            GraphPanel1.SetDataPoint((int)PointNow.Value, 2, false);
        }

        // PointNow ranges 0..99999 and may lie beyond this.point. Such a row is drawn, but
        // CreateMyFile skips it because point does not change here.
        GraphPanel1.SetDataPoint((int)PointNow.Value, PointLabelTextBox.Text, false);

        // The same auto-follow rule as in the walk methods.
        if (AutoResettingCB.Checked)
        {
            // Keep the newest data point in view.
            GraphPanel1.MoveToLast(false);
        }

        // Draw the graph.
        GraphPanel1.Draw();
        // Refreshes the page display after drawing, since the new point can add a page.
        ShowGraphPE();
    }
    
    //Call the Timer.
    private void AutoResettingTimerTick(object sender, System.EventArgs e)
    {
        // The margin choice selects both the scale and the walk: ±100 with large steps, or ±1 with
        // small steps.
        if (NarrowRb.Checked)
        {
            DynamicMove_AP();
        }
        else
        {
            DynamicMove_PP();
        }
    }

    /// <summary>
    /// Line of components.
    /// </summary>
    protected override void Dispose(bool disposing)
    {
        // components holds designer-made parts such as the timer; the controls are disposed
        // through the base Form.
        if (disposing && (components != null))
        {
            components.Dispose();
        }
        // Runs on both paths, so base resources are released even when components is null.
        base.Dispose(disposing);
    }

    /// <summary>
    /// Layout of the form's components.
    /// </summary>
    private void InitializeComponent()
    {
        this.components = new System.ComponentModel.Container();
        System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(MainForm));
        this.MyMenu = new System.Windows.Forms.MenuStrip();
        this.MyMenuFile = new System.Windows.Forms.ToolStripMenuItem();
        this.OpenGraphData = new System.Windows.Forms.ToolStripMenuItem();
        this.SaveGraphData = new System.Windows.Forms.ToolStripMenuItem();
        this.MyMenuSeparator1 = new System.Windows.Forms.ToolStripSeparator();
        this.Exit = new System.Windows.Forms.ToolStripMenuItem();
        this.MyMenuHelp = new System.Windows.Forms.ToolStripMenuItem();
        this.Information = new System.Windows.Forms.ToolStripMenuItem();
        this.Manual = new System.Windows.Forms.ToolStripMenuItem();
        this.WebSite = new System.Windows.Forms.ToolStripMenuItem();
        this.MyDA_Settiing = new System.Windows.Forms.Panel();
        this.TwoOrEightGroupBox = new System.Windows.Forms.GroupBox();
        this.EightRB = new System.Windows.Forms.RadioButton();
        this.TwoRB = new System.Windows.Forms.RadioButton();
        this.GraphTypeGroupBox = new System.Windows.Forms.GroupBox();
        this.Type2DRb = new System.Windows.Forms.RadioButton();
        this.Type3DRb = new System.Windows.Forms.RadioButton();
        this.ColorSchemeGroupBox = new System.Windows.Forms.GroupBox();
        this.ColorRB = new System.Windows.Forms.RadioButton();
        this.BWRb = new System.Windows.Forms.RadioButton();
        this.FontSizeGroupBox = new System.Windows.Forms.GroupBox();
        this.BigRB = new System.Windows.Forms.RadioButton();
        this.SmallRB = new System.Windows.Forms.RadioButton();
        this.MarginGroupBox = new System.Windows.Forms.GroupBox();
        this.WideRb = new System.Windows.Forms.RadioButton();
        this.NarrowRb = new System.Windows.Forms.RadioButton();
        this.MyDaGraph_Viewer = new System.Windows.Forms.Panel();
        this.RangeGroupBx = new System.Windows.Forms.GroupBox();
        this.PointNow = new System.Windows.Forms.NumericUpDown();
        this.ModeAxisZLabel = new System.Windows.Forms.Label();
        this.ModeAxisXYLabel = new System.Windows.Forms.Label();
        this.PointLabelTextBox = new System.Windows.Forms.TextBox();
        this.AxisXColorLabel = new System.Windows.Forms.Label();
        this.AxisZTextBox = new System.Windows.Forms.TextBox();
        this.AxisYColorLabel = new System.Windows.Forms.Label();
        this.AxisZColorLabel = new System.Windows.Forms.Label();
        this.ModeAxisApplyButton = new System.Windows.Forms.Button();
        this.AxisYTextBox = new System.Windows.Forms.TextBox();
        this.RangeXCB = new System.Windows.Forms.CheckBox();
        this.AxisXTextBox = new System.Windows.Forms.TextBox();
        this.RangeYCB = new System.Windows.Forms.CheckBox();
        this.RangeZCB = new System.Windows.Forms.CheckBox();
        this.AutoResettingGB = new System.Windows.Forms.GroupBox();
        this.TimeIntervalLabel = new System.Windows.Forms.Label();
        this.AutoResettingStopRB = new System.Windows.Forms.RadioButton();
        this.AutoResettingStartRB = new System.Windows.Forms.RadioButton();
        this.GraphViewerOptionsGB = new System.Windows.Forms.GroupBox();
        this.TimerStopRB = new System.Windows.Forms.RadioButton();
        this.TimerStartRB = new System.Windows.Forms.RadioButton();
        this.TimeIdlNUD = new System.Windows.Forms.NumericUpDown();
        this.ButtonNameLabel = new System.Windows.Forms.Label();
        this.AutoResettingTimer = new System.Windows.Forms.Timer(this.components);
        this.panel1 = new System.Windows.Forms.Panel();
        this.GraphPanel1 = new ChartData();
        this.DataWindowBtn = new System.Windows.Forms.Button();
        this.PointPanel = new System.Windows.Forms.Panel();
        this.panel2 = new System.Windows.Forms.Panel();
        this.PositionLabel = new System.Windows.Forms.Label();
        this.BackwardBtn = new System.Windows.Forms.Button();
        this.LastBtn = new System.Windows.Forms.Button();
        this.FirstBtn = new System.Windows.Forms.Button();
        this.NextBtn = new System.Windows.Forms.Button();
        this.AutoResettingCB = new System.Windows.Forms.CheckBox();
        this.ModeResetBtn = new System.Windows.Forms.Button();
        this.MyMenu.SuspendLayout();
        this.MyDA_Settiing.SuspendLayout();
        this.TwoOrEightGroupBox.SuspendLayout();
        this.GraphTypeGroupBox.SuspendLayout();
        this.ColorSchemeGroupBox.SuspendLayout();
        this.FontSizeGroupBox.SuspendLayout();
        this.MarginGroupBox.SuspendLayout();
        this.MyDaGraph_Viewer.SuspendLayout();
        this.RangeGroupBx.SuspendLayout();
        ((System.ComponentModel.ISupportInitialize)(this.PointNow)).BeginInit();
        this.AutoResettingGB.SuspendLayout();
        this.GraphViewerOptionsGB.SuspendLayout();
        ((System.ComponentModel.ISupportInitialize)(this.TimeIdlNUD)).BeginInit();
        this.panel1.SuspendLayout();
        this.PointPanel.SuspendLayout();
        this.panel2.SuspendLayout();
        this.SuspendLayout();
        // 
        // MyMenu
        // 
        this.MyMenu.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.MyMenuFile,
            this.MyMenuHelp});
        this.MyMenu.Location = new System.Drawing.Point(0, 0);
        this.MyMenu.Name = "MyMenu";
        this.MyMenu.Size = new System.Drawing.Size(744, 26);
        this.MyMenu.TabIndex = 0;
        this.MyMenu.Text = "MyMenu";
        // 
        // MyMenuFile
        // 
        this.MyMenuFile.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.OpenGraphData,
            this.SaveGraphData,
            this.MyMenuSeparator1,
            this.Exit});
        this.MyMenuFile.Name = "MyMenuFile";
        this.MyMenuFile.Size = new System.Drawing.Size(85, 22);
        this.MyMenuFile.Text = "ファイル(&F)";
        // 
        // OpenGraphData
        // 
        this.OpenGraphData.Name = "OpenGraphData";
        this.OpenGraphData.Size = new System.Drawing.Size(119, 22);
        this.OpenGraphData.Text = "開く...";
        this.OpenGraphData.Click += new System.EventHandler(this.OpenAlgorithmData);
        // 
        // SaveGraphData
        // 
        this.SaveGraphData.Name = "SaveGraphData";
        this.SaveGraphData.Size = new System.Drawing.Size(119, 22);
        this.SaveGraphData.Text = "保存...";
        this.SaveGraphData.Click += new System.EventHandler(this.SaveAlgorithmData);
        // 
        // MyMenuSeparator1
        // 
        this.MyMenuSeparator1.Name = "MyMenuSeparator1";
        this.MyMenuSeparator1.Size = new System.Drawing.Size(116, 6);
        // 
        // Exit
        // 
        this.Exit.Name = "Exit";
        this.Exit.Size = new System.Drawing.Size(119, 22);
        this.Exit.Text = "終了(&X)";
        this.Exit.Click += new System.EventHandler(this.CloseApplication);
        // 
        // MyMenuHelp
        // 
        this.MyMenuHelp.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.Information,
            this.Manual,
            this.WebSite});
        this.MyMenuHelp.Name = "MyMenuHelp";
        this.MyMenuHelp.Size = new System.Drawing.Size(75, 22);
        this.MyMenuHelp.Text = "ヘルプ(&H)";
        // 
        // Information
        // 
        this.Information.Name = "Information";
        this.Information.Size = new System.Drawing.Size(178, 22);
        this.Information.Text = "バージョン情報(&A)...";
        this.Information.Click += new System.EventHandler(this.ShowVersionInformation);
        // 
        // Manual
        // 
        this.Manual.Name = "Manual";
        this.Manual.Size = new System.Drawing.Size(178, 22);
        this.Manual.Text = "取扱説明書(&M)";
        this.Manual.Click += new System.EventHandler(this.GetManual);
        // 
        // WebSite
        // 
        this.WebSite.Name = "WebSite";
        this.WebSite.Size = new System.Drawing.Size(178, 22);
        this.WebSite.Text = "サポートWebサイト(&W)";
        this.WebSite.Click += new System.EventHandler(this.GetWebSiteInfo);
        // 
        // MyDA_Settiing
        // 
        this.MyDA_Settiing.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
        this.MyDA_Settiing.Controls.Add(this.TwoOrEightGroupBox);
        this.MyDA_Settiing.Controls.Add(this.GraphTypeGroupBox);
        this.MyDA_Settiing.Controls.Add(this.ColorSchemeGroupBox);
        this.MyDA_Settiing.Controls.Add(this.FontSizeGroupBox);
        this.MyDA_Settiing.Controls.Add(this.MarginGroupBox);
        this.MyDA_Settiing.Location = new System.Drawing.Point(1, 534);
        this.MyDA_Settiing.Name = "MyDA_Settiing";
        this.MyDA_Settiing.Size = new System.Drawing.Size(742, 120);
        this.MyDA_Settiing.TabIndex = 3;
        // 
        // TwoOrEightGroupBox
        // 
        this.TwoOrEightGroupBox.Controls.Add(this.EightRB);
        this.TwoOrEightGroupBox.Controls.Add(this.TwoRB);
        this.TwoOrEightGroupBox.FlatStyle = System.Windows.Forms.FlatStyle.System;
        this.TwoOrEightGroupBox.Location = new System.Drawing.Point(605, 15);
        this.TwoOrEightGroupBox.Name = "TwoOrEightGroupBox";
        this.TwoOrEightGroupBox.Size = new System.Drawing.Size(120, 85);
        this.TwoOrEightGroupBox.TabIndex = 4;
        this.TwoOrEightGroupBox.TabStop = false;
        this.TwoOrEightGroupBox.Text = "2階／8界";
        // 
        // EightRB
        // 
        this.EightRB.FlatStyle = System.Windows.Forms.FlatStyle.System;
        this.EightRB.Location = new System.Drawing.Point(20, 50);
        this.EightRB.Name = "EightRB";
        this.EightRB.Size = new System.Drawing.Size(90, 20);
        this.EightRB.TabIndex = 1;
        this.EightRB.Text = "8 界";
        // 
        // TwoRB
        // 
        this.TwoRB.Checked = true;
        this.TwoRB.FlatStyle = System.Windows.Forms.FlatStyle.System;
        this.TwoRB.Location = new System.Drawing.Point(20, 25);
        this.TwoRB.Name = "TwoRB";
        this.TwoRB.Size = new System.Drawing.Size(90, 20);
        this.TwoRB.TabIndex = 0;
        this.TwoRB.TabStop = true;
        this.TwoRB.Text = "2 階";
        // 
        // GraphTypeGroupBox
        // 
        this.GraphTypeGroupBox.Controls.Add(this.Type2DRb);
        this.GraphTypeGroupBox.Controls.Add(this.Type3DRb);
        this.GraphTypeGroupBox.FlatStyle = System.Windows.Forms.FlatStyle.System;
        this.GraphTypeGroupBox.Location = new System.Drawing.Point(15, 15);
        this.GraphTypeGroupBox.Name = "GraphTypeGroupBox";
        this.GraphTypeGroupBox.Size = new System.Drawing.Size(155, 85);
        this.GraphTypeGroupBox.TabIndex = 0;
        this.GraphTypeGroupBox.TabStop = false;
        this.GraphTypeGroupBox.Text = "発展状態";
        // 
        // Type2DRb
        // 
        this.Type2DRb.FlatStyle = System.Windows.Forms.FlatStyle.System;
        this.Type2DRb.Location = new System.Drawing.Point(20, 50);
        this.Type2DRb.Name = "Type2DRb";
        this.Type2DRb.Size = new System.Drawing.Size(125, 20);
        this.Type2DRb.TabIndex = 1;
        this.Type2DRb.Text = "個体（予備）";
        // 
        // Type3DRb
        // 
        this.Type3DRb.Checked = true;
        this.Type3DRb.FlatStyle = System.Windows.Forms.FlatStyle.System;
        this.Type3DRb.Location = new System.Drawing.Point(20, 25);
        this.Type3DRb.Name = "Type3DRb";
        this.Type3DRb.Size = new System.Drawing.Size(125, 20);
        this.Type3DRb.TabIndex = 0;
        this.Type3DRb.TabStop = true;
        this.Type3DRb.Text = "偶然（魚 On-Off)";
        this.Type3DRb.CheckedChanged += new System.EventHandler(this.Type3DCheckedChanged);
        // 
        // ColorSchemeGroupBox
        // 
        this.ColorSchemeGroupBox.Controls.Add(this.ColorRB);
        this.ColorSchemeGroupBox.Controls.Add(this.BWRb);
        this.ColorSchemeGroupBox.FlatStyle = System.Windows.Forms.FlatStyle.System;
        this.ColorSchemeGroupBox.Location = new System.Drawing.Point(185, 15);
        this.ColorSchemeGroupBox.Name = "ColorSchemeGroupBox";
        this.ColorSchemeGroupBox.Size = new System.Drawing.Size(85, 85);
        this.ColorSchemeGroupBox.TabIndex = 1;
        this.ColorSchemeGroupBox.TabStop = false;
        this.ColorSchemeGroupBox.Text = "カラー";
        // 
        // ColorRB
        // 
        this.ColorRB.FlatStyle = System.Windows.Forms.FlatStyle.System;
        this.ColorRB.Location = new System.Drawing.Point(20, 50);
        this.ColorRB.Name = "ColorRB";
        this.ColorRB.Size = new System.Drawing.Size(55, 20);
        this.ColorRB.TabIndex = 1;
        this.ColorRB.Text = "何色";
        // 
        // BWRb
        // 
        this.BWRb.Checked = true;
        this.BWRb.FlatStyle = System.Windows.Forms.FlatStyle.System;
        this.BWRb.Location = new System.Drawing.Point(20, 25);
        this.BWRb.Name = "BWRb";
        this.BWRb.Size = new System.Drawing.Size(55, 20);
        this.BWRb.TabIndex = 0;
        this.BWRb.TabStop = true;
        this.BWRb.Text = "白黒";
        this.BWRb.CheckedChanged += new System.EventHandler(this.ColorSchemeBWCheckedChanged);
        // 
        // FontSizeGroupBox
        // 
        this.FontSizeGroupBox.Controls.Add(this.BigRB);
        this.FontSizeGroupBox.Controls.Add(this.SmallRB);
        this.FontSizeGroupBox.FlatStyle = System.Windows.Forms.FlatStyle.System;
        this.FontSizeGroupBox.Location = new System.Drawing.Point(450, 15);
        this.FontSizeGroupBox.Name = "FontSizeGroupBox";
        this.FontSizeGroupBox.Size = new System.Drawing.Size(140, 85);
        this.FontSizeGroupBox.TabIndex = 3;
        this.FontSizeGroupBox.TabStop = false;
        this.FontSizeGroupBox.Text = "フォントサイズ";
        // 
        // BigRB
        // 
        this.BigRB.FlatStyle = System.Windows.Forms.FlatStyle.System;
        this.BigRB.Location = new System.Drawing.Point(20, 50);
        this.BigRB.Name = "BigRB";
        this.BigRB.Size = new System.Drawing.Size(110, 20);
        this.BigRB.TabIndex = 1;
        this.BigRB.Text = "大";
        // 
        // SmallRB
        // 
        this.SmallRB.Checked = true;
        this.SmallRB.FlatStyle = System.Windows.Forms.FlatStyle.System;
        this.SmallRB.Location = new System.Drawing.Point(20, 24);
        this.SmallRB.Name = "SmallRB";
        this.SmallRB.Size = new System.Drawing.Size(110, 20);
        this.SmallRB.TabIndex = 0;
        this.SmallRB.TabStop = true;
        this.SmallRB.Text = "小";
        this.SmallRB.CheckedChanged += new System.EventHandler(this.SmallCheckedChanged);
        // 
        // MarginGroupBox
        // 
        this.MarginGroupBox.Controls.Add(this.WideRb);
        this.MarginGroupBox.Controls.Add(this.NarrowRb);
        this.MarginGroupBox.FlatStyle = System.Windows.Forms.FlatStyle.System;
        this.MarginGroupBox.Location = new System.Drawing.Point(285, 15);
        this.MarginGroupBox.Name = "MarginGroupBox";
        this.MarginGroupBox.Size = new System.Drawing.Size(150, 85);
        this.MarginGroupBox.TabIndex = 2;
        this.MarginGroupBox.TabStop = false;
        this.MarginGroupBox.Text = "余白";
        // 
        // WideRb
        // 
        this.WideRb.FlatStyle = System.Windows.Forms.FlatStyle.System;
        this.WideRb.Location = new System.Drawing.Point(20, 50);
        this.WideRb.Name = "WideRb";
        this.WideRb.Size = new System.Drawing.Size(125, 20);
        this.WideRb.TabIndex = 1;
        this.WideRb.Text = "大";
        // 
        // NarrowRb
        // 
        this.NarrowRb.Checked = true;
        this.NarrowRb.FlatStyle = System.Windows.Forms.FlatStyle.System;
        this.NarrowRb.Location = new System.Drawing.Point(20, 25);
        this.NarrowRb.Name = "NarrowRb";
        this.NarrowRb.Size = new System.Drawing.Size(125, 20);
        this.NarrowRb.TabIndex = 0;
        this.NarrowRb.TabStop = true;
        this.NarrowRb.Text = "小";
        this.NarrowRb.CheckedChanged += new System.EventHandler(this.NarrowCheckedChanged);
        // 
        // MyDaGraph_Viewer
        // 
        this.MyDaGraph_Viewer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
        this.MyDaGraph_Viewer.Controls.Add(this.RangeGroupBx);
        this.MyDaGraph_Viewer.Controls.Add(this.AutoResettingGB);
        this.MyDaGraph_Viewer.Controls.Add(this.GraphViewerOptionsGB);
        this.MyDaGraph_Viewer.Location = new System.Drawing.Point(1, 396);
        this.MyDaGraph_Viewer.Name = "MyDaGraph_Viewer";
        this.MyDaGraph_Viewer.Size = new System.Drawing.Size(742, 137);
        this.MyDaGraph_Viewer.TabIndex = 2;
        // 
        // RangeGroupBx
        // 
        this.RangeGroupBx.Controls.Add(this.PointNow);
        this.RangeGroupBx.Controls.Add(this.ModeAxisZLabel);
        this.RangeGroupBx.Controls.Add(this.ModeAxisXYLabel);
        this.RangeGroupBx.Controls.Add(this.PointLabelTextBox);
        this.RangeGroupBx.Controls.Add(this.AxisXColorLabel);
        this.RangeGroupBx.Controls.Add(this.AxisZTextBox);
        this.RangeGroupBx.Controls.Add(this.AxisYColorLabel);
        this.RangeGroupBx.Controls.Add(this.AxisZColorLabel);
        this.RangeGroupBx.Controls.Add(this.ModeAxisApplyButton);
        this.RangeGroupBx.Controls.Add(this.AxisYTextBox);
        this.RangeGroupBx.Controls.Add(this.RangeXCB);
        this.RangeGroupBx.Controls.Add(this.AxisXTextBox);
        this.RangeGroupBx.Controls.Add(this.RangeYCB);
        this.RangeGroupBx.Controls.Add(this.RangeZCB);
        this.RangeGroupBx.Enabled = false;
        this.RangeGroupBx.FlatStyle = System.Windows.Forms.FlatStyle.System;
        this.RangeGroupBx.Location = new System.Drawing.Point(385, 15);
        this.RangeGroupBx.Name = "RangeGroupBx";
        this.RangeGroupBx.Size = new System.Drawing.Size(340, 105);
        this.RangeGroupBx.TabIndex = 2;
        this.RangeGroupBx.TabStop = false;
        this.RangeGroupBx.Text = "データ入力";
        // 
        // PointNow
        // 
        this.PointNow.Location = new System.Drawing.Point(200, 67);
        this.PointNow.Maximum = new decimal(new int[] {
            99999,
            0,
            0,
            0});
        this.PointNow.Name = "PointNow";
        this.PointNow.Size = new System.Drawing.Size(55, 19);
        this.PointNow.TabIndex = 12;
        this.PointNow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
        // 
        // ModeAxisZLabel
        // 
        this.ModeAxisZLabel.Location = new System.Drawing.Point(120, 67);
        this.ModeAxisZLabel.Name = "ModeAxisZLabel";
        this.ModeAxisZLabel.Size = new System.Drawing.Size(75, 19);
        this.ModeAxisZLabel.TabIndex = 11;
        this.ModeAxisZLabel.Text = "何番目を";
        this.ModeAxisZLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
        // 
        // ModeAxisXYLabel
        // 
        this.ModeAxisXYLabel.Location = new System.Drawing.Point(120, 32);
        this.ModeAxisXYLabel.Name = "ModeAxisXYLabel";
        this.ModeAxisXYLabel.Size = new System.Drawing.Size(75, 19);
        this.ModeAxisXYLabel.TabIndex = 9;
        this.ModeAxisXYLabel.Text = "何という";
        this.ModeAxisXYLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
        // 
        // PointLabelTextBox
        // 
        this.PointLabelTextBox.Location = new System.Drawing.Point(200, 32);
        this.PointLabelTextBox.Name = "PointLabelTextBox";
        this.PointLabelTextBox.Size = new System.Drawing.Size(125, 19);
        this.PointLabelTextBox.TabIndex = 10;
        this.PointLabelTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
        // 
        // AxisXColorLabel
        // 
        this.AxisXColorLabel.BackColor = System.Drawing.Color.Red;
        this.AxisXColorLabel.Location = new System.Drawing.Point(20, 32);
        this.AxisXColorLabel.Name = "AxisXColorLabel";
        this.AxisXColorLabel.Size = new System.Drawing.Size(20, 5);
        this.AxisXColorLabel.TabIndex = 0;
        this.AxisXColorLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
        // 
        // AxisZTextBox
        // 
        this.AxisZTextBox.Location = new System.Drawing.Point(70, 75);
        this.AxisZTextBox.ImeMode = System.Windows.Forms.ImeMode.Disable;
        this.AxisZTextBox.Name = "AxisZTextBox";
        this.AxisZTextBox.Size = new System.Drawing.Size(45, 19);
        this.AxisZTextBox.TabIndex = 8;
        this.AxisZTextBox.Text = "37.2";
        this.AxisZTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
        // 
        // AxisYColorLabel
        // 
        this.AxisYColorLabel.BackColor = System.Drawing.Color.Blue;
        this.AxisYColorLabel.Location = new System.Drawing.Point(20, 57);
        this.AxisYColorLabel.Name = "AxisYColorLabel";
        this.AxisYColorLabel.Size = new System.Drawing.Size(20, 5);
        this.AxisYColorLabel.TabIndex = 3;
        this.AxisYColorLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
        // 
        // AxisZColorLabel
        // 
        this.AxisZColorLabel.BackColor = System.Drawing.Color.Green;
        this.AxisZColorLabel.Location = new System.Drawing.Point(20, 82);
        this.AxisZColorLabel.Name = "AxisZColorLabel";
        this.AxisZColorLabel.Size = new System.Drawing.Size(20, 5);
        this.AxisZColorLabel.TabIndex = 6;
        this.AxisZColorLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
        // 
        // ModeAxisApplyButton
        // 
        this.ModeAxisApplyButton.FlatStyle = System.Windows.Forms.FlatStyle.System;
        this.ModeAxisApplyButton.Location = new System.Drawing.Point(265, 64);
        this.ModeAxisApplyButton.Name = "ModeAxisApplyButton";
        this.ModeAxisApplyButton.Size = new System.Drawing.Size(60, 24);
        this.ModeAxisApplyButton.TabIndex = 13;
        this.ModeAxisApplyButton.Text = "OK";
        this.ModeAxisApplyButton.Click += new System.EventHandler(this.ModeAxisApplyButtonClick);
        // 
        // AxisYTextBox
        // 
        this.AxisYTextBox.Location = new System.Drawing.Point(70, 50);
        this.AxisYTextBox.ImeMode = System.Windows.Forms.ImeMode.Disable;
        this.AxisYTextBox.Name = "AxisYTextBox";
        this.AxisYTextBox.Size = new System.Drawing.Size(45, 19);
        this.AxisYTextBox.TabIndex = 5;
        this.AxisYTextBox.Text = "high";
        this.AxisYTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
        // 
        // RangeXCB
        // 
        this.RangeXCB.Checked = true;
        this.RangeXCB.CheckState = System.Windows.Forms.CheckState.Checked;
        this.RangeXCB.FlatStyle = System.Windows.Forms.FlatStyle.System;
        this.RangeXCB.Location = new System.Drawing.Point(50, 26);
        this.RangeXCB.Name = "RangeXCB";
        this.RangeXCB.Size = new System.Drawing.Size(16, 16);
        this.RangeXCB.TabIndex = 1;
        this.RangeXCB.CheckedChanged += new System.EventHandler(this.RangeXCheckedChanged);
        // 
        // AxisXTextBox
        // 
        this.AxisXTextBox.Location = new System.Drawing.Point(70, 25);
        this.AxisXTextBox.ImeMode = System.Windows.Forms.ImeMode.Disable;
        this.AxisXTextBox.Name = "AxisXTextBox";
        this.AxisXTextBox.Size = new System.Drawing.Size(45, 19);
        this.AxisXTextBox.TabIndex = 2;
        this.AxisXTextBox.Text = "0";
        this.AxisXTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
        // 
        // RangeYCB
        // 
        this.RangeYCB.Checked = true;
        this.RangeYCB.CheckState = System.Windows.Forms.CheckState.Checked;
        this.RangeYCB.FlatStyle = System.Windows.Forms.FlatStyle.System;
        this.RangeYCB.Location = new System.Drawing.Point(50, 51);
        this.RangeYCB.Name = "RangeYCB";
        this.RangeYCB.Size = new System.Drawing.Size(16, 16);
        this.RangeYCB.TabIndex = 4;
        this.RangeYCB.CheckedChanged += new System.EventHandler(this.RangeYCheckedChanged);
        // 
        // RangeZCB
        // 
        this.RangeZCB.Checked = true;
        this.RangeZCB.CheckState = System.Windows.Forms.CheckState.Checked;
        this.RangeZCB.FlatStyle = System.Windows.Forms.FlatStyle.System;
        this.RangeZCB.Location = new System.Drawing.Point(50, 76);
        this.RangeZCB.Name = "RangeZCB";
        this.RangeZCB.Size = new System.Drawing.Size(16, 16);
        this.RangeZCB.TabIndex = 7;
        this.RangeZCB.CheckedChanged += new System.EventHandler(this.RangeZCheckedChanged);
        // 
        // AutoResettingGB
        // 
        this.AutoResettingGB.Controls.Add(this.TimeIntervalLabel);
        this.AutoResettingGB.Controls.Add(this.AutoResettingStopRB);
        this.AutoResettingGB.Controls.Add(this.AutoResettingStartRB);
        this.AutoResettingGB.FlatStyle = System.Windows.Forms.FlatStyle.System;
        this.AutoResettingGB.Location = new System.Drawing.Point(15, 15);
        this.AutoResettingGB.Name = "AutoResettingGB";
        this.AutoResettingGB.Size = new System.Drawing.Size(165, 105);
        this.AutoResettingGB.TabIndex = 0;
        this.AutoResettingGB.TabStop = false;
        this.AutoResettingGB.Text = "自動プロット";
        // 
        // TimeIntervalLabel
        // 
        this.TimeIntervalLabel.Location = new System.Drawing.Point(26, 45);
        this.TimeIntervalLabel.Name = "TimeIntervalLabel";
        this.TimeIntervalLabel.Size = new System.Drawing.Size(130, 19);
        this.TimeIntervalLabel.TabIndex = 1;
        this.TimeIntervalLabel.Text = "順次（エッジ）";
        this.TimeIntervalLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
        // 
        // AutoResettingStopRB
        // 
        this.AutoResettingStopRB.FlatStyle = System.Windows.Forms.FlatStyle.System;
        this.AutoResettingStopRB.Location = new System.Drawing.Point(20, 70);
        this.AutoResettingStopRB.Name = "AutoResettingStopRB";
        this.AutoResettingStopRB.Size = new System.Drawing.Size(135, 20);
        this.AutoResettingStopRB.TabIndex = 2;
        this.AutoResettingStopRB.Text = "ランダム（時計）";
        // 
        // AutoResettingStartRB
        // 
        this.AutoResettingStartRB.Checked = true;
        this.AutoResettingStartRB.FlatStyle = System.Windows.Forms.FlatStyle.System;
        this.AutoResettingStartRB.Location = new System.Drawing.Point(20, 25);
        this.AutoResettingStartRB.Name = "AutoResettingStartRB";
        this.AutoResettingStartRB.Size = new System.Drawing.Size(135, 20);
        this.AutoResettingStartRB.TabIndex = 0;
        this.AutoResettingStartRB.TabStop = true;
        this.AutoResettingStartRB.Text = "二空間 (赤/青)";
        this.AutoResettingStartRB.CheckedChanged += new System.EventHandler(this.AutoResettingStartCheckedChanged);
        // 
        // GraphViewerOptionsGB
        // 
        this.GraphViewerOptionsGB.Controls.Add(this.TimerStopRB);
        this.GraphViewerOptionsGB.Controls.Add(this.TimerStartRB);
        this.GraphViewerOptionsGB.Controls.Add(this.TimeIdlNUD);
        this.GraphViewerOptionsGB.Controls.Add(this.ButtonNameLabel);
        this.GraphViewerOptionsGB.FlatStyle = System.Windows.Forms.FlatStyle.System;
        this.GraphViewerOptionsGB.Location = new System.Drawing.Point(195, 15);
        this.GraphViewerOptionsGB.Name = "GraphViewerOptionsGB";
        this.GraphViewerOptionsGB.Size = new System.Drawing.Size(175, 105);
        this.GraphViewerOptionsGB.TabIndex = 1;
        this.GraphViewerOptionsGB.TabStop = false;
        this.GraphViewerOptionsGB.Text = "オペラント場";
        // 
        // TimerStopRB
        // 
        this.TimerStopRB.Appearance = System.Windows.Forms.Appearance.Button;
        this.TimerStopRB.Checked = true;
        this.TimerStopRB.FlatStyle = System.Windows.Forms.FlatStyle.System;
        this.TimerStopRB.Location = new System.Drawing.Point(93, 61);
        this.TimerStopRB.Name = "TimerStopRB";
        this.TimerStopRB.Size = new System.Drawing.Size(60, 24);
        this.TimerStopRB.TabIndex = 3;
        this.TimerStopRB.TabStop = true;
        this.TimerStopRB.Text = "停止";
        this.TimerStopRB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
        // 
        // TimerStartRB
        // 
        this.TimerStartRB.Appearance = System.Windows.Forms.Appearance.Button;
        this.TimerStartRB.FlatStyle = System.Windows.Forms.FlatStyle.System;
        this.TimerStartRB.Location = new System.Drawing.Point(22, 61);
        this.TimerStartRB.Name = "TimerStartRB";
        this.TimerStartRB.Size = new System.Drawing.Size(60, 24);
        this.TimerStartRB.TabIndex = 2;
        this.TimerStartRB.Text = "開始";
        this.TimerStartRB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
        this.TimerStartRB.CheckedChanged += new System.EventHandler(this.TimerStartCheckedChanged);
        // 
        // TimeIdlNUD
        // 
        this.TimeIdlNUD.Location = new System.Drawing.Point(96, 27);
        this.TimeIdlNUD.Maximum = new decimal(new int[] {
            10000,
            0,
            0,
            0});
        this.TimeIdlNUD.Minimum = new decimal(new int[] {
            100,
            0,
            0,
            0});
        this.TimeIdlNUD.Name = "TimeIdlNUD";
        this.TimeIdlNUD.Size = new System.Drawing.Size(56, 19);
        this.TimeIdlNUD.TabIndex = 1;
        this.TimeIdlNUD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
        this.TimeIdlNUD.Value = new decimal(new int[] {
            1000,
            0,
            0,
            0});
        // 
        // ButtonNameLabel
        // 
        this.ButtonNameLabel.Location = new System.Drawing.Point(8, 27);
        this.ButtonNameLabel.Name = "ButtonNameLabel";
        this.ButtonNameLabel.Size = new System.Drawing.Size(80, 19);
        this.ButtonNameLabel.TabIndex = 0;
        this.ButtonNameLabel.Text = "注意（時間）";
        this.ButtonNameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
        // 
        // AutoResettingTimer
        // 
        this.AutoResettingTimer.Tick += new System.EventHandler(this.AutoResettingTimerTick);
        // 
        // panel1
        // 
        this.panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
        this.panel1.Controls.Add(this.GraphPanel1);
        this.panel1.Controls.Add(this.DataWindowBtn);
        this.panel1.Controls.Add(this.PointPanel);
        this.panel1.Controls.Add(this.AutoResettingCB);
        this.panel1.Controls.Add(this.ModeResetBtn);
        this.panel1.Location = new System.Drawing.Point(1, 25);
        this.panel1.Name = "panel1";
        this.panel1.Size = new System.Drawing.Size(742, 370);
        this.panel1.TabIndex = 1;
        // 
        // GraphPanel1
        // 
        this.GraphPanel1.Location = new System.Drawing.Point(15, 15);
        this.GraphPanel1.Name = "DaGraphControl1";
        this.GraphPanel1.AxisCount = 1;
        this.GraphPanel1.Size = new System.Drawing.Size(710, 300);
        this.GraphPanel1.TabIndex = 0;
        // 
        // DataWindowBtn
        // 
        this.DataWindowBtn.FlatStyle = System.Windows.Forms.FlatStyle.System;
        this.DataWindowBtn.Location = new System.Drawing.Point(15, 330);
        this.DataWindowBtn.Name = "DataWindowBtn";
        this.DataWindowBtn.Size = new System.Drawing.Size(80, 24);
        this.DataWindowBtn.TabIndex = 1;
        this.DataWindowBtn.Text = "新デ=NuDAta";
        this.DataWindowBtn.Click += new System.EventHandler(this.ShowDataWindow);
        // 
        // PointPanel
        // 
        this.PointPanel.Controls.Add(this.panel2);
        this.PointPanel.Controls.Add(this.BackwardBtn);
        this.PointPanel.Controls.Add(this.LastBtn);
        this.PointPanel.Controls.Add(this.FirstBtn);
        this.PointPanel.Controls.Add(this.NextBtn);
        this.PointPanel.Location = new System.Drawing.Point(251, 330);
        this.PointPanel.Name = "PointPanel";
        this.PointPanel.Size = new System.Drawing.Size(240, 24);
        this.PointPanel.TabIndex = 3;
        // 
        // panel2
        // 
        this.panel2.BackColor = System.Drawing.SystemColors.Window;
        this.panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
        this.panel2.Controls.Add(this.PositionLabel);
        this.panel2.Location = new System.Drawing.Point(70, 0);
        this.panel2.Name = "panel2";
        this.panel2.Size = new System.Drawing.Size(100, 24);
        this.panel2.TabIndex = 2;
        // 
        // PositionLabel
        // 
        this.PositionLabel.BackColor = System.Drawing.SystemColors.Window;
        this.PositionLabel.Location = new System.Drawing.Point(8, 5);
        this.PositionLabel.Name = "PositionLabel";
        this.PositionLabel.Size = new System.Drawing.Size(80, 14);
        this.PositionLabel.TabIndex = 0;
        this.PositionLabel.Text = "..";
        this.PositionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
        // 
        // BackwardBtn
        // 
        this.BackwardBtn.FlatStyle = System.Windows.Forms.FlatStyle.System;
        this.BackwardBtn.Location = new System.Drawing.Point(38, 0);
        this.BackwardBtn.Name = "BackwardBtn";
        this.BackwardBtn.Size = new System.Drawing.Size(28, 24);
        this.BackwardBtn.TabIndex = 1;
        this.BackwardBtn.Text = "<<";
        this.BackwardBtn.Click += new System.EventHandler(this.BackwardBtnClick);
        // 
        // LastBtn
        // 
        this.LastBtn.FlatStyle = System.Windows.Forms.FlatStyle.System;
        this.LastBtn.Location = new System.Drawing.Point(203, 0);
        this.LastBtn.Name = "LastBtn";
        this.LastBtn.Size = new System.Drawing.Size(28, 24);
        this.LastBtn.TabIndex = 4;
        this.LastBtn.Text = ">";
        this.LastBtn.Click += new System.EventHandler(this.LastBtnClick);
        // 
        // FirstBtn
        // 
        this.FirstBtn.FlatStyle = System.Windows.Forms.FlatStyle.System;
        this.FirstBtn.Location = new System.Drawing.Point(10, 0);
        this.FirstBtn.Name = "FirstBtn";
        this.FirstBtn.Size = new System.Drawing.Size(28, 24);
        this.FirstBtn.TabIndex = 0;
        this.FirstBtn.Text = "|<";
        this.FirstBtn.Click += new System.EventHandler(this.FirstBtnClick);
        // 
        // NextBtn
        // 
        this.NextBtn.FlatStyle = System.Windows.Forms.FlatStyle.System;
        this.NextBtn.Location = new System.Drawing.Point(175, 0);
        this.NextBtn.Name = "NextBtn";
        this.NextBtn.Size = new System.Drawing.Size(28, 24);
        this.NextBtn.TabIndex = 3;
        this.NextBtn.Text = "<";
        this.NextBtn.Click += new System.EventHandler(this.NextBtnClick);
        // 
        // AutoResettingCB
        // 
        this.AutoResettingCB.Checked = true;
        this.AutoResettingCB.CheckState = System.Windows.Forms.CheckState.Checked;
        this.AutoResettingCB.FlatStyle = System.Windows.Forms.FlatStyle.System;
        this.AutoResettingCB.Location = new System.Drawing.Point(510, 334);
        this.AutoResettingCB.Name = "AutoResettingCB";
        this.AutoResettingCB.Size = new System.Drawing.Size(225, 16);
        this.AutoResettingCB.TabIndex = 4;
        this.AutoResettingCB.Text = "最新の図を自動的に画面の中央に保つ";
        // 
        // ModeResetBtn
        // 
        this.ModeResetBtn.FlatStyle = System.Windows.Forms.FlatStyle.System;
        this.ModeResetBtn.Location = new System.Drawing.Point(105, 330);
        this.ModeResetBtn.Name = "ModeResetBtn";
        this.ModeResetBtn.Size = new System.Drawing.Size(80, 24);
        this.ModeResetBtn.TabIndex = 2;
        this.ModeResetBtn.Text = "リセット";
        this.ModeResetBtn.Click += new System.EventHandler(this.ModeResetBtnClick);
        // 
        // MainForm
        // 
        this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None;
        this.ClientSize = new System.Drawing.Size(744, 655);
        this.Controls.Add(this.MyDA_Settiing);
        this.Controls.Add(this.MyDaGraph_Viewer);
        this.Controls.Add(this.panel1);
        this.Controls.Add(this.MyMenu);
        this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
        this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
        this.MaximizeBox = false;
        this.Name = "DsaGraphControllerForm";
        this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
        this.Text = "DsaGraph_PE: DG Editor: Save Mode";
        this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.TerminationProcedure);
        this.Load += new System.EventHandler(this.Initialize);
        this.MyMenu.ResumeLayout(false);
        this.MyMenu.PerformLayout();
        this.MyDA_Settiing.ResumeLayout(false);
        this.TwoOrEightGroupBox.ResumeLayout(false);
        this.GraphTypeGroupBox.ResumeLayout(false);
        this.ColorSchemeGroupBox.ResumeLayout(false);
        this.FontSizeGroupBox.ResumeLayout(false);
        this.MarginGroupBox.ResumeLayout(false);
        this.MyDaGraph_Viewer.ResumeLayout(false);
        this.RangeGroupBx.ResumeLayout(false);
        this.RangeGroupBx.PerformLayout();
        ((System.ComponentModel.ISupportInitialize)(this.PointNow)).EndInit();
        this.AutoResettingGB.ResumeLayout(false);
        this.GraphViewerOptionsGB.ResumeLayout(false);
        ((System.ComponentModel.ISupportInitialize)(this.TimeIdlNUD)).EndInit();
        this.panel1.ResumeLayout(false);
        this.PointPanel.ResumeLayout(false);
        this.panel2.ResumeLayout(false);
        this.ResumeLayout(false);
        this.PerformLayout();

    }
}
