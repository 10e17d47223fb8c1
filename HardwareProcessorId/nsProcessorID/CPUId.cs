/*
 * Reads the processor ID through a WMI query of Win32_Processor and returns it as a string.
 */
using System.Management;

namespace HardwareProcessorId.nsProcessorID
{
    public class CPUId
    {
        public CPUId() { }

        public static string GetProcessorId()
        {
            SelectQuery query = new SelectQuery("Win32_processor");
            ManagementObjectSearcher search = new ManagementObjectSearcher(query);
            string SerialNumber = null;

            // Each processor row overwrites the value, so the last one wins; no rows leaves null.
            foreach (ManagementObject info in search.Get())
            {
                SerialNumber = info["processorId"].ToString();
            }
            return SerialNumber;
        }
    }
}
