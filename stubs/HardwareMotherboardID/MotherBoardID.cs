// Stand-in for HardwareMotherboardID.dll, which reads the motherboard's serial number through
// Windows WMI. Here the board serial comes from Linux's DMI files, else the machine id.
using System.IO;

namespace HardwareMotherboardID.nsMotherBoardID
{
    public static class MotherBoardID
    {
        private static readonly string[] Sources = { "/sys/class/dmi/id/board_serial", "/etc/machine-id", "/var/lib/dbus/machine-id" };

        public static string GetMotherBoardID()
        {
            foreach (string source in Sources)
            {
                try
                {
                    string id = File.ReadAllText(source).Trim();
                    if (id.Length > 0) return id;
                }
                catch (IOException) { }
                catch (System.UnauthorizedAccessException) { }
            }
            return "";
        }
    }
}
