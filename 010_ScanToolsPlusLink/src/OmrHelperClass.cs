/*
 * Wraps a COM object that takes bubble geometry. BuildBubble takes a cell, a track, a sheet side
 * and a bubble type. Four let_ setters take SAFEARRAYs of Location records: timing marks and
 * bubble offsets for the front and the back. The runtime forwards every call to the native object,
 * and a failing HRESULT surfaces as a managed exception.
 */
namespace ScanToolsPlusLink
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComImport with ClassInterface None means no managed class interface is produced. Members are
    /// reached through IOmrHelper or OmrHelper, and new creates the COM object registered under
    /// this GUID.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FAggregatable), Guid("64C5D0DB-B0BF-45E5-9BF1-5D14467F1357")]
    public class OmrHelperClass : IOmrHelper, ScanToolsPlusLink.OmrHelper
    {
        [DispId(0x60020001), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void BuildBubble([In] int Cell, [In] int Track, [In] ScanToolsPlusLink.SideOfSheet sos, [In] ScanToolsPlusLink.BubbleType bt);
        /// <summary>
        /// SpecialName with the let_ prefix marks a property-let accessor exposed as a method so
        /// the array can go by ref. The Array must hold Location elements, because it is marshalled
        /// as a SAFEARRAY of VT_RECORD of that struct. The same rule holds for the three setters
        /// below.
        /// </summary>
        [DispId(0x60020002), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void let_FrontTimingMarks([MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(ScanToolsPlusLink.Location)), In] ref Array pVal);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName, DispId(0x60020005)]
        public virtual extern void let_BackTimingMarks([In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(ScanToolsPlusLink.Location))] ref Array pVal);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName, DispId(0x60020008)]
        public virtual extern void let_FrontBubbleOffsets([In, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(ScanToolsPlusLink.Location))] ref Array pVal);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName, DispId(0x6002000B)]
        public virtual extern void let_BackBubbleOffsets([MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(ScanToolsPlusLink.Location)), In] ref Array pVal);
    }
}
