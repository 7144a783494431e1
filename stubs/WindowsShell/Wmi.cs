// Stand-in for WMI's scripting objects: the services object of root\cimv2 on this machine that the
// monikers "WinMgmts:" and "winmgmts:{impersonationLevel=impersonate}!\\.\root\cimv2" give on
// Windows. Under Mono, VB's CreateObject("WinMgmts") finds it by its ProgId in the program's
// folder. Classes (through InstancesOf or ExecQuery "Select * from <class>"):
// - Win32_Processor: one item per physical processor of this machine, read from /proc/cpuinfo:
//   DeviceID "CPU0".., Name (model name), MaxClockSpeed (MHz; cpufreq's maximum, else cpu MHz) and
//   ProcessorId, the 16 hex digits Windows gives: CPUID leaf 1 EDX then EAX, rebuilt from the
//   feature flags and the family, model and stepping that /proc/cpuinfo shows.
// - Win32_SerialPort: the ports in the folder the RJCP.IO.Ports stand-in opens them from, named by
//   the environment variable SERIAL_COM_DIR (default: "com" in the temp folder). Each entry named
//   COM<n> (a symlink to the tty, or any file for a device that needs none) is a port with
//   DeviceID "COM<n>"; its Description is the first line of the file COM<n>.description beside
//   it, else "Communications Port" (what Windows calls a port of the standard driver).
using System;
using System.Collections;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using System.Text.RegularExpressions;

namespace WindowsShell
{
    [ProgId("WinMgmts")]
    public class WmiServices
    {
        private const int InvalidClass = unchecked((int)0x80041010), InvalidQuery = unchecked((int)0x80041017);

        public WmiObjectSet InstancesOf(string className)
        {
            if (string.Equals(className, "Win32_Processor", StringComparison.OrdinalIgnoreCase))
                return new WmiObjectSet(Win32_Processor.All());
            if (string.Equals(className, "Win32_SerialPort", StringComparison.OrdinalIgnoreCase))
                return new WmiObjectSet(Win32_SerialPort.All());
            throw new COMException("Invalid class " + className, InvalidClass);
        }

        public WmiObjectSet ExecQuery(string query)
        {
            var select = Regex.Match(query, @"^\s*select\s+\*\s+from\s+(\w+)\s*$", RegexOptions.IgnoreCase);
            if (!select.Success) throw new COMException("Invalid query " + query, InvalidQuery);
            return InstancesOf(select.Groups[1].Value);
        }
    }

    public class WmiObjectSet : IEnumerable
    {
        private readonly List<object> items;

        internal WmiObjectSet(IEnumerable<object> items) { this.items = items.ToList(); }

        public int Count { get { return items.Count; } }

        public IEnumerator GetEnumerator() { return items.GetEnumerator(); }
    }

    public class Win32_Processor
    {
        // Linux's names of the CPUID leaf 1 EDX bits, by bit; bits 10 and 20 are reserved.
        private static readonly string[] EdxFlags =
        {
            "fpu", "vme", "de", "pse", "tsc", "msr", "pae", "mce", "cx8", "apic", null, "sep", "mtrr", "pge", "mca", "cmov",
            "pat", "pse36", "pn", "clflush", null, "dts", "acpi", "mmx", "fxsr", "sse", "sse2", "ss", "ht", "tm", "ia64", "pbe",
        };

        public string DeviceID { get; private set; }
        public string Name { get; private set; }
        public uint MaxClockSpeed { get; private set; }
        public string ProcessorId { get; private set; }

        internal static IEnumerable<object> All()
        {
            var logical = Regex.Split(File.ReadAllText("/proc/cpuinfo"), @"\n\s*\n")
                .Select(Fields).Where(f => f.ContainsKey("processor")).ToList();
            // Windows lists a processor per socket, Linux per logical core.
            var sockets = logical.GroupBy(f => Int(f, "physical id")).OrderBy(g => g.Key).ToList();
            return sockets.Select((socket, i) => From(socket.First(), "CPU" + i));
        }

        private static Win32_Processor From(Dictionary<string, string> cpu, string deviceId)
        {
            string flags;
            cpu.TryGetValue("flags", out flags);
            var present = new HashSet<string>((flags ?? "").Split((char[])null, StringSplitOptions.RemoveEmptyEntries));
            uint edx = 0;
            for (int bit = 0; bit < 32; bit++)
                if (EdxFlags[bit] != null && present.Contains(EdxFlags[bit])) edx |= 1u << bit;
            // Family and model as shown are the base values plus the extended ones.
            int family = Int(cpu, "cpu family"), model = Int(cpu, "model"), stepping = Int(cpu, "stepping");
            int baseFamily = Math.Min(family, 15);
            uint eax = (uint)(stepping & 0xF | (model & 0xF) << 4 | baseFamily << 8 | (model >> 4 & 0xF) << 16 | (family - baseFamily & 0xFF) << 20);

            string name, mhz;
            cpu.TryGetValue("model name", out name);
            cpu.TryGetValue("cpu MHz", out mhz);
            uint speed = (uint)Math.Round(double.Parse(mhz ?? "0", CultureInfo.InvariantCulture));
            string maxFreq = "/sys/devices/system/cpu/cpu" + Int(cpu, "processor") + "/cpufreq/cpuinfo_max_freq";
            if (File.Exists(maxFreq)) speed = uint.Parse(File.ReadAllText(maxFreq).Trim()) / 1000;

            return new Win32_Processor
            {
                DeviceID = deviceId,
                Name = name ?? "",
                MaxClockSpeed = speed,
                ProcessorId = edx.ToString("X8") + eax.ToString("X8"),
            };
        }

        private static Dictionary<string, string> Fields(string block)
        {
            var fields = new Dictionary<string, string>();
            foreach (string line in block.Split('\n'))
            {
                int colon = line.IndexOf(':');
                if (colon > 0) fields[line.Substring(0, colon).Trim()] = line.Substring(colon + 1).Trim();
            }
            return fields;
        }

        private static int Int(Dictionary<string, string> fields, string key)
        {
            string value;
            int number;
            return fields.TryGetValue(key, out value) && int.TryParse(value, out number) ? number : 0;
        }
    }

    public class Win32_SerialPort
    {
        public string Description { get; private set; }
        public string DeviceID { get; private set; }

        internal static IEnumerable<object> All()
        {
            string dir = Environment.GetEnvironmentVariable("SERIAL_COM_DIR") ?? Path.Combine(Path.GetTempPath(), "com");
            if (!Directory.Exists(dir)) return Enumerable.Empty<object>();
            return Directory.GetFileSystemEntries(dir)
                .Select(Path.GetFileName)
                .Where(name => Regex.IsMatch(name, @"^COM\d+$"))
                .OrderBy(name => int.Parse(name.Substring(3)))
                .Select(name => new Win32_SerialPort { DeviceID = name, Description = DescriptionOf(Path.Combine(dir, name + ".description")) })
                .ToList();
        }

        private static string DescriptionOf(string file)
        {
            if (!File.Exists(file)) return "Communications Port";
            return File.ReadAllLines(file).Select(l => l.Trim()).FirstOrDefault() ?? "";
        }
    }
}
