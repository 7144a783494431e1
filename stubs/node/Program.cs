// Stand-in for node.exe with the web application around app.js (a host program the installation
// puts into Common Files\CalneNix), which initNetworkControl starts as "node.exe app.js" after
// writing app.js and config\Config.js. It serves nothing: it appends to node.log in its working
// folder the arguments and the text of each file they name and of config\Config.js, then stays
// running, as the server would, until it is ended.
using System;
using System.IO;
using System.Threading;

static class Program
{
    static void Main(string[] args)
    {
        using (StreamWriter log = File.AppendText("node.log"))
        {
            log.WriteLine("started: node " + string.Join(" ", args) + " in " + Environment.CurrentDirectory);
            foreach (string file in args)
                if (File.Exists(file))
                    log.WriteLine("--- " + file + Environment.NewLine + File.ReadAllText(file));
            string config = Path.Combine("config", "Config.js");
            log.WriteLine("--- " + config + Environment.NewLine + (File.Exists(config) ? File.ReadAllText(config) : "(missing)"));
        }
        Thread.Sleep(Timeout.Infinite);
    }
}
