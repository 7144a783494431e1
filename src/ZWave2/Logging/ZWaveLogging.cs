using System;
using System.IO;
using System.Collections;
using System.Globalization;
using System.Threading;
using System.Text;
using System.Runtime.CompilerServices;

namespace ZWave2.Logging
{
	/// <summary>
	/// One instance per module name, shared through GetInstance; all instances write to the same
	/// file, and only the first one created by name archives an existing log.
	/// </summary>
	public class ZWaveLogging: IDisposable
	{

		public delegate void LogEventHandler(string logString);
		private string module;
		private bool enable;
		private FileInfo logFile;
		/// <summary>
		/// Static and unsynchronised, so only the first constructed instance archives an existing
		/// log.
		/// </summary>
		private static bool FileCreated = false;
		private bool disposed = false;
		private struct writeElement
		{
			public string str;
			public LogEventHandler handler;
		};


		private string logFilePath
		{
			get
			{
                return _logFilePath;
			}
		}
        private string _logFilePath = "log.txt";

		private string current_path
		{
			get
			{
				// The working directory, where the log file is.
				return Directory.GetCurrentDirectory();
			}
		}

	    /// <summary>
	    /// Get or sets the logging max size. If the logging file size becomes
	    /// larger than the logging max size, the existing log file is renamed
	    /// and a new one is started.
	    /// </summary>
	    public long LogMaxSize
	    {
	        get
	        {
	            return _logMaxSize;
	        }
	        set
	        {
	            _logMaxSize = value;
	        }
	    }
        private long _logMaxSize = 1000000;

        public event LogEventHandler LogEvent;
		private Mutex mutexLog = new Mutex();
		/// <summary>
		/// Shared, as every instance writes the same file.
		/// </summary>
		private static Mutex mutexFileLog = new Mutex();
		/// <summary>
		/// Keys are lower-cased with the current culture, so "FrameLayer" and "framelayer" share
		/// one instance.
		/// </summary>
		private static Hashtable logTable = new Hashtable(10);
		private bool writeCompleted = true;
		private Queue writeQueue = new Queue();

		public static ZWaveLogging GetInstance(string module)
		{
		    return GetInstance(module, true); 
		}

	    public static ZWaveLogging GetInstance(string module, bool enable)
		{
			if (module == null) 
			{
				throw new ArgumentNullException("module");
			}
			if (logTable.ContainsKey(module.ToLower(CultureInfo.CurrentCulture)))
			{
				// Already has module.. return it.
				return (ZWaveLogging)logTable[module.ToLower(CultureInfo.CurrentCulture)];
			}
			else
			{
				// New module, create and add it.
				ZWaveLogging newLog = new ZWaveLogging(module, enable);
				logTable.Add(module.ToLower(CultureInfo.CurrentCulture), newLog);
				return newLog;
			}
		}
		public static void EnableModule(string module, bool enable)
		{
			if (module == null) 
			{
				throw new ArgumentNullException("module");
			}
			if (logTable.ContainsKey(module.ToLower(CultureInfo.CurrentCulture)))
			{
				ZWaveLogging thisLog = (ZWaveLogging)logTable[module.ToLower(CultureInfo.CurrentCulture)];
				thisLog.Enable = enable;
			}
		}
		public static void EnableDebug(bool enable)
		{
			// Both modules must already exist through GetInstance; otherwise the lookup yields
			// null and setting Enable throws.
			ZWaveLogging mylog = (ZWaveLogging)logTable["framelayer"];
			mylog.Enable = enable;
			mylog = (ZWaveLogging)logTable["sessionlayer"];
			mylog.Enable = enable;
		}

