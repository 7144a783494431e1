// Stand-in for awaken.exe, the offline AI voice engine (a host program) that CalneNix starts in its
// aitek folder (ModuleAITek.AITekWaveFolder) and whose cmd.log it watches. No microphone is used:
// what the engine "hears" is the text file named by the environment variable AWAKEN_HEARD_FILE
// (default: awaken-heard.txt in the current folder), which a run writes one result a line, e.g.
// "wakeup", "nothing", "nothing2" or a one-line JSON recognition result. Each complete line, from
// the file's beginning and as it grows, becomes the whole content of cmd.log in the current folder
// (without a line end), one at a time 0.3 s apart. The stand-in ends when the program that started
// it is gone.
using System;
using System.IO;
using System.Text;
using System.Threading;

static class Program
{
    static void Main()
    {
        string input = Environment.GetEnvironmentVariable("AWAKEN_HEARD_FILE") ?? "awaken-heard.txt";
        long position = 0;
        string parent = Parent();
        while (Parent() == parent)
        {
            Thread.Sleep(200);
            if (!File.Exists(input)) continue;
            using (var file = new FileStream(input, FileMode.Open, FileAccess.Read, FileShare.ReadWrite | FileShare.Delete))
            {
                if (file.Length < position) position = 0;
                file.Position = position;
                var bytes = new byte[file.Length - position];
                int n = file.Read(bytes, 0, bytes.Length);
                int end = n == 0 ? -1 : Array.LastIndexOf(bytes, (byte)'\n', n - 1);
                if (end < 0) continue;
                position += end + 1;
                foreach (string line in Encoding.UTF8.GetString(bytes, 0, end).Split('\n'))
                {
                    if (line.Trim().Length == 0) continue;
                    File.WriteAllText("cmd.log", line.Trim(), new UTF8Encoding(false));
                    Thread.Sleep(300);
                }
            }
        }
    }

    // The parent process id (field 4 of /proc/self/stat); it changes when the parent ends.
    static string Parent()
    {
        string stat = File.ReadAllText("/proc/self/stat");
        return stat.Substring(stat.LastIndexOf(')') + 2).Split(' ')[1];
    }
}
