/*
 * Declares the managed side of a COM scanning library so .NET code can receive its events and call
 * its objects. The dispatch interface _IScanningManagerEvents lists the callbacks the COM source
 * raises, each tied to a dispatch number. The delegate types that follow mirror those callbacks
 * one for one, so handlers can be attached as ordinary .NET events. The imported classes bind a
 * class identifier to extern members whose calls the runtime forwards to the COM object. The enums
 * and structs fix the numeric values and memory layouts the native side expects, and no method
 * here has a C# body.
 */
namespace ScanToolsPlusLink
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// InterfaceIsIDispatch means the COM source calls these methods by dispatch number rather than
    /// by vtable slot, so the DispId values decide which method runs, not the order of declaration.
    /// Changing a number reroutes an event. The On* callbacks each carry their own typed object,
    /// while the rest all pass a single ScanEventArgs.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable), Guid("2928cc15-2e88-49dd-976b-8173e5b042c8"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _IScanningManagerEvents
    {
        /// <summary>
        /// PreserveSig keeps the signature exactly as written instead of having the interop layer
        /// turn a failure result into an exception. TypeLibFunc(0x40) is the hidden flag, so type
        /// library browsers do not list this member.
        /// </summary>
        [PreserveSig, DispId(1), TypeLibFunc(0x40)]
        void OnDocComplete([In, MarshalAs(UnmanagedType.Interface)] DocOutput docO);

        [PreserveSig, DispId(2), TypeLibFunc(0x40)]
        void OnSheetAtPrintHead([In, MarshalAs(UnmanagedType.Interface)] SheetOutput sheetO);

        /// <summary>
        /// Unlike the other On* callbacks, this one has no PreserveSig and takes no argument; its
        /// delegate likewise takes none.
        /// </summary>
        [DispId(3), TypeLibFunc(0x40)]
        void OnSessionComplete();
        
        [PreserveSig, DispId(4), TypeLibFunc(0x40)]
        void OnScanError([In, MarshalAs(UnmanagedType.Interface)] scanErrors scanErrors);

        [PreserveSig, TypeLibFunc(0x40), DispId(5)]
        void OnGeneralError([In, MarshalAs(UnmanagedType.Interface)] GeneralError genError);

        [PreserveSig, DispId(6), TypeLibFunc(0x40)]
        void OnDiagDataAvailable([In, MarshalAs(UnmanagedType.Interface)] omrBuffer diagData);

        /// <summary>
        /// The pressed button arrives as a plain int passed by value, so no interface marshaling
        /// applies to it.
        /// </summary>
        [PreserveSig, TypeLibFunc(0x40), DispId(7)]
        void OnScannerButtonPressed([In] int ButtonPressed);

        /// <summary>
        /// From here on every event passes a ScanEventArgs interface, and none is marked
        /// PreserveSig or hidden.
        /// </summary>
        [DispId(8)]
        void SessionInit([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

        [DispId(9)]
        void SheetAcquired([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

        [DispId(10)]
        void FormIdentified([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);
        
        [DispId(11)]
        void Resolved([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

        [DispId(12)]
        void PreScore([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

        [DispId(13)]
        void XPrint([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

        [DispId(14)]
        void Clip([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

        [DispId(15)]
        void DocStacked([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

        [DispId(16)]
        void DocComplete([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

        [DispId(17)]
        void DocRejected([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

        [DispId(18)]
        void DiagDataAvailable([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

        [DispId(19)]
        void ServerMessageBox([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

        [DispId(20)]
        void ScanError([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);
        
        [DispId(21)]
        void ScannerButtonPressed([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

        [DispId(22)]
        void SessionComplete([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

        [DispId(23)]
        void DocInit([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

        [DispId(24)]
        void DocCancelled([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

        [DispId(26)]
        void PreTerminate([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

        [DispId(27)]
        void SheetStacked([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

        [DispId(28)]
        void SheetCancelled([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

        [DispId(29)]
        void SheetInit([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

        [DispId(30)]
        void SheetComplete([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

        [DispId(31)]
        void ScannerSearch([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

        [DispId(32)]
        void ScannerFound([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);
    }

    /// <summary>
    /// Each delegate repeats the parameter list and marshaling attributes of the event method with
    /// the matching name, so a handler bound through it receives the same argument object.
    /// ComVisible(false) keeps these types out of what COM clients can see.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_ClipEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_DiagDataAvailableEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_DocCancelledEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_DocCompleteEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_DocInitEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);
    
    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_DocRejectedEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_DocStackedEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_FormIdentifiedEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

    /// <summary>
    /// The On* delegates keep the specific argument types of their callbacks, such as the omrBuffer
    /// passed with diagnostic data.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_OnDiagDataAvailableEventHandler([In, MarshalAs(UnmanagedType.Interface)] omrBuffer diagData);

    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_OnDocCompleteEventHandler([In, MarshalAs(UnmanagedType.Interface)] DocOutput docO);

    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_OnGeneralErrorEventHandler([In, MarshalAs(UnmanagedType.Interface)] GeneralError genError);
    
    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_OnScanErrorEventHandler([In, MarshalAs(UnmanagedType.Interface)] scanErrors scanErrors);

    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_OnScannerButtonPressedEventHandler([In] int ButtonPressed);

    /// <summary>
    /// Parameterless, matching OnSessionComplete.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_OnSessionCompleteEventHandler();

    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_OnSheetAtPrintHeadEventHandler([In, MarshalAs(UnmanagedType.Interface)] SheetOutput sheetO);
    
    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_PreScoreEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_PreTerminateEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_ResolvedEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_ScanErrorEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_ScannerButtonPressedEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);
  
    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_ScannerFoundEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_ScannerSearchEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_ServerMessageBoxEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_SessionCompleteEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_SessionInitEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);
    
    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_SheetAcquiredEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_SheetCancelledEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_SheetCompleteEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);
    
    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_SheetInitEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_SheetStackedEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);
    
    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_XPrintEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

    /// <summary>
    /// ComImport with a Guid means that constructing this class creates the COM object registered
    /// under that identifier. ClassInterface None exposes only the listed interfaces, ISheet and
    /// Sheet.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), Guid("1bff0747-33bb-4fce-a289-7d48c6d06de6")]
    public class SheetClass : ISheet, Sheet
    {
        /// <summary>
        /// InternalCall with the Runtime code type leaves the body to the runtime, which forwards
        /// the call to the COM object under dispatch number 5. SpecialName marks this as a property
        /// getter that takes an argument, and the BSTR result is converted to a managed string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(5), SpecialName]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_SQLSimpleSheet([In] bool Cumulative);
    }

    /// <summary>
    /// Selects one face of a sheet for bubble reads and writes. Without explicit values, sosTop is
    /// 0 and sosBottom is 1, and those numbers are what reach the COM side.
    /// </summary>
    public enum SideOfSheet
    {
        sosTop,
        sosBottom
    }

    /// <summary>
    /// FAggregatable marks the coclass as one another COM object may aggregate. Its calls are
    /// forwarded to the COM object in the same way as SheetClass.
    /// </summary>
    [Guid("c0af98ab-740b-4661-b4ec-a294813efd1f"), TypeLibType(TypeLibTypeFlags.FAggregatable), ClassInterface(ClassInterfaceType.None), ComImport]
    public class omrBufferClass : IOmrBuffer, omrBuffer
    {
        /// <summary>
        /// Both arguments are 32-bit ints as declared: bDispReadLevels is an int flag rather than a
        /// bool, and hwnd carries the window handle in that width.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(5)]
        public virtual extern void Display([In] int bDispReadLevels, [In] int hwnd);
        /// <summary>
        /// Reads one bubble addressed by cell, track and side. SetBubble takes the same three
        /// coordinates plus the value to store, so the bubble returned by GetBubble(c, t, sosTop)
        /// is the one written by SetBubble(c, t, sosTop, v).
        /// </summary>
        [DispId(0x60020005), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern BubbleValue GetBubble([In] int Cell, [In] int Track, [In] SideOfSheet sos);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020007)]
        public virtual extern void SetBubble([In] int Cell, [In] int Track, [In] SideOfSheet sos, [In] BubbleValue Value);
    }

    /// <summary>
    /// The values are explicit and do not follow declaration order: stAlternate is 1, stOutput is 2
    /// and stSelect is 3. Only the numbers reach the COM side, so reordering members changes
    /// nothing, while renumbering changes what the COM side receives.
    /// </summary>
    public enum Stacker
    {
        stOutput = 2,
        stSelect = 3,
        stAlternate = 1
    }

    /// <summary>
    /// Adds IEnumerable to the COM interfaces so a scanErrors object can be walked with foreach.
    /// </summary>
    [ComImport, Guid("1900595e-533a-46b8-bacc-ae64101e51dd"), TypeLibType(TypeLibTypeFlags.FAggregatable), ClassInterface(ClassInterfaceType.None)]
    public class scanErrorsClass : IScanErrors, scanErrors, IEnumerable
    {
        /// <summary>
        /// DispId -4 is the standard COM number for the new-enumerator member. The custom marshaler
        /// wraps the IEnumVARIANT the COM object returns in a managed IEnumerator, which is what
        /// makes foreach work over this class.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(-4)]
        public virtual extern IEnumerator GetEnumerator();
        /// <summary>
        /// The three properties are read-only getters forwarded under dispatch numbers 1 to 3. The
        /// two strings arrive as BSTRs and are converted to managed strings.
        /// </summary>
        public virtual extern string RecoveryString { [DispId(1)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        public virtual extern string ExpectedSheetString { [DispId(2)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        public virtual extern int ExpectedSheetNo { [DispId(3)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
    }

    /// <summary>
    /// Mirrors the Windows LARGE_INTEGER union through its signed 64-bit QuadPart only. Pack 8
    /// keeps alignment in line with the native 64-bit field.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack=8)]
    public struct _LARGE_INTEGER
    {
        public long QuadPart;
    }

    /// <summary>
    /// Holds a Windows FILETIME as two unsigned 32-bit halves. The full count is (dwHighDateTime
    /// &lt;&lt; 32) | dwLowDateTime, so high 1 and low 0 give 4294967296 intervals of 100
    /// nanoseconds. Pack 4 matches the native pair of 32-bit fields.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack=4)]
    public struct _FILETIME
    {
        public uint dwLowDateTime;
        public uint dwHighDateTime;
    }

    /// <summary>
    /// Mirrors the COM STATSTG record, which describes a stream or storage. The fields must keep
    /// this order and these sizes, because the marshaler lays them out by position. pwcsName
    /// crosses as a pointer to a Unicode string.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack=8)]
    public struct tagSTATSTG
    {
        [MarshalAs(UnmanagedType.LPWStr)]
        public string pwcsName;
        public uint type;
        /// <summary>
        /// Size in bytes as an unsigned 64-bit value, wrapped in _ULARGE_INTEGER.
        /// </summary>
        public _ULARGE_INTEGER cbSize;
        /// <summary>
        /// Modification, creation and last-access times, each in FILETIME form.
        /// </summary>
        public _FILETIME mtime;
        public _FILETIME ctime;
        public _FILETIME atime;
        public uint grfMode;
        public uint grfLocksSupported;
        public Guid clsid;
        public uint grfStateBits;
        public uint reserved;
    }

    /// <summary>
    /// Without explicit values these are 0, 1 and 2 in declaration order. Inserting a member ahead
    /// of uomHimetric would therefore shift the number the COM side receives.
    /// </summary>
    public enum UnitOfMeasure
    {
        uomEnglish,
        uomMetric,
        uomHimetric
    }

    /// <summary>
    /// Unsigned counterpart of _LARGE_INTEGER, used for cbSize in tagSTATSTG.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack=8)]
    public struct _ULARGE_INTEGER
    {
        public ulong QuadPart;
    }
}
