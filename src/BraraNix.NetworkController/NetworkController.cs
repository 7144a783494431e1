/*
 * Runs a TCP control listener and a single accepted control connection through two shared static
 * Winsock objects, and sends UDP datagrams to every host on the local network. StartControlListen
 * binds the listener and hooks the connection handler, and each later connection request closes
 * the current control connection and accepts the new one, so one client is served at a time. The
 * remaining classes are serializable shapes for alarm data, incoming commands, command results and
 * the LAN announcement.
 */
using Newtonsoft.Json;
using System;
using System.Net;
using System.Net.Sockets;
using Winsock_Orcas;

namespace BraraNix.NetworkController
{
    public static class NetworkController
    {
        /// <summary>
        /// Listens for incoming control connections; it is separate from SocketController so that
        /// accepting a client does not stop listening.
        /// </summary>
        public static Winsock socketListen4Control = new Winsock();
        /// <summary>
        /// Holds the one active control connection, replaced on every new connection request.
        /// </summary>
        public static Winsock SocketController = new Winsock();

        public static bool StartWebServer(int port)
        {
            return true;
        }

        public static bool StopWebServer()
        {
            return true;
        }

        public static bool StartControlListen(int port)
        {
            try
            {
                // Closing first lets a repeated call rebind the listener, for example on a
                // different port.
                socketListen4Control.Close();

                socketListen4Control.Listen(port);
                // Removing before adding keeps the handler attached once, however many times
                // listening is restarted.
                socketListen4Control.ConnectionRequest -= socketListen4Control_ConnectionRequest;
                socketListen4Control.ConnectionRequest += socketListen4Control_ConnectionRequest;
                return true;
            }
            catch (Exception ex)
            {
                throw ex;
            }
        }

        static void socketListen4Control_ConnectionRequest(object sender, WinsockConnectionRequestEventArgs e)
        {
            try
            {
                // The previous client is disconnected before the new one is accepted, so a second
                // client takes over the control connection.
                if (NetworkController.SocketController.State != WinsockStates.Closed)
                {
                    NetworkController.SocketController.Close();
                }
                NetworkController.SocketController.LegacySupport = true;
                NetworkController.SocketController.Accept(e.Client);
            }
            catch (Exception ex)
            {
                throw ex;
            }

        }

        public static bool StopControlListen()
        {
            try
            {
                // Only the listener is closed; a client already accepted on SocketController stays
                // connected.
                NetworkController.socketListen4Control.Close();
                return true;
            }
            catch (Exception ex)
            {
                throw ex;
            }
        }

        /// <summary> Broadcast message to clients in the LAN </summary> 
        public static void BroadcastMessage(string message, int port)
        {
            // The text is sent as UTF-8 bytes through the byte-array overload.
            BroadcastMessage(System.Text.Encoding.UTF8.GetBytes(message), port);
        }

        /// <summary> Broadcast data to clients in the LAN </summary> 
        public static void BroadcastMessage(byte[] message, int port)
        {
            try
            {
                // Send a UDP datagram to destination address 255.255.255.255.
                // Routers will not forward those datagrams to any other networks, but all hosts in the local network will receive the datagram.
                using (Socket socket = new Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp))
                {
                    socket.EnableBroadcast = true;
                    socket.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.Broadcast, true);
                    IPEndPoint iep = new IPEndPoint(IPAddress.Broadcast, 25110  /*port*/ );
                    socket.SendTo(message, iep);
                }
            }
            catch (Exception)
            {
            }
        }
    }

    [Serializable]
    public class NetAlarmData
    {
        public string alarmName { get; set; }
        public bool active { get; set; }
        public string typeCode { get; set; }

        public NetAlarmData(string _alarmName, bool _isActive, string _typeCode)
        {
            alarmName = _alarmName;
            active = _isActive;
            typeCode = _typeCode;
        }
    }

    /// <summary> 外部的json指令格式，供AP及外部程式控制應用中心 </summary>
    [Serializable]
    public class NetData
    {
        public string gpName { get; set; }
        public string imName { get; set; }
        public string gpID { get; set; }
        public string imID { get; set; }

        public string act { get; set; }
        public string account { get; set; }
        public string pw { get; set; }


        public NetData()
        {
            // Newtonsoft.Json runs this constructor before filling properties, so keys missing
            // from the JSON leave empty strings rather than null.
            act = "";
            account = "";
            pw = "";
            gpName = "";
            imName = "";
            gpID = "";
            imID = "";
        }
    }

    /// <summary> 傳至外部的conmmand執行結果 </summary>
    [Serializable]
    public class NetDataResult
    {
        public int statusCode { get; set; }
        public string message { get; set; }

        /// <summary>
        /// A result starts at statusCode -2 with an empty message until the command outcome is
        /// written.
        /// </summary>
        public NetDataResult()
        {
            statusCode = -2;
            message = "";
        }
    }

    [Serializable]
    public class BroadcastMsg
    {
        public string id { get; set; }
        public string webPort { get; set; }
        public string apPort { get; set; }

        /// <summary>
        /// Defaults describe this hub in the LAN announcement: id "CalneNix", control port 1888,
        /// web port 80.
        /// </summary>
        public BroadcastMsg()
        {
            id = "CalneNix";

            apPort = "1888";

            webPort = "80";
        }
    }
}
