// Stand-in for the USB Z-Wave controllers and the devices around them (a device): the state of the
// virtual controllers and their nodes, kept in the network file described in ControllerManager.cs.
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Text;
using System.Windows.Forms;
using Zensys.ZWave.Devices;

namespace Zensys.PCController.Controllers
{
    /// <summary>
    /// Emulates the USB controllers and the devices around them from the network file. Poll parses
    /// the file into new Stick and Node objects and merges them into the kept Sticks list by
    /// position: the n-th controller line updates the n-th Stick, and each changed value is logged
    /// as a report from that node. Claim starts the one-second timer on first use, polls, and hands
    /// out the first Stick not yet bound to a log, or null when the file lists no free controller.
    /// The Stick methods change this state, then call Save, which rewrites the whole file. Waiting
    /// holds the devices in no network; Include moves one from it into a Stick, and Exclude moves
    /// one back.
    /// </summary>
    internal static class Network
    {
        internal static readonly List<Stick> Sticks = new List<Stick>();
        internal static List<Node> Waiting = new List<Node>();
        private static string path, text;
        private static Timer timer;

        internal static Stick Claim(TextBox log, DataGridView grid)
        {
            if (timer == null)
            {
                path = Environment.GetEnvironmentVariable("ZWAVE_NETWORK_FILE");
                if (string.IsNullOrEmpty(path)) path = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "zwave-network.txt");
                timer = new Timer { Interval = 1000 };
                timer.Tick += (s, e) => Poll();
            }
            // The looks at the file run on the thread of the latest start (the program's UI thread).
            timer.Stop();
            timer.Start();
            Poll();
            Stick stick = Sticks.FirstOrDefault(s => s.Log == null);
            if (stick == null) return null;
            stick.Log = log;
            stick.Grid = grid;
            stick.Refresh();
            foreach (Node n in stick.Nodes) stick.ReportAll(n);
            return stick;
        }

        // Reads the file again if its text changed; each changed value is a report of that node.
        internal static void Poll()
        {
            string now;
            // A missing or unreadable file leaves the state as it was, since FileNotFoundException
            // is an IOException. If no read has succeeded yet, Sticks stays empty and Claim
            // returns null, as when no controller is plugged in.
            try { now = File.ReadAllText(path); }
            catch (IOException) { return; }
            if (now == text) return;
            text = now;
            var sticks = new List<Stick>();
            var waiting = new List<Node>();
            foreach (string line in now.Split('\n'))
            {
                string[] t = line.Split((char[])null, StringSplitOptions.RemoveEmptyEntries);
                if (t.Length == 0 || t[0].StartsWith("#")) continue;
                if (t[0] == "controller") sticks.Add(new Stick(Hex(t[1]), t.Contains("sis")));
                else if (t[0] == "node") sticks.Last().Nodes.Add(Node.Parse(t, 2, byte.Parse(t[1])));
                else if (t[0] == "device") waiting.Add(Node.Parse(t, 1, 0));
                else throw new FormatException("Z-Wave network file " + path + ": " + line);
            }
            Waiting = waiting;
            for (int i = 0; i < sticks.Count; i++)
                if (i < Sticks.Count) Sticks[i].Update(sticks[i]); else Sticks.Add(sticks[i]);
        }

        internal static void Save()
        {
            var sb = new StringBuilder("# Z-Wave network of the controller stand-in (rewritten by it after each change)\n");
            foreach (Node d in Waiting) sb.Append(d).Append('\n');
            foreach (Stick s in Sticks)
            {
                sb.Append("controller ").Append(BitConverter.ToString(s.HomeId).Replace("-", "")).Append(s.Sis ? " sis\n" : "\n");
                foreach (Node n in s.Nodes.Where(n => n.Id != 1)) sb.Append(n).Append('\n');
            }
            // text is set before the write so that the next Poll finds its own output unchanged
            // and logs no reports for it.
            text = sb.ToString();
            File.WriteAllText(path, text);
        }

        internal static byte[] Hex(string hex)
        {
            return Enumerable.Range(0, hex.Length / 2).Select(i => Convert.ToByte(hex.Substring(2 * i, 2), 16)).ToArray();
        }

        internal static string Spaced(string hex)
        {
            return BitConverter.ToString(Hex(hex)).Replace('-', ' ');
        }

        // The program's device list (BraraNix.ZWave.DeviceDB.LivingDevice): itself enumerable, or
        // holding its records in one public enumerable field or property; the record whose SN matches.
        internal static object FindModel(object livingDevice, string sn)
        {
            const BindingFlags flags = BindingFlags.Public | BindingFlags.Instance;
            Type t = livingDevice.GetType();
            IEnumerable list = livingDevice as IEnumerable ?? t.GetFields(flags).Select(f => f.GetValue(livingDevice))
                .Concat(t.GetProperties(flags).Where(p => p.GetIndexParameters().Length == 0).Select(p => p.GetValue(livingDevice, null)))
                .OfType<IEnumerable>().FirstOrDefault(e => !(e is string));
            return list == null ? null : list.Cast<object>().FirstOrDefault(m => m != null && sn == Convert.ToString(Member(m, "SN", null, false)));
        }

