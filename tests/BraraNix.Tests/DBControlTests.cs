/*
 * Tests three things: WebDBDeviceStatus on a fresh SQLite file per test, SqlCeController on a
 * SQLite file made here, and the SandboxFact attribute that limits network tests to the sandbox.
 * Results are read back through WebDBDeviceStatus.GetDataTable, or through a separate
 * SQLiteConnection, to see what actually reached the file.
 */
using System;
using System.Data;
using System.Data.SQLite;
using System.IO;
using System.Linq;
using System.Diagnostics;
using System.Threading;
using BraraNix.DBControl;
using Xunit;

namespace BraraNix.Tests
{
    /// <summary>
    /// Each test gets its own database file, named with a new GUID. The tests query DeviceStatus,
    /// PushLog and the other tables right away, so constructing WebDBDeviceStatus creates them.
    /// </summary>
    public class WebDBDeviceStatusTests : IDisposable
    {
        readonly string file = Path.Combine(Path.GetTempPath(), "livecenter-" + Guid.NewGuid().ToString("N") + ".db");
        readonly WebDBDeviceStatus db;

        public WebDBDeviceStatusTests() { db = new WebDBDeviceStatus(file); }

        public void Dispose() { File.Delete(file); }

        /// <summary>
        /// GetDataTable takes the file path again on every call, next to the path given at
        /// construction.
        /// </summary>
        DataTable Rows(string sql) { return db.GetDataTable(file, sql); }

        [Fact]
        public void StatusUpsertKeepsOneRowPerIdUntilCleared()
        {
            Assert.True(db.InsertDeviceStatus(3, 100, "off", "lamp", "sn3", "tip", 0));
            // A second insert for id 3 replaces the first, so only the latest data value remains.
            Assert.True(db.InsertDeviceStatus(3, 200, "on", "lamp", "sn3", "tip", 1));
            Assert.True(db.InsertListeningStatus(3, 100, "idle", "door", "sn3", "tip", 0));
            Assert.True(db.InsertListeningStatus(3, 200, "open", "door", "sn3", "tip", 1));

            DataTable status = Rows("select * from DeviceStatus");
            Assert.Equal("on", Assert.Single(status.Rows.Cast<DataRow>())["data"]);
            DataTable listening = Rows("select * from DeviceListeningStatus");
            Assert.Equal("open", Assert.Single(listening.Rows.Cast<DataRow>())["data"]);

            // Both clear methods report success and leave their tables empty.
            Assert.True(db.ClearAllDeviceStatus());
            Assert.True(db.ClearAllDeviceListeningStatus());
            Assert.Empty(Rows("select * from DeviceStatus").Rows);
            Assert.Empty(Rows("select * from DeviceListeningStatus").Rows);
        }

        [Fact]
        public void LogsAreStoredAsGivenAndPushLogShowsLastSevenDaysNewestFirst()
        {
            Assert.True(db.InsertActionLog2(7, "Scene", "{\"on\":1}", "2000-01-02 03:04:05"));
            DataRow action = Assert.Single(Rows("select * from ActionLog2").Rows.Cast<DataRow>());
            // Skip(1) leaves out the first column, so the rest can be compared as given. SQLite
            // integers come back as long, hence 7L.
            Assert.Equal(new object[] { 7L, "Scene", "{\"on\":1}", "2000-01-02 03:04:05" }, action.ItemArray.Skip(1).ToArray());

            DateTime now = DateTime.UtcNow;
            // Three push logs are written at 24 hours, 8 days and 2 hours ago, as UTC text in the
            // format the log keeps.
            foreach (int hours in new[] { 24, 8 * 24, 2 })
                db.InsertPushLog(1, "Alarm", 2, "Door", now.AddHours(-hours).ToString("yyyy-MM-dd HH:mm:ss"), "h" + hours, 1);

            // The 8-day-old entry falls outside the seven days. The other two come newest first,
            // so h2 comes before h24.
            Assert.Equal(new[] { "h2", "h24" }, db.GetPushLog7Days().Rows.Cast<DataRow>().Select(r => (string)r["description"]));
            Assert.True(db.ClearAllPushLogs());
            Assert.Empty(db.GetPushLog7Days().Rows);
        }

        [Fact]
        public void PushLogWhileStatusIsWrittenOnAnotherThreadLosesNothing()
        {
            int failed = 0;
            // 200 push logs are written on a second thread while the main thread writes status
            // rows. Any false return counts as a failure.
            var push = new Thread(() => { for (int i = 0; i < 200; i++) if (!db.InsertPushLog(1, "Alarm", 2, "Door", "2000-01-01 00:00:00", "m", 1)) failed++; });
            push.Start();
            // i % 3 cycles ids 0, 1 and 2, so these writes are upserts on three rows.
            for (int i = 0; i < 200; i++) if (!db.InsertDeviceStatus(i % 3, i, "on", "lamp", "sn", "tip", 0)) failed++;
            push.Join();
            Assert.Equal(0, failed);
            Assert.Equal(200, Rows("select * from PushLog where description = 'm'").Rows.Count);
        }

