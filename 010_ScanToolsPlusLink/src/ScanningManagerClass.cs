/*
 * Wraps the creatable COM scanning manager, through which a client configures a scanner, starts
 * scans and diagnostics, pauses or stops them, and fetches sheet and document output. Every method
 * is an extern that the runtime forwards to the native object. Strings cross as BSTRs, and
 * interface results come back as runtime-callable wrappers. A failing HRESULT from any call
 * surfaces as a managed exception rather than a return code. Because the class also implements
 * _IScanningManagerEvents_Event, subscribing to an event hooks a managed handler to the native
 * object's callbacks.
 */
namespace ScanToolsPlusLink
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// FCanCreate lets clients create the object with new. ComSourceInterfaces names the outgoing
    /// event interface as a null-delimited list, which is why the string ends in a double null.
    /// </summary>
    [ComImport, Guid("56B01A73-FC88-443C-A363-B85BA6953A24"), TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FAggregatable), ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("ScanToolsPlusLink._IScanningManagerEvents\0\0")]
    public class ScanningManagerClass : IScanningManager, ScanToolsPlusLink.ScanningManager, _IScanningManagerEvents_Event
    {
        /// <summary>
        /// ShowConfigDlgOnFailure is an int, not a bool, so it travels as a 32-bit integer. The
        /// 0x40 TypeLibFunc flag here and on other members is FHidden, which hides them from
        /// browsers but leaves them callable.
        /// </summary>
        [TypeLibFunc((short) 0x40), DispId(3), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void AutoConfigureScanner([In] ScanToolsPlusLink.L_PORT_ENUM Port, [In] int ShowConfigDlgOnFailure);
        /// <summary>
        /// Scan takes the session settings as a SessionInfo interface and a port; a null session
        /// marshals as a null interface pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(4)]
        public virtual extern void Scan([MarshalAs(UnmanagedType.Interface), In] ScanToolsPlusLink.SessionInfo pVal, [In] ScanToolsPlusLink.L_PORT_ENUM Port);
        /// <summary>
        /// Diagnose2 and Diagnose3 below take the same mode and port. They add a light source or an
        /// application path, and each carries its own DispId, so they are separate native methods,
        /// not overloads.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc((short) 0x40), DispId(5)]
        public virtual extern void Diagnose([In] ScanToolsPlusLink.L_DIAGMODE_ENUM Mode, [In] ScanToolsPlusLink.L_PORT_ENUM Port);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(6)]
        public virtual extern void Stop([In] ScanToolsPlusLink.L_WHENTOSTOP_ENUM When);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(7)]
        public virtual extern ScanToolsPlusLink.L_STATE_ENUM Ping();
        /// <summary>
        /// PrintString is converted to a BSTR for the call, and a null string becomes a null BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc((short) 0x40), DispId(8)]
        public virtual extern void ModifyPrintString([MarshalAs(UnmanagedType.BStr), In] string PrintString);
        [DispId(9), TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ModifyStackerSelection([In] ScanToolsPlusLink.L_STACKDIRECTIVE_ENUM StackerDirective);
        /// <summary>
        /// ConfigureScanner applies an explicit HardwareConfig to a port, whereas
        /// AutoConfigureScanner takes only the port and an int dialog flag.
        /// </summary>
        [DispId(10), TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ConfigureScanner([In] ScanToolsPlusLink.L_PORT_ENUM Port, [MarshalAs(UnmanagedType.Interface), In] ScanToolsPlusLink.HardwareConfig pVal);
        [DispId(11), TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Quit();
        [DispId(12), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetScanErrorResolution([In] ScanToolsPlusLink.L_SCANERROR_RESOLUTION_ENUM action);
        /// <summary>
        /// SetGenErrorResolution takes an int named bContinueScanning, whereas
        /// SetScanErrorResolution above takes an L_SCANERROR_RESOLUTION_ENUM action.
        /// </summary>
        [TypeLibFunc((short) 0x40), DispId(13), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetGenErrorResolution([In] int bContinueScanning);
        /// <summary>
        /// The window handle is a 32-bit int, so a managed IntPtr handle has to be converted before
        /// the call; SetEditCorrectionWindowHandle takes the same form.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(14)]
        public virtual extern void SetClientWindowHandle([In] int whnd);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(15)]
        public virtual extern void SetKernelErrorMode([In] int newVal);
        /// <summary>
        /// PortsToAvoid and the result are plain ints passed through unchanged; the COM server
        /// defines their encoding.
        /// </summary>
        [TypeLibFunc((short) 0x40), DispId(0x10), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int GetPortsWithScanners([In] int PortsToAvoid);
        [DispId(0x11), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Pause();
        /// <summary>
        /// GetSheetOutput and GetDocOutput return interface pointers wrapped as runtime-callable
        /// wrappers; a null pointer comes back as null.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x12), TypeLibFunc((short) 0x40)]
        public virtual extern SheetOutput GetSheetOutput();
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x13), TypeLibFunc((short) 0x40)]
        public virtual extern DocOutput GetDocOutput();
        /// <summary>
        /// Returns an L_EVENTTYPES_ENUM value. Like every call here, it holds the calling thread
        /// until the COM server returns.
        /// </summary>
        [DispId(20), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc((short) 0x40)]
        public virtual extern ScanToolsPlusLink.L_EVENTTYPES_ENUM BlockForScannerEvent();
        /// <summary>
        /// ExitFile travels as a BSTR and InvokeExitPointsAfterEvent as a VARIANT_BOOL by default;
        /// the int result is handed back as is.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x15)]
        public virtual extern int ChainToUserExit([MarshalAs(UnmanagedType.BStr), In] string ExitFile, [In] bool InvokeExitPointsAfterEvent);
        [DispId(0x17), TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Diagnose2([In] ScanToolsPlusLink.L_DIAGMODE_ENUM Mode, [In] ScanToolsPlusLink.L_PORT_ENUM Port, [In] ScanToolsPlusLink.L_LIGHT_SOURCE_ENUM LightSource);
        /// <summary>
        /// pAppPathName crosses as a BSTR; mode and port have the same meaning as in Diagnose.
        /// </summary>
        [DispId(0x18), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc((short) 0x40)]
        public virtual extern void Diagnose3([In] ScanToolsPlusLink.L_DIAGMODE_ENUM Mode, [In] ScanToolsPlusLink.L_PORT_ENUM Port, [MarshalAs(UnmanagedType.BStr), In] string pAppPathName);
        /// <summary>
        /// The bool flag and bool result cross as VARIANT_BOOL. This differs from the int flag
        /// taken by AutoConfigureScanner.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc((short) 0x40), DispId(0x19)]
        public virtual extern bool FindAndConfigureScanner([In] bool ShowConfigDlgOnFailure);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x1a), TypeLibFunc((short) 0x40)]
        public virtual extern void SetEditCorrectionWindowHandle([In] int whnd);
        /// <summary>
        /// FindAndConfigureScannerAsync and ScanAsync return void. Neither call reports an outcome
        /// itself beyond a failing HRESULT becoming an exception.
        /// </summary>
        [DispId(0x1b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void FindAndConfigureScannerAsync([In] ScanToolsPlusLink.ScannerSearchHints searchHints, [In] ScanToolsPlusLink.L_SCANNERMODEL_ENUM specificScanner);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc((short) 0x40), DispId(0x1c)]
        public virtual extern void ScanAsync();
        /// <summary>
        /// License is a read-write BSTR property, and each get or set is a separate call into the
        /// COM server.
        /// </summary>
        [DispId(1)]
        public virtual extern string License { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        /// <summary>
        /// ActiveScanner has only a getter, so callers cannot assign a scanner through this
        /// property.
        /// </summary>
        [DispId(2)]
        public virtual extern ScanToolsPlusLink.Scanner ActiveScanner { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        // The scanner events (_IScanningManagerEvents_Event), raised through the connection point.
        public virtual extern event ScanToolsPlusLink._IScanningManagerEvents_ClipEventHandler Clip;
        /// <summary>
        /// Each event uses its own delegate type from the event interface. Pairs such as
        /// DiagDataAvailable and OnDiagDataAvailable are distinct events, so a handler added to one
        /// is not called for the other.
        /// </summary>
        public virtual extern event ScanToolsPlusLink._IScanningManagerEvents_DiagDataAvailableEventHandler DiagDataAvailable;
        public virtual extern event ScanToolsPlusLink._IScanningManagerEvents_DocCancelledEventHandler DocCancelled;
        public virtual extern event ScanToolsPlusLink._IScanningManagerEvents_DocCompleteEventHandler DocComplete;
        public virtual extern event ScanToolsPlusLink._IScanningManagerEvents_DocInitEventHandler DocInit;
        public virtual extern event ScanToolsPlusLink._IScanningManagerEvents_DocRejectedEventHandler DocRejected;
        public virtual extern event ScanToolsPlusLink._IScanningManagerEvents_DocStackedEventHandler DocStacked;
        public virtual extern event ScanToolsPlusLink._IScanningManagerEvents_FormIdentifiedEventHandler FormIdentified;
        public virtual extern event ScanToolsPlusLink._IScanningManagerEvents_OnDiagDataAvailableEventHandler OnDiagDataAvailable;
        /// <summary>
        /// DocComplete and OnDocComplete, ScanError and OnScanError, and the other On-prefixed
        /// twins below are likewise separate events with separate delegate types.
        /// </summary>
        public virtual extern event ScanToolsPlusLink._IScanningManagerEvents_OnDocCompleteEventHandler OnDocComplete;
        public virtual extern event ScanToolsPlusLink._IScanningManagerEvents_OnGeneralErrorEventHandler OnGeneralError;
        public virtual extern event ScanToolsPlusLink._IScanningManagerEvents_OnScanErrorEventHandler OnScanError;
        public virtual extern event ScanToolsPlusLink._IScanningManagerEvents_OnScannerButtonPressedEventHandler OnScannerButtonPressed;
        public virtual extern event ScanToolsPlusLink._IScanningManagerEvents_OnSessionCompleteEventHandler OnSessionComplete;
        public virtual extern event ScanToolsPlusLink._IScanningManagerEvents_OnSheetAtPrintHeadEventHandler OnSheetAtPrintHead;
        public virtual extern event ScanToolsPlusLink._IScanningManagerEvents_PreScoreEventHandler PreScore;
        public virtual extern event ScanToolsPlusLink._IScanningManagerEvents_PreTerminateEventHandler PreTerminate;
        public virtual extern event ScanToolsPlusLink._IScanningManagerEvents_ResolvedEventHandler Resolved;
        public virtual extern event ScanToolsPlusLink._IScanningManagerEvents_ScanErrorEventHandler ScanError;
        public virtual extern event ScanToolsPlusLink._IScanningManagerEvents_ScannerButtonPressedEventHandler ScannerButtonPressed;
        /// <summary>
        /// ScannerFound and ScannerSearch are the only events here whose names match the scanner
        /// search started by FindAndConfigureScannerAsync; the shown code does not tie them
        /// together.
        /// </summary>
        public virtual extern event ScanToolsPlusLink._IScanningManagerEvents_ScannerFoundEventHandler ScannerFound;
        public virtual extern event ScanToolsPlusLink._IScanningManagerEvents_ScannerSearchEventHandler ScannerSearch;
        public virtual extern event ScanToolsPlusLink._IScanningManagerEvents_ServerMessageBoxEventHandler ServerMessageBox;
        public virtual extern event ScanToolsPlusLink._IScanningManagerEvents_SessionCompleteEventHandler SessionComplete;
        public virtual extern event ScanToolsPlusLink._IScanningManagerEvents_SessionInitEventHandler SessionInit;
        public virtual extern event ScanToolsPlusLink._IScanningManagerEvents_SheetAcquiredEventHandler SheetAcquired;
        public virtual extern event ScanToolsPlusLink._IScanningManagerEvents_SheetCancelledEventHandler SheetCancelled;
        public virtual extern event ScanToolsPlusLink._IScanningManagerEvents_SheetCompleteEventHandler SheetComplete;
        public virtual extern event ScanToolsPlusLink._IScanningManagerEvents_SheetInitEventHandler SheetInit;
        public virtual extern event ScanToolsPlusLink._IScanningManagerEvents_SheetStackedEventHandler SheetStacked;
        public virtual extern event ScanToolsPlusLink._IScanningManagerEvents_XPrintEventHandler XPrint;
    }
}
