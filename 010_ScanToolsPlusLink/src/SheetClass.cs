/*
 * Wraps a COM sheet object. get_SQLSimpleSheet is a property getter that takes a Cumulative
 * argument, so it appears as a method, and its BSTR result returns as a string.
 */
namespace ScanToolsPlusLink
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, ClassInterface(ClassInterfaceType.None), Guid("1BFF0747-33BB-4FCE-A289-7D48C6D06DE6")]
    public class SheetClass : ISheet, ScanToolsPlusLink.Sheet
    {
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(5), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern string get_SQLSimpleSheet([In] bool Cumulative);
    }
}
