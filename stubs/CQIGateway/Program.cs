// Stand-in for the CQI web gateway (a device) that the CQIControl dialog fmMain talks to: it answers
// GET /function/command.tml?command=::ECU<n>@0_<controller>_4663 <word> [k] with Basic auth "ctluser:",
// keeps the 4 circuit states of ECU1..3 of one controller, and runs on 127.0.0.1.
// Usage: mono CQIGateway.exe <port> <controller address, e.g. 192.0.2.10>
using System;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading;

namespace CQIGateway
{
    class Program
    {
        static void Main(string[] args)
        {
            string controller = args[1].Replace(".", "_");
            string[,] states = new string[3, 4];
            for (int ecu = 0; ecu < 3; ecu++)
                for (int k = 0; k < 4; k++)
                    states[ecu, k] = "CLOSE";

            TcpListener listener = new TcpListener(IPAddress.Loopback, int.Parse(args[0]));
            listener.Start();
            Console.WriteLine("CQI gateway stand-in on 127.0.0.1:" + args[0] + ", controller " + args[1]);
            while (true)
            {
                TcpClient client = listener.AcceptTcpClient();
                new Thread(() => Serve(client, controller, states)) { IsBackground = true }.Start();
            }
        }

        static void Serve(TcpClient client, string controller, string[,] states)
        {
            try
            {
                using (client)
                using (NetworkStream stream = client.GetStream())
                {
                    StreamReader reader = new StreamReader(stream, Encoding.ASCII);
                    string requestLine = reader.ReadLine() ?? "";
                    string auth = null;
                    for (string line = reader.ReadLine(); !string.IsNullOrEmpty(line); line = reader.ReadLine())
                        if (line.StartsWith("Authorization:", StringComparison.OrdinalIgnoreCase))
                            auth = line.Substring(14).Trim();

                    string status = "200 OK", body;
                    string[] parts = requestLine.Split(' ');
                    const string path = "/function/command.tml?command=";
                    if (auth != "Basic " + Convert.ToBase64String(Encoding.ASCII.GetBytes("ctluser:")))
                    {
                        status = "401 Unauthorized";
                        body = "unauthorized";
                    }
                    else if (parts.Length != 3 || !parts[0].Equals("GET", StringComparison.OrdinalIgnoreCase) || !parts[1].StartsWith(path))
                    {
                        status = "404 Not Found";
                        body = "not found";
                    }
                    else
                        lock (states)
                            body = Run(Uri.UnescapeDataString(parts[1].Substring(path.Length)), controller, states);

                    Console.WriteLine(requestLine + " -> " + body.Replace("\n", " | "));
                    byte[] data = Encoding.UTF8.GetBytes(body);
                    byte[] head = Encoding.ASCII.GetBytes("HTTP/1.1 " + status + "\r\nContent-Type: text/plain; charset=utf-8\r\nContent-Length: " + data.Length
                        + (status.StartsWith("401") ? "\r\nWWW-Authenticate: Basic realm=\"CQI\"" : "") + "\r\nConnection: close\r\n\r\n");
                    stream.Write(head, 0, head.Length);
                    stream.Write(data, 0, data.Length);
                }
            }
            catch (IOException)
            {
            }
        }

        // One command: getInfo answers "state,1,state,2,state,3,state,4"; activeStatus k / closeStatus k
        // set circuit k and echo the command, then the command word as the last line.
        static string Run(string command, string controller, string[,] states)
        {
            Match m = Regex.Match(command, @"^::ECU(\d{1,9})@0_(.+)_4663 (\w+)(?: (\d{1,9}))?$");
            if (!m.Success)
                return "ERROR bad command";
            if (m.Groups[2].Value != controller)
                return "ERROR unknown controller";
            int ecu = int.Parse(m.Groups[1].Value);
            if (ecu < 1 || ecu > 3)
                return "ERROR unknown ECU" + ecu;
            string word = m.Groups[3].Value;
            if (word == "getInfo" && !m.Groups[4].Success)
                return string.Format("{0},1,{1},2,{2},3,{3},4", states[ecu - 1, 0], states[ecu - 1, 1], states[ecu - 1, 2], states[ecu - 1, 3]);
            if (word != "activeStatus" && word != "closeStatus")
                return "ERROR unknown command " + word;
            int k = m.Groups[4].Success ? int.Parse(m.Groups[4].Value) : 0;
            if (k < 1 || k > 4)
                return "ERROR bad circuit " + m.Groups[4].Value;
            states[ecu - 1, k - 1] = word == "activeStatus" ? "ACTIVE" : "CLOSE";
            return command + "\n" + word;
        }
    }
}
