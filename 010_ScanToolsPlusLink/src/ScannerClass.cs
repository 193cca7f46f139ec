/*
 * Wraps a COM scanner object whose GetScannerConfig call returns a HardwareConfig interface.
 * TypeLibFunc 0x40 is TypeLibFuncFlags.FHidden, which hides a member from type-library browsers
 * but still lets callers invoke it.
 */
namespace ScanToolsPlusLink
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FAggregatable), Guid("A81AC772-183C-4E45-88AE-BD1C2281B43F")]
    public class ScannerClass : IScanner, ScanToolsPlusLink.Scanner
    {
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(10), TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern HardwareConfig GetScannerConfig();
    }
}
