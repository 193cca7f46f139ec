/*
 * Wraps the COM scan-event argument object. IsFieldResolved converts the field name to a BSTR and
 * returns the native answer, which is marshalled from VARIANT_BOOL to a bool by default.
 */
namespace ScanToolsPlusLink
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FAggregatable), Guid("EF8A57FE-93EE-47E6-8A28-4CABAA8B3B77")]
    public class ScanEventArgsClass : IScanEventArgs, ScanToolsPlusLink.ScanEventArgs
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(14)]
        public virtual extern bool IsFieldResolved([In, MarshalAs(UnmanagedType.BStr)] string FieldName);
    }
}
