// Stand-in for the IR ball's driver library (HSnet.ZnetS1), a Windows device DLL.
// Only what the program calls. No device is needed: zPortOpen only records the port, and each
// shot is appended as one line "port<TAB>file<TAB>a1,a2,...,a8" to the log file named by the
// environment variable HSNET_SHOT_LOG (default: HSnet-shots.log in the temp folder).
// A shot needs an open port and the code file <path>.irc (found ignoring case), or it throws.
using System;
using System.Globalization;
using System.IO;
using System.Linq;

namespace HSnet
{
    public class ZnetS1
    {
        private string port;

        public void zPortOpen(string port) { this.port = port; }

        public void zPortClose() { port = null; }

        // Timeouts of the device link; there is no link to wait on.
        public void zPortSetWait(int a, int b) { }

        public void irsUpLoadAndShoot(string ircPath, double a1, double a2, double a3, double a4, double a5, double a6, double a7, double a8)
        {
            if (port == null) throw new InvalidOperationException("IR ball port is not open");
            string file = WindowsPath.Find(ircPath + ".irc");
            File.ReadAllBytes(file);
            string address = string.Join(",", new[] { a1, a2, a3, a4, a5, a6, a7, a8 }.Select(a => a.ToString(CultureInfo.InvariantCulture)));
            string log = Environment.GetEnvironmentVariable("HSNET_SHOT_LOG") ?? Path.Combine(Path.GetTempPath(), "HSnet-shots.log");
            File.AppendAllText(log, port + "\t" + file + "\t" + address + "\n");
        }
    }
}
