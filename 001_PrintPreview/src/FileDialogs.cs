/*
 * Both public methods create their own dialog, pass it to Ask for the shared setup and the modal
 * run, and dispose it when Ask returns, because the using block also covers a throw from
 * ShowDialog.
 */
using System.Windows.Forms;

/// <summary>
/// The open and save file dialogs. Each returns the chosen path, or "" when cancelled.
/// </summary>
public static class FileDialogs
{
    public static string OpenFile(string filter, string initialDirectory, string fileName, string defaultExt)
    {
        using (OpenFileDialog dialog = new OpenFileDialog())
        {
            return Ask(dialog, filter, initialDirectory, fileName, defaultExt);
        }
    }

    public static string SaveFileAs(string filter, string initialDirectory, string fileName, string defaultExt)
    {
        using (SaveFileDialog dialog = new SaveFileDialog())
        {
            return Ask(dialog, filter, initialDirectory, fileName, defaultExt);
        }
    }

    private static string Ask(FileDialog dialog, string filter, string initialDirectory, string fileName, string defaultExt)
    {
        dialog.Filter = filter;
        dialog.InitialDirectory = initialDirectory;
        dialog.FileName = fileName;
        dialog.DefaultExt = defaultExt;
        // Any result other than OK, such as Cancel or closing the dialog's window, gives the empty
        // string, so callers test for "" and never get null.
        return dialog.ShowDialog() == DialogResult.OK ? dialog.FileName : "";
    }
}
