using System.Windows.Forms;

/// <summary>
/// The program's own facts: its type, name and version for the About dialog and the data files.
/// </summary>
public static class AppInfo
{
    /// <summary>
    /// This program's type; MainForm enables the file items and the data window for it.
    /// </summary>
    public const string ApplicationType = "StudentBio";

    public const string Copyright = "All rights reserved.";

    /// <summary>
    /// The assembly version. A data file is read only when it holds the same text.
    /// </summary>
    public static string Version
    {
        get { return typeof(AppInfo).Assembly.GetName().Version.ToString(); }
    }

    public static string VersionText
    {
        get { return "Version " + Version; }
    }

    public static string ToolsName
    {
        get { return Application.ProductName; }
    }
}
