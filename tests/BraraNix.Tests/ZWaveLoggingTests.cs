using System;
using System.IO;
using System.Threading;
using ZWave2.Communication;
using ZWave2.Logging;
using Xunit;

namespace BraraNix.Tests
{
    /// <summary>
    /// ZWaveLogging writes log.txt in the working directory, and only the first instance made
    /// writes the file: both are set up once, in a fresh directory, before the tests run.
    /// </summary>
    public class ZWaveLogDirectory : IDisposable
    {
        public readonly string Dir = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "zwavelog-" + Guid.NewGuid().ToString("N"))).FullName;
        public readonly ZWaveLogging Log;

        public ZWaveLogDirectory()
        {
            Environment.CurrentDirectory = Dir;
            Log = ZWaveLogging.GetInstance("SessionLayer");
        }

        public void Dispose() { Environment.CurrentDirectory = Path.GetTempPath(); Directory.Delete(Dir, true); }
    }

    public class ZWaveLoggingTests : IClassFixture<ZWaveLogDirectory>
    {
        readonly string Dir;
        readonly ZWaveLogging Log;

        public ZWaveLoggingTests(ZWaveLogDirectory logDirectory) { Dir = logDirectory.Dir; Log = logDirectory.Log; }

        static string ReadWhenContains(string path, string text)
        {
            for (int i = 0; i < 50; i++, Thread.Sleep(100))
            {
                try { string all = File.ReadAllText(path); if (all.Contains(text)) return all; }
                catch (IOException) { }
            }
            return "";
        }

        [Fact]
        public void GetInstanceIsOnePerModuleNameWhateverItsCase()
        {
            Assert.Same(Log, ZWaveLogging.GetInstance("sessionlayer"));
            Assert.Same(ZWaveLogging.GetInstance("FrameLayer"), ZWaveLogging.GetInstance("FRAMELAYER", false));
            Assert.NotSame(Log, ZWaveLogging.GetInstance("FrameLayer"));
        }

        [Fact]
        public void WriteReachesTheLogFileAndBackupCopiesIt()
        {
            string line = "node 5 sent " + Guid.NewGuid();
            Log.Write(line);
            Assert.Contains(line, ReadWhenContains(Path.Combine(Dir, "log.txt"), line));

            string backup = Path.Combine(Dir, "backup");
            Log.Backup(backup);
            Assert.Contains(line, File.ReadAllText(Path.Combine(backup, "log.txt")));
        }

        [Fact]
        public void TransportStatisticsCopyIsIndependentOfItsSource()
        {
            var source = new TransportStatistics { TransmittedBytes = 5, ReceivedBytes = 7 };
            var copy = new TransportStatistics(source);
            source.TransmittedBytes = 50;
            Assert.Equal(new[] { 5, 7 }, new[] { copy.TransmittedBytes, copy.ReceivedBytes });
            Assert.Throws<ArgumentNullException>(() => new TransportStatistics(null));
        }
    }
}
