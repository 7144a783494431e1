// Stand-in for the Z-Wave PC controller SDK (Zensys.PCController.Controllers, the locally extended
// fork the program calls) and for its USB Z-Wave controller, a device. Only the members the program
// calls, written from those calls. Constructors need no device.
//
// Where the network comes from: a text file, named by the environment variable ZWAVE_NETWORK_FILE
// (default: zwave-network.txt beside the exe). It is read at the first Start and again whenever its
// text changes (checked every second and before each MainForm call); the stand-in rewrites it after
// each change it makes itself (include, exclude, reset, SIS, set), so it always shows the current
// state. No file means no controller is plugged in. Write it in one go (e.g. write and rename).
// One entry a line, fields separated by blanks, "#" starts a comment line:
//   controller <home id, 8 hex digits> [sis]
//       a USB controller; the n-th ControllerManager started gets the n-th one (node 1 is itself)
//   node <id> <type> <model SN> listening|sleeping [learn] [level=XX] [chN=XX ...] [NAME=HEX ...]
//       a node in the network of the controller line above it
//   device <type> <model SN> listening|sleeping [learn] [...]
//       a device in no network; "learn" = its button is pressed: CalneNixAddDevice includes the first
//       such device (when LivingDevice lists its SN), CalneNixRemoveNode excludes the first such node
// level=XX is a single switch's state (00 off, FF on, 01-63 dim level); chN=XX the state of channel N
// of a multi-channel switch (00/FF). NAME=HEX is the last report of that kind the node sent, NAME as
// logged (its command class is NAME up to the last "_"), HEX its bytes without blanks, e.g.
//   node 4 SENSOR_MULTILEVEL ZD-2301-M4 sleeping BASIC_SET=FF SENSOR_MULTILEVEL_REPORT=01420A28
// (SENSOR_ALARM_REPORT bytes: source node, sensor type, sensor state). A value that changes in the
// file is a report the node sends: it is written to LogForm.txtLog, as are the node's states and
// reports when its controller starts or includes it, and the replies to status requests:
//   HH:mm:ss.fff RECV: NodeID:005 - COMMAND_CLASS_BASIC.BASIC_REPORT, Value=FF
//   HH:mm:ss.fff RECV: NodeID:005 - COMMAND_CLASS_MULTI_CHANNEL.MULTI_CHANNEL_CMD_ENCAP, Value=01 00 25 03 FF
//   HH:mm:ss.fff SEND Completed: 005 - COMMAND_CLASS_BASIC.BASIC_SET, Value=FF   (Failed: no such node)
using System.Collections;
using System.Linq;
using System.Windows.Forms;
using Zensys.ZWave.Devices;

namespace Zensys.PCController.Controllers
{
    public class ControllerManager
    {
        public int boolZWaveRetry;

        public MainForm MainForm { get; private set; }
        public LogForm LogForm { get; private set; }
        public NodeForm NodeForm { get; private set; }
        public DocumentModel DocumentModel { get; private set; }

        public void Start(Form moduleManagerForm, Form mainForm, object options)
        {
            LogForm = new LogForm();
            NodeForm = new NodeForm();
            Stick stick = Network.Claim(LogForm.txtLog, NodeForm.nodeGridViewControl.nodesGridView);
            DocumentModel = new DocumentModel(stick);
            MainForm = new MainForm(stick);
        }
    }

    public class DocumentModel
    {
        private readonly Stick stick;

        internal DocumentModel(Stick stick) { this.stick = stick; }

        public IDevice Controller { get { return stick; } }

        public IDeviceInfo[] Devices
        {
            get { return stick == null ? new IDeviceInfo[0] : stick.Nodes.ToArray<IDeviceInfo>(); }
        }
    }

    public class LogForm : Form
    {
        public TextBox txtLog = new TextBox { Multiline = true, ScrollBars = ScrollBars.Both, Dock = DockStyle.Fill };

        public LogForm() { Controls.Add(txtLog); }
    }

    public class NodeForm : Form
    {
        public NodeGridViewControl nodeGridViewControl = new NodeGridViewControl { Dock = DockStyle.Fill };

        public NodeForm() { Controls.Add(nodeGridViewControl); }
    }

    public class NodeGridViewControl : UserControl
    {
        public DataGridView nodesGridView = new DataGridView { AllowUserToAddRows = false, ReadOnly = true, Dock = DockStyle.Fill };

        public NodeGridViewControl()
        {
            nodesGridView.Columns.Add("Id", "Id");
            nodesGridView.Columns.Add("Type", "Type");
            Controls.Add(nodesGridView);
        }
    }

    public class MainForm : Form
    {
        private readonly Stick stick;

        internal MainForm(Stick stick) { this.stick = stick; }

        // Includes the first device in learn mode whose model SN the device list holds; returns
        // {LivingNodeInfo(id, type) -> that list's entry}, or Nothing when nothing was included.
        public Hashtable CalneNixAddDevice(Form owner, object livingDevice)
        {
            Network.Poll();
            Node device = Network.Waiting.FirstOrDefault(d => d.Learn);
            if (device == null) { stick.Write("ADD_NODE: no device in learn mode"); return null; }
            object model = Network.FindModel(livingDevice, device.SN);
            if (model == null) { stick.Write("ADD_NODE: model " + device.SN + " is not in the device list"); return null; }
            byte id = stick.Include(device);
            if (id == 0) return null;
            object info = Network.NewNodeInfo(livingDevice, id, device.Type);
            return new Hashtable { { info, model } };
        }

        // Excludes the first node of this network in learn mode; returns its id, or 0.
        public byte CalneNixRemoveNode()
        {
            Network.Poll();
            return stick.Exclude();
        }

        public void SetControllerReset() { stick.Reset(); }

        public void SetControllerSIS() { stick.SetSis(); }

        public void CalneNixSetNodeOnOff(bool on, byte nodeId)
        {
            Network.Poll();
            stick.Set(nodeId, on ? (byte)0xFF : (byte)0x00);
        }

        public void CalneNixSetListeningNodeValue(IDeviceInfo device, int value)
        {
            Network.Poll();
            stick.Set(device.Id, (byte)value);
        }

        public void CalneNixGetListeningNodeStatus(IDeviceInfo device)
        {
            Network.Poll();
            stick.Get(device.Id);
        }

        public void SetDeviceNegiborhood(byte nodeId)
        {
            stick.Send(nodeId, "REQUEST_NODE_NEIGHBOR_UPDATE");
        }
    }
}
