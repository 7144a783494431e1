/*
 * Runs the fmMain dialog against the CQIGateway assembly, whose entry point is started once on a
 * background thread of this process and listens on a free loopback port. Each test gets a new form
 * whose gateway and controller boxes point at that port and controller. Tests drive the form's
 * private handlers by reflection, or send commands through its public RouterSet. They then read
 * the gateway's getInfo reply, a comma-separated list of state and circuit-number pairs, to see
 * what changed. The gateway's state lasts for the whole class, and the tests touch separate ECUs
 * or circuits.
 */
using System;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;
using CQIControl;
using Xunit;

namespace BraraNix.Tests
{
    // The CQI circuit dialog fmMain against the CQI gateway stand-in, started in this process. WinForms: run under xvfb-run.
    public class CQIControlTests : IDisposable
    {
        /// <summary>
        /// Passed to the gateway as its second argument and typed into txtCQIController. The
        /// settings test expects it back after saving.
        /// </summary>
        const string Controller = "198.51.100.7";
        /// <summary>
        /// A static initializer, so the gateway is started once and every test instance shares the
        /// same port.
        /// </summary>
        static readonly int port = StartGateway();
        /// <summary>
        /// xUnit makes a new class instance per test, so each test works on a fresh fmMain, which
        /// Dispose releases.
        /// </summary>
        readonly fmMain form = new fmMain();

        /// <summary>
        /// Returns the port once the gateway accepts a TCP connection. After 50 failed tries, about
        /// five seconds, it returns the port anyway, and the tests then fail on their first
        /// request.
        /// </summary>
        static int StartGateway()
        {
            // A label click plays SystemSounds.Hand; without a sound device Mono's player spins a core, so ALSA gets a null device.
            string asound = Path.Combine(Path.GetTempPath(), "cqi-null-asound.conf");
            // The config makes the default PCM a null device. It has to be in place before any
            // sound is played.
            File.WriteAllText(asound, "pcm.!default { type null }\n");
            Environment.SetEnvironmentVariable("ALSA_CONFIG_PATH", asound);

            int free = FreePort();
            MethodInfo main = Assembly.Load("CQIGateway").EntryPoint;
            // The thread is a background one, so the gateway's Main, which keeps listening, does
            // not keep the test process alive.
            new Thread(() => main.Invoke(null, new object[] { new[] { free.ToString(), Controller } })) { IsBackground = true }.Start();
            // The Sleep sits in the loop increment, so it runs only after a failed connect. A
            // successful connect breaks out at once.
            for (int i = 0; i < 50; i++, Thread.Sleep(100))
                try { new TcpClient("127.0.0.1", free).Close(); break; } catch (SocketException) { }
            return free;
        }

        /// <summary>
        /// Binding port 0 makes the OS pick a free port. The listener is stopped at once so the
        /// caller can bind it, but nothing reserves the port in between.
        /// </summary>
        static int FreePort()
        {
            var probe = new TcpListener(IPAddress.Loopback, 0);
            probe.Start();
            int free = ((IPEndPoint)probe.LocalEndpoint).Port;
            probe.Stop();
            return free;
        }

        public CQIControlTests()
        {
            // Points the form at the gateway on the loopback host and the port found above.
            Field<TextBox>("txtWebServer").Text = "127.0.0.1:" + port;
            Field<TextBox>("txtCQIController").Text = Controller;
        }

        public void Dispose() { form.Dispose(); }

        /// <summary>
        /// GetField returns null for an unknown name, which then throws NullReferenceException. A
        /// typo in a field name shows up that way and not as a clear message.
        /// </summary>
        T Field<T>(string name, fmMain of = null)
        {
            return (T)typeof(fmMain).GetField(name, BindingFlags.NonPublic | BindingFlags.Instance).GetValue(of ?? form);
        }

        void Call(string name, params object[] args)
        {
            // Exceptions thrown by the handler arrive wrapped in TargetInvocationException.
            typeof(fmMain).GetMethod(name, BindingFlags.NonPublic | BindingFlags.Instance).Invoke(form, args);
        }

        string Send(int ecu, string command, string password = "")
        {
            // The ECU number follows "::ECU" in the command parameter, and the command text
            // follows a space. For example, Send(2, "getInfo") asks ECU2 for its circuit states.
            // The user is always ctluser, and the password defaults to empty.
            return form.RouterSet("ctluser", password, "http://127.0.0.1:" + port + "/function/command.tml?command=::ECU" + ecu + "@0_198_51_100_7_4663 " + command);
        }

        string InfoOnceChanged(int ecu, string before)
        {
            string info = Send(ecu, "getInfo");
            // Polls up to 50 times, 100 ms apart, for a reply that differs from before. If none
            // comes, it returns the unchanged reply, so the caller's assert fails showing it.
            for (int i = 0; i < 50 && info == before; i++, Thread.Sleep(100))
                info = Send(ecu, "getInfo");
            return info;
        }

        [Fact]
        public void RouterSetReturnsLastReplyLineWithBasicAuthAndErrorMessageWhenNothingAnswers()
        {
            // RouterSet returns the last line of the reply; for activeStatus that line is the
            // command name itself.
            Assert.Equal("activeStatus", Send(1, "activeStatus 1"));
            // With a wrong password, the HTTP 401 error text is returned as the result, not
            // thrown.
            Assert.Contains("(401) Unauthorized", Send(1, "getInfo", "wrong"));
            // A fresh free port has no listener, so the refused connection also comes back as
            // text.
            Assert.Contains("Connection refused", form.RouterSet("ctluser", "", "http://127.0.0.1:" + FreePort() + "/function/command.tml"));
        }

