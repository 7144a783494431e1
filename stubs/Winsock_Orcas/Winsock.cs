// Stand-in for the Winsock_Orcas "Winsock" component (a VB6-style Winsock control for .NET).
// Only the members BraraNix.NetworkController and the KEYSN form call, working on TCP through
// System.Net.Sockets. Data goes out and comes in as plain bytes (text as UTF-8), whatever
// LegacySupport says. Events come on the WinForms UI thread when the call that started the work
// (Listen, Connect, Accept) ran on one, otherwise on the socket's own thread.
using System;
using System.Collections.Concurrent;
using System.ComponentModel;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;
using System.Windows.Forms;

namespace Winsock_Orcas
{
    /// <summary>
    /// Listen starts a background thread that accepts sockets and raises ConnectionRequest with
    /// each. Accept or Connect then attaches one socket, after which a receive thread queues every
    /// received chunk as a separate string for Get and raises DataArrival once per chunk. Listen,
    /// Accept and Connect each call Close first, so an instance holds either its listener or one
    /// socket at a time. The gate lock guards listener, socket and State, and Attach and the
    /// receive loop check that their socket is still the current one, so a Close that came
    /// meanwhile is not undone.
    /// </summary>
    public enum WinsockStates { Closed, Listening, Connected }

    public enum WinsockProtocol { Tcp }

    public class WinsockConnectionRequestEventArgs : EventArgs
    {
        public WinsockConnectionRequestEventArgs(Socket client) { Client = client; }
        public Socket Client { get; private set; }
    }

    public class WinsockDataArrivalEventArgs : EventArgs { }

    public class Winsock : Component
    {
        readonly object gate = new object();
        readonly ConcurrentQueue<string> arrived = new ConcurrentQueue<string>();
        TcpListener listener;
        Socket socket;
        Control ui;

        public int BufferSize { get; set; } = 8192;
        public bool LegacySupport { get; set; }
        public int LocalPort { get; set; }
        public int MaxPendingConnections { get; set; } = 1;
        public WinsockProtocol Protocol { get; set; }
        public string RemoteHost { get; set; }
        public int RemotePort { get; set; }
        public WinsockStates State { get; private set; }

        public event EventHandler<WinsockConnectionRequestEventArgs> ConnectionRequest;
        public event EventHandler<WinsockDataArrivalEventArgs> DataArrival;

        public void Listen(int port)
        {
            Close();
            CaptureUiThread();
            LocalPort = port;
            var l = new TcpListener(IPAddress.Any, port);
            l.Server.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, true);
            l.Start(MaxPendingConnections);
            lock (gate) { listener = l; State = WinsockStates.Listening; }
            Start(() =>
            {
                try
                {
                    while (true)
                    {
                        Socket client = l.AcceptSocket();
                        Raise(() => ConnectionRequest?.Invoke(this, new WinsockConnectionRequestEventArgs(client)));
                    }
                }
                catch (SocketException) { }
                catch (ObjectDisposedException) { }
            });
        }

        public void Accept(Socket client)
        {
            Close();
            CaptureUiThread();
            lock (gate) { socket = client; }
            Attach(client);
        }

        public void Connect(string host, int port)
        {
            Close();
            CaptureUiThread();
            RemoteHost = host;
            RemotePort = port;
            var s = new Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp);
            lock (gate) { socket = s; }
            Start(() =>
            {
                try { s.Connect(host, port); }
                catch (Exception) { s.Close(); return; }
                Attach(s);
            });
        }

        public void Send(object data)
        {
            byte[] bytes = data as byte[] ?? Encoding.UTF8.GetBytes(Convert.ToString(data));
            Socket s;
            lock (gate) { s = State == WinsockStates.Connected ? socket : null; }
            if (s == null)
                throw new InvalidOperationException("Winsock is not connected.");
            s.Send(bytes);
        }

        /// <summary>The oldest data not yet read, as text; "" when nothing is waiting.</summary>
        public object Get()
        {
            string text;
            return arrived.TryDequeue(out text) ? text : "";
        }

        public void Close()
        {
            lock (gate)
            {
                if (listener != null) listener.Stop();
                if (socket != null) socket.Close();
                listener = null;
                socket = null;
                State = WinsockStates.Closed;
            }
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) Close();
            base.Dispose(disposing);
        }

        void Attach(Socket s)
        {
            lock (gate)
            {
                if (socket != s) return; // closed meanwhile
                State = WinsockStates.Connected;
            }
            Start(() =>
            {
                var buffer = new byte[BufferSize];
                try
                {
                    int n;
                    while ((n = s.Receive(buffer)) > 0)
                    {
                        arrived.Enqueue(Encoding.UTF8.GetString(buffer, 0, n));
                        Raise(() => DataArrival?.Invoke(this, new WinsockDataArrivalEventArgs()));
                    }
                }
                catch (SocketException) { }
                catch (ObjectDisposedException) { }
                lock (gate)
                {
                    if (socket == s) { s.Close(); socket = null; State = WinsockStates.Closed; }
                }
            });
        }

        // Events go to the WinForms thread that called Listen/Connect/Accept, through a handle made
        // on that thread (Mono posts a WindowsFormsSynchronizationContext to the first UI thread only).
        void CaptureUiThread()
        {
            ui = null;
            if (SynchronizationContext.Current is WindowsFormsSynchronizationContext)
            {
                ui = new Control();
                IntPtr handle = ui.Handle;
            }
        }

        void Raise(Action raise)
        {
            Control c = ui;
            if (c != null) c.BeginInvoke(raise);
            else raise();
        }

        static void Start(ThreadStart work)
        {
            new Thread(work) { IsBackground = true }.Start();
        }
    }
}
