// Stand-in for WMI (System.Management), whose Mono build throws NotImplementedException: a query
// of Win32_Processor answers ProcessorId from this machine's processor, read from /proc/cpuinfo
// (the CPUID signature and feature bits on x86, the main ID register's fields on Arm).
namespace System.Management
{
    using System.Collections;
    using System.Collections.Generic;
    using System.Globalization;
    using System.IO;
    using System.Linq;

    public class ManagementObject
    {
        readonly Dictionary<string, object> properties;
        internal ManagementObject(Dictionary<string, object> properties) { this.properties = properties; }
        /// <summary>
        /// A property the object lacks gives null in this stub, unlike WMI, which throws
        /// ManagementException.
        /// </summary>
        public object this[string propertyName] { get { object v; return properties.TryGetValue(propertyName, out v) ? v : null; } }
    }

    public class ManagementObjectCollection : IEnumerable
    {
        readonly List<ManagementObject> items;
        internal ManagementObjectCollection(List<ManagementObject> items) { this.items = items; }
        public int Count { get { return items.Count; } }
        public IEnumerator GetEnumerator() { return items.GetEnumerator(); }
    }

    public class ManagementObjectSearcher
    {
        readonly string queryString;
        public ManagementObjectSearcher(string queryString) { this.queryString = queryString; }

        public ManagementObjectCollection Get()
        {
            var found = new List<ManagementObject>();
            string[] words = queryString.Split(' ');
            int from = Array.FindIndex(words, w => w.Equals("FROM", StringComparison.OrdinalIgnoreCase));
            // Only a query on Win32_Processor finds anything here, and its objects carry
            // ProcessorId alone, whereas WMI answers any class and all of its properties.
            if (from >= 0 && from + 1 < words.Length && words[from + 1].Equals("Win32_Processor", StringComparison.OrdinalIgnoreCase) && File.Exists("/proc/cpuinfo"))
                foreach (string block in File.ReadAllText("/proc/cpuinfo").Split(new[] { "\n\n" }, StringSplitOptions.RemoveEmptyEntries))
                {
                    var info = block.Split('\n').Where(l => l.Contains(":")).GroupBy(l => l.Substring(0, l.IndexOf(':')).Trim())
                        .ToDictionary(g => g.Key, g => g.First().Substring(g.First().IndexOf(':') + 1).Trim());
                    if (!info.ContainsKey("processor")) continue;
                    found.Add(new ManagementObject(new Dictionary<string, object> { { "ProcessorId", ProcessorId(info) } }));
                }
            return new ManagementObjectCollection(found);
        }

        static readonly string[] EdxFlags = "fpu vme de pse tsc msr pae mce cx8 apic - sep mtrr pge mca cmov pat pse36 pn clflush - dts acpi mmx fxsr sse sse2 ss ht tm ia64 pbe".Split(' ');

        static uint Field(Dictionary<string, string> info, string key)
        {
            string v;
            if (!info.TryGetValue(key, out v)) return 0;
            return v.StartsWith("0x") ? uint.Parse(v.Substring(2), NumberStyles.HexNumber) : uint.Parse(v, CultureInfo.InvariantCulture);
        }

        /// <summary>
        /// As WMI gives it: the feature flags word then the signature word, in hex.
        /// </summary>
        static string ProcessorId(Dictionary<string, string> info)
        {
            if (info.ContainsKey("CPU implementer"))
            {
                uint midr = Field(info, "CPU implementer") << 24 | Field(info, "CPU variant") << 20 | 0xFu << 16 | Field(info, "CPU part") << 4 | Field(info, "CPU revision");
                return "00000000" + midr.ToString("X8");
            }
            uint family = Field(info, "cpu family"), model = Field(info, "model"), stepping = Field(info, "stepping");
            uint eax = stepping | (model & 0xF) << 4 | Math.Min(family, 15u) << 8 | (model >> 4) << 16 | (family > 15 ? family - 15 : 0) << 20;
            string flags;
            info.TryGetValue("flags", out flags);
            var set = new HashSet<string>((flags ?? "").Split(' '));
            uint edx = 0;
            for (int bit = 0; bit < 32; bit++)
                if (set.Contains(EdxFlags[bit])) edx |= 1u << bit;
            return edx.ToString("X8") + eax.ToString("X8");
        }
    }
}
