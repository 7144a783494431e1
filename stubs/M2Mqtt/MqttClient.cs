// Stand-in for the M2Mqtt MQTT client library (namespace uPLibrary.Networking.M2Mqtt).
// Only what the program calls: a small MQTT 3.1.1 client over plain TCP (no TLS). Connect sends
// CONNECT (clean session, keep-alive 60 s) and waits for CONNACK; a reader thread raises
// MqttMsgPublishReceived for PUBLISH and MqttMsgSubscribed for SUBACK, and ConnectionClosed
// when the broker or the network ends the connection (not after Disconnect). PINGREQ is sent
// every 30 s so that the broker keeps the connection.
using System;
using System.IO;
using System.Net.Sockets;
using System.Security.Cryptography.X509Certificates;
using System.Text;
using System.Threading;
using uPLibrary.Networking.M2Mqtt.Messages;

namespace uPLibrary.Networking.M2Mqtt
{
    /// <summary>
    /// MqttSslProtocols here names only None, and the constructor throws for a secure connection,
    /// unlike M2Mqtt, which also names SSL and TLS versions and can connect over TLS.
    /// </summary>
    public enum MqttSslProtocols { None }

    public class MqttClient
    {
        private const int KeepAlive = 60;
        private readonly string host;
        private readonly int port;
        private readonly object sendLock = new object();
        private TcpClient tcp;
        private NetworkStream stream;
        private Timer pinger;
        private int packetId;

        public MqttClient(string brokerHostName, int brokerPort, bool secure, X509Certificate caCert, X509Certificate clientCert, MqttSslProtocols sslProtocol)
        {
            if (secure) throw new NotSupportedException("TLS is not supported");
            host = brokerHostName;
            port = brokerPort;
        }

        public event EventHandler ConnectionClosed;
        public event EventHandler<MqttMsgPublishEventArgs> MqttMsgPublishReceived;
        public event EventHandler<MqttMsgSubscribedEventArgs> MqttMsgSubscribed;

        /// <summary>
        /// Returns nothing, unlike M2Mqtt's Connect, which returns the broker's CONNACK return
        /// code; here a refused connection throws IOException.
        /// </summary>
        public void Connect(string clientId)
        {
            tcp = new TcpClient(host, port);
            stream = tcp.GetStream();
            var body = new MemoryStream();
            WriteString(body, "MQTT");
            body.Write(new byte[] { 4, 0x02, 0, KeepAlive }, 0, 4);
            WriteString(body, clientId);
            Send(0x10, body);
            byte[] connack;
            if (ReadPacket(out connack) != 0x20 || connack[1] != 0)
            {
                Close();
                throw new IOException("MQTT broker refused the connection");
            }
            new Thread(ReadLoop) { IsBackground = true }.Start();
            pinger = new Timer(_ => { try { Send(0xC0, new MemoryStream()); } catch (Exception) { } }, null, KeepAlive * 500, KeepAlive * 500);
        }

        /// <summary>
        /// Returns nothing, unlike M2Mqtt's Subscribe, which returns the message id of the
        /// SUBSCRIBE packet.
        /// </summary>
        public void Subscribe(string[] topics, byte[] qosLevels)
        {
            var body = new MemoryStream();
            int id = Interlocked.Increment(ref packetId) % 65535 + 1;
            body.WriteByte((byte)(id >> 8));
            body.WriteByte((byte)id);
            for (int i = 0; i < topics.Length; i++)
            {
                WriteString(body, topics[i]);
                body.WriteByte(qosLevels[i]);
            }
            Send(0x82, body);
        }

        public void Disconnect()
        {
            try { Send(0xE0, new MemoryStream()); } catch (Exception) { }
            Close();
        }

        // Closes the socket once; true for the caller that closed it.
        private bool Close()
        {
            lock (sendLock)
            {
                if (tcp == null) return false;
                if (pinger != null) pinger.Dispose();
                tcp.Close();
                tcp = null;
                return true;
            }
        }

        private void ReadLoop()
        {
            try
            {
                while (true)
                {
                    byte[] body;
                    int header = ReadPacket(out body);
                    if (header < 0) break;
                    int type = header >> 4;
                    if (type == 3)
                    {
                        int qos = (header >> 1) & 3;
                        int topicLength = (body[0] << 8) | body[1];
                        int start = 2 + topicLength + (qos > 0 ? 2 : 0);
                        var message = new byte[body.Length - start];
                        Array.Copy(body, start, message, 0, message.Length);
                        if (qos == 1) Send(0x40, new MemoryStream(body, 2 + topicLength, 2));
                        if (qos == 2) Send(0x50, new MemoryStream(body, 2 + topicLength, 2));
                        var handler = MqttMsgPublishReceived;
                        if (handler != null) handler(this, new MqttMsgPublishEventArgs(message));
                    }
                    else if (type == 6) Send(0x70, new MemoryStream(body, 0, 2));
                    else if (type == 9)
                    {
                        var handler = MqttMsgSubscribed;
                        if (handler != null) handler(this, new MqttMsgSubscribedEventArgs());
                    }
                }
            }
            catch (IOException) { }
            catch (ObjectDisposedException) { }
            if (Close())
            {
                var handler = ConnectionClosed;
                if (handler != null) handler(this, EventArgs.Empty);
            }
        }

        // Reads one packet: returns its first byte (or -1 at the end of the stream) and its body.
        private int ReadPacket(out byte[] body)
        {
            body = null;
            int header = stream.ReadByte();
            if (header < 0) return -1;
            int length = 0, shift = 0, b;
            do
            {
                b = stream.ReadByte();
                if (b < 0) return -1;
                length |= (b & 0x7F) << shift;
                shift += 7;
            } while ((b & 0x80) != 0);
            body = new byte[length];
            for (int read = 0, n; read < length; read += n)
            {
                n = stream.Read(body, read, length - read);
                if (n <= 0) return -1;
            }
            return header;
        }

        private void Send(int header, MemoryStream body)
        {
            var packet = new MemoryStream();
            packet.WriteByte((byte)header);
            body.Position = 0;
            long length = body.Length;
            do
            {
                byte b = (byte)(length % 128);
                length /= 128;
                packet.WriteByte(length > 0 ? (byte)(b | 0x80) : b);
            } while (length > 0);
            body.CopyTo(packet);
            lock (sendLock)
            {
                if (tcp == null) throw new IOException("MQTT connection is closed");
                stream.Write(packet.GetBuffer(), 0, (int)packet.Length);
            }
        }

        private static void WriteString(MemoryStream s, string text)
        {
            byte[] bytes = Encoding.UTF8.GetBytes(text);
            s.WriteByte((byte)(bytes.Length >> 8));
            s.WriteByte((byte)bytes.Length);
            s.Write(bytes, 0, bytes.Length);
        }
    }
}
