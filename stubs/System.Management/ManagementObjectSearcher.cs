// Stands in for WMI (System.Management), which is a Windows service. It answers a Win32_Processor
// query from /proc/cpuinfo: one object for each processor listed there, whose processorId is
// rebuilt from the file as WMI gives it. On x86 that is CPUID leaf 1, EDX (the feature bits, from
// the flags line) then EAX (the signature, from family, model and stepping), as 16 hex digits; on
// ARM it is the MIDR value, from the CPU implementer, variant, architecture, part and revision lines.
using System.Collections.Generic;
using System.IO;

namespace System.Management
{
    public class ManagementObjectSearcher
    {
        private const string CPU_INFO = "/proc/cpuinfo";

        // The flag names of CPUID leaf 1's EDX bits as Linux lists them, bit 0 first; null where
        // the bit is reserved.
        private static readonly string[] EDX_FLAGS =
        {
            "fpu", "vme", "de", "pse", "tsc", "msr", "pae", "mce", "cx8", "apic", null, "sep",
            "mtrr", "pge", "mca", "cmov", "pat", "pse36", "pn", "clflush", null, "dts", "acpi",
            "mmx", "fxsr", "sse", "sse2", "ss", "ht", "tm", "ia64", "pbe"
        };

        private readonly SelectQuery query;

        public ManagementObjectSearcher(SelectQuery query)
        {
            this.query = query;
        }

        public IEnumerable<ManagementObject> Get()
        {
            if (!string.Equals(query.ClassName, "Win32_Processor", StringComparison.OrdinalIgnoreCase))
            {
                throw new NotSupportedException("Only Win32_Processor is answered here, not " + query.ClassName);
            }
            var processors = new List<ManagementObject>();
            foreach (var block in File.ReadAllText(CPU_INFO).Split(new[] { "\n\n" }, StringSplitOptions.RemoveEmptyEntries))
            {
                var lines = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
                foreach (var line in block.Split('\n'))
                {
                    int colon = line.IndexOf(':');
                    if (colon > 0)
                    {
                        lines[line.Substring(0, colon).Trim()] = line.Substring(colon + 1).Trim();
                    }
                }
                if (lines.ContainsKey("processor"))
                {
                    processors.Add(new ManagementObject("processorId", ProcessorId(lines)));
                }
            }
            return processors;
        }

        private static string ProcessorId(Dictionary<string, string> lines)
        {
            if (lines.ContainsKey("CPU implementer"))
            {
                // An architecture of 7 or above is given as 0xF, "defined by the CPUID scheme".
                uint architecture = Number(lines["CPU architecture"]);
                uint midr = Number(lines["CPU implementer"]) << 24
                    | Number(lines["CPU variant"]) << 20
                    | (architecture >= 7 ? 0xFu : architecture) << 16
                    | Number(lines["CPU part"]) << 4
                    | Number(lines["CPU revision"]);
                return midr.ToString("X8");
            }

            var flags = new HashSet<string>(lines["flags"].Split(' '));
            uint edx = 0;
            for (int bit = 0; bit < EDX_FLAGS.Length; bit++)
            {
                if (EDX_FLAGS[bit] != null && flags.Contains(EDX_FLAGS[bit]))
                {
                    edx |= 1u << bit;
                }
            }

            uint family = Number(lines["cpu family"]);
            uint model = Number(lines["model"]);
            uint baseFamily = family >= 0xF ? 0xFu : family;
            uint extendedFamily = family >= 0xF ? family - 0xF : 0;
            uint extendedModel = baseFamily == 0x6 || baseFamily == 0xF ? model >> 4 : 0;
            uint eax = Number(lines["stepping"])
                | (model & 0xF) << 4
                | baseFamily << 8
                | extendedModel << 16
                | extendedFamily << 20;
            return edx.ToString("X8") + eax.ToString("X8");
        }

        private static uint Number(string text)
        {
            return text.StartsWith("0x", StringComparison.OrdinalIgnoreCase)
                ? Convert.ToUInt32(text.Substring(2), 16)
                : uint.Parse(text);
        }
    }
}