        // A new LivingNodeInfo (the program's class, beside LivingDevice) with its id and type set.
        internal static object NewNodeInfo(object livingDevice, byte id, string type)
        {
            Type lt = livingDevice.GetType();
            object info = Activator.CreateInstance(lt.Assembly.GetType(lt.Namespace + ".LivingNodeInfo", true));
            Member(info, "id", id, true);
            Member(info, "type", type, true);
            return info;
        }

        // Gets or sets a public field or property, by name ignoring case (the program is VB).
        private static object Member(object o, string name, object value, bool set)
        {
            const BindingFlags flags = BindingFlags.Public | BindingFlags.Instance | BindingFlags.IgnoreCase;
            FieldInfo f = o.GetType().GetField(name, flags);
            PropertyInfo p = o.GetType().GetProperty(name, flags);
            if (f == null && p == null)
            {
                if (set) throw new MissingMemberException(o.GetType().FullName, name);
                return null;
            }
            Type type = f != null ? f.FieldType : p.PropertyType;
            if (!set) return f != null ? f.GetValue(o) : p.GetValue(o, null);
            if (f != null) f.SetValue(o, Convert.ChangeType(value, type)); else p.SetValue(o, Convert.ChangeType(value, type), null);
            return null;
        }
    }

    internal class Stick : IDevice
    {
        public byte[] HomeId { get; private set; }
        internal bool Sis;
        internal List<Node> Nodes = new List<Node>();
        internal TextBox Log;
        internal DataGridView Grid;

        internal Stick(byte[] homeId, bool sis)
        {
            HomeId = homeId;
            Sis = sis;
            Nodes.Add(new Node { Id = 1, Type = "Controller", SN = "-", IsListening = true });
        }

        internal Node Find(byte id) { return Nodes.FirstOrDefault(n => n.Id == id); }

        internal void Write(string line)
        {
            if (Log != null) Log.AppendText(DateTime.Now.ToString("HH:mm:ss.fff") + " " + line + "\r\n");
        }

        // command: "CLASS.NAME" (the text after COMMAND_CLASS_), or a file's NAME (class = NAME up to its last "_").
        internal void Received(Node n, string command, string hex)
        {
            if (!command.Contains(".")) command = command.Substring(0, command.LastIndexOf('_')) + "." + command;
            string value = Network.Spaced(hex);
            if (command.EndsWith(".SENSOR_ALARM_REPORT"))
            {
                string[] b = value.Split(' ');
                value = "Source Node ID=" + b[0] + "; Sensor Type=" + b[1] + "; Sensor State=" + b[2];
            }
            else value = "Value=" + value;
            Write("RECV: NodeID:" + n.Id.ToString("D3") + " - COMMAND_CLASS_" + command + ", " + value);
        }

        internal void ReportState(Node n)
        {
            if (n.Channels.Length == 0) Received(n, "BASIC.BASIC_REPORT", n.Level.ToString("X2"));
            for (int c = 0; c < n.Channels.Length; c++) ReportChannel(n, c);
        }

        internal void ReportChannel(Node n, int c)
        {
            Received(n, "MULTI_CHANNEL.MULTI_CHANNEL_CMD_ENCAP", (c + 1).ToString("X2") + "002503" + n.Channels[c].ToString("X2"));
        }

        internal void ReportAll(Node n)
        {
            if (n.Id == 1) return;
            if (n.IsListening) ReportState(n);
            foreach (string r in n.Reports) Received(n, r.Split('=')[0], r.Split('=')[1]);
        }

        // Logs a frame sent to a node: "Completed" when the node is in this network, else "Failed".
        internal Node Send(byte id, string command, string value = null)
        {
            Node n = Find(id);
            Write("SEND " + (n != null ? "Completed: " : "Failed: ") + id.ToString("D3") + " - " + command + (value != null ? ", Value=" + value : ""));
            return n;
        }

        internal void Set(byte id, byte value)
        {
            Node n = Find(id);
            if (n == null || n.Channels.Length == 0)
            {
                if (Send(id, "COMMAND_CLASS_BASIC.BASIC_SET", value.ToString("X2")) == null) return;
                n.Level = value == 0xFF ? n.LastOn : value;
                if (n.Level != 0) n.LastOn = n.Level;
            }
            else
            {
                for (int c = 0; c < n.Channels.Length; c++)
                {
                    n.Channels[c] = value == 0 ? (byte)0x00 : (byte)0xFF;
                    Send(id, "COMMAND_CLASS_MULTI_CHANNEL.MULTI_CHANNEL_CMD_ENCAP", "00 " + (c + 1).ToString("X2") + " 25 01 " + n.Channels[c].ToString("X2"));
                }
            }
            Network.Save();
        }

        internal void Get(byte id)
        {
            Node n = Send(id, "COMMAND_CLASS_BASIC.BASIC_GET");
            if (n != null) ReportState(n);
        }

        internal byte Include(Node device)
        {
            byte id = (byte)Enumerable.Range(2, 231).FirstOrDefault(i => Find((byte)i) == null);
            if (id == 0) { Write("ADD_NODE: the network is full"); return 0; }
            Network.Waiting.Remove(device);
            device.Id = id;
            device.Learn = false;
            Nodes.Add(device);
            Nodes.Sort((a, b) => a.Id.CompareTo(b.Id));
            Write("ADD_NODE: " + id.ToString("D3") + " included, " + device.Type + " " + device.SN);
            ReportAll(device);
            Network.Save();
            Refresh();
            return id;
        }

        internal byte Exclude()
        {
            Node n = Nodes.FirstOrDefault(x => x.Learn && x.Id > 1);
            if (n == null) { Write("REMOVE_NODE: no node in learn mode"); return 0; }
            byte id = n.Id;
            Nodes.Remove(n);
            n.Id = 0;
            n.Learn = false;
            Network.Waiting.Add(n);
            Write("REMOVE_NODE: " + id.ToString("D3") + " excluded");
            Network.Save();
            Refresh();
            return id;
        }

        internal void Reset()
        {
            var homeId = new byte[4];
            new Random().NextBytes(homeId);
            homeId[0] |= 0xC0;
            HomeId = homeId;
            Sis = false;
            Nodes.RemoveAll(n => n.Id != 1);
            Write("SET_DEFAULT: home id " + BitConverter.ToString(HomeId).Replace("-", ""));
            Network.Save();
            Refresh();
        }

        internal void SetSis()
        {
            Sis = true;
            Write("SET_SUC_NODE_ID: 001 SIS");
            Network.Save();
        }

        // Takes the file's view of this controller; what changed is reported by the node.
        internal void Update(Stick f)
        {
            HomeId = f.HomeId;
            Sis = f.Sis;
            var nodes = new List<Node>();
            foreach (Node fn in f.Nodes)
            {
                Node n = Find(fn.Id);
                if (n == null) { nodes.Add(fn); ReportAll(fn); }
                else { n.Update(fn, this); nodes.Add(n); }
            }
            // A node the file no longer lists drops out without any log line; a new one is logged
            // through ReportAll above.
            Nodes = nodes.OrderBy(n => n.Id).ToList();
            Refresh();
        }

        internal void Refresh()
        {
            if (Grid == null) return;
            Grid.Rows.Clear();
            foreach (Node n in Nodes) Grid.Rows.Add(n.Id.ToString(), n.Type);
        }
    }

    internal class Node : IDeviceInfo
    {
        public byte Id { get; internal set; }
        public bool IsListening { get; internal set; }
        internal string Type, SN;
        internal bool Learn;
        internal byte Level, LastOn = 0xFF;
        internal byte[] Channels = new byte[0];
        internal List<string> Reports = new List<string>();

        // t[i..]: type, SN, listening|sleeping, then flags and values.
        internal static Node Parse(string[] t, int i, byte id)
        {
            var n = new Node { Id = id, Type = t[i], SN = t[i + 1], IsListening = t[i + 2] == "listening" };
            foreach (string kv in t.Skip(i + 3))
            {
                if (kv == "learn") { n.Learn = true; continue; }
                string key = kv.Substring(0, kv.IndexOf('=')), value = kv.Substring(kv.IndexOf('=') + 1).ToUpperInvariant();
                if (key == "level") n.Level = Convert.ToByte(value, 16);
                else if (key.StartsWith("ch"))
                {
                    int c = int.Parse(key.Substring(2));
                    if (c > n.Channels.Length) Array.Resize(ref n.Channels, c);
                    n.Channels[c - 1] = Convert.ToByte(value, 16);
                }
                else n.Reports.Add(key + "=" + value);
            }
            if (n.Level != 0) n.LastOn = n.Level;
            return n;
        }

        internal void Update(Node f, Stick stick)
        {
            Type = f.Type;
            SN = f.SN;
            IsListening = f.IsListening;
            Learn = f.Learn;
            if (f.Channels.Length == 0 && Level != f.Level)
            {
                Level = f.Level;
                if (Level != 0) LastOn = Level;
                stick.ReportState(this);
            }
            byte[] old = Channels;
            Channels = f.Channels;
            for (int c = 0; c < Channels.Length; c++)
                if (c >= old.Length || old[c] != Channels[c]) stick.ReportChannel(this, c);
            foreach (string r in f.Reports.Except(Reports)) stick.Received(this, r.Split('=')[0], r.Split('=')[1]);
            Reports = f.Reports;
        }

        public override string ToString()
        {
            var sb = new StringBuilder(Id == 0 ? "device" : "node " + Id);
            sb.Append(' ').Append(Type).Append(' ').Append(SN).Append(IsListening ? " listening" : " sleeping");
            if (Learn) sb.Append(" learn");
            if (Channels.Length == 0 && (IsListening || Level != 0)) sb.Append(" level=").Append(Level.ToString("X2"));
            for (int c = 0; c < Channels.Length; c++) sb.Append(" ch").Append(c + 1).Append('=').Append(Channels[c].ToString("X2"));
            foreach (string r in Reports) sb.Append(' ').Append(r);
            return sb.ToString();
        }
    }
}
