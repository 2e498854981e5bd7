/*
 * Wraps the Win32 GetDriveType call and returns its integer result as a DriveKind, whose members
 * take the values 0 to 6 from their declaration order.
 */
using System.Runtime.InteropServices;

internal sealed class DriveTypes
{
    [DllImport("kernel32.dll", EntryPoint = "GetDriveType", CharSet = CharSet.Auto)]
    private static extern int GetDriveType([MarshalAs(UnmanagedType.LPTStr)] string rootPath);

    internal static DriveTypes.DriveKind GetDriveKind(string rootPath)
    {
        // The cast does no range check, so a return value outside 0 to 6 comes back unchanged.
        return (DriveTypes.DriveKind)GetDriveType(rootPath);
    }

    internal enum DriveKind
    {
        Unknown,
        NoRootDirectory,
        Removable,
        Fixed,
        Network,
        CDRom,
        RamDisk
    }
}
