/*
 * Declares the COM contracts through which .NET code drives an unmanaged scanning component.
 * IScanningManager carries the scan, diagnose, configure and error-resolution calls, alongside the
 * standard COM stream interfaces, a sheet interface, an image-information struct and the enums
 * those calls take. The interfaces have no managed implementation: the runtime routes each call to
 * the COM object using the attributes, so GUIDs, DispIds, marshalling and declaration order form
 * the binary contract. Types such as SessionInfo, Scanner and L_PORT_ENUM are referenced here but
 * declared elsewhere in the namespace.
 */
namespace ScanToolsPlusLink
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// TypeLibType 0x10c0 combines the dual, non-extensible and dispatchable flags. Early-bound
    /// calls therefore go through vtable slots in the order members are declared here, while
    /// late-bound callers use the DispId values. Moving a member breaks the first kind of caller,
    /// and renumbering a DispId breaks the second. TypeLibFunc 0x40 marks a method hidden in type
    /// browsers, but it stays callable.
    /// </summary>
    [ComImport, Guid("39A30752-09E7-4FA8-B1CF-B27B6FFEABD7"), TypeLibType((short)0x10c0)]
    public interface IScanningManager
    {
        /// <summary>
        /// ShowConfigDlgOnFailure is a 32-bit int, so callers pass a number such as 0 or 1.
        /// FindAndConfigureScanner instead takes a C# bool, which COM interop marshals as a
        /// VARIANT_BOOL.
        /// </summary>
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc((short)0x40)]
        void AutoConfigureScanner([In] L_PORT_ENUM Port, [In] int ShowConfigDlgOnFailure);
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall)]
        void Scan([In, MarshalAs(UnmanagedType.Interface)] SessionInfo pVal, [In] L_PORT_ENUM Port);
        [DispId(5), TypeLibFunc((short)0x40), MethodImpl(MethodImplOptions.InternalCall)]
        void Diagnose([In] L_DIAGMODE_ENUM Mode, [In] L_PORT_ENUM Port);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(6)]
        void Stop([In] L_WHENTOSTOP_ENUM When);
        [DispId(7), MethodImpl(MethodImplOptions.InternalCall)]
        L_STATE_ENUM Ping();
        [TypeLibFunc((short)0x40), DispId(8), MethodImpl(MethodImplOptions.InternalCall)]
        void ModifyPrintString([In, MarshalAs(UnmanagedType.BStr)] string PrintString);
        [TypeLibFunc((short)0x40), MethodImpl(MethodImplOptions.InternalCall), DispId(9)]
        void ModifyStackerSelection([In] L_STACKDIRECTIVE_ENUM StackerDirective);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(10), TypeLibFunc((short)0x40)]
        void ConfigureScanner([In] L_PORT_ENUM Port, [In, MarshalAs(UnmanagedType.Interface)] HardwareConfig pVal);
        [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc((short)0x40), DispId(11)]
        void Quit();
        [DispId(12), MethodImpl(MethodImplOptions.InternalCall)]
        void SetScanErrorResolution([In] L_SCANERROR_RESOLUTION_ENUM action);
        [DispId(13), TypeLibFunc((short)0x40), MethodImpl(MethodImplOptions.InternalCall)]
        void SetGenErrorResolution([In] int bContinueScanning);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(14)]
        void SetClientWindowHandle([In] int whnd);
        [DispId(15), MethodImpl(MethodImplOptions.InternalCall)]
        void SetKernelErrorMode([In] int newVal);
        [DispId(0x10), TypeLibFunc((short)0x40), MethodImpl(MethodImplOptions.InternalCall)]
        int GetPortsWithScanners([In] int PortsToAvoid);
        [DispId(0x11), MethodImpl(MethodImplOptions.InternalCall)]
        void Pause();
        [DispId(0x12), TypeLibFunc((short)0x40), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        SheetOutput GetSheetOutput();
        [TypeLibFunc((short)0x40), MethodImpl(MethodImplOptions.InternalCall), DispId(0x13)]
        [return: MarshalAs(UnmanagedType.Interface)]
        DocOutput GetDocOutput();
        [TypeLibFunc((short)0x40), DispId(20), MethodImpl(MethodImplOptions.InternalCall)]
        L_EVENTTYPES_ENUM BlockForScannerEvent();
        [DispId(0x15), MethodImpl(MethodImplOptions.InternalCall)]
        int ChainToUserExit([In, MarshalAs(UnmanagedType.BStr)] string ExitFile, [In] bool InvokeExitPointsAfterEvent);
        [TypeLibFunc((short)0x40), DispId(0x17), MethodImpl(MethodImplOptions.InternalCall)]
        void Diagnose2([In] L_DIAGMODE_ENUM Mode, [In] L_PORT_ENUM Port, [In] L_LIGHT_SOURCE_ENUM LightSource);
        [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc((short)0x40), DispId(0x18)]
        void Diagnose3([In] L_DIAGMODE_ENUM Mode, [In] L_PORT_ENUM Port, [In, MarshalAs(UnmanagedType.BStr)] string pAppPathName);
        [DispId(0x19), TypeLibFunc((short)0x40), MethodImpl(MethodImplOptions.InternalCall)]
        bool FindAndConfigureScanner([In] bool ShowConfigDlgOnFailure);
        [DispId(0x1a), MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc((short)0x40)]
        void SetEditCorrectionWindowHandle([In] int whnd);
        [DispId(0x1b), MethodImpl(MethodImplOptions.InternalCall)]
        void FindAndConfigureScannerAsync([In] ScannerSearchHints searchHints, [In] L_SCANNERMODEL_ENUM specificScanner);
        [TypeLibFunc((short)0x40), MethodImpl(MethodImplOptions.InternalCall), DispId(0x1c)]
        void ScanAsync();
        // The licence key the client hands over, and the scanner the manager has configured.
        [DispId(1)]
        string License { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        /// <summary>
        /// ActiveScanner has only a getter, so this property contributes a single accessor slot and
        /// cannot be assigned.
        /// </summary>
        [DispId(2)]
        Scanner ActiveScanner { [return: MarshalAs(UnmanagedType.Interface)] get; }
    }

    /// <summary>
    /// InterfaceType 1 means IUnknown-based: the vtable follows IUnknown's three methods directly
    /// and no DispIds apply. The GUID is the standard one for the COM ISequentialStream.
    /// </summary>
    [ComImport, Guid("0C733A30-2A1C-11CE-ADE5-00AA0044773D"), InterfaceType((short)1)]
    public interface ISequentialStream
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        void RemoteRead(out byte pv, [In] uint cb, out uint pcbRead);
        [MethodImpl(MethodImplOptions.InternalCall)]
        void RemoteWrite([In] ref byte pv, [In] uint cb, out uint pcbWritten);
    }

    [Guid("DFC6245C-1116-485E-B5FD-1570DA93F50D"), TypeLibType((short)0x1040), ComImport]
    public interface ISheet
    {
        /// <summary>
        /// SpecialName with the get_ prefix is the accessor form of a property that takes a
        /// parameter. C# cannot declare a named indexed property, so callers invoke it as a method
        /// and pass Cumulative.
        /// </summary>
        [DispId(5), MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_SQLSimpleSheet([In] bool Cumulative);
    }

    /// <summary>
    /// A ComImport interface does not inherit its base's vtable slots. RemoteRead and RemoteWrite
    /// are therefore declared again first so that they occupy the slots ISequentialStream holds.
    /// Removing or reordering them would shift every later IStream call onto the wrong slot.
    /// </summary>
    [ComImport, Guid("0000000C-0000-0000-C000-000000000046"), InterfaceType((short)1)]
    public interface IStream : ScanToolsPlusLink.ISequentialStream
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        void RemoteRead(out byte pv, [In] uint cb, out uint pcbRead);
        [MethodImpl(MethodImplOptions.InternalCall)]
        void RemoteWrite([In] ref byte pv, [In] uint cb, out uint pcbWritten);
        [MethodImpl(MethodImplOptions.InternalCall)]
        void RemoteSeek([In] _LARGE_INTEGER dlibMove, [In] uint dwOrigin, out _ULARGE_INTEGER plibNewPosition);
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetSize([In] _ULARGE_INTEGER libNewSize);
        [MethodImpl(MethodImplOptions.InternalCall)]
        void RemoteCopyTo([In, MarshalAs(UnmanagedType.Interface)] IStream pstm, [In] _ULARGE_INTEGER cb, out _ULARGE_INTEGER pcbRead, out _ULARGE_INTEGER pcbWritten);
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Commit([In] uint grfCommitFlags);
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Revert();
        [MethodImpl(MethodImplOptions.InternalCall)]
        void LockRegion([In] _ULARGE_INTEGER libOffset, [In] _ULARGE_INTEGER cb, [In] uint dwLockType);
        [MethodImpl(MethodImplOptions.InternalCall)]
        void UnlockRegion([In] _ULARGE_INTEGER libOffset, [In] _ULARGE_INTEGER cb, [In] uint dwLockType);
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Stat(out tagSTATSTG pstatstg, [In] uint grfStatFlag);
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Clone([MarshalAs(UnmanagedType.Interface)] out IStream ppstm);
    }

    /// <summary>
    /// Sequential layout with Pack 4 keeps the declared field order and aligns nothing beyond 4
    /// bytes. AcqBuf sits at offset 0 with three padding bytes, putting Width at 4, Height at 8,
    /// DpiX at 12, DpiY at 16 and Top at 20.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack = 4)]
    public struct ImageInfo
    {
        public byte AcqBuf;
        public int Width;
        public int Height;
        public int DpiX;
        public int DpiY;
        public ScanToolsPlusLink.ClipRegion Top;
        public ScanToolsPlusLink.ClipRegion Bottom;
    }

    /// <summary>
    /// The values are ordinals, not rates: L_BAUDRATE_9600 sends 4. Because L_BAUDRATE_USE_PRESENT
    /// is 0, an unset field of this type selects it.
    /// </summary>
    public enum L_BAUDRATE_ENUM
    {
        L_BAUDRATE_1200 = 1,
        L_BAUDRATE_2400 = 2,
        L_BAUDRATE_4800 = 3,
        L_BAUDRATE_9600 = 4,
        L_BAUDRATE_19200 = 5,
        L_BAUDRATE_38400 = 6,
        L_BAUDRATE_115200 = 7,
        L_BAUDRATE_USE_PRESENT = 0
    }

    /// <summary>
    /// Every value except NONE and USE_PRESENT is a distinct single bit from 1 to 0x4000, so values
    /// can be OR-ed without clashing; APP with DATA gives 3.
    /// </summary>
    public enum L_CONFIRMATIONS_ENUM
    {
        /// <summary>
        /// 0x8000 lies above every other bit, so it can be tested apart from the rest.
        /// </summary>
        L_CONFIRM_USE_PRESENT = 0x8000,
        L_CONFIRM_NONE = 0,
        L_CONFIRM_APP = 1,
        L_CONFIRM_DATA = 2,
        L_CONFIRM_EDIT = 4,
        L_CONFIRM_SCORE = 8,
        L_CONFIRM_CONVERSION = 0x10,
        L_CONFIRM_SCAN_OPT = 0x20,
        L_CONFIRM_EDIT_OPT = 0x40,
        L_CONFIRM_CONVERSION_OPT = 0x80,
        L_CONFIRM_ARCHIVE_OPT = 0x100,
        L_CONFIRM_MERGE_OPT = 0x200,
        L_CONFIRM_REPLACE_FILE = 0x400,
        L_CONFIRM_APP_NEWER = 0x800,
        L_CONFIRM_HUGE_DELETES = 0x1000,
        L_CONFIRM_MAJOR_DELETES = 0x2000,
        L_CONFIRM_MINOR_DELETES = 0x4000
    }

    /// <summary>
    /// No member is 0, so default(L_DATABITS_ENUM) is an unnamed value. L_DATABITS_7 is 1, not 7.
    /// </summary>
    public enum L_DATABITS_ENUM
    {
        L_DATABITS_7 = 1,
        L_DATABITS_8 = 2
    }

    public enum L_DATA_FILE_OPTION_ENUM
    {
        L_DATA_FILE_OPTION_NOFILES = 0,
        L_DATA_FILE_OPTION_REPLACE = 1,
        L_DATA_FILE_OPTION_REPLACE_ATSERNO = 2,
        L_DATA_FILE_OPTION_APPEND = 3
    }

    /// <summary>
    /// Zero is L_DIAGMODE_ON, so an unset mode means ON. Diagnose, Diagnose2 and Diagnose3 all take
    /// this type.
    /// </summary>
    public enum L_DIAGMODE_ENUM
    {
        L_DIAGMODE_ON = 0,
        L_DIAGMODE_DISPREADLVL = 1,
        L_DIAGMODE_DISPBUFFER = 2,
        L_DIAGMODE_NODISPLAY = 3
    }

    public enum L_DISCMARGIN_ENUM
    {
        L_DISCMARGIN_LOW = 1,
        L_DISCMARGIN_MEDIUM = 2,
        L_DISCMARGIN_HIGH = 3,
        /// <summary>
        /// From here the numeric suffix is one below the value, so L_DISCMARGIN_3 is 4 and
        /// L_DISCMARGIN_15 is 16. The run continues to 17 and 18, leaving values 1 to 18 without
        /// gaps.
        /// </summary>
        L_DISCMARGIN_3 = 4,
        L_DISCMARGIN_4 = 5,
        L_DISCMARGIN_5 = 6,
        L_DISCMARGIN_6 = 7,
        L_DISCMARGIN_7 = 8,
        L_DISCMARGIN_8 = 9,
        L_DISCMARGIN_9 = 10,
        L_DISCMARGIN_10 = 11,
        L_DISCMARGIN_11 = 12,
        L_DISCMARGIN_12 = 13,
        L_DISCMARGIN_13 = 14,
        L_DISCMARGIN_14 = 15,
        L_DISCMARGIN_15 = 16,
        L_DISCMARGIN_INAPP = 17,
        L_DISCMARGIN_SELFSCORE = 0x12
    }

    /// <summary>
    /// This is a three-way choice rather than a bool, so 0 (leave as is) is distinct from 2
    /// (disable).
    /// </summary>
    public enum L_ENABLE_OPTION_ENUM
    {
        L_OPTION_USE_PRESENT = 0,
        L_OPTION_ENABLE = 1,
        L_OPTION_DISABLE = 2
    }

    /// <summary>
    /// Most codes come in pairs where the _OMR value is the plain value plus 1000: L_ASCEND 0x188
    /// (392) pairs with 0x570 (1392). Members are not listed in numeric order, and casting an
    /// unlisted int yields a value whose ToString is just the number.
    /// </summary>
    public enum L_ERRCAT_ENUM
    {
        L_ERRCAT_UNKNOWN = 0,
        L_ASCEND = 0x188,
        L_ASCEND_OMR = 0x570,
        L_ASFULL = 0x1ab,
        L_ASFULL_OMR = 0x593,
        L_BIASBAR_NOTFND_OMR = 0x57b,
        L_BIASBARNOTDEF_OMR = 0x57a,
        L_BOTDRIFT = 0x17b,
        /// <summary>
        /// 360 is 0x168, the lowest non-zero value in this enum.
        /// </summary>
        L_COMERR = 360,
        L_COMERR_OMR = 0x550,
        L_COMPRESS = 0x16a,
        L_COMPRESS_OMR = 0x552,
        L_DLOSTB = 0x173,
        L_DLOSTB_OMR = 0x55b,
        L_DLOSTF = 0x172,
        L_DLOSTF_OMR = 0x55a,
        L_DOCSEQ = 0x18a,
        L_DOCSEQ_OMR = 0x572,
        L_DRIVERDESKEW = 0x181,
        L_DRIVERDESKEW_OMR = 0x56a,
        /// <summary>
        /// The names here differ by more than the suffix (EXIT_NOW versus EXITNOW). L_MULTIFEED and
        /// L_PICDIMINVALID show the same thing, so appending "_OMR" to a name does not reliably
        /// find its partner.
        /// </summary>
        L_EXIT_NOW = 0x17f,
        L_EXITNOW_OMR = 0x568,
        L_FLOUTPUT = 0x1bd,
        L_FLPOSTHEAD = 0x1bc,
        L_FLPREHEAD = 0x1bb,
        L_FLPREPRINT = 0x1b6,
        L_FLSELECT = 440,
        L_FROUTPUT = 450,
        L_FRPOSTHEAD = 0x1bf,
        L_FRPREHEAD = 0x1be,
        L_FRPREPRINT = 0x1c0,
        L_FRSELECT = 0x1c1,
        L_GUIDE_FAIL = 0x17e,
        L_HOPEMPTY = 0x1a8,
        L_HOPEMPTY_OMR = 0x590,
        L_INDRIVE = 0x1ac,
        L_INDRIVE_OMR = 0x594,
        L_JAM = 0x16b,
        L_JAM_OMR = 0x553,
        /// <summary>
        /// The jam codes break the plus-1000 rule. L_JAMALT 0x1b7 (439) pairs with 0x25c (604), and
        /// the _OMR jam variants fill the run 600 to 607.
        /// </summary>
        L_JAMALT = 0x1b7,
        L_JAMALT_OMR = 0x25c,
        L_JAMGENERIC = 0x1ba,
        L_JAMGENERIC_OMR = 0x25f,
        L_JAMPICK = 0x1b3,
        L_JAMPICK_OMR = 600,
        L_JAMPRIM_OMR = 0x25d,
        L_JAMPRINT_OMR = 0x25b,
        L_JAMSKEW = 0x1b5,
        L_JAMSKEW_OMR = 0x25a,
        L_JAMSTALL = 0x1b9,
        L_JAMSTALL_OMR = 0x25e,
        L_JAMTHICK = 0x1b4,
        L_JAMTHICK_OMR = 0x259,
        L_KEYSEQ = 0x18f,
        L_KEYSEQ_OMR = 0x577,
        L_KITMCNT = 400,
        L_KITMCNT_OMR = 0x578,
        L_LEAD_FAIL = 380,
        L_LITHO = 0x18b,
        L_LITHO_OMR = 0x573,
        L_MCDOERROR = 0x183,
        L_MCDOERROR_OMR = 0x56c,
        L_MSFULL = 0x1aa,
        L_MSFULL_OMR = 0x592,
        L_MULTIFEED = 0x180,
        L_MULTIFEED_TWAIN_OMR = 0x569,
        L_NOSHEET = 0x175,
        L_NOSHEET_OMR = 0x55d,
        L_NOTRDY = 0x1ae,
        L_NOTRDY_OMR = 0x596,
        L_OFULL = 0x1a9,
        L_OFULL_OMR = 0x591,
        L_OUTDRIVE = 0x1ad,
        L_OUTDRIVE_OMR = 0x595,
        L_OVERFLOW = 0x169,
        L_OVERFLOW_OMR = 0x551,
        L_PAGEMARG = 0x179,
        /// <summary>
        /// These two pause codes, 1525 and 1524, have no plain partner.
        /// </summary>
        L_PAUSE_EDIT_FAILURES = 0x5f5,
        L_PAUSE_SCANNING = 0x5f4,
        L_PICDIMINVALID = 0x182,
        L_PICDIMSINVALID_OMR = 0x56b,
        L_PICKFAIL = 0x16c,
        L_PICKFAIL_OMR = 0x554,
        L_RDBACK = 0x171,
        L_RDBACK_OMR = 0x559,
        L_RDFRONT = 0x170,
        L_RDFRONT_OMR = 0x558,
        L_SECURFAIL = 0x178,
        L_SECURFAIL_OMR = 0x560,
        L_SEQUEN = 0x189,
        L_SEQUEN_OMR = 0x571,
        L_SKEW = 0x174,
        L_SKEW_OMR = 0x55c,
        L_SKEWMARKERR = 0x192,
        L_SKEWMARKERR_OMR = 0x57c,
        L_SKUNK = 0x18e,
        L_SKUNK_OMR = 0x576,
        L_TMARKF = 0x18c,
        L_TMARKF_OMR = 0x574,
        L_TMARKR = 0x18d,
        L_TMARKR_OMR = 0x575,
        L_THICK = 0x16e,
        L_THICK_OMR = 0x556,
        L_THIN = 0x16d,
        L_THIN_OMR = 0x555,
        L_THRANGE = 0x176,
        L_THRANGE_OMR = 0x55e,
        L_TIMOUT = 0x16f,
        L_TIMOUT_OMR = 0x557,
        L_TOPDRIFT = 0x17a,
        L_TRAIL_FAIL = 0x17d,
        /// <summary>
        /// The L_UN group, like L_FL, L_FR, L_BOTDRIFT and L_TOPDRIFT, has no _OMR counterpart.
        /// </summary>
        L_UNOUTPUT = 0x1c7,
        L_UNPICK = 0x1c8,
        L_UNPOSTHEAD = 0x1c4,
        L_UNPREHEAD = 0x1c3,
        L_UNPREPRINT = 0x1c5,
        L_UNSELECT = 0x1c6,
        L_UNTHICK = 0x1c9,
        L_USERSTOP = 0x191,
        L_USERSTOP_OMR = 0x579,
        L_ANONYMOUS = 0x177,
        L_ANONYMOUS_OMR = 0x55f
    }
}
