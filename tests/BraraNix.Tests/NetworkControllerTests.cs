/*
 * Tests three parts of NetworkController: its TCP control listener, the AITEK_RESULT JSON parser
 * and the UDP broadcast. Loopback clients write text to the listener, and the test polls
 * SocketController.Get until that text arrives. Replies sent through SocketController.Send are
 * read back on the client.
 */
using System;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;
using static BraraNix.NetworkController.NetworkController;
using BraraNix.NetworkController.AITek;
using Xunit;

namespace BraraNix.Tests
{
    public class NetworkControllerTests
    {
        static string ReadText(TcpClient client)
        {
            var buffer = new byte[64];
            // A single Read of up to 64 bytes. It returns 0 once the peer has closed, which gives
            // "". With the five-second ReceiveTimeout, a silent connection throws IOException
            // instead of hanging.
            int n = client.GetStream().Read(buffer, 0, buffer.Length);
            return Encoding.UTF8.GetString(buffer, 0, n);
        }

        static TcpClient ConnectAndSay(int port, string text)
        {
            // The client is returned still open. The caller disposes it, and the listener sees the
            // close.
            var client = new TcpClient("127.0.0.1", port) { ReceiveTimeout = 5000 };
            byte[] bytes = Encoding.UTF8.GetBytes(text);
            client.GetStream().Write(bytes, 0, bytes.Length);
            return client;
        }

        static object ArrivedAtController()
        {
            for (int i = 0; i < 50; i++, Thread.Sleep(100))
            {
                // Get returns an empty string while nothing has arrived. The cast to string
                // assumes that whatever arrives is a string.
                object data = SocketController.Get();
                if ((string)data != "") return data;
            }
            return "";
        }

        [Fact]
        public void ControlListenAcceptsTheNewestClientUntilStopped()
        {
            var probe = new TcpListener(IPAddress.Loopback, 0);
            probe.Start();
            // The port comes from a listener bound to port 0 and stopped at once, so
            // StartControlListen can take it.
            int port = ((IPEndPoint)probe.LocalEndpoint).Port;
            probe.Stop();

            Assert.True(StartControlListen(port));
            using (TcpClient first = ConnectAndSay(port, "first"))
            {
                Assert.Equal("first", ArrivedAtController());
                using (TcpClient second = ConnectAndSay(port, "second"))
                {
                    Assert.Equal("second", ArrivedAtController());
                    // LegacySupport reads true once a client has been accepted.
                    Assert.True(SocketController.LegacySupport);
                    Assert.Equal("", ReadText(first)); // replaced: the first connection is closed
                    SocketController.Send("to second");
                    Assert.Equal("to second", ReadText(second));
                }
            }
            Assert.True(StopControlListen());
            // After StopControlListen nothing accepts on the port, so a connect attempt throws.
            Assert.Throws<SocketException>(() => new TcpClient("127.0.0.1", port));
        }

        [Theory]
        [InlineData("7,5", "5,7", "7")]
        [InlineData("7", "5", "")]
        public void AitekResultPicksFirstCommandIdThatIsAlsoAContact(string commands, string contacts, string expected)
        {
            // Builds one slot object. For example, Slot("<contact>", "5,7") gives
            // {"slot":"<contact>","cw":[{"id":5},{"id":7}]}.
            string Slot(string slot, string ids) => "{\"slot\":\"" + slot + "\",\"cw\":[" +
                string.Join(",", ids.Split(',').Select(id => "{\"id\":" + id + "}")) + "]}";
            string json = "{\"sn\":1,\"ls\":true,\"ws\":[" + Slot("<dialpre>", commands) + "," + Slot("<contact>", contacts) + "]}";
            // With commands 7,5 and contacts 5,7, the first command id 7 is also a contact, so
            // controlID is "7". With 7 against 5 there is no match, and controlID is empty.
            Assert.Equal(expected, new AITEK_RESULT(json).controlID);
        }

        [SandboxFact]
        public void BroadcastIsReceivedOnUdp25110WhateverThePortArgument()
        {
            // Binds UDP 25110 on every address. The broadcast below passes 1888, yet it must
            // arrive here.
            using (var receiver = new UdpClient(new IPEndPoint(IPAddress.Any, 25110)))
            {
                receiver.Client.ReceiveTimeout = 5000;
                BroadcastMessage("{\"id\":\"CalneNix\"}", 1888);
                IPEndPoint from = null;
                Assert.Equal("{\"id\":\"CalneNix\"}", Encoding.UTF8.GetString(receiver.Receive(ref from)));
            }
        }
    }
}