        /// <summary>
        /// Runs only inside the sandbox, because SendPush reaches the network.
        /// </summary>
        [SandboxFact]
        public void SendPushLogsFailureWhileRelayIsDownThenRelayGetsTheWholeMessage()
        {
            using (var conn = new SQLiteConnection("Data Source=" + file))
            {
                conn.Open();
                // The push user is inserted with plain SQL, so GetPushUsers is checked against a
                // row it did not write itself.
                new SQLiteCommand("insert into PushUser (account, password, pushKey, deviceType) values ('ann', 'pw', 'key1', 'Android')", conn).ExecuteNonQuery();
            }
            Assert.Equal("key1", Assert.Single(db.GetPushUsers().Rows.Cast<DataRow>())["pushKey"]);

            // SendPush returns true even with no relay running.
            Assert.True(db.SendPush(1, "Alarm", 2, "Door", DateTime.UtcNow, "door open"));
            // Waits up to 30 seconds, because the PushLog rows for this one call appear after
            // SendPush has returned.
            for (int i = 0; i < 300 && Rows("select * from PushLog").Rows.Count < 2; i++) Thread.Sleep(100);

            // The single push yields two rows: pushed 0 first, then pushed 1, in id order.
            Assert.Equal(new[] { 0L, 1L }, Rows("select pushed from PushLog order by id").Rows.Cast<DataRow>().Select(r => (long)r["pushed"]));

            // The relay stand-in runs only for this push: the program's tests use its port too.
            string relayLog = file + ".relay";
            // The relay runs under mono from the test output directory. Its standard output is
            // redirected so the test can wait for its first line.
            var psi = new ProcessStartInfo("mono", "\"" + Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PushRelay.exe") + "\"") { UseShellExecute = false, RedirectStandardOutput = true };
            psi.EnvironmentVariables["PUSH_RELAY_LOG"] = relayLog;
            using (Process relay = Process.Start(psi))
            {
                // That first line means the relay is up, so the push below cannot arrive before it
                // listens.
                relay.StandardOutput.ReadLine();
                db.SendPush(1, "Alarm", 2, "Door", DateTime.UtcNow, "Door & hall = open #2");
                for (int i = 0; i < 100 && !File.Exists(relayLog); i++) Thread.Sleep(100);
                relay.Kill();
            }
            // The relay records the device-type path, the message with its &, = and # unchanged,
            // and the push key, separated by tabs.
            Assert.Equal("/push/Android.php\tDoor & hall = open #2\tkey1\n", File.ReadAllText(relayLog));
            File.Delete(relayLog);
            Assert.True(db.ClearAllPushUsers());
            Assert.Empty(db.GetPushUsers().Rows);
        }
    }

    public class SqlCeControllerTests
    {
        static long Count(string file, string table)
        {
            using (var conn = new SQLiteConnection("Data Source=" + file))
            {
                conn.Open();
                // The table name is spliced into the SQL, so callers can add a where clause after
                // it.
                return (long)new SQLiteCommand("select count(*) from " + table, conn).ExecuteScalar();
            }
        }

        [Fact]
        public void StoresRowsAndDatedClearRemovesOnlyOlderOnes()
        {
            string file = Path.Combine(Path.GetTempPath(), "centerdb-" + Guid.NewGuid().ToString("N") + ".sdf");
            IDBController missing = new SqlCeFactory().DBController();
            // A missing file makes OpenDB return false without creating the file.
            Assert.False(missing.OpenDB(file, "pw"));
            Assert.False(File.Exists(file));

            using (var conn = new SQLiteConnection("Data Source=" + file))
            {
                conn.Open();
                // The tables are created with the column names the controller's inserts use.
                new SQLiteCommand("create table t_action (f_buttonName nvarchar(100), f_buttonIndex int, f_time datetime);" +
                    "create table t_monitor (f_deviceType nvarchar(100), f_deviceZWaveNodeId int, f_deviceName nvarchar(100), f_deviceValue nvarchar(100), f_time datetime, f_location nvarchar(100))", conn).ExecuteNonQuery();
            }
            IDBController log = new SqlCeFactory().DBController();
            // The password "it's" is refused, while "pw" opens the same file.
            Assert.False(new SqlCeFactory().DBController().OpenDB(file, "it's"));
            Assert.True(log.OpenDB(file, "pw"));
            DateTime now = DateTime.Now;
            Assert.True(log.InsertAction("old", 1, now.AddDays(-10)) && log.InsertAction("new", 2, now));
            Assert.True(log.InsertDeviceData("lamp", 4, "Lamp", "on", now.AddDays(-10), "hall") && log.InsertDeviceData("lamp", 4, "Lamp", "off", now, "hall"));
            Assert.Equal(2, Count(file, "t_action"));
            Assert.Equal(2, Count(file, "t_monitor"));

            // With a cutoff of one day ago, only the rows stamped ten days back are removed.
            Assert.True(log.clearAction(now.AddDays(-1)) && log.clearDeviceData(now.AddDays(-1)));
            Assert.Equal(1, Count(file, "t_action"));
            Assert.Equal(1, Count(file, "t_action where f_buttonName = 'new'"));
            Assert.Equal(1, Count(file, "t_monitor"));
            Assert.Equal(1, Count(file, "t_monitor where f_deviceValue = 'off'"));
            File.Delete(file);
        }
    }

    /// <summary>A test that reaches the network or the code's hosts: it runs only inside tests/sandbox.</summary>
    public class SandboxFactAttribute : FactAttribute
    {
        public SandboxFactAttribute()
        {
            // Setting Skip in the constructor makes xUnit report every test marked with this
            // attribute as skipped, with this reason.
            if (Environment.GetEnvironmentVariable("SANDBOX_INSIDE") != "1")
                Skip = "runs only inside tests/sandbox";
        }
    }
}