		private ZWaveLogging(string module, bool enable)
		{
			this.module = module;
			this.enable = enable;

			// Make the log file creation atomic.
			logFile = new FileInfo(logFilePath);
			if (!FileCreated)
			{
				if (logFile.Exists)
				{
					DateTime dt = DateTime.Now;
					// e.g. 5 March 2024 14:07:09 gives "05-03-2024-14_07_09.txt".
					string newFilename = String.Format(CultureInfo.InvariantCulture, "{0:00}-{1:00}-{5:0000}-{2:00}_{3:00}_{4:00}.txt", 
						dt.Day, dt.Month, dt.Hour, dt.Minute, dt.Second, dt.Year); 
					logFile.CopyTo(current_path + @"\" + newFilename);
					logFile.Delete();
				}
				FileCreated = true;
			}
			this.LogEvent += new LogEventHandler(LogFileWrite);
		}

		/// <summary>
		/// Public instances have no module, so Write ignores Enable for them, and each one
		/// subscribes its own file writer.
		/// </summary>
		public ZWaveLogging()
		{
			logFile = new FileInfo(logFilePath);
			this.LogEvent += new LogEventHandler(LogFileWrite);
		}
		public bool Enable
		{
			get
			{
				return enable;
			}
			set
			{
				enable = value;
			}
		}

		public void Write(string text)
		{
			// A disabled module returns before building the line, so no timestamp or allocation
			// cost is paid.
			if (module != null && !enable)
			{
				return;
			}
			// Make the write to and the whole log call atomic. 
			mutexLog.WaitOne();
			if (LogEvent != null)
			{
				StringBuilder str = new StringBuilder(32);
				DateTime dt = DateTime.Now;
				// Add date
				str.Append(String.Format(CultureInfo.InvariantCulture, "{0:0000}{1:00}{2:00}-", dt.Year, dt.Month, dt.Day));

				// Add time
				str.Append(dt.ToLongTimeString());
				str.Append(".");

				// Add milliseconds
				str.Append(String.Format(CultureInfo.InvariantCulture, "{0:000} ", dt.Millisecond));
				str.Append(text);
				writeElement writeItem;
				writeItem.str = str.ToString();
				writeItem.handler = null;
				// Only one asynchronous write runs at a time; later handlers are queued and
				// started one by one from WriteCompleted, keeping lines in order.
				foreach (LogEventHandler handler in LogEvent.GetInvocationList())
				{
					writeItem.handler = handler;
					if (writeCompleted)
					{
						writeCompleted = false;
						handler.BeginInvoke(writeItem.str, new AsyncCallback(WriteCompleted), handler);
					}
					else
					{
						writeQueue.Enqueue(writeItem);
					}
				}

			}
			mutexLog.ReleaseMutex();
		}
		private void WriteCompleted(IAsyncResult ar)
		{
			LogEventHandler handler = (LogEventHandler)ar.AsyncState;
			handler.EndInvoke(ar);
			// Runs on a thread-pool thread, so queue access and writeCompleted take mutexLog as
			// Write does.
			mutexLog.WaitOne();
			if (writeQueue.Count > 0)
			{
				writeElement item = (writeElement)writeQueue.Dequeue();
				item.handler.BeginInvoke(item.str, new AsyncCallback(WriteCompleted), item.handler);
			}
			else
			{
				writeCompleted = true;
			}
			mutexLog.ReleaseMutex();
		}

		private void LogFileWrite(string logString)
		{
			mutexFileLog.WaitOne();
			try
			{
				logFile.Refresh();
			
				// Check the log size. If it becomes too large,
				//    make a copy and start a new log.

				if (logFile.Exists && logFile.Length >= LogMaxSize)
				{
					// The log file is too large, make a backup and start over again
					try
					{
						// Rename the existing logfile
  
						String dtFile;
						int i = logFilePath.LastIndexOf('.');
						// With "log.txt" this gives "log_.txt", which a later rollover replaces.
						if (i > 0)
						{
							int extLength = logFilePath.Length - i;
							dtFile = logFilePath.Substring(0, i) + "_" + logFilePath.Substring(i, extLength);
						}
						else
						{
							DateTime dt = DateTime.Now;
							String moveDateTime = String.Format(CultureInfo.InvariantCulture, "{0}{1:00}{2:00}-{3:00}{4:00}", 
								dt.Year, dt.Month, dt.Day, dt.Hour, dt.Minute); 
							dtFile = logFilePath + "_" + moveDateTime;
						}
						// If the move fails, the current log is deleted and the exception is still
						// thrown, so the line that triggered it is lost.
						File.Delete(dtFile);
						File.Move(logFilePath, dtFile);
					}
					catch
					{
						// We couldn't move the file... delete it.
						File.Delete(logFilePath);
						throw;
					}
				}
				// The file is opened and closed for every line, which lets Backup and the rollover
				// reach it between writes.
				FileStream fs = new FileStream(logFilePath, FileMode.Append, FileAccess.Write);
				using (StreamWriter sw = new StreamWriter(fs))
				{
					sw.WriteLine(logString);
					sw.Flush();
				}
			}
			finally
			{
				mutexFileLog.ReleaseMutex();
			}
		}

		public void Backup(string path)
		{
			if (!Directory.Exists(path))
			{
				try
				{
					Directory.CreateDirectory(path);
				}
				catch
				{
					Console.WriteLine("Failed to create backup directory");
					throw;
				}

			}
			StringBuilder str = new StringBuilder();
            str.Append(path);
            str.Append(@"\");
            str.Append(logFilePath);
			// Throws if a copy already exists in the target folder, since overwrite is not
			// requested.
			File.Copy(logFilePath, str.ToString());

		}

		public void Dispose()
		{
			Dispose(true);
		}

		protected virtual void Dispose(bool disposing)
		{
			if (! disposed)
			{
				// Only mutexLog is closed; mutexFileLog is shared by every instance.
				disposed = true;
				if (disposing)
				{
					// Do the actual clean up
					mutexLog.Close();
					// Take this object out of the GC finalization queue
					GC.SuppressFinalize(this);
				}
			}
		}
	}

}
