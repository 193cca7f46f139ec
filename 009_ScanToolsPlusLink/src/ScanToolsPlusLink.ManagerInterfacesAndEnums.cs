/*
 * Declares the managed COM interop surface for a scanning manager: a dual interface whose methods
 * the runtime binds to an unmanaged object by declaration order and DispId, the enums that cross
 * those calls as 32-bit integers, and imported declarations of the standard COM stream interfaces.
 * Callers obtain an existing COM object, cast it to IScanningManager, and pass enum members such
 * as L_PORT_ENUM or L_DIAGMODE_ENUM values as arguments. The interfaces carry no implementation,
 * so the order of members, their DispIds and marshaling attributes are the contract. Several enums
 * reserve 0 for "use present/current" or "unknown", and a few use single-bit values that can be
 * OR-ed into masks.
 */
namespace ScanToolsPlusLink {


	/// <summary>
	/// ComImport means the runtime never creates this type itself; an instance must come from a COM
	/// object cast to it. With no InterfaceType attribute the interface defaults to dual, so
	/// early-bound calls go through vtable slots in declaration order while late-bound callers use
	/// the DispIds. FNonExtensible and the other TypeLibType flags are metadata only.
	/// </summary>
	[System.Runtime.InteropServices.ComImport]
	[System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
	[System.Runtime.InteropServices.GuidAttribute("B1E8920F-CB6C-44E4-AC0F-6DBD9E152819")]
	public interface IScanningManager {
		
		/// <summary>
		/// ShowConfigDlgOnFailure is a plain int rather than bool, so whatever integer the caller
		/// passes crosses unchanged; Port may be L_PORT_USE_CURRENT, which is 0.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(3)]
		void AutoConfigureScanner(
						[System.Runtime.InteropServices.In()] L_PORT_ENUM Port, 
						[System.Runtime.InteropServices.In()] int ShowConfigDlgOnFailure);
		
		/// <summary>
		/// pVal is marshaled as an interface pointer, so the SessionInfo passed must be a COM
		/// interface reference the marshaler can hand across.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(4)]
		void Scan(
						[System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] SessionInfo pVal, 
						[System.Runtime.InteropServices.In()] L_PORT_ENUM Port);
		
		[System.Runtime.InteropServices.DispIdAttribute(5)]
		void Diagnose(
						[System.Runtime.InteropServices.In()] L_DIAGMODE_ENUM Mode, 
						[System.Runtime.InteropServices.In()] L_PORT_ENUM Port);
		
		[System.Runtime.InteropServices.DispIdAttribute(6)]
		void Stop([System.Runtime.InteropServices.In()] L_WHENTOSTOP_ENUM When);
		
		/// <summary>
		/// Ping takes no arguments and returns its state as an enum value, so the caller reads
		/// status by comparing the returned integer to L_STATE_ENUM members.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(7)]
		L_STATE_ENUM Ping();
		
		/// <summary>
		/// Because PrintString is an [In] BStr, the marshaler allocates a BSTR copy for the call
		/// and frees it afterwards; the callee cannot change the caller's string.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(8)]
		void ModifyPrintString([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string PrintString);
		
		[System.Runtime.InteropServices.DispIdAttribute(9)]
		void ModifyStackerSelection([System.Runtime.InteropServices.In()] L_STACKDIRECTIVE_ENUM StackerDirective);
		
		[System.Runtime.InteropServices.DispIdAttribute(10)]
		void ConfigureScanner(
						[System.Runtime.InteropServices.In()] L_PORT_ENUM Port, 
						[System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] HardwareConfig pVal);
		
		[System.Runtime.InteropServices.DispIdAttribute(11)]
		void Quit();
		
		[System.Runtime.InteropServices.DispIdAttribute(12)]
		void SetScanErrorResolution([System.Runtime.InteropServices.In()] L_SCANERROR_RESOLUTION_ENUM action);
		
		/// <summary>
		/// bContinueScanning is passed as a raw int, not bool, so the caller supplies the numeric
		/// value directly.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(13)]
		void SetGenErrorResolution([System.Runtime.InteropServices.In()] int bContinueScanning);
		
		[System.Runtime.InteropServices.DispIdAttribute(14)]
		void SetClientWindowHandle([System.Runtime.InteropServices.In()] int whnd);
		
		[System.Runtime.InteropServices.DispIdAttribute(15)]
		void SetKernelErrorMode([System.Runtime.InteropServices.In()] int newVal);
		
		/// <summary>
		/// PortsToAvoid and the result are plain ints; since L_PORT_ENUM members are distinct bits,
		/// a mask such as L_PORT_COM1 | L_PORT_COM3 = 5 can be held in one.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(16)]
		int GetPortsWithScanners([System.Runtime.InteropServices.In()] int PortsToAvoid);
		
		/// <summary>
		/// FHidden only hides the method from type-library browsers; it stays callable early- or
		/// late-bound like the others.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
		[System.Runtime.InteropServices.DispIdAttribute(18)]
		[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
		SheetOutput GetSheetOutput();
		
		[System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
		[System.Runtime.InteropServices.DispIdAttribute(19)]
		[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
		DocOutput GetDocOutput();
		
		/// <summary>
		/// The returned L_EVENTTYPES_ENUM uses 0 for L_EVENTTYPE_SHEETATPRINTHEAD, so a zero result
		/// always reads as that event, never as "unknown".
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(20)]
		[System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
		L_EVENTTYPES_ENUM BlockForScannerEvent();
		
		/// <summary>
		/// Pause is declared last, so it owns the last vtable slot even though its DispId 17 falls
		/// between 16 and 18. Moving it between GetPortsWithScanners and GetSheetOutput would shift
		/// the slots of the hidden methods and break early-bound calls, because DispIds do not set
		/// vtable order.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(17)]
		void Pause();
	}

	/// <summary>
	/// Members are ordinal codes, not rates: casting L_BAUDRATE_9600 to int gives 4, not 9600.
	/// L_BAUDRATE_USE_PRESENT is 0, which is also the default value of an uninitialized field.
	/// </summary>
	public enum L_BAUDRATE_ENUM {
	
		L_BAUDRATE_1200 = 1,
	
		L_BAUDRATE_2400 = 2,
	
		L_BAUDRATE_4800 = 3,
	
		L_BAUDRATE_9600 = 4,
	
		L_BAUDRATE_19200 = 5,
	
		L_BAUDRATE_38400 = 6,
	
		L_BAUDRATE_115200 = 7,
	
		L_BAUDRATE_USE_PRESENT = 0,
	}

	/// <summary>
	/// Every member is a distinct power of two, so options combine with OR, e.g. L_CONFIRM_APP |
	/// L_CONFIRM_DATA = 3. Unlike most enums here, L_CONFIRM_USE_PRESENT is a bit (32768) rather
	/// than 0. Without a [Flags] attribute, ToString on a combined value prints the number, such as
	/// "3".
	/// </summary>
	public enum L_CONFIRMATIONS_ENUM {
	
		L_CONFIRM_APP = 1,
	
		L_CONFIRM_DATA = 2,
	
		L_CONFIRM_EDIT = 4,
	
		L_CONFIRM_SCORE = 8,
	
		L_CONFIRM_CONVERSION = 16,
	
		L_CONFIRM_SCAN_OPT = 32,
	
		L_CONFIRM_EDIT_OPT = 64,
	
		L_CONFIRM_CONVERSION_OPT = 128,
	
		L_CONFIRM_ARCHIVE_OPT = 256,
	
		L_CONFIRM_MERGE_OPT = 512,
	
		L_CONFIRM_REPLACE_FILE = 1024,
	
		L_CONFIRM_APP_NEWER = 2048,
	
		L_CONFIRM_HUGE_DELETES = 4096,
	
		L_CONFIRM_MAJOR_DELETES = 8192,
	
		L_CONFIRM_MINOR_DELETES = 16384,
	
		L_CONFIRM_USE_PRESENT = 32768,
	}

	/// <summary>
	/// L_DATABITS_ENUM has no zero member, nor do L_DATA_FILE_OPTION_ENUM, L_DIAGMODE_ENUM and
	/// L_PARITY_ENUM, so default(T) is 0 and names no member.
	/// </summary>
	public enum L_DATABITS_ENUM {
	
		L_DATABITS_7 = 1,
	
		L_DATABITS_8 = 2,
	}

	public enum L_DATA_FILE_OPTION_ENUM {
	
		L_DATA_FILE_OPTION_REPLACE = 1,
	
		L_DATA_FILE_OPTION_REPLACE_ATSERNO = 2,
	
		L_DATA_FILE_OPTION_APPEND = 3,
	}

	public enum L_DIAGMODE_ENUM {
	
		L_DIAGMODE_DISPREADLVL = 1,
	
		L_DIAGMODE_DISPBUFFER = 2,
	
		L_DIAGMODE_NODISPLAY = 3,
	}

	/// <summary>
	/// Numbered members are offset by one from their values: L_DISCMARGIN_3 is 4 and
	/// L_DISCMARGIN_15 is 16. L_DISCMARGIN_INAPP (17) and L_DISCMARGIN_SELFSCORE (18) follow after
	/// that range.
	/// </summary>
	public enum L_DISCMARGIN_ENUM {
	
		L_DISCMARGIN_LOW = 1,
	
		L_DISCMARGIN_MEDIUM = 2,
	
		L_DISCMARGIN_HIGH = 3,
	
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
	
		L_DISCMARGIN_SELFSCORE = 18,
	}

	/// <summary>
	/// 0 is L_OPTION_USE_PRESENT, so an unset value maps to that member rather than to enable or
	/// disable.
	/// </summary>
	public enum L_ENABLE_OPTION_ENUM {
	
		L_OPTION_ENABLE = 1,
	
		L_OPTION_DISABLE = 2,
	
		L_OPTION_USE_PRESENT = 0,
	}

	/// <summary>
	/// Values are chained from L_COMERR = 360, so changing one base expression shifts every member
	/// that counts from it. L_ERRCAT_UNKNOWN is 0, outside all chains.
	/// </summary>
	public enum L_ERRCAT_ENUM {
	
		L_ERRCAT_UNKNOWN = 0,
	
		L_COMERR = 360,
	
		/// <summary>
		/// The +1 chain runs without gaps from 361 for L_OVERFLOW to 382 for L_GUIDE_FAIL.
		/// </summary>
		L_OVERFLOW = L_COMERR + 1,
	
		L_COMPRESS = L_OVERFLOW + 1,
	
		L_JAM = L_COMPRESS + 1,
	
		L_PICKFAIL = L_JAM + 1,
	
		L_THIN = L_PICKFAIL + 1,
	
		L_THICK = L_THIN + 1,
	
		L_TIMOUT = L_THICK + 1,
	
		L_RDFRONT = L_TIMOUT + 1,
	
		L_RDBACK = L_RDFRONT + 1,
	
		L_DLOSTF = L_RDBACK + 1,
	
		L_DLOSTB = L_DLOSTF + 1,
	
		L_SKEW = L_DLOSTB + 1,
	
		L_NOSHEET = L_SKEW + 1,
	
		L_THRANGE = L_NOSHEET + 1,
	
		L_ANONYMOUS = L_THRANGE + 1,
	
		L_SECURFAIL = L_ANONYMOUS + 1,
	
		L_PAGEMARG = L_SECURFAIL + 1,
	
		L_TOPDRIFT = L_PAGEMARG + 1,
	
		L_BOTDRIFT = L_TOPDRIFT + 1,
	
		L_LEAD_FAIL = L_BOTDRIFT + 1,
	
		L_TRAIL_FAIL = L_LEAD_FAIL + 1,
	
		L_GUIDE_FAIL = L_TRAIL_FAIL + 1,
	
		/// <summary>
		/// L_ASCEND = 360 + 32 = 392; this block runs to L_USERSTOP = 401.
		/// </summary>
		L_ASCEND = L_COMERR + 32,
	
		L_SEQUEN = L_ASCEND + 1,
	
		L_DOCSEQ = L_SEQUEN + 1,
	
		L_LITHO = L_DOCSEQ + 1,
	
		L_TMARKF = L_LITHO + 1,
	
		L_TMARKR = L_TMARKF + 1,
	
		L_SKUNK = L_TMARKR + 1,
	
		L_KEYSEQ = L_SKUNK + 1,
	
		L_KITMCNT = L_KEYSEQ + 1,
	
		L_USERSTOP = L_KITMCNT + 1,
	
		/// <summary>
		/// L_HOPEMPTY = 360 + 64 = 424; this block ends at L_NOTRDY = 430.
		/// </summary>
		L_HOPEMPTY = L_COMERR + 64,
	
		L_OFULL = L_HOPEMPTY + 1,
	
		L_MSFULL = L_OFULL + 1,
	
		L_ASFULL = L_MSFULL + 1,
	
		L_INDRIVE = L_ASFULL + 1,
	
		L_OUTDRIVE = L_INDRIVE + 1,
	
		L_NOTRDY = L_OUTDRIVE + 1,
	
		/// <summary>
		/// L_JAMPICK = 360 + 75 = 435; the chain ends at L_UNTHICK = 457.
		/// </summary>
		L_JAMPICK = L_COMERR + 75,
	
		L_JAMTHICK = L_JAMPICK + 1,
	
		L_JAMSKEW = L_JAMTHICK + 1,
	
		L_FLPREPRINT = L_JAMSKEW + 1,
	
		L_JAMALT = L_FLPREPRINT + 1,
	
		L_FLSELECT = L_JAMALT + 1,
	
		L_JAMSTALL = L_FLSELECT + 1,
	
		L_JAMGENERIC = L_JAMSTALL + 1,
	
		L_FLPREHEAD = L_JAMGENERIC + 1,
	
		L_FLPOSTHEAD = L_FLPREHEAD + 1,
	
		L_FLOUTPUT = L_FLPOSTHEAD + 1,
	
		L_FRPREHEAD = L_FLOUTPUT + 1,
	
		L_FRPOSTHEAD = L_FRPREHEAD + 1,
	
		L_FRPREPRINT = L_FRPOSTHEAD + 1,
	
		L_FRSELECT = L_FRPREPRINT + 1,
	
		L_FROUTPUT = L_FRSELECT + 1,
	
		L_UNPREHEAD = L_FROUTPUT + 1,
	
		L_UNPOSTHEAD = L_UNPREHEAD + 1,
	
		L_UNPREPRINT = L_UNPOSTHEAD + 1,
	
		L_UNSELECT = L_UNPREPRINT + 1,
	
		L_UNOUTPUT = L_UNSELECT + 1,
	
		L_UNPICK = L_UNOUTPUT + 1,
	
		L_UNTHICK = L_UNPICK + 1,
	
		/// <summary>
		/// L_JAMPICK_OMR = 360 + 240 = 600, running to L_JAMGENERIC_OMR = 607; this block does not
		/// follow the +1000 offset used by the later _OMR members.
		/// </summary>
		L_JAMPICK_OMR = L_COMERR + 240,
	
		L_JAMTHICK_OMR = L_JAMPICK_OMR + 1,
	
		L_JAMSKEW_OMR = L_JAMTHICK_OMR + 1,
	
		L_JAMPRINT_OMR = L_JAMSKEW_OMR + 1,
	
		L_JAMALT_OMR = L_JAMPRINT_OMR + 1,
	
		L_JAMPRIM_OMR = L_JAMALT_OMR + 1,
	
		L_JAMSTALL_OMR = L_JAMPRIM_OMR + 1,
	
		L_JAMGENERIC_OMR = L_JAMSTALL_OMR + 1,
	
		/// <summary>
		/// L_COMERR_OMR = 1360, exactly 1000 above L_COMERR, and its chain mirrors the first block
		/// up to L_SECURFAIL_OMR = 1376.
		/// </summary>
		L_COMERR_OMR = L_COMERR + 1000,
	
		L_OVERFLOW_OMR = L_COMERR_OMR + 1,
	
		L_COMPRESS_OMR = L_OVERFLOW_OMR + 1,
	
		L_JAM_OMR = L_COMPRESS_OMR + 1,
	
		L_PICKFAIL_OMR = L_JAM_OMR + 1,
	
		L_THIN_OMR = L_PICKFAIL_OMR + 1,
	
		L_THICK_OMR = L_THIN_OMR + 1,
	
		L_TIMOUT_OMR = L_THICK_OMR + 1,
	
		L_RDFRONT_OMR = L_TIMOUT_OMR + 1,
	
		L_RDBACK_OMR = L_RDFRONT_OMR + 1,
	
		L_DLOSTF_OMR = L_RDBACK_OMR + 1,
	
		L_DLOSTB_OMR = L_DLOSTF_OMR + 1,
	
		L_SKEW_OMR = L_DLOSTB_OMR + 1,
	
		L_NOSHEET_OMR = L_SKEW_OMR + 1,
	
		L_THRANGE_OMR = L_NOSHEET_OMR + 1,
	
		L_ANONYMOUS_OMR = L_THRANGE_OMR + 1,
	
		L_SECURFAIL_OMR = L_ANONYMOUS_OMR + 1,
	
		/// <summary>
		/// L_ASCEND_OMR = 1376 + 16 = 1392, which equals L_ASCEND + 1000. Its chain reaches
		/// L_USERSTOP_OMR = 1401, then adds two members, 1402 and 1403, with no counterpart in the
		/// lower block.
		/// </summary>
		L_ASCEND_OMR = L_SECURFAIL_OMR + 16,
	
		L_SEQUEN_OMR = L_ASCEND_OMR + 1,
	
		L_DOCSEQ_OMR = L_SEQUEN_OMR + 1,
	
		L_LITHO_OMR = L_DOCSEQ_OMR + 1,
	
		L_TMARKF_OMR = L_LITHO_OMR + 1,
	
		L_TMARKR_OMR = L_TMARKF_OMR + 1,
	
		L_SKUNK_OMR = L_TMARKR_OMR + 1,
	
		L_KEYSEQ_OMR = L_SKUNK_OMR + 1,
	
		L_KITMCNT_OMR = L_KEYSEQ_OMR + 1,
	
		L_USERSTOP_OMR = L_KITMCNT_OMR + 1,
	
		L_BIASBARNOTDEF_OMR = L_USERSTOP_OMR + 1,
	
		L_BIASBAR_NOTFND_OMR = L_BIASBARNOTDEF_OMR + 1,
	
		/// <summary>
		/// L_HOPEMPTY_OMR = 1392 + 32 = 1424, again L_HOPEMPTY + 1000, ending at L_NOTRDY_OMR =
		/// 1430.
		/// </summary>
		L_HOPEMPTY_OMR = L_ASCEND_OMR + 32,
	
		L_OFULL_OMR = L_HOPEMPTY_OMR + 1,
	
		L_MSFULL_OMR = L_OFULL_OMR + 1,
	
		L_ASFULL_OMR = L_MSFULL_OMR + 1,
	
		L_INDRIVE_OMR = L_ASFULL_OMR + 1,
	
		L_OUTDRIVE_OMR = L_INDRIVE_OMR + 1,
	
		L_NOTRDY_OMR = L_OUTDRIVE_OMR + 1,
	
		/// <summary>
		/// Evaluates to 360 + 1164 = 1524, above every other member of this enum.
		/// </summary>
		L_PAUSE_SCANNING = L_COMERR + 1164,
	}

	/// <summary>
	/// Values are explicit and non-contiguous, and declaration order is not numeric order:
	/// L_ERRMSG_TEMPTOOLONG (2034) precedes L_ERRMSG_BADSEQNUM (2033), and L_ERRMSG_PATHERROR
	/// (2056) precedes L_ERRMSG_DATABAD (2048). Enum.GetValues returns them sorted by value, not in
	/// this order.
	/// </summary>
	public enum L_ERRMSG_ENUM {
	
		L_ERRMSG_APPCHANGE = 1000,
	
		L_ERRMSG_DATACHANGE = 1001,
	
		L_ERRMSG_EDITCHANGE = 1002,
	
		L_ERRMSG_SCORCHANGE = 1003,
	
		L_ERRMSG_CNVTCHANGE = 1004,
	
		L_ERRMSG_APPGONE = 1005,
	
		L_ERRMSG_NOAPPSEL = 1006,
	
		L_ERRMSG_NOSUCHAPP = 1007,
	
		L_ERRMSG_NODATASEL = 1008,
	
		L_ERRMSG_NOSUCHDATA = 1009,
	
		L_ERRMSG_INCOMPDATA = 1010,
	
		L_ERRMSG_WIPEDATA = 1011,
	
		L_ERRMSG_WIPEINCOMP = 1013,
	
		L_ERRMSG_NOSUCHPROF = 1015,
	
		L_ERRMSG_INCOMPPROF = 1016,
	
		L_ERRMSG_QCNVTOUT = 1052,
	
		L_ERRMSG_OUTFILERR = 1054,
	
		L_ERRMSG_QCNVTAPP = 1059,
	
		L_ERRMSG_QCNVTSPS = 1060,
	
		L_ERRMSG_AUTOROLL = 1071,
	
		L_ERRMSG_BADCMDPARM = 1072,
	
		L_ERRMSG_RUNNINGNOW = 1073,
	
		L_ERRMSG_NOWAY = 1078,
	
		L_ERRMSG_EXITING = 1079,
	
		L_ERRMSG_NOMEMSCAN = 1080,
	
		L_ERRMSG_MUSTWRITE = 1081,
	
		L_ERRMSG_SCANFILEPROB = 1082,
	
		L_ERRMSG_NOBAR = 1083,
	
		L_ERRMSG_NOUEXFOUND = 1084,
	
		L_ERRMSG_NOTIMERS = 1085,
	
		L_ERRMSG_FILEFULL = 1086,
	
		L_ERRMSG_SCANDKFULL = 1087,
	
		L_ERRMSG_SCANDKERR = 1088,
	
		L_ERRMSG_OPLOGERR = 1089,
	
		L_ERRMSG_SCVTDKERR = 1090,
	
		L_ERRMSG_SCORCONFLICT = 1091,
	
		L_ERRMSG_KEYSCANDONE = 1092,
	
		L_ERRMSG_APPNOTDONE = 1093,
	
		L_ERRMSG_NOFIBER = 1095,
	
		L_ERRMSG_NOSCANNER = 1096,
	
		L_ERRMSG_NOMAINDEV = 1097,
	
		L_ERRMSG_NOBARDEV = 1098,
	
		L_ERRMSG_BADTHCKMODE = 1099,
	
		L_ERRMSG_SCANLOGWRT = 1100,
	
		L_ERRMSG_SCANLOGRD = 1101,
	
		L_ERRMSG_ERRSRVSTART = 1102,
	
		L_ERRMSG_GOODSPSSRUN = 1110,
	
		L_ERRMSG_BADSPSSRUN = 1111,
	
		L_ERRMSG_QNOAPPEND = 1114,
	
		L_ERRMSG_HELPNOSTART = 1119,
	
		L_ERRMSG_CANTCLIP = 1128,
	
		L_ERRMSG_BADCLIPFILE = 1129,
	
		L_ERRMSG_HACKEDDATAFILE = 1134,
	
		L_ERRMSG_CLIPFILELOCKED = 1146,
	
		L_ERRMSG_UNKSCAN = 1149,
	
		L_ERRMSG_COMMFAIL = 1150,
	
		L_ERRMSG_FGFAIL = 1151,
	
		L_ERRMSG_ACQMEMFAIL = 1152,
	
		L_ERRMSG_LUTFAIL = 1153,
	
		L_ERRMSG_LEDLOADFAIL = 1154,
	
		L_ERRMSG_NORMFAIL = 1155,
	
		L_ERRMSG_SERIALFAIL = 1156,
	
		L_ERRMSG_CATGUTFAIL = 1157,
	
		L_ERRMSG_THICKSETFAIL = 1158,
	
		L_ERRMSG_CMPMEMFAIL = 1159,
	
		L_ERRMSG_SOAKREFFAIL = 1160,
	
		L_ERRMSG_UNKFAIL = 1161,
	
		L_ERRMSG_HACKEDEDITFILE = 1165,
	
		L_ERRMSG_OPTIONBADSET = 1166,
	
		L_ERRMSG_NOEDITFAILS = 1170,
	
		L_ERRMSG_PROMTOOLD = 1180,
	
		L_ERRMSG_NODECOMPRESSHDWR = 1182,
	
		L_ERRMSG_RUNNINGNOW_OMR = 1190,
	
		L_ERRMSG_NOWAY_OMR = 1191,
	
		L_ERRMSG_EXITING_OMR = 1192,
	
		L_ERRMSG_APPTHICKNOTSET = 1195,
	
		L_ERRMSG_USB_NORECONNECT = 1196,
	
		L_ERRMSG_ALREADY_RUNNING = 1197,
	
		L_ERRMSG_BADAPPENDNUM = 1440,
	
		L_ERRMSG_DATAFLAGDONE = 1441,
	
		L_ERRMSG_REPLACE_VERIFY = 1442,
	
		L_ERRMSG_NO_REPLACE_AT_AND_CVT = 1443,
	
		L_ERRMSG_REPLACEAT_SERIAL_LOW = 1444,
	
		L_ERRMSG_REPLACEAT_SERIAL_HIGH = 1445,
	
		L_ERRMSG_REPLACEAT_OK = 1446,
	
		L_ERRMSG_DISKWRITEERROR = 1447,
	
		L_ERRMSG_DISKREADERROR = 1448,
	
		L_ERRMSG_EDITMUSTWRITE = 1449,
	
		L_ERRMSG_INCOMPSELFSCORE = 1450,
	
		L_ERRMSG_GRIDONDISABLEDSIDE = 1451,
	
		L_ERRMSG_BADOMRREADVAL = 1452,
	
		L_ERRMSG_NOT_300_LINE_ON_5000I = 1457,
	
		L_ERRMSG_NO_DOS_SC_AND_IH = 1503,
	
		L_ERRMSG_NOMSGFOUND = 2000,
	
		L_ERRMSG_CONFIGERR = 2002,
	
		L_ERRMSG_BUILDERR = 2004,
	
		L_ERRMSG_APPOLD = 2005,
	
		L_ERRMSG_NOMEM = 2006,
	
		L_ERRMSG_GENERR = 2007,
	
		L_ERRMSG_COMMPARM = 2013,
	
		L_ERRMSG_TOUTERR = 2014,
	
		L_ERRMSG_BARCFLICT = 2015,
	
		L_ERRMSG_NOTCFLICT = 2016,
	
		L_ERRMSG_APPNEWER = 2018,
	
		L_ERRMSG_SCORNOTDONE = 2019,
	
		L_ERRMSG_DATAGONE = 2020,
	
		L_ERRMSG_EDITGONE = 2021,
	
		L_ERRMSG_SCORGONE = 2022,
	
		L_ERRMSG_CNVTGONE = 2023,
	
		L_ERRMSG_NOCTXSEL = 2024,
	
		L_ERRMSG_BADCVTOUT = 2025,
	
		L_ERRMSG_BADNAME = 2026,
	
		L_ERRMSG_BADSERIAL = 2027,
	
		L_ERRMSG_BADDATE = 2028,
	
		L_ERRMSG_BADRUN = 2029,
	
		L_ERRMSG_BADBATCH = 2030,
	
		L_ERRMSG_NOREADSEL = 2032,
	
		L_ERRMSG_TEMPTOOLONG = 2034,
	
		L_ERRMSG_BADSEQNUM = 2033,
	
		L_ERRMSG_BADAUTONAME = 2035,
	
		L_ERRMSG_AUTOEMPTY = 2036,
	
		L_ERRMSG_INTERNAL = 2037,
	
		L_ERRMSG_COMMNOTAVAIL = 2039,
	
		L_ERRMSG_DATFILEOLD = 2041,
	
		L_ERRMSG_F80UNSUPP = 2045,
	
		L_ERRMSG_BADPPOS = 2047,
	
		L_ERRMSG_PATHERROR = 2056,
	
		L_ERRMSG_DATABAD = 2048,
	
		L_ERRMSG_EDITNEWER = 2049,
	
		L_ERRMSG_NOCVTOUT = 2050,
	
		L_ERRMSG_CONVNEWER = 2051,
	
		L_ERRMSG_ERRUNUSEDLITERALS = 2057,
	
		L_ERRMSG_CNVTNOFIELDS = 2058,
	
		L_ERRMSG_GENERRWRITE = 2059,
	
		L_ERRMSG_MIGRATION_CONFIRM = 2060,
	
		L_ERRMSG_ERRNOOCR = 2061,
	
		L_ERRMSG_NOSCANNNER = 2062,
	
		L_ERRMSG_WARN_EDITCLIP_TOP = 2065,
	
		L_ERRMSG_WARN_EDITCLIP_BOTTOM = 2066,
	
		L_ERRMSG_ERR_FORMID_TOP = 2067,
	
		L_ERRMSG_ERR_FORMID_BOTTOM = 2068,
	
		L_ERRMSG_ERR_ARCHIVE_TOP = 2069,
	
		L_ERRMSG_ERR_ARCHIVE_BOTTOM = 2070,
	
		L_ERRMSG_ERR_OMR_TOP = 2071,
	
		L_ERRMSG_ERR_OMR_BOTTOM = 2072,
	
		L_ERRMSG_ERR_MARKTYPE_TOP = 2073,
	
		L_ERRMSG_ERR_MARKTYPE_BOTTOM = 2074,
	
		L_ERRMSG_ERR_EDITCLIP_TOP = 2075,
	
		L_ERRMSG_ERR_EDITCLIP_BOTTOM = 2076,
	
		L_ERRMSG_ERR_IMG_UNKNOWN = 2077,
	
		L_ERRMSG_ERR_GREYBOX_TOP = 2078,
	
		L_ERRMSG_ERR_GREYBOX_BOTTOM = 2079,
	
		L_ERRMSG_COMMNOTAVAILUSB = 2080,
	
		L_ERRMSG_NOUSBONNT = 2081,
	
		L_ERRMSG_NOTUSBSCANNER = 2082,
	
		L_ERRMSG_NOIMAGESCANNER = 2083,
	
		L_ERRMSG_MUSTBADCAL = 2084,
	
		L_ERRMSG_MUSTBADDRIFT = 2085,
	
		L_ERRMSG_NOCOMMPORT = 2086,
	
		L_ERRMSG_CONFIG_COMPLETE = 2087,
	
		L_ERRMSG_ERRNOMEMORY = 4002,
	
		/// <summary>
		/// Although declared last, this 0 member is what an uninitialized value of this enum reads
		/// as.
		/// </summary>
		L_ERRMSG_UNKNOWN = 0,
	}

	/// <summary>
	/// 0 is L_ERRMSG_RETURN_UNKNOWN, so a default value means no answer was recorded; the same
	/// pattern holds for L_ERRMSG_TYPE_ENUM.
	/// </summary>
	public enum L_ERRMSG_RETURN_ENUM {
	
		L_ERRMSG_OK = 1,
	
		L_ERRMSG_YES = 2,
	
		L_ERRMSG_NO = 3,
	
		L_ERRMSG_RETURN_UNKNOWN = 0,
	}

	public enum L_ERRMSG_TYPE_ENUM {
	
		L_ERRMSG_TYPE_FATAL = 1,
	
		L_ERRMSG_TYPE_NOT_FATAL = 2,
	
		L_ERRMSG_TYPE_YESNO_NOFATAL = 3,
	
		L_ERRMSG_TYPE_YESNO_YESFATAL = 4,
	
		L_ERRMSG_TYPE_UNKNOWN = 0,
	}

	public enum L_EVENTTYPES_ENUM {
	
		L_EVENTTYPE_SHEETATPRINTHEAD = 0,
	
		L_EVENTTYPE_DOCCOMPLETE = 1,
	
		L_EVENTTYPE_SESSIONCOMPLETE = 2,
	}

	/// <summary>
	/// The two members are distinct bits (1 and 2), so OR-ing them gives 3. SetKernelErrorMode
	/// takes a plain int, so such a value can be passed to it.
	/// </summary>
	public enum L_KERNEL_ERRORMODE_ENUM {
	
		L_CLIENTHANDLES_GENERRORS = 1,
	
		L_CLIENTHANDLES_SCANERRORS = 2,
	}

	/// <summary>
	/// Values are 0, 16 and 32 rather than consecutive; 0 (use current) is also the default value.
	/// </summary>
	public enum L_LIGHT_SOURCE_ENUM {
	
		L_LIGHT_SOURCE_USE_CURRENT = 0,
	
		L_LIGHT_SOURCE_IR = 16,
	
		L_LIGHT_SOURCE_RED = 32,
	}

	/// <summary>
	/// Same offset as L_DISCMARGIN_ENUM: L_MARKTHRESH_3 is 4 and L_MARKTHRESH_10 is 11, then
	/// L_MARKTHRESH_INAPP (12) and L_MARKTHRESH_SELFSCORE (13).
	/// </summary>
	public enum L_MARKTHRESH_ENUM {
	
		L_MARKTHRESH_LIGHT = 1,
	
		L_MARKTHRESH_NORMAL = 2,
	
		L_MARKTHRESH_DARK = 3,
	
		L_MARKTHRESH_3 = 4,
	
		L_MARKTHRESH_4 = 5,
	
		L_MARKTHRESH_5 = 6,
	
		L_MARKTHRESH_6 = 7,
	
		L_MARKTHRESH_7 = 8,
	
		L_MARKTHRESH_8 = 9,
	
		L_MARKTHRESH_9 = 10,
	
		L_MARKTHRESH_10 = 11,
	
		L_MARKTHRESH_INAPP = 12,
	
		L_MARKTHRESH_SELFSCORE = 13,
	}

	public enum L_PARITY_ENUM {
	
		L_PARITY_ODD = 1,
	
		L_PARITY_EVEN = 2,
	
		L_PARITY_NONE = 3,
	}

	/// <summary>
	/// Each port is a single bit: L_PORT_COM9 = 256 = 1 &lt;&lt; 8 and L_PORT_USB = 2048 = 1
	/// &lt;&lt; 11. L_PORT_USE_CURRENT = 0 sets no bit, so it cannot be told apart inside a mask.
	/// </summary>
	public enum L_PORT_ENUM {
	
		L_PORT_COM1 = 1,
	
		L_PORT_COM2 = 2,
	
		L_PORT_COM3 = 4,
	
		L_PORT_COM4 = 8,
	
		L_PORT_COM5 = 16,
	
		L_PORT_COM6 = 32,
	
		L_PORT_COM7 = 64,
	
		L_PORT_COM8 = 128,
	
		L_PORT_COM9 = 256,
	
		L_PORT_OP_21_10 = 512,
	
		L_PORT_5000I = 1024,
	
		L_PORT_USB = 2048,
	
		L_PORT_USE_CURRENT = 0,
	}

	/// <summary>
	/// A dual interface without FNonExtensible; its one member is a property getter exposed as an
	/// ordinary method, so C# calls get_SQLSimpleSheet directly.
	/// </summary>
	[System.Runtime.InteropServices.ComImport]
	[System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
	[System.Runtime.InteropServices.GuidAttribute("88715E66-1E4A-481E-ABBA-48245254D384")]
	public interface ISheet {
		
		/// <summary>
		/// In COM interop a bool parameter without MarshalAs defaults to VARIANT_BOOL, unlike the
		/// int flags on IScanningManager. The returned BSTR is converted to a managed string and
		/// freed by the marshaler.
		/// </summary>
		[System.Runtime.InteropServices.DispIdAttribute(5)]
		[return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
		string get_SQLSimpleSheet([System.Runtime.InteropServices.In()] bool Cumulative);
		
	}

	/// <summary>
	/// Declares the standard ISequentialStream interface by its well-known IID. As an
	/// IUnknown-based interface it has no DispIds, so calls bind only by vtable position, in
	/// declaration order.
	/// </summary>
	[System.Runtime.InteropServices.ComImport]
	[System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIUnknown)]
	[System.Runtime.InteropServices.GuidAttribute("0C733A30-2A1C-11CE-ADE5-00AA0044773D")]
	public interface ISequentialStream {
		
		void RemoteRead(
						out byte pv, 
						[System.Runtime.InteropServices.In()] uint cb, 
						out uint pcbRead);
		
		void RemoteWrite(
						[System.Runtime.InteropServices.In()] ref byte pv, 
						[System.Runtime.InteropServices.In()] uint cb, 
						out uint pcbWritten);
	}

	/// <summary>
	/// .NET COM interop does not inherit vtable slots from a base interface, so IStream must
	/// redeclare RemoteRead and RemoteWrite first. This keeps the standard order: Read, Write,
	/// Seek, SetSize, CopyTo, Commit, Revert, LockRegion, UnlockRegion, Stat, Clone.
	/// </summary>
	[System.Runtime.InteropServices.ComImport]
	[System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIUnknown)]
	[System.Runtime.InteropServices.GuidAttribute("0000000C-0000-0000-C000-000000000046")]
	public interface IStream : ISequentialStream {
		/// <summary>
		/// The new modifier hides the base declarations in C#; these two members are what place
		/// Read and Write in the first slots after IUnknown.
		/// </summary>
		new void RemoteRead(
						out byte pv, 
						[System.Runtime.InteropServices.In()] uint cb, 
						out uint pcbRead);
		
		new void RemoteWrite(
						[System.Runtime.InteropServices.In()] ref byte pv, 
						[System.Runtime.InteropServices.In()] uint cb, 
						out uint pcbWritten);
		
		/// <summary>
		/// dwOrigin takes the standard STREAM_SEEK codes (0 from start, 1 from current, 2 from
		/// end); the resulting position is returned through plibNewPosition.
		/// </summary>
		void RemoteSeek(
						[System.Runtime.InteropServices.In()] _LARGE_INTEGER dlibMove, 
						[System.Runtime.InteropServices.In()] uint dwOrigin, 
						out _ULARGE_INTEGER plibNewPosition);
		
		void SetSize([System.Runtime.InteropServices.In()] _ULARGE_INTEGER libNewSize);
		
		void RemoteCopyTo(
						[System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IStream pstm, 
						[System.Runtime.InteropServices.In()] _ULARGE_INTEGER cb, 
						out _ULARGE_INTEGER pcbRead, 
						out _ULARGE_INTEGER pcbWritten);
		
		void Commit([System.Runtime.InteropServices.In()] uint grfCommitFlags);
		
		void Revert();
		
		void LockRegion(
						[System.Runtime.InteropServices.In()] _ULARGE_INTEGER libOffset, 
						[System.Runtime.InteropServices.In()] _ULARGE_INTEGER cb, 
						[System.Runtime.InteropServices.In()] uint dwLockType);
		
		void UnlockRegion(
						[System.Runtime.InteropServices.In()] _ULARGE_INTEGER libOffset, 
						[System.Runtime.InteropServices.In()] _ULARGE_INTEGER cb, 
						[System.Runtime.InteropServices.In()] uint dwLockType);
		
		/// <summary>
		/// A grfStatFlag of 0 requests the name in the returned structure; 1 skips it.
		/// </summary>
		void Stat(
						out tagSTATSTG pstatstg, 
						[System.Runtime.InteropServices.In()] uint grfStatFlag);
		
		/// <summary>
		/// The cloned stream comes back as a separate IStream reference through ppstm.
		/// </summary>
		void Clone([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] out IStream ppstm);
	}
}