        [Fact]
        public void ClickOnLbl6OnSwitchesEcu2Circuit2()
        {
            string before = Send(2, "getInfo");
            // ECU2 starts with all four circuits in the CLOSE state.
            Assert.Equal("CLOSE,1,CLOSE,2,CLOSE,3,CLOSE,4", before);
            // Control.OnClick raises the label's Click handlers just as a user click would,
            // without needing a running message loop.
            typeof(Control).GetMethod("OnClick", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(Field<Label>("lbl6On"), new object[] { EventArgs.Empty });
            // Polled, because the state change may reach the gateway after OnClick has returned.
            Assert.Equal("CLOSE,1,ACTIVE,2,CLOSE,3,CLOSE,4", InfoOnceChanged(2, before));
        }

        [Fact]
        public void HiddenOpenAndCloseButtonsSwitchEcu1CircuitOfLoopId()
        {
            // LoopId picks which circuit the two hidden buttons switch.
            Field<NumericUpDown>("LoopId").Value = 3;
            Call("button2_Click", null, EventArgs.Empty);
            // Field 4 is the state of the third pair, so it belongs to circuit 3, as in
            // "CLOSE,1,CLOSE,2,ACTIVE,3,...".
            Assert.Equal("ACTIVE", Send(1, "getInfo").Split(',')[4]);
            Call("button3_Click", null, EventArgs.Empty);
            Assert.Equal("CLOSE", Send(1, "getInfo").Split(',')[4]);
        }

        [Fact]
        public void StatusShowsCloseOrActiveFromFields0246AndErrorPrefixOnShortReply()
        {
            Send(3, "activeStatus 2");
            Send(3, "activeStatus 4");
            // Circuits 2 and 4 of ECU3 are now active. The getInfo reply is handed straight to the
            // form's parser.
            Call("populateTextBox3", Send(3, "getInfo"));
            // States sit at fields 0, 2, 4 and 6, and fill lblStatus9 through lblStatus12 in
            // order. The loop status label reads Connected.
            Assert.Equal(new[] { "CLOSE", "ACTIVE", "CLOSE", "ACTIVE", "Connected" }, new[] {
                Field<Label>("lblStatus9").Text, Field<Label>("lblStatus10").Text, Field<Label>("lblStatus11").Text,
                Field<Label>("lblStatus12").Text, Field<ToolStripStatusLabel>("lblLoop3Status").Text });

            // ECU4 is unknown to the gateway, so its reply is a single error line with none of the
            // state fields.
            Call("populateTextBox", Send(4, "getInfo"));
            // The parser puts its fixed error prefix before the raw reply and leaves the circuit
            // labels empty.
            Assert.Equal("連線錯誤:ERROR unknown ECU4", Field<ToolStripStatusLabel>("lblLoop1Status").Text);
            Assert.Equal("", Field<Label>("lblStatus1").Text);
        }

        [Fact]
        public void SavedNamesGatewayAndControllerComeBackFromSettings()
        {
            // The gateway text uses a port nothing listens on, just to get a value unique to this
            // run. The name embeds it, so stale saved values cannot pass the test.
            string gateway = "127.0.0.1:" + FreePort(), name = "Hall " + gateway;
            Field<TextBox>("txtName1").Text = name;
            Field<TextBox>("txtName12").Text = "Porch";
            Field<TextBox>("txtWebServer").Text = gateway;
            // Settings.Default is reached by reflection, so its Reload can be called between
            // steps.
            object settings = typeof(fmMain).Assembly.GetType("BraraNix.CQIControl.Properties.Settings").GetProperty("Default").GetValue(null);
            // A first start: no saved settings, so each setting holds its default.
            foreach (string saved in Directory.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "user.config", SearchOption.AllDirectories))
                if (saved.Contains("BraraNix.Tests")) File.Delete(saved);
            // Reload after the delete drops values the settings object already held in memory.
            settings.GetType().GetMethod("Reload").Invoke(settings, null);
            Call("button1_Click_1", null, EventArgs.Empty);
            // After button1_Click_1 and a reload, a new form shows the setting defaults. The typed
            // gateway does not come back through that handler.
            settings.GetType().GetMethod("Reload").Invoke(settings, null);
            using (var first = new fmMain())
                Assert.Equal(new[] { "127.0.0.1:8080", "192.0.2.10" }, new[] {
                    Field<TextBox>("txtWebServer", first).Text, Field<TextBox>("txtCQIController", first).Text });

            // Between them, button4_Click and button5_Click save the names, gateway and controller
            // that a newly built form then reads back.
            Call("button4_Click", null, EventArgs.Empty);
            Call("button5_Click", null, EventArgs.Empty);
            settings.GetType().GetMethod("Reload").Invoke(settings, null);
            using (var again = new fmMain())
                Assert.Equal(new[] { name, "Porch", gateway, Controller }, new[] {
                    Field<TextBox>("txtName1", again).Text, Field<TextBox>("txtName12", again).Text,
                    Field<TextBox>("txtWebServer", again).Text, Field<TextBox>("txtCQIController", again).Text });
        }
    }
}
