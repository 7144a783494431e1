// Part of the stand-ins for the IR ball and IR learner drivers (HSnet, zIRsaverDLL1), which both
// take .irc paths from the program; zIRsaverDLL1 compiles this file too.
using System;
using System.IO;
using System.Linq;

internal static class WindowsPath
{
    // The program hands over upper-cased Windows paths, which Windows finds in any case:
    // '\' counts as a separator and each part is looked up ignoring case.
    internal static string Find(string path)
    {
        string[] parts = path.Replace('\\', '/').Split('/');
        string found = parts[0] == "" ? "/" : parts[0];
        for (int i = 1; i < parts.Length; i++)
        {
            if (parts[i] == "") continue;
            string next = Path.Combine(found, parts[i]);
            if (!File.Exists(next) && !Directory.Exists(next) && Directory.Exists(found))
                next = Directory.EnumerateFileSystemEntries(found).FirstOrDefault(e => string.Equals(Path.GetFileName(e), parts[i], StringComparison.OrdinalIgnoreCase)) ?? next;
            found = next;
        }
        return found;
    }
}
