/*
 * Stores button actions in t_action and device readings in t_monitor inside a password-protected
 * SQL Server Compact file, behind IDBController. OpenDB must succeed first. It records the path
 * and password and opens the single connection kept in _Connection, which every insert and clear
 * method then uses. Each data method builds one command, runs it, and reports the outcome as a
 * bool instead of throwing. The inserts and the date-limited clears both write times as text in
 * the "yyyy/MM/dd HH:mm:ss" pattern.
 */
using System;
using System.Data.SqlServerCe;
using BraraNix.DBControl;

namespace BraraNix.DBControl
{
    /// <summary>
    /// Declared without an access modifier, so it is internal; code outside this assembly reaches
    /// it only through SqlCeFactory, typed as IDBController.
    /// </summary>
    class SqlCeController : IDBController
    {
        #region private member
        int _LogExistDay = 60;

        string _FilePath;
        string _Password;

        // Create connection
        public SqlCeConnection _Connection = null;

        
        #endregion

        #region property
        /// <summary>
        /// Set only to true, and only on the success paths of OpenDB; nothing in this class sets it
        /// back to false.
        /// </summary>
        public bool IsOpened { get; private set; }
        public int LogExistDay
        {
            get
            {
                return _LogExistDay;
            }

            set
            {
                _LogExistDay = value;
            }
        }

        public string FilePath
        {
            get
            {
                return _FilePath;
            }

            set
            {
                _FilePath = value;
            }
        }

        public string Password
        {
            get
            {
                return _Password;
            }

            set
            {
                _Password = value;
            }
        }


        #endregion

        #region method
        void deleteData()
        {
            System.IO.FileInfo f = new System.IO.FileInfo(FilePath);

            System.IO.FileAttributes a = f.Attributes;

            DateTime lastWriteTime = f.LastWriteTime;

            TimeSpan ts = DateTime.Now - lastWriteTime;

            if (ts.Days >= LogExistDay)
            {
                _Connection.Close();
                while (_Connection.State != System.Data.ConnectionState.Closed)
                {

                }

                System.IO.File.Delete(FilePath);

                while (System.IO.File.Exists(FilePath))
                {
                }

                OpenDB(FilePath, Password);
            }
        }
        
        /// <summary>
        /// Stores the path and password even when the file is missing. In that case it returns
        /// false without touching the connection or IsOpened, so the database is never created
        /// here. A file that cannot be opened (a wrong password or a damaged file) also returns
        /// false.
        /// </summary>
        public bool OpenDB(string Path, string Password)
        {
            FilePath = Path;
            this.Password = Password;

            // The connection string is used only when _Connection is still null, so it only
            // matters on the first call that finds the file.
            string connectionString = string.Format("DataSource=\"{0}\"; Password='{1}'", Path, Password);

            if (System.IO.File.Exists(Path) == false)
                return false;

            try
            {
                // If Open throws here, the new connection object stays assigned but closed. A
                // later call then goes to the final branch and retries Open on that same object.
                if (null == _Connection)
                {
                    _Connection = new SqlCeConnection(connectionString);
                    _Connection.Open();
                    IsOpened = true;

                    return true;
                }
                else if (_Connection.State == System.Data.ConnectionState.Open)
                {
                    IsOpened = true;
                    return true;
                }
                else
                {
                    // Reopens the existing connection with the string it was created with; a
                    // different Path or Password passed now changes only the FilePath and Password
                    // properties.
                    _Connection.Open();
                    IsOpened = true;
                    return true;
                }
            }
            catch (Exception ex)
            {
                return false;
            }

        }


        public bool InsertDeviceData(string f_deviceType, int f_deviceZWaveNodeId, string f_deviceName, string f_deviceValue, System.DateTime f_time, string f_location)
        {
            try
            {
                SqlCeCommand command;

                // The node id is an int and goes straight into the SQL text, while the four
                // strings are bound as parameters.
                string timeString = f_time.ToString("yyyy/MM/dd HH:mm:ss");
                string sqlString = "insert into t_monitor (f_deviceType, f_deviceZWaveNodeId, f_deviceName, f_deviceValue, f_time,f_location ) values (@deviceType," +
                    f_deviceZWaveNodeId.ToString() + ",@deviceName,@deviceValue,'" + timeString + "',@location)";
                command = new SqlCeCommand(sqlString, _Connection);
                // A null string is stored as an empty string, not as a database null.
                command.Parameters.AddWithValue("@deviceType", f_deviceType ?? string.Empty);
                command.Parameters.AddWithValue("@deviceName", f_deviceName ?? string.Empty);
                command.Parameters.AddWithValue("@deviceValue", f_deviceValue ?? string.Empty);
                command.Parameters.AddWithValue("@location", f_location ?? string.Empty);
                // Any exception is turned into false, for example one raised because OpenDB never
                // opened a connection or because the table is missing.
                command.ExecuteNonQuery();

                return true;
            }
            catch (Exception ex)
            {
                return false;
            }
        }

        public bool InsertAction(string f_buttonName, int f_buttonIndex, System.DateTime f_time)
        {
            try
            {
                SqlCeCommand command;

                // Follows the same pattern as InsertDeviceData: the index and time are written
                // into the SQL text, and the name is a parameter with null stored as empty.
                string timeString = f_time.ToString("yyyy/MM/dd HH:mm:ss");
                string sqlString = "insert into t_action (f_buttonName, f_buttonIndex, f_time ) values (@buttonName," +
                    f_buttonIndex.ToString() + ",'" + timeString + "')";
                command = new SqlCeCommand(sqlString, _Connection);
                command.Parameters.AddWithValue("@buttonName", f_buttonName ?? string.Empty);
                command.ExecuteNonQuery();

                return true;
            }
            catch (Exception ex)
            {
                return false;
            }
        }

        public bool clearAction()
        {
            try
            {
                SqlCeCommand command;

                // Removes every row, with no time filter.
                string sqlString = "DELETE FROM t_action";
                command = new SqlCeCommand(sqlString, _Connection);
                command.ExecuteNonQuery();
                return true;
            }
            catch (Exception ex)
            {
                return false;
            }
        }

        public bool clearDeviceData()
        {
            try
            {
                SqlCeCommand command;

                string sqlString = "DELETE FROM t_monitor";
                command = new SqlCeCommand(sqlString, _Connection);
                command.ExecuteNonQuery();
                return true;
            }
            catch (Exception ex)
            {
                return false;
            }
        }

        public bool clearAction(DateTime dtLimit)
        {
            try
            {
                SqlCeCommand command;

                // The comparison is strict. With a limit of 12:00:00, a row stamped 11:59:59 is
                // deleted and a row stamped exactly 12:00:00 is kept.
                string sqlString = "DELETE FROM t_action Where f_time < '" + dtLimit.ToString("yyyy/MM/dd HH:mm:ss") + "'";
                command = new SqlCeCommand(sqlString, _Connection);
                command.ExecuteNonQuery();
                return true;
            }
            catch (Exception ex)
            {
                return false;
            }
        }

        public bool clearDeviceData(DateTime dtLimit)
        {
            try
            {
                SqlCeCommand command;

                // Uses the same strict cutoff as clearAction, applied to t_monitor.
                string sqlString = "DELETE FROM t_monitor Where f_time < '" + dtLimit.ToString("yyyy/MM/dd HH:mm:ss") + "'";
                command = new SqlCeCommand(sqlString, _Connection);
                command.ExecuteNonQuery();
                return true;
            }
            catch (Exception ex)
            {
                return false;
            }
        }
        #endregion
    }
}
