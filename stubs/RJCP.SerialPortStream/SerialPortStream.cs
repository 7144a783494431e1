// Stand-in for RJCP.SerialPortStream (namespace RJCP.IO.Ports), a serial port library that needs
// a native helper on Linux. Only what the program calls, plus Write for its send queue.
// A port name such as "COM3" is looked up in the folder named by the environment variable
// SERIAL_COM_DIR (default: the folder "com" in the temp folder), where COM3 is a symlink to the
// tty, e.g. made by: socat pty,raw,echo=0,link=/tmp/com/COM3 pty,raw,echo=0,link=/tmp/com/peer3
// An absolute path as port name is used as it is. Open sets the line with `stty -F` and opens
// the tty as a file; a reader thread queues what arrives and raises DataReceived.
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Threading;

namespace RJCP.IO.Ports
{
    public enum Parity { None }

    public enum StopBits { One }

    public class SerialDataReceivedEventArgs : EventArgs { }

    public class SerialPortStream
    {
        private readonly int baud, dataBits;
        private readonly Queue<byte> received = new Queue<byte>();
        private FileStream reader, writer;
        private Thread thread;

        public SerialPortStream(string port, int baud, int data, Parity parity, StopBits stopbits)
        {
            PortName = port;
            this.baud = baud;
            dataBits = data;
            ReadBufferSize = 4096;
        }

        public string PortName { get; private set; }

        // Size of one read from the tty.
        public int ReadBufferSize { get; set; }

        // Writes go straight to the tty; nothing is held back.
        public int WriteBufferSize { get; set; }

        public bool IsOpen { get; private set; }

        public event EventHandler<SerialDataReceivedEventArgs> DataReceived;

        public void Open()
        {
            string dir = Environment.GetEnvironmentVariable("SERIAL_COM_DIR") ?? Path.Combine(Path.GetTempPath(), "com");
            string device = Path.Combine(dir, PortName);
            // No parity, one stop bit; "min 0 time 1": a read returns after 0.1 s without data,
            // so the reader thread can see Close.
            var stty = Process.Start(new ProcessStartInfo("stty", "-F \"" + device + "\" " + baud + " cs" + dataBits + " -parenb -cstopb raw -echo min 0 time 1")
                { UseShellExecute = false, RedirectStandardError = true });
            string error = stty.StandardError.ReadToEnd();
            stty.WaitForExit();
            if (stty.ExitCode != 0) throw new IOException("Cannot open " + PortName + ": " + error.Trim());
            reader = new FileStream(device, FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1);
            writer = new FileStream(device, FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1);
            IsOpen = true;
            thread = new Thread(ReadLoop) { IsBackground = true };
            thread.Start();
        }

        private void ReadLoop()
        {
            var chunk = new byte[ReadBufferSize];
            try
            {
                while (IsOpen)
                {
                    int n = reader.Read(chunk, 0, chunk.Length);
                    if (n <= 0) continue;
                    lock (received)
                    {
                        for (int i = 0; i < n; i++) received.Enqueue(chunk[i]);
                        Monitor.PulseAll(received);
                    }
                    var handler = DataReceived;
                    if (handler != null) handler(this, new SerialDataReceivedEventArgs());
                }
            }
            catch (IOException) { }
            catch (ObjectDisposedException) { }
        }

        // Returns what has arrived, up to count bytes; waits for the first byte while the port is open.
        public int Read(byte[] buffer, int offset, int count)
        {
            lock (received)
            {
                while (received.Count == 0 && IsOpen) Monitor.Wait(received, 100);
                int n = Math.Min(count, received.Count);
                for (int i = 0; i < n; i++) buffer[offset + i] = received.Dequeue();
                return n;
            }
        }

        public void Write(byte[] buffer, int offset, int count)
        {
            writer.Write(buffer, offset, count);
            writer.Flush();
        }

        public void DiscardInBuffer() { lock (received) received.Clear(); }

        public void DiscardOutBuffer() { }

        public void Close()
        {
            if (!IsOpen) return;
            IsOpen = false;
            if (Thread.CurrentThread != thread) thread.Join();
            reader.Close();
            writer.Close();
        }
    }
}
