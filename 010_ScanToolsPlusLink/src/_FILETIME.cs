/*
 * Mirrors the Win32 FILETIME layout: one 64-bit count of 100-nanosecond intervals split into two
 * 32-bit halves.
 */
namespace ScanToolsPlusLink
{
    using System.Runtime.InteropServices;

    [StructLayout(LayoutKind.Sequential, Pack=4)]
    public struct _FILETIME
    {
        /// <summary>
        /// Combine as ((ulong)dwHighDateTime &lt;&lt; 32) | dwLowDateTime; high 1 and low 2 give
        /// 4294967298.
        /// </summary>
        public uint dwLowDateTime;
        public uint dwHighDateTime;
    }
}
