// Stand-in for the registration (licence) server that KEYSN's "Get Lic via Internet" reaches at
// registration-server.example:2511. It reads one request "Reg%%%<cpu id>%%%<name>%%%<PSN>%%%<mail>%%%EndReg"
// and, holding no issued licences, always refuses: "ErrorCode2" (wrong product key) to a whole
// request, "ErrorCode" to anything else. It never sends a registration code.
// Usage: mono RegistrationServer.exe [port]   (listens on 127.0.0.1, port 2511 by default)
using System;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;

namespace RegistrationServer
{
    class Program
    {
        static void Main(string[] args)
        {
            int port = args.Length > 0 ? int.Parse(args[0]) : 2511;
            TcpListener listener = new TcpListener(IPAddress.Loopback, port);
            listener.Start();
            Console.WriteLine("registration server stand-in on 127.0.0.1:" + port + " (refuses every request)");
            while (true)
            {
                TcpClient client = listener.AcceptTcpClient();
                new Thread(() => Serve(client)) { IsBackground = true }.Start();
            }
        }

        static void Serve(TcpClient client)
        {
            try
            {
                using (client)
                using (NetworkStream stream = client.GetStream())
                {
                    stream.ReadTimeout = 10000;
                    StringBuilder request = new StringBuilder();
                    byte[] buffer = new byte[1024];
                    int n;
                    while (!request.ToString().EndsWith("EndReg") && (n = stream.Read(buffer, 0, buffer.Length)) > 0)
                        request.Append(Encoding.UTF8.GetString(buffer, 0, n));

                    string[] fields = request.ToString().Split(new[] { "%%%" }, StringSplitOptions.None);
                    bool whole = fields.Length == 6 && fields[0] == "Reg" && fields[5] == "EndReg" && fields[1].Trim() != "";
                    string reply = whole ? "ErrorCode2" : "ErrorCode";
                    Console.WriteLine(request + " -> " + reply);
                    byte[] data = Encoding.ASCII.GetBytes(reply);
                    stream.Write(data, 0, data.Length);
                }
            }
            catch (IOException)
            {
            }
        }
    }
}
