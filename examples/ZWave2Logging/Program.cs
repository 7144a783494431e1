// Short example for ZWave2: logs a few lines through ZWaveLogging into log.txt in the
// working directory, then backs the log up into the folder given (default "backup").
// Run with MONO_IOMAP=all: the library builds its paths with backslashes.
using System;
using System.Threading;
using ZWave2.Logging;

class Program
{
    static void Main(string[] args)
    {
        ZWaveLogging log = ZWaveLogging.GetInstance("SessionLayer");
        log.Write("Controller opened");
        log.Write("Node 2 added");
        log.Write("Controller closed");
        Thread.Sleep(1000); // the lines are written asynchronously

        string backup = args.Length > 0 ? args[0] : "backup";
        log.Backup(backup);
        Console.WriteLine("Logged to log.txt, backed up to " + backup);
    }
}
