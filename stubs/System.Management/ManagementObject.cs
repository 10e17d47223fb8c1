// Stands in for WMI (System.Management): one processor found by ManagementObjectSearcher, with
// the properties read from /proc/cpuinfo.
using System.Collections.Generic;

namespace System.Management
{
    public class ManagementObject
    {
        private readonly Dictionary<string, object> properties =
            new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);

        internal ManagementObject(string name, object value)
        {
            properties[name] = value;
        }

        public object this[string propertyName] => properties[propertyName];
    }
}
