/*
 * Keeps device status, push users, push logs and action logs in one SQLite file, and sends push
 * messages through an HTTP relay. The constructor opens a long-lived connection and tries to
 * create the five tables, and every insert and clear method then runs on that connection. The two
 * read methods go through GetDataTable instead, which opens and closes a separate connection to
 * the same filePath for each query. SendPush passes its arguments to a new thread. That thread
 * reads PushUser, sends one GET per user with the URL rebuilt by UrlEncode, and records each
 * outcome in PushLog through InsertPushLog.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SQLite;
using System.Linq;
using System.Net;
using System.Text;

namespace BraraNix.DBControl
{
    public class WebDBDeviceStatus
    {
        /// <summary>
        /// Opened by the constructor and shared by every write method, including those run on the
        /// push thread; nothing in this class closes it.
        /// </summary>
        private SQLiteConnection sqlite_connect;
        /// <summary>
        /// Used only by the constructor; the other methods declare a local variable of the same
        /// name, which hides this field.
        /// </summary>
        private SQLiteCommand sqlite_cmd;

        /// <summary>
        /// Kept so that GetDataTable can open its own connections for reads.
        /// </summary>
        private string filePath = "";

        /// <summary>
        /// An exception from Open reaches the caller; only the CREATE TABLE steps are guarded.
        /// </summary>
        public WebDBDeviceStatus(string dbFullPath)
        {
            filePath = dbFullPath;
           
            sqlite_connect = new SQLiteConnection("Data source=" + dbFullPath);
            sqlite_connect.Open();
          
            // Each CREATE TABLE has its own try because the statement fails when the table already
            // exists. Discarding that error lets the constructor run against a file created
            // earlier and still attempt the remaining tables.
            try
            {
                sqlite_cmd = sqlite_connect.CreateCommand();
                // DeviceStatus and DeviceListeningStatus share this schema. Here id has no
                // autoincrement and is supplied by the caller, which is what lets
                // InsertDeviceStatus replace a row by id.
                sqlite_cmd.CommandText = @"CREATE TABLE `DeviceStatus` (
	                                        `id`	INTEGER NOT NULL,
	                                        `time`	NUMERIC,
	                                        `data`	TEXT,
	                                        `name`	TEXT,
	                                        `sn`	TEXT,
	                                        `icon`	BLOB,
	                                        `tooltip`	TEXT,
                                            `alarm`	ITENGER DEFAULT 0,
	                                        PRIMARY KEY(id)
                                        );";
                sqlite_cmd.ExecuteNonQuery();
            }
            catch (Exception ex)
            {
            }

            try
            {
                sqlite_cmd = sqlite_connect.CreateCommand();
                sqlite_cmd.CommandText = @"CREATE TABLE `DeviceListeningStatus` (
	                                        `id`	INTEGER NOT NULL,
	                                        `time`	NUMERIC,
	                                        `data`	TEXT,
	                                        `name`	TEXT,
	                                        `sn`	TEXT,
	                                        `icon`	BLOB,
	                                        `tooltip`	TEXT,
                                            `alarm`	ITENGER DEFAULT 0,
	                                        PRIMARY KEY(id)
                                        );";
                sqlite_cmd.ExecuteNonQuery();
            }
            catch (Exception ex)
            {

            }

            try
            {
                sqlite_cmd = sqlite_connect.CreateCommand();
                // This class only reads and clears PushUser. GetPushUsers supplies its deviceType
                // and pushKey columns to the push thread.
                sqlite_cmd.CommandText = @"CREATE TABLE `PushUser` (
	                                       `id`	INTEGER PRIMARY KEY AUTOINCREMENT,
	                                       `account`	TEXT,
	                                       `password`	TEXT,
	                                       `pushKey`	TEXT,
	                                       `deviceType`	TEXT);";
                sqlite_cmd.ExecuteNonQuery();
            }
            catch (Exception ex)
            {

            }
            try
            {
                sqlite_cmd = sqlite_connect.CreateCommand();
                // pushed holds 1 or 0 as written by _ThreadFunction. utc_time holds text in
                // "yyyy-MM-dd HH:mm:ss" form, which GetPushLog7Days compares as text.
                sqlite_cmd.CommandText = @"CREATE TABLE `PushLog` (
	                                           `id`	INTEGER PRIMARY KEY AUTOINCREMENT,
	                                           `class_button_id`	INTEGER,
                                               `class_button_name`	TEXT,
                                               `button_id`	INTEGER,
                                               `button_name`	TEXT,
	                                           `utc_time`	TEXT,
	                                           `description`	TEXT,
	                                           `pushed`	INTEGER
                                           );";
                sqlite_cmd.ExecuteNonQuery();
            }
            catch (Exception ex)
            {

            }

            try
            {
                sqlite_cmd = sqlite_connect.CreateCommand();
                sqlite_cmd.CommandText = @"CREATE TABLE `ActionLog2` (
	                                           `id`	INTEGER PRIMARY KEY AUTOINCREMENT,
	                                           `button_id`	INTEGER,
                                               `button_name`	TEXT,
                                               `button_jsondata`	TEXT,
	                                           `utc_time`	TEXT
                                           );";
                sqlite_cmd.ExecuteNonQuery();
            }
            catch (Exception ex)
            {

            }
        }
        /// <summary>
        /// button_id goes into the SQL text as a number. The other values are bound as parameters,
        /// with null stored as an empty string, and utc_time is stored exactly as the caller
        /// formatted it.
        /// </summary>
        public bool InsertActionLog2(int button_id, string button_name, string button_jsondata, string utc_time)
        {
            try
            {
                SQLiteCommand sqlite_cmd = sqlite_connect.CreateCommand();
                sqlite_cmd.CommandText = "INSERT INTO `ActionLog2`(`button_id`,`button_name`,`button_jsondata`,`utc_time`) VALUES ("
                + button_id.ToString() + ",@button_name,@button_jsondata,@utc_time);";
                sqlite_cmd.Parameters.AddWithValue("@button_name", button_name ?? string.Empty);
                sqlite_cmd.Parameters.AddWithValue("@button_jsondata", button_jsondata ?? string.Empty);
                sqlite_cmd.Parameters.AddWithValue("@utc_time", utc_time ?? string.Empty);
                sqlite_cmd.ExecuteNonQuery();

                return true;
            }
            catch (Exception ex)
            {
                return false;
            }
        }
        public bool InsertDeviceStatus(int id, long tick, string data, string name, string sn, string tooltip, int alarm)
        {
            try
            {
                SQLiteCommand sqlite_cmd = sqlite_connect.CreateCommand();
                // Deleting any row with this id before inserting keeps at most one row per id;
                // calling twice with id 5 leaves only the second call's values. The same command
                // object is reused, and its parameters are added only after the delete has run.
                sqlite_cmd.CommandText = "DELETE FROM `DeviceStatus` Where id = " + id.ToString();
                sqlite_cmd.ExecuteNonQuery();

                // icon is always written as NULL, and tick is stored in time as a plain number.
                sqlite_cmd.CommandText = "INSERT INTO `DeviceStatus`(`id`,`time`,`data`,`name`,`sn`,`icon`,`tooltip`,`alarm`) VALUES ("
                + id.ToString() + "," + tick.ToString() + ",@data,@name,@sn,NULL,@tooltip," + alarm.ToString() + ");";
                sqlite_cmd.Parameters.AddWithValue("@data", data ?? string.Empty);
                sqlite_cmd.Parameters.AddWithValue("@name", name ?? string.Empty);
                sqlite_cmd.Parameters.AddWithValue("@sn", sn ?? string.Empty);
                sqlite_cmd.Parameters.AddWithValue("@tooltip", tooltip ?? string.Empty);
                sqlite_cmd.ExecuteNonQuery();

                return true;
            }
            catch (Exception ex)
            {
                return false;
            }
        }
        public bool InsertListeningStatus(int id, long tick, string data, string name, string sn, string tooltip, int alarm)
        {
            try
            {
                SQLiteCommand sqlite_cmd = sqlite_connect.CreateCommand();
                // Uses the same replace-by-id pattern as InsertDeviceStatus, applied to
                // DeviceListeningStatus.
                sqlite_cmd.CommandText = "DELETE FROM `DeviceListeningStatus` Where id = " + id.ToString();
                sqlite_cmd.ExecuteNonQuery();
                
                sqlite_cmd.CommandText = "INSERT INTO `DeviceListeningStatus`(`id`,`time`,`data`,`name`,`sn`,`icon`,`tooltip`,`alarm`) VALUES ("
                + id.ToString() + "," + tick.ToString() + ",@data,@name,@sn,NULL,@tooltip," + alarm.ToString() + ");";
                sqlite_cmd.Parameters.AddWithValue("@data", data ?? string.Empty);
                sqlite_cmd.Parameters.AddWithValue("@name", name ?? string.Empty);
                sqlite_cmd.Parameters.AddWithValue("@sn", sn ?? string.Empty);
                sqlite_cmd.Parameters.AddWithValue("@tooltip", tooltip ?? string.Empty);
                sqlite_cmd.ExecuteNonQuery();

                return true;
            }
            catch (Exception ex)
            {
                return false;
            }
        }
        public bool InsertPushLog(int class_button_id, string class_button_name, int button_id, string button_name, string utc_time, string description, int pushed)
        {
            try
            {
                SQLiteCommand sqlite_cmd = sqlite_connect.CreateCommand();
                // The numeric fields are placed in the SQL text; the text fields are bound as
                // parameters, with null stored as an empty string.
                sqlite_cmd.CommandText = "INSERT INTO `PushLog`(`class_button_id`,`class_button_name`,`button_id`,`button_name`,`utc_time`,`description`,`pushed`) VALUES ("
                + class_button_id.ToString() + ",@class_button_name," + button_id.ToString() + ",@button_name,@utc_time,@description," + pushed.ToString() + ");";
                sqlite_cmd.Parameters.AddWithValue("@class_button_name", class_button_name ?? string.Empty);
                sqlite_cmd.Parameters.AddWithValue("@button_name", button_name ?? string.Empty);
                sqlite_cmd.Parameters.AddWithValue("@utc_time", utc_time ?? string.Empty);
                sqlite_cmd.Parameters.AddWithValue("@description", description ?? string.Empty);
                sqlite_cmd.ExecuteNonQuery();

                return true;
            }
            catch (Exception ex)
            {
                return false;
            }
        }
        public bool ClearAllDeviceStatus()
        {
            try
            {
                SQLiteCommand sqlite_cmd = sqlite_connect.CreateCommand();
                // Removes every row but leaves the table in place, so later inserts still work.
                sqlite_cmd.CommandText = "DELETE FROM `DeviceStatus` ;";
                sqlite_cmd.ExecuteNonQuery();

                return true;
            }
            catch (Exception ex)
            {
                return false;
            }
        }
        public bool ClearAllDeviceListeningStatus()
        {
            try
            {
                SQLiteCommand sqlite_cmd = sqlite_connect.CreateCommand();
                sqlite_cmd.CommandText = "DELETE FROM `DeviceListeningStatus` ;";
                sqlite_cmd.ExecuteNonQuery();

                return true;
            }
            catch (Exception ex)
            {
                return false;
            }
        }

        public DataTable GetPushUsers()
        {
            // Reads through GetDataTable on a fresh connection rather than on sqlite_connect.
            return GetDataTable(filePath, @"select * from PushUser");
        }

        public bool ClearAllPushUsers()
        {
            try
            {
                SQLiteCommand sqlite_cmd = sqlite_connect.CreateCommand();
                sqlite_cmd.CommandText = "DELETE FROM `PushUser` ;";
                sqlite_cmd.ExecuteNonQuery();

                return true;
            }
            catch (Exception ex)
            {
                return false;
            }
        }
        public bool ClearAllPushLogs()
        {
            try
            {
                SQLiteCommand sqlite_cmd = sqlite_connect.CreateCommand();
                sqlite_cmd.CommandText = "DELETE FROM `PushLog` ;";
                sqlite_cmd.ExecuteNonQuery();

                return true;
            }
            catch (Exception ex)
            {
                return false;
            }
        }

        public DataTable GetPushLog7Days()
        {
            DateTime dtNow = DateTime.UtcNow;
            
            // The cutoff is seven days before the current UTC time and is formatted like
            // PushLog.utc_time, so the text comparison follows time order. Because every field is
            // zero-padded, a row at 09:59:59 on the cutoff day sorts below a cutoff of 10:00:00
            // and is left out. The newest rows come first.
            return GetDataTable(filePath, @"select * from PushLog where utc_time > '" +  dtNow.AddDays(-7).ToString("yyyy-MM-dd HH:mm:ss") + @"' order by utc_time desc");
        }
         
        public SQLiteConnection OpenConn(string Database)
        {
            // Version=3 selects the SQLite 3 format. Each call returns a new open connection, and
            // the caller is responsible for closing it.
            string strConn = string.Format(
                "Data Source=" + Database + ";Version=3;New=False;Compress=True;"
            );


            SQLiteConnection sqlConn = new SQLiteConnection();

            sqlConn.ConnectionString = strConn;

            if (sqlConn.State == ConnectionState.Open)
                sqlConn.Close();

            sqlConn.Open();

            return sqlConn;
        }
        /// <summary>
        /// Only the first result table is returned. The connection is closed even if Fill throws.
        /// </summary>
        public DataTable GetDataTable(string Database, string SQLiteString)
        {
            DataTable dt = new DataTable();

            // Database is a file path. The instance methods pass filePath, so reads run on their
            // own connection, which is closed below.
            SQLiteConnection sqlConn = OpenConn(Database);

            SQLiteDataAdapter da = new SQLiteDataAdapter(SQLiteString, sqlConn);

            DataSet ds = new DataSet();

            ds.Clear();

            try
            {
                da.Fill(ds);

                dt = ds.Tables[0];
            }
            finally
            {
                da.Dispose();
                if (sqlConn.State == ConnectionState.Open)
                    sqlConn.Close();
            }

            return dt;
        }
        /// <summary>
        /// Carries the arguments of SendPush to the worker thread, since ParameterizedThreadStart
        /// passes only a single object.
        /// </summary>
        private class para_push
        {
            public string pushMessage;

            public int class_button_id;
            public string class_button_name;
            public int button_id;
            public string button_name;
            public DateTime utc;
        }
        /// <summary>
        /// Runs on the thread started by SendPush. After the loop it writes one pushed = 1 row,
        /// even when some users failed or there were none. For example, with two users of whom one
        /// fails, PushLog gains a 0 row followed by a 1 row.
        /// </summary>
        private void _ThreadFunction(object para)
        {
            para_push p = (para_push)para;

            try
            {
                DataTable dtPushUsers = GetPushUsers();
                foreach (DataRow row in dtPushUsers.Rows)
                {
                    // Each user is handled in its own try, so a failure for one user logs a pushed
                    // = 0 row and the loop moves on to the next.
                    try
                    {
                        string strPhpFile = "";
                        string pValues = "";

                        // The order of the checks matters. First an exact match on "android", then
                        // any type containing "ios" or "iphone", then any containing "android2".
                        // So "Android" takes the first branch, "iPhone" the second and "android2"
                        // the third. A type that matches none leaves pValues empty, so building
                        // the Uri throws and the catch logs pushed = 0.
                        if (row["deviceType"].ToString().ToLower() == "android")
                        {
                            strPhpFile = "http://push-relay.example:25115/push/Android.php";
                            pValues = strPhpFile + string.Format("?message={0}&registration_ids={1}", Uri.EscapeDataString(p.pushMessage), Uri.EscapeDataString(row["pushKey"].ToString()));
                        }
                        else if (row["deviceType"].ToString().ToLower().Contains("ios") || row["deviceType"].ToString().ToLower().Contains("iphone"))
                        {
                            strPhpFile = "http://push-relay.example:25115/push/ios.php";
                            pValues = strPhpFile + string.Format("?message={0}&registration_ids={1}", Uri.EscapeDataString(p.pushMessage), Uri.EscapeDataString(row["pushKey"].ToString()));
                        }
                        else if (row["deviceType"].ToString().ToLower().Contains("android2"))
                        {
                            strPhpFile = "http://push-relay.example:25115/jpush/main/push.php";
                            pValues = strPhpFile + string.Format("?message={0}&registration_ids={1}", Uri.EscapeDataString(p.pushMessage), Uri.EscapeDataString(row["pushKey"].ToString()));
                        }

                        // The message and key are escaped before they go into the query, so a
                        // '&', '=' or '#' inside the message stays part of it.
                        System.Net.HttpWebRequest webRequest = (System.Net.HttpWebRequest)System.Net.WebRequest.Create(UrlEncode(pValues));

                        // The timeout is ten seconds. A relay that does not answer in time causes
                        // an exception, which the inner catch turns into a pushed = 0 row for that
                        // user.
                        webRequest.Timeout = 10000;

                        webRequest.Method = "GET";

                        System.Text.Encoding encoding = System.Text.Encoding.GetEncoding("UTF-8");
                        // GetResponse throws on an error status, which also lands in the inner
                        // catch. A successful response body is only written to the console.
                        using (System.Net.WebResponse wr = webRequest.GetResponse())
                        {
                            using (System.IO.StreamReader reader = new System.IO.StreamReader(wr.GetResponseStream(), encoding))
                            {
                                string data = reader.ReadToEnd();
                                Console.WriteLine("data:" + data);
                            }
                        }
                    }
                    catch (Exception ex)
                    {

                        InsertPushLog(p.class_button_id, p.class_button_name, p.button_id, p.button_name, p.utc.ToString("yyyy-MM-dd HH:mm:ss"), p.pushMessage, 0);

                    }
                }
                InsertPushLog(p.class_button_id, p.class_button_name, p.button_id, p.button_name, p.utc.ToString("yyyy-MM-dd HH:mm:ss"), p.pushMessage, 1);
                 
            }
            catch (Exception ex)
            {
                // Reached when reading PushUser fails. It writes one pushed = 0 row, and no pushed
                // = 1 row follows.
                InsertPushLog(p.class_button_id, p.class_button_name, p.button_id, p.button_name, p.utc.ToString("yyyy-MM-dd HH:mm:ss"), p.pushMessage, 0);
            }
        }
        /// <summary>
        /// Returns true as soon as the thread starts, so the result says nothing about delivery;
        /// the outcome shows up only in PushLog. The thread is a foreground thread, so it keeps the
        /// process alive until it finishes.
        /// </summary>
        public bool SendPush(int class_button_id, string class_button_name, int button_id, string button_name, DateTime utc, string pushMessage)
        {
            System.Threading.ParameterizedThreadStart ts = new System.Threading.ParameterizedThreadStart(_ThreadFunction);

            System.Threading.Thread t = new System.Threading.Thread(ts);

            para_push p = new para_push();
            p.pushMessage = pushMessage;
            p.class_button_id = class_button_id;
            p.class_button_name = class_button_name;
            p.button_id = button_id;
            p.button_name = button_name;
            p.utc = utc;

            t.Start(p);

            return true;
        }

        /// <summary>
        /// Rebuilds the query by escaping each key and value once, so one already escaped stays
        /// as it is. For example, "?message=a b&amp;registration_ids=k" and "?message=a%20b&amp;
        /// registration_ids=k" both become "message=a%20b&amp;registration_ids=k". Removing the
        /// trailing '&amp;' assumes at least one pair, so an input with no query makes Remove
        /// throw.
        /// </summary>
        public static string UrlEncode(string input)
        {
            Uri uri = new Uri(input, true);
            // Query keeps its leading '?', which is removed here before the string is split into
            // pairs.
            List<KeyValuePair<string, string>> pairs = SplitToKeyValuePairs(uri.Query.TrimStart(new[] { '?' }), '&', '=');
            StringBuilder query = new StringBuilder();
            foreach (KeyValuePair<string, string> pair in pairs)
            {
                query.AppendFormat("{0}={1}&", Uri.EscapeDataString(Uri.UnescapeDataString(pair.Key)), Uri.EscapeDataString(Uri.UnescapeDataString(pair.Value)));
            }
            query.Remove(query.Length - 1, 1);
            // GetLeftPart(UriPartial.Path) keeps the scheme, host, port and path and drops the old
            // query, which is replaced by the rebuilt one.
            return string.Format("{0}?{1}", Uri.EscapeUriString(uri.GetLeftPart(UriPartial.Path)), query.ToString());
        }

        /// <summary>
        /// Turns '+' into a space before unescaping, so "a+b%2B" becomes "a b+". A literal plus
        /// must therefore arrive as %2B.
        /// </summary>
        public static string UrlDecode(string input)
        {
            if (input == null)
            {
                throw new ArgumentNullException("input");
            }
            return Uri.UnescapeDataString(input.Replace('+', ' '));
        }

        /// <summary>
        /// Empty items are dropped, and an item without the value separator becomes a key with an
        /// empty value, so "x&amp;&amp;y=1" gives (x, "") and (y, "1"). Only the text between the
        /// first and second separator is kept as the value, so "a=b=c" gives (a, b).
        /// </summary>
        public static List<KeyValuePair<string, string>> SplitToKeyValuePairs(string input, char itemSeparator, char keyValueSeparator)
        {
            List<KeyValuePair<string, string>> list = new List<KeyValuePair<string, string>>();
            string[] items = input.Split(new[] { itemSeparator }, StringSplitOptions.RemoveEmptyEntries);

            foreach (string item in items)
            {
                string[] parts = item.Split(new[] { keyValueSeparator });
                if (parts.Length >= 2)
                {
                    var pair = new KeyValuePair<string, string>(parts[0], parts[1]);
                    list.Add(pair);
                }
                else if (parts.Length == 1)
                {
                    var pair = new KeyValuePair<string, string>(parts[0], string.Empty);
                    list.Add(pair);
                }
            }
            return list;
        }

    }
}
