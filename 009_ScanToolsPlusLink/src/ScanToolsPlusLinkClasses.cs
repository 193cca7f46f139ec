/*
 * Declares the managed view of a COM scanning server: enums whose numbers cross the COM boundary,
 * coclass wrappers whose extern members the runtime forwards to the server by dispatch id, and a
 * dispatch event interface with one matching delegate per event. No type here holds state or
 * contains logic. Every value goes through the server, so each enum number and each DispId must
 * stay as it is. ScanningManagerClass is the central object. Its methods take the port, session,
 * configuration and directive types declared here, and its events deliver sheet, document, error
 * and diagnostic objects through the delegates at the end.
 */
namespace ScanToolsPlusLink
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    /// <summary>
    /// Each member is its own bit (1, 2, 4 up to 0x40), so options can be OR-ed into one value
    /// without overlap. For example, serial number with a four-digit scan date gives 1 | 0x10 =
    /// 0x11.
    /// </summary>
    public enum L_PRINT_OPTION_ENUM
    {
        L_PRINT_OPTION_SERIAL_NUMBER = 1,
        L_PRINT_OPTION_BATCH_NUMBER = 2,
        L_PRINT_OPTION_RUN_NUMBER = 4,
        /// <summary>
        /// These two date members drop the underscore between PRINT and OPTION that the other
        /// members use. Code must spell them exactly as declared.
        /// </summary>
        L_PRINTOPTION_SCAN_DATE_2DIGYR = 8,
        L_PRINTOPTION_SCAN_DATE_4DIGYR = 0x10,
        L_PRINT_OPTION_EDIT_OFFSET = 0x20,
        L_PRINT_OPTION_INAPP = 0x40
    }

    /// <summary>
    /// Has no explicit values, so RESUME is 0, RESCAN is 1 and STOP is 2.
    /// ScanningManagerClass.SetScanErrorResolution takes one of these.
    /// </summary>
    public enum L_SCANERROR_RESOLUTION_ENUM
    {
        L_SCANERROR_RESOLUTION_RESUME,
        L_SCANERROR_RESOLUTION_RESCAN,
        L_SCANERROR_RESOLUTION_STOP
    }

    /// <summary>
    /// The numbers are not contiguous. Nothing is named 2 or 6, so casting those ints gives an
    /// unnamed value, and OPSCAN5_6 and OPSCAN7_8 each stand for two models under one number.
    /// </summary>
    public enum L_SCANNERMODEL_ENUM
    {
        L_SCANNERMODEL_OPSCAN2 = 1,
        L_SCANNERMODEL_OPSCAN3 = 3,
        L_SCANNERMODEL_OPSCAN4 = 4,
        L_SCANNERMODEL_OPSCAN5_6 = 5,
        L_SCANNERMODEL_OPSCAN7_8 = 7,
        L_SCANNERMODEL_OPSCAN10 = 8,
        L_SCANNERMODEL_OPSCAN21 = 9,
        L_SCANNERMODEL_OPSCAN9010M_9020M = 10,
        L_SCANNERMODEL_5000I = 11,
        L_SCANNERMODEL_EZDATA = 12,
        L_SCANNERMODEL_OPSCAN_INSIGHT_2 = 13,
        L_SCANNERMODEL_OPSCAN_INSIGHT_4 = 14
    }

    /// <summary>
    /// Each state is a separate bit (1, 2, 4), so a combined value such as 5 holds both CONFIGURED
    /// and AUTOCONFIGURED.
    /// </summary>
    public enum L_SCANNER_STATE_ENUM
    {
        L_SCANNER_STATE_CONFIGURED = 1,
        L_SCANNER_STATE_NORESPONSE = 2,
        L_SCANNER_STATE_AUTOCONFIGURED = 4
    }

    /// <summary>
    /// Uses the same numbers as L_STACKER_ENUM and Stacker (alternate 1, output 2, select 3), so a
    /// cast between these three enums keeps its meaning. ModifyStackerSelection takes this type.
    /// </summary>
    public enum L_STACKDIRECTIVE_ENUM
    {
        L_STACKDIRECTIVE_ALTERNATE = 1,
        L_STACKDIRECTIVE_OUTPUT = 2,
        L_STACKDIRECTIVE_SELECT = 3
    }

    public enum L_STACKER_ENUM
    {
        L_STACKER_ALTERNATE = 1,
        L_STACKER_OUTPUT = 2,
        L_STACKER_SELECT = 3
    }

    /// <summary>
    /// Implicitly numbered 0 to 13, and ScanningManagerClass.Ping returns one of these values.
    /// L_MAX_STATES is 13, which equals the count of states before it, so it can size a per-state
    /// array. It is not a state itself.
    /// </summary>
    public enum L_STATE_ENUM
    {
        L_STATE_IDLE,
        L_STATE_SCANNING,
        L_STATE_DIAGNOSING,
        L_STATE_EVENTHANDLER_SHEETATPRINTHEAD,
        L_STATE_EVENTHANDLER_DOCCOMPLETE,
        L_STATE_EVENTHANDLER_SESSIONCOMPLETE,
        L_STATE_EVENTHANDLER_GENERRORS,
        L_STATE_EVENTHANDLER_SCANERRORS,
        L_STATE_WAITING_FORSCANERRORRESOL,
        L_STATE_EVENTHANDLER_OMRBUFFER,
        L_STATE_SHUTTINGDOWN,
        L_STATE_WAITING_FOR_RESUME_SHEETATPRINTHEAD,
        L_STATE_WAITING_FOR_RESUME_DOCCOMPLETE,
        L_MAX_STATES
    }

    public enum L_STOPBITS_ENUM
    {
        L_STOPBITS_1 = 1,
        L_STOPBITS_2 = 2
    }

    /// <summary>
    /// Bit values (1, 2, 4), so several stop conditions can be combined, for example LITHO |
    /// THICKNESS = 5.
    /// </summary>
    public enum L_STOP_ON_ENUM
    {
        L_STOP_ON_LITHO = 1,
        L_STOP_ON_SYSTEM = 2,
        L_STOP_ON_THICKNESS = 4
    }

    /// <summary>
    /// Passed to ScanningManagerClass.Stop to choose whether scanning halts at the end of the
    /// current sheet (1) or the current document (2).
    /// </summary>
    public enum L_WHENTOSTOP_ENUM
    {
        L_WHENTOSTOP_EOFSHEET = 1,
        L_WHENTOSTOP_EOFDOC = 2
    }

    /// <summary>
    /// ClassInterface 0 is ClassInterfaceType.None, so no extra class interface is generated and
    /// callers reach the object through IScanEventArgs and ScanEventArgs.
    /// </summary>
    [ComImport, Guid("EF8A57FE-93EE-47E6-8A28-4CABAA8B3B77"), TypeLibType((short) 0x400), ClassInterface((short) 0)]
    public class ScanEventArgsClass : IScanEventArgs, ScanEventArgs
    {
        /// <summary>
        /// InternalCall with extern means there is no managed body. The runtime sends the call to
        /// the COM object under DispId 14, and the field name is marshalled as a BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(14)]
        public virtual extern bool IsFieldResolved([In, MarshalAs(UnmanagedType.BStr)] string FieldName);
    }

    /// <summary>
    /// Implicitly numbered, so ReadyButton is 0 and IgnoreOrRestartButton is 1.
    /// </summary>
    public enum ScannerButton
    {
        ReadyButton,
        IgnoreOrRestartButton
    }

    [ComImport, Guid("A81AC772-183C-4E45-88AE-BD1C2281B43F"), ClassInterface((short) 0), TypeLibType((short) 0x400)]
    public class ScannerClass : IScanner, Scanner
    {
        /// <summary>
        /// The returned interface is a HardwareConfig of the same kind that
        /// ScanningManagerClass.ConfigureScanner accepts.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(10)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern HardwareConfig GetScannerConfig();
    }

    /// <summary>
    /// ComSourceInterfaces names the event interface as a nul-separated list ending in a double
    /// nul. Because of that, the class's _IScanningManagerEvents_Event events are wired to the
    /// server's connection point for _IScanningManagerEvents.
    /// </summary>
    [Guid("EDA9B880-2DC5-4DA9-9B79-2CCDCFB4E081"), ComSourceInterfaces("ScanToolsPlusLink._IScanningManagerEvents\0\0"), ClassInterface((short) 0), TypeLibType((short) 0x402), ComImport]
    public class ScanningManagerClass : IScanningManager, ScanningManager, _IScanningManagerEvents_Event
    {
        /// <summary>
        /// ShowConfigDlgOnFailure is a 32-bit int that serves as a flag and not a bool. Nonzero and
        /// zero are what the server receives.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
        public virtual extern void AutoConfigureScanner([In] L_PORT_ENUM Port, [In] int ShowConfigDlgOnFailure);
        /// <summary>
        /// Takes the session description together with the port the scanner sits on. L_PORT_ENUM is
        /// the same port type that the configure and diagnose methods use.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(4)]
        public virtual extern void Scan([In, MarshalAs(UnmanagedType.Interface)] SessionInfo pVal, [In] L_PORT_ENUM Port);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(5)]
        public virtual extern void Diagnose([In] L_DIAGMODE_ENUM Mode, [In] L_PORT_ENUM Port);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(6)]
        public virtual extern void Stop([In] L_WHENTOSTOP_ENUM When);
        /// <summary>
        /// Returns the server's current L_STATE_ENUM, which lets a caller check for IDLE, SCANNING
        /// or one of the WAITING states without an event.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(7)]
        public virtual extern L_STATE_ENUM Ping();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(8)]
        public virtual extern void ModifyPrintString([In, MarshalAs(UnmanagedType.BStr)] string PrintString);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(9)]
        public virtual extern void ModifyStackerSelection([In] L_STACKDIRECTIVE_ENUM StackerDirective);
        /// <summary>
        /// Applies an explicit HardwareConfig to a port, in place of AutoConfigureScanner's
        /// detection. A config read back from ScannerClass.GetScannerConfig has the matching type.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(10)]
        public virtual extern void ConfigureScanner([In] L_PORT_ENUM Port, [In, MarshalAs(UnmanagedType.Interface)] HardwareConfig pVal);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(11)]
        public virtual extern void Quit();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(12)]
        public virtual extern void SetScanErrorResolution([In] L_SCANERROR_RESOLUTION_ENUM action);
        /// <summary>
        /// bContinueScanning is an int flag like ShowConfigDlgOnFailure, so zero and nonzero are
        /// the two choices passed across.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(13)]
        public virtual extern void SetGenErrorResolution([In] int bContinueScanning);
        /// <summary>
        /// The handle is declared as a 32-bit int, so a window handle must be narrowed to int
        /// before it is passed here.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(14)]
        public virtual extern void SetClientWindowHandle([In] int whnd);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(15)]
        public virtual extern void SetKernelErrorMode([In] int newVal);
        /// <summary>
        /// Both the argument and the result are plain ints, and their meaning is defined by the
        /// server.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x10)]
        public virtual extern int GetPortsWithScanners([In] int PortsToAvoid);
        /// <summary>
        /// TypeLibFunc 0x40 is FHidden, so this method and the two after it are hidden in the type
        /// library but can still be called normally from C#.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x12), TypeLibFunc((short) 0x40)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern SheetOutput GetSheetOutput();
        [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0x13)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern DocOutput GetDocOutput();
        [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(20)]
        public virtual extern L_EVENTTYPES_ENUM BlockForScannerEvent();
        /// <summary>
        /// DispId 0x11 falls between SetKernelErrorMode (0x10) and GetSheetOutput (0x12). Dispatch
        /// goes by id, not by where the method is declared.
        /// </summary>
        [DispId(0x11), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Pause();
    }
    [ComImport, Guid("1BFF0747-33BB-4FCE-A289-7D48C6D06DE6"), ClassInterface((short) 0)]
    public class SheetClass : ISheet, Sheet
    {
        /// <summary>
        /// A property getter that takes a parameter, written as a get_ method because C# cannot
        /// declare indexed named properties. The string comes back as a BSTR.
        /// </summary>
        [DispId(5), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_SQLSimpleSheet([In] bool Cumulative);
    }

    public enum SideOfSheet
    {
        sosTop,
        sosBottom
    }

    public enum Stacker
    {
        stOutput = 2,
        stSelect = 3,
        stAlternate = 1
    }

    /// <summary>
    /// Two 32-bit halves of a 64-bit Win32 FILETIME count, the low half first. The full value is
    /// ((ulong)dwHighDateTime &lt;&lt; 32) | dwLowDateTime, so high = 1 and low = 0 give
    /// 4294967296.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack=4)]
    public struct _FILETIME
    {
        public uint dwLowDateTime;
        public uint dwHighDateTime;
    }

    public enum UnitOfMeasure
    {
        uomEnglish,
        uomMetric
    }

    /// <summary>
    /// InterfaceType 2 is InterfaceIsIDispatch, so the server raises each event through
    /// IDispatch.Invoke using the DispIds below. TypeLibType 0x1000 marks it dispatchable.
    /// </summary>
    [Guid("390EA14C-5730-438B-AAB6-080CD8036693"), TypeLibType((short) 0x1000), InterfaceType((short) 2), ComImport]
    public interface _IScanningManagerEvents
    {
        /// <summary>
        /// PreserveSig keeps the signature as declared, so a failing HRESULT is not turned into an
        /// exception on this path.
        /// </summary>
        [DispId(1), TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnDocComplete([In, MarshalAs(UnmanagedType.Interface)] DocOutput docO);
        [TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(2)]
        void OnSheetAtPrintHead([In, MarshalAs(UnmanagedType.Interface)] SheetOutput sheetO);
        /// <summary>
        /// Unlike the other On* events, this one carries no argument and has no PreserveSig.
        /// </summary>
        [TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
        void OnSessionComplete();
        [DispId(4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40)]
        void OnScanError([In, MarshalAs(UnmanagedType.Interface)] scanErrors scanErrors);
        [TypeLibFunc((short) 0x40), DispId(5), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnGeneralError([In, MarshalAs(UnmanagedType.Interface)] GeneralError genError);
        [TypeLibFunc((short) 0x40), DispId(6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnDiagDataAvailable([In, MarshalAs(UnmanagedType.Interface)] omrBuffer diagData);
        /// <summary>
        /// The button arrives as a raw int. ScannerButton defines 0 and 1 if a caller wants to
        /// compare it against named values.
        /// </summary>
        [DispId(7), TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnScannerButtonPressed([In] int ButtonPressed);
        /// <summary>
        /// From here on, every event receives a single ScanEventArgs. The matching
        /// ScanEventArgsClass can report whether a named field was resolved. DispId 9 is not used
        /// in this interface.
        /// </summary>
        [DispId(8), MethodImpl(MethodImplOptions.InternalCall)]
        void SessionInit([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);
        [DispId(10), MethodImpl(MethodImplOptions.InternalCall)]
        void FormIdentified([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);
        [DispId(11), MethodImpl(MethodImplOptions.InternalCall)]
        void Resolved([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);
        [DispId(12), MethodImpl(MethodImplOptions.InternalCall)]
        void PreScore([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(13)]
        void XPrint([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);
        [DispId(14), MethodImpl(MethodImplOptions.InternalCall)]
        void Clip([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(15)]
        void DocStacked([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);
        [DispId(0x10), MethodImpl(MethodImplOptions.InternalCall)]
        void DocComplete([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x11)]
        void DocRejected([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);
        [DispId(0x12), MethodImpl(MethodImplOptions.InternalCall)]
        void DiagDataAvailable([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x13)]
        void ServerMessageBox([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(20)]
        void ScanError([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);
        [DispId(0x15), MethodImpl(MethodImplOptions.InternalCall)]
        void ScannerButtonPressed([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x16)]
        void SessionComplete([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);
    }

    /// <summary>
    /// This delegate and the ones after it are ComVisible(false), so they are not exposed to COM.
    /// Each mirrors the parameters of the same-named _IScanningManagerEvents method, and a handler
    /// must match that signature exactly.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_ClipEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_DiagDataAvailableEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_DocCompleteEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_DocRejectedEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_DocStackedEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_FormIdentifiedEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

    /// <summary>
    /// The On*-prefixed delegates carry the specific output or error objects, while the plain-named
    /// ones carry ScanEventArgs.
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
    /// Takes no parameters, matching OnSessionComplete, whereas the SessionComplete delegate below
    /// receives a ScanEventArgs.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_OnSessionCompleteEventHandler();

    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_OnSheetAtPrintHeadEventHandler([In, MarshalAs(UnmanagedType.Interface)] SheetOutput sheetO);

    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_PreScoreEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_ResolvedEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_ScanErrorEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_ScannerButtonPressedEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_ServerMessageBoxEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_SessionCompleteEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_SessionInitEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);

    /// <summary>
    /// Matches the XPrint event at DispId 13, the last of the ScanEventArgs delegates declared
    /// here.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IScanningManagerEvents_XPrintEventHandler([In, MarshalAs(UnmanagedType.Interface)] ScanEventArgs ScanEventArgs);
}
