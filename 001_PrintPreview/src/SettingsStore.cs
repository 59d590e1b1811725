using System.Collections.Generic;
using System.IO;

/// <summary>
/// Options kept between runs in an INI-style file beside the program: "[section]" lines, each
/// followed by its "key=value" lines. Every call reads the file again, and every SetValue writes
/// it back at once.
/// </summary>
public sealed class SettingsStore
{
    private readonly string filePath = Path.ChangeExtension(typeof(SettingsStore).Assembly.Location, ".ini");

    /// <summary>
    /// The value stored for key in section, or defaultValue when there is none.
    /// </summary>
    public string GetValue(string section, string key, string defaultValue)
    {
        List<string> lines = ReadLines();
        int index = FindKey(lines, section, key);
        return index < 0 ? defaultValue : lines[index].Substring(key.Length + 1);
    }

    public void SetValue(string section, string key, string value)
    {
        List<string> lines = ReadLines();
        int index = FindKey(lines, section, key);
        if (index >= 0)
        {
            lines[index] = key + "=" + value;
        }
        else
        {
            int sectionIndex = lines.IndexOf("[" + section + "]");
            if (sectionIndex < 0)
            {
                lines.Add("[" + section + "]");
                sectionIndex = lines.Count - 1;
            }
            lines.Insert(sectionIndex + 1, key + "=" + value);
        }
        File.WriteAllLines(filePath, lines);
    }

    private List<string> ReadLines()
    {
        return File.Exists(filePath) ? new List<string>(File.ReadAllLines(filePath)) : new List<string>();
    }

    // The line of key within section, or -1.
    private static int FindKey(List<string> lines, string section, string key)
    {
        bool inSection = false;
        for (int i = 0; i < lines.Count; i++)
        {
            if (lines[i].StartsWith("["))
            {
                inSection = lines[i] == "[" + section + "]";
            }
            else if (inSection && lines[i].StartsWith(key + "="))
            {
                return i;
            }
        }
        return -1;
    }
}
