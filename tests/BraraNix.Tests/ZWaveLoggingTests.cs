/*
 * Tests ZWaveLogging and TransportStatistics. A class fixture moves the working directory into a
 * new temporary directory, leaves a log.txt from an earlier run there, and makes the first logger
 * before any test runs. The tests share that directory, log.txt and logger instance. They poll the
 * file because written lines show up there only some time after Write returns. TransportStatistics
 * is checked on its own, with its copy constructor.
 */
using System;
using System.IO;
using System.Linq;
using System.Threading;
using ZWave2.Communication;
using ZWave2.Logging;
using Xunit;

namespace BraraNix.Tests
{
    /// <summary>
    /// ZWaveLogging writes log.txt in the working directory, and only the first instance made
    /// archives a log left from before: both are set up once, in a fresh directory holding such a
    /// log, before the tests run.
    /// </summary>
    public class ZWaveLogDirectory : IDisposable
    {
        /// <summary>
        /// A new GUID-named directory under the temp path, created at once, with its full path
        /// kept.
        /// </summary>
        public readonly string Dir = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "zwavelog-" + Guid.NewGuid().ToString("N"))).FullName;
        public readonly ZWaveLogging Log;

        public ZWaveLogDirectory()
        {
            // The working directory is process-wide, and log.txt is opened relative to it.
            Environment.CurrentDirectory = Dir;
            File.WriteAllText("log.txt", "previous run");
            // Created only after the old log.txt exists, so the first instance finds something to
            // archive.
            Log = ZWaveLogging.GetInstance("SessionLayer");
        }

        /// <summary>
        /// Moves the working directory out of Dir before deleting Dir with everything in it.
        /// </summary>
        public void Dispose() { Environment.CurrentDirectory = Path.GetTempPath(); Directory.Delete(Dir, true); }
    }

    public class ZWaveLoggingTests : IClassFixture<ZWaveLogDirectory>
    {
        readonly string Dir;
        readonly ZWaveLogging Log;

        /// <summary>
        /// xUnit passes the same fixture to every test in this class.
        /// </summary>
        public ZWaveLoggingTests(ZWaveLogDirectory logDirectory) { Dir = logDirectory.Dir; Log = logDirectory.Log; }

        /// <summary>
        /// Up to 50 tries, 100 ms apart. It returns "" if the text never appears, so the caller's
        /// Contains assert fails.
        /// </summary>
        static string ReadWhenContains(string path, string text)
        {
            for (int i = 0; i < 50; i++)
            {
                Thread.Sleep(100); // after the write, which a read at the same time makes fail
                try { string all = File.ReadAllText(path); if (all.Contains(text)) return all; }
                catch (IOException) { }
            }
            return "";
        }

        [Fact]
        public void GetInstanceIsOnePerModuleNameWhateverItsCase()
        {
            // Module names match case-insensitively, so "sessionlayer" returns the fixture's
            // instance.
            Assert.Same(Log, ZWaveLogging.GetInstance("sessionlayer"));
            // The second argument does not change which instance comes back for a name already
            // made.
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
            // The backup directory does not exist beforehand, and the copied log.txt is found
            // inside it.
            Log.Backup(backup);
            Assert.Contains(line, File.ReadAllText(Path.Combine(backup, "log.txt")));
        }

        [Fact]
        public void TheLogLeftFromBeforeIsArchivedBesideItUnderANameWithTheYear()
        {
            // Single requires exactly one file in Dir whose name has the current year between
            // dashes.
            string archive = Directory.GetFiles(Dir, "*-" + DateTime.Now.Year + "-*.txt").Single();
            Assert.Equal("previous run", File.ReadAllText(archive));
        }

        [Fact]
        public void ModulesMadeLaterWriteTheLogFileToo()
        {
            string line = "frame " + Guid.NewGuid();
            ZWaveLogging.GetInstance("ApplicationLayer").Write(line);
            Assert.Contains(line, ReadWhenContains(Path.Combine(Dir, "log.txt"), line));
        }

        [Fact]
        public void EachRolloverReplacesTheEarlierBackup()
        {
            ZWaveLogging log = ZWaveLogging.GetInstance("Rollover");
            // With LogMaxSize 1, every write rolls over.
            log.LogMaxSize = 1;
            foreach (string line in new[] { "one", "two", "three" }) log.Write(line);
            Assert.EndsWith("three" + Environment.NewLine, ReadWhenContains(Path.Combine(Dir, "log.txt"), "three"));
            // log_.txt holds only the write before the last, so each rollover overwrites the
            // earlier backup.
            Assert.EndsWith("two" + Environment.NewLine, File.ReadAllText(Path.Combine(Dir, "log_.txt")));
        }

        [Fact]
        public void LinesWrittenFromSeveralThreadsAllReachTheLogFile()
        {
            string tag = Guid.NewGuid().ToString(), path = Path.Combine(Dir, "log.txt");
            long before = new FileInfo(path).Length;
            // Eight threads write the tag 300 times each, 2400 lines in all, through the shared
            // fixture logger.
            Thread[] threads = Enumerable.Range(0, 8).Select(t => new Thread(() => { for (int i = 0; i < 300; i++) Log.Write(tag); })).ToArray();
            foreach (Thread t in threads) t.Start();
            foreach (Thread t in threads) t.Join();
            // The file is read once it has grown and stops growing: a read during a write makes the write fail.
            for (long i = 0, size = before, now; i < 50; i++, size = now)
            {
                Thread.Sleep(300);
                now = new FileInfo(path).Length;
                if (now > before && now == size) break;
            }
            // EndsWith allows for whatever the logger writes before each line's text.
            Assert.Equal(2400, File.ReadAllLines(path).Count(l => l.EndsWith(tag)));
        }

        [Fact]
        public void TransportStatisticsCopyIsIndependentOfItsSource()
        {
            var source = new TransportStatistics { TransmittedBytes = 5, ReceivedBytes = 7 };
            var copy = new TransportStatistics(source);
            // Changing the source after the copy must not reach the copy, which keeps 5 and 7.
            source.TransmittedBytes = 50;
            Assert.Equal(new[] { 5, 7 }, new[] { copy.TransmittedBytes, copy.ReceivedBytes });
            // The copy constructor rejects null with ArgumentNullException.
            Assert.Throws<ArgumentNullException>(() => new TransportStatistics(null));
        }
    }
}
