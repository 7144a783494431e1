// Stand-in for the push relay that WebDBDeviceStatus.SendPush calls at push-relay.example:25115
// (GET /push/Android.php, /push/ios.php, /jpush/main/push.php with ?message=...&registration_ids=...).
// It delivers nothing: each request is appended, decoded, as one line
// "path<TAB>message<TAB>registration_ids" to the file named by the environment variable
// PUSH_RELAY_LOG (default: push-relay.log in the temp folder), and answered 200 with the number
// of phones it was addressed to. It also stands in for the update server that updateMain
// (ModuleNet) reaches at www.relay.example:25115: GET /update_hc/<name> is answered with the file
// <name> (version.txt, CalneNix.msi, ...) of the folder named by UPDATE_FILES_DIR. Any other path gets 404.
// Usage: mono PushRelay.exe [port]   (listens on 127.0.0.1, port 25115 by default)
using System;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;

namespace PushRelay
{
    class Program
    {
        static readonly string[] Paths = { "/push/Android.php", "/push/ios.php", "/jpush/main/push.php" };
        static readonly object LogLock = new object();

        static void Main(string[] args)
        {
            int port = args.Length > 0 ? int.Parse(args[0]) : 25115;
            TcpListener listener = new TcpListener(IPAddress.Loopback, port);
            listener.Start();
            Console.WriteLine("push relay stand-in on 127.0.0.1:" + port);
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
                    // The request line, then headers up to the blank line; a GET has no body.
                    StreamReader reader = new StreamReader(stream, Encoding.ASCII);
                    string[] request = (reader.ReadLine() ?? "").Split(' ');
                    while (!string.IsNullOrEmpty(reader.ReadLine())) { }
                    string target = request.Length > 1 ? request[1] : "";
                    int q = target.IndexOf('?');
                    string path = q < 0 ? target : target.Substring(0, q);
                    var query = (q < 0 ? "" : target.Substring(q + 1)).Split('&').Select(p => p.Split(new[] { '=' }, 2))
                        .Where(p => p.Length == 2).ToDictionary(p => Uri.UnescapeDataString(p[0]), p => Uri.UnescapeDataString(p[1].Replace('+', ' ')));
                    string status, body;
                    string updates = Environment.GetEnvironmentVariable("UPDATE_FILES_DIR") ?? "";
                    string file = path.StartsWith("/update_hc/") ? Path.Combine(updates, Path.GetFileName(path)) : "";
                    byte[] data = null;
                    if (updates != "" && File.Exists(file))
                    {
                        status = "200 OK";
                        body = "";
                        data = File.ReadAllBytes(file);
                        Console.WriteLine(path + " -> " + data.Length + " bytes");
                    }
                    else if (Paths.Contains(path))
                    {
                        string message, ids;
                        query.TryGetValue("message", out message);
                        query.TryGetValue("registration_ids", out ids);
                        lock (LogLock)
                            File.AppendAllText(Environment.GetEnvironmentVariable("PUSH_RELAY_LOG") ?? Path.Combine(Path.GetTempPath(), "push-relay.log"),
                                path + "\t" + message + "\t" + ids + "\n");
                        int phones = (ids ?? "").Split(new[] { ',' }, StringSplitOptions.RemoveEmptyEntries).Length;
                        status = "200 OK";
                        body = "{\"success\":" + phones + "}";
                        Console.WriteLine(path + " -> " + phones + " phone(s): " + message);
                    }
                    else
                    {
                        status = "404 Not Found";
                        body = "not found";
                    }
                    data = data ?? Encoding.UTF8.GetBytes(body);
                    byte[] head = Encoding.ASCII.GetBytes("HTTP/1.1 " + status + "\r\nContent-Type: text/plain; charset=utf-8\r\nContent-Length: " + data.Length + "\r\nConnection: close\r\n\r\n");
                    stream.Write(head, 0, head.Length);
                    stream.Write(data, 0, data.Length);
                }
            }
            catch (IOException)
            {
            }
        }
    }
}
