// Stands in for WMI (System.Management), which is a Windows service: the query that
// HardwareProcessorId's CPUId makes, answered from /proc/cpuinfo by ManagementObjectSearcher.
namespace System.Management
{
    public class SelectQuery
    {
        public SelectQuery(string className)
        {
            ClassName = className;
        }

        internal string ClassName { get; }
    }
}
