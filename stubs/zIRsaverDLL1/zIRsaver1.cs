// Stand-in for the IR learner's driver library (zIRsaverDLL1.zIRsaver1), a Windows device DLL.
// Only what the program calls. No device is needed: zPortOpen only records the port.
// The "learned" code comes from the file named by the environment variable ZIRSAVER_CODE
// (default: zIRsaver-code.irc in the temp folder): after irsStartRead, the first irsStatus that
// finds this file takes its bytes and removes it (one file = one key press on the remote).
// irsStatus: 0 = no read running (or port closed), 1 = waiting for a code, 2 = a code is ready.
using System;
using System.IO;
using System.Linq;

namespace zIRsaverDLL1
{
    public class zIRsaver1
    {
        private string port;
        private int status;
        private byte[] code;

        public void zPortOpen(string port) { this.port = port; }

        public void zPortClose() { port = null; status = 0; code = null; }

        // Timeouts of the device link; there is no link to wait on.
        public void zPortSetWait(int a, int b) { }

        // Returns 1 when a read starts, 0 when the port is not open.
        public int irsStartRead()
        {
            if (port == null) return 0;
            status = 1;
            code = null;
            return 1;
        }

        public int irsStatus
        {
            get
            {
                string source = Environment.GetEnvironmentVariable("ZIRSAVER_CODE") ?? Path.Combine(Path.GetTempPath(), "zIRsaver-code.irc");
                if (status == 1 && File.Exists(source))
                {
                    code = File.ReadAllBytes(source);
                    File.Delete(source);
                    status = 2;
                }
                return status;
            }
        }

        // Writes the learned code to <path>.irc (its folder found ignoring case); returns the bytes written (0 when none is ready).
        public int irsDownLoad2pc(string path)
        {
            if (status != 2) return 0;
            File.WriteAllBytes(WindowsPath.Find(path + ".irc"), code);
            status = 0;
            return code.Length;
        }
    }
}
