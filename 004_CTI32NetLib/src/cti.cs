/*
 * Wraps the native cti32.dll telephony library for .NET. Each private extern declaration is paired
 * with a public static method that forwards its arguments, turns StringBuilder output buffers into
 * ref strings and returns the native result. Two static switches shape error handling for every
 * wrapper. throwExceptions (off by default) turns each call's failure value into a CTIException,
 * and throwHangUp (on by default) turns a TM_LCOFF result from the play, record and digit routines
 * into a HangupException. Delegates handed to native code for new-call, hang-up and fax events are
 * kept in static tables so they stay reachable while the board can still call them.
 */
using System;
using System.ComponentModel;
using System.Text;
using System.Runtime.InteropServices;

namespace CTI32NetLib 
{
    // Board event callbacks: 003's LineThread hands NewCall (bool, no arguments) to SetCallBack;
    // the hang-up and fax page-break callbacks are registered the same way.
    public delegate bool CallBack();
    /// <summary>
    /// Hang-up notification with no arguments. SetHangupCallBack stores it in CallBacks under
    /// "hangup" plus the device number before passing it to cti32.dll.
    /// </summary>
    public delegate bool HangUp();
    /// <summary>
    /// Fax page-break notification. SetFaxCallBack keeps it alive with a GCHandle in GCHandles, and
    /// does so only when the native registration returns a positive value.
    /// </summary>
    public delegate bool FaxCallBack();

    /// <summary>
    /// Summary description for cti.  This is the class that implements all CTI calls.
    /// If method declaration does not have comments that means it is the same cti.dll function.
    /// </summary>
    public class cti : System.ComponentModel.Component
    {
        #region enums

        /// <summary>
        /// Overall board info
        /// </summary>
        public enum LineType:int
        {
            /// <summary>
            /// The numbers are explicit, so any code that converts a LineType to int sees exactly
            /// these values, 0 through 4, whatever order the members are listed in.
            /// </summary>
            ANALOG	= 0,
            T1		= 1,
            PRI		= 2,
            MSI		= 3,  
            PBX     = 4,
        }
    
        /// <summary>
        /// Board device types
        /// </summary>
        public enum DevType:int
        {
            /// <summary>
            /// Passed to CTIRoute, CTIHalfRoute, CTIGetTimeSlot and CTIRecordConversation as its
            /// int value, so these numbers are what native code receives. Numbering starts at 1, so
            /// a DevType variable left at its default of 0 matches no member.
            /// </summary>
            SC_VOX	=1,
            SC_LSI	=2,
            SC_DTI	=3,
            SC_FAX	=4,
            SC_MSI	=5
        }

        /// <summary>
        /// Termidation codes.  Refering to why a digit gathering or play
        /// routine terminated
        /// </summary>
        public enum TermCode:int
        {
            /// <summary>
            /// Most codes here are single bits (1, 2, 4, 8 up to 0x2000). The wrappers compare the
            /// whole return value with ==, so only an exact TM_ERROR or TM_LCOFF result triggers an
            /// exception; any other code, combined or not, is returned as it is.
            /// </summary>
            TM_MAXDTMF	=1,
            TM_MAXSIL	=2,
            TM_MAXNOSIL =4,
            /// <summary>
            /// TM_LCOFF (8) is the result that Play, Record, GetDigits and the other TermCode
            /// wrappers turn into a HangupException while throwHangUp is true, which it is by
            /// default.
            /// </summary>
            TM_LCOFF    =8, 
            TM_IDDTIME	=0x10, //16 
            TM_MAXTIME	=0x20, //32 
            TM_DIGIT	=0x40, //64 
            TM_PATTERN	=0x80, //128 
            TM_EOD		=0x200,//512 
            TM_TONE		=0x2000,//8192 
            TM_USRSTOP  =0x100,//256 
            /// <summary>
            /// TM_NORMTERM is 0, so it is also the default value of any TermCode variable that was
            /// never assigned.
            /// </summary>
            TM_NORMTERM =0,
            TM_OTHER_ERROR =-1, // see CTSGetLastError
            /// <summary>
            /// TM_ERROR (0x80000) is the only TermCode the wrappers convert to CTIException, and
            /// only while throwExceptions is true. TM_OTHER_ERROR (-1) always comes back to the
            /// caller unchanged.
            /// </summary>
            TM_ERROR	=0x80000,//524288  
        }

        /// <summary>
        /// Hook State return values
        /// </summary>
        public enum HookState:int
        {
            /// <summary>
            /// SetHook passes this as its int value, 0 for on-hook and 1 for off-hook. These are
            /// the only two members, so any other state has to be cast in from a raw int.
            /// </summary>
            ONHOOK=0,
            OFFHOOK=1
        }

        /// <summary>
        /// Call progress return codes
        /// </summary>
        public enum DialResult:int
        {
            /// <summary>
            /// CR_ERROR (0x100) and CR_FAIL (-1) are the two results that Dial and DialE1 raise as
            /// CTIException when throwExceptions is set. Every other code, busy and no-answer
            /// included, is returned for the caller to act on.
            /// </summary>
            CR_ERROR   =  0x100,
            CR_SUCCESS = 0 ,
            /// <summary>
            /// CON_CAD through CON_PAMD (1 to 4) sit between CR_SUCCESS and CR_BUSY. Dial returns
            /// them exactly as the native code gives them, so a switch on the result needs its own
            /// cases for them.
            /// </summary>
            CON_CAD   = 1 ,
            CON_LPC = 2 ,
            CON_PVD = 3 ,
            CON_PAMD = 4 ,
            CR_BUSY    = 7 ,
            CR_NOANS   = 8 ,
            CR_NORB    = 9 ,
            CR_CNCT    = 10,
            CR_CEPT    = 11,
            CR_STOPD   = 12,
            CR_NODIALTONE=17,
            CR_FAXTONE  =18,
            CR_FAIL    = -1            
        }

        /// <summary>
        /// Passed as an int from 0 to 4 to the play, record, number-speaking and RecordConversation
        /// imports. Each of those also takes both a file name and a file handle argument, and the
        /// caller supplies both on every call.
        /// </summary>
        public enum Source:int  
        {
            CTI_FILE = 0, 
            CTI_VAP =1 ,
            CTI_MEMORY_VAP =2,
            CTI_MEMORY=3,
            CTI_VAP_INDEX_IN_MEMORY=4
        }

        /// <summary>
        /// No member has an explicit value, so C# numbers them in order from 0: Kbps24 is 0, Wave8
        /// is 5, G726 is 7 and Kbps48 is 15. Inserting or reordering a member shifts every later
        /// number that the native functions receive.
        /// </summary>
        public enum VoiceFormat:int
        { 
            Kbps24, 
            Kbps32, 
            Kbps64,
            WAV,
            Wave6,
            Wave8,
            Wave11,
            G726,
            GSM610,
            GSM11,
            Wave8Mulaw,
            Wave11Mulaw,
            Wave8Alaw,
            Wave11Alaw,
            Vox8Mulaw,
            Kbps48      // the engine's default when VoiceFormat names none of the above
        }

        //
        // File flags
        //
        public enum FileFlags:int
        {
            /// <summary>
            /// Bit flags to be combined for FileOpen. For example, O_WRONLY | O_CREAT | O_TRUNC
            /// gives 0x0301. O_RDONLY is 0, so it adds nothing to a combination and is what remains
            /// when neither write bit is set.
            /// </summary>
            O_RDONLY = 0x0000
            , O_WRONLY = 0x0001
            , O_RDWR = 0x0002
            , O_APPEND = 0x0008
            , O_CREAT = 0x0100
            , O_TRUNC = 0x0200
            , O_EXCL = 0x0400
            , O_TEXT = 0x4000
            , O_BINARY = 0x8000
            , O_SHARE_DENY_NONE = 0x0040    // other processes may open the file too (003's VAP file)
        }
        //
        // GC Options
        //
        public enum TwoWay
        {
            /// <summary>
            /// Declared without an underlying type, so it is int by default. The values run 0, 1, 2
            /// in the order shown.
            /// </summary>
            IN = 0,
            OUT = 1,
            INOUT = 2
        }
        //
        // StartUp Parms
        //
        public enum Parm:int 
        {
            /// <summary>
            /// Identifiers for GetParmInt and SetParmInt, which cast the chosen member to uint
            /// before calling cti32.dll. The numbers pass through unchanged, so each must equal
            /// what the native side expects.
            /// </summary>
            DXBD_FLASHCHR = 0x20800301, 
            DXBD_INITDLY  = 0x20800302, 
            DXBD_MINPDON  = 0x20800303, 
            DXBD_MINPDOFF = 0x20800304, 
            DXBD_TTDATA   = 0x20800305, 
            DXBD_MINSLON  = 0x20800306, 
            DXBD_MINSLOFF = 0x20800307, 
            DXBD_MINTION  = 0x20800308, 
            DXBD_MINTIOFF = 0x20800309, 
            DXBD_R_EDGE   = 0x2080030a,
            DXBD_FLASHTM  = 0x20800401,
            DXBD_PAUSETM  = 0x20800402,
            DXBD_MINOFFHKTM = 0x20800403,
            DXBD_P_MK	  = 0x20800404, 
            DXBD_P_BK	  = 0x20800405, 
            DXBD_P_IDD	  = 0x20800406, 
            DXBD_T_IDD	  = 0x20800407, 
            DXBD_OFFHDLY  = 0x20800408, 
            DXBD_R_ON	  = 0x20800409, 
            DXBD_R_OFF	  = 0x2080040a, 
            DXBD_R_IRD	  = 0x2080040b, 
            DXBD_S_BNC	  = 0x2080040c, 
            DXBD_MINIPD	  = 0x2080040d, 
            DXBD_MINLCOFF = 0x2080040e, 
            DXBD_MAXPDOFF = 0x2080040f,  
            DXBD_MINISL	= 0x20800410, 
            DXBD_MAXSLOFF = 0x20800411, 
            DXBD_HWTYPE	= 0x20800601, 
            DXBD_CHNUM	= 0x20800602, 
            DXBD_SYSCFG	= 0x20800604, 
            DXBD_MFMINON =0x22000101,
            DXBD_MFTONE	=0x22000102,
            DXBD_MFDELAY =0x22000103,
            DXBD_MFLKPTONE=0x22000104,
            DXCH_DTMFTLK =0x20000101,
            DXCH_DTMFDEB =0x20000201,
            DXCH_DTINITSET=0x20000203,
            DXCH_WINKDLY =0x20000204,
            DXCH_WINKLEN =0x20000205,
            DXCH_MINRWINK=0x20000206,
            DXCH_MAXRWINK=0x20000207,
            DXCH_TTDATA =0x20000208,		
            DXCH_T_IDD	=0x20000209,
            DXCH_ADSIALERT_LENGTH=0x2000020D,
            DXCH_ADSIALERT_ACK	=0x2000020E,	
            DXCH_ADSIACK_LENGTH	=0x2000020F,
            DXCH_ADSIACK_FSK	=0x20000210,	
            DXCH_ADSIALERT_AMPL	=0x20000211,
            DXCH_MFMODE	        =0x22000201,
            DXCH_MFDIAG          =0x22000202,       
            DXCH_PLAYDRATE      =0x21000E01,
            DXCH_RECRDRATE      =0x21000E02,
            DXCH_DFLAGS          =0x20000801,       
            DXCH_RINGCNT         =0x28000001,
            DXCH_CALLID         =0x20000E04,
            DXCH_AUDIOLINEIN    =0x20000E05,
            DXCH_DIGBUFMODE       =0x30000002,
            DXCH_XFERBUFSIZE    =0x30000003,
            /// <summary>
            /// The DTG_ entries are small numbers counting up from 0. DTG_MINPDON is therefore also
            /// the default value of an unassigned Parm variable.
            /// </summary>
            DTG_MINPDON =0x00000000,
            DTG_MINPDOFF =0x00000001,
            DTG_MAXPDOFF =0x00000002,
            DTG_MINIPD   =0x00000003,
            DTG_P_MK  =0x00000004, 
            DTG_P_BK  =0x00000005, 
            DTG_P_IDD =0x00000006, 
            DTG_PDDLFTIM=0x00000007,
            DTG_PDFLASH=0x00000008,
            DTG_CABTYPE=0x00000009,
            DTG_OOFMAX=0x0000000a,
            /// <summary>
            /// DTG_FECRMAX repeats DTG_OOFMAX's value 0x0a, as DTG_FECSMAX does with DTG_ESECMAX
            /// and DTG_DVPRMMAX with DTG_SEIZESIG. C# allows such aliases, but converting one of
            /// these values back with ToString or Enum.GetName may yield either name, so logged
            /// output cannot tell a pair apart.
            /// </summary>
            DTG_FECRMAX=0x0000000a,
            DTG_ESECMAX=0x0000000b,
            DTG_FECSMAX=0x0000000b,
            DTG_BPVCMAX=0x0000000c,
            DTG_RDEBON=0x0000000d,
            DTG_RDEBOFF=0x0000000e,
            DTG_PCDEAD=0x0000000f,
            DTG_RCVTOL=0x00000010,
            DTG_RCVTOH=0x00000011,
            DTG_CODESUPR=0x00000012,
            DTG_WINKMAX=0x00000013,
            DTG_REDTIME=0x00000014,
            DTG_RCOVRTM=0x00000015,
            DTG_PDPSTIM=0x00000016,
            DTG_WINKMIN=0x00000017,
            DTG_WINKLEN=0x00000018,
            DTG_PREWINK=0x00000019,
            DTG_CRCENABL=0x0000001a,
            DTG_CECRMAX=0x0000001b,
            DTG_ECRRSTTM=0x0000001c,
            DTG_RXTXIDLE=0x0000001d,
            DTG_SEIZESIG=0x0000001e,
            DTG_DVPRMMAX=0x0000001e,
            DTG_SETCLK  =0x00000080,
            DTG_SETBDMD =0x00000081,
            DTG_IDLTYP  =0x00000082,
            DTG_DSERRC  =0x00000083,
            DTG_ENERRC  =0x00000084,
            // Open settings 003 gives each board: blocking for analog boards, pulse length and dial
            // interval for T1 boards.
            DX_BLOCKING      =0x40000001,
            DTO_PULSE        =0x40000002,
            DTO_DIALINTERVAL =0x40000003
        }

        /// <summary>
        /// Flags for EstConf's last argument. MSCA_ND | MSCA_NN gives 3, and MSCA_NULL (0) asks for
        /// neither.
        /// </summary>
        public enum ConfAttrib:int
        {
            MSCA_NULL = 0,
            MSCA_ND   = 0x01,	// nondisrupting conference
            MSCA_NN   = 0x02	// non-nullified conference
        } 

        // Multi-Drop Conferencing
        public enum ConfChanAttr : int
         { 
             /// <summary>
             /// Flags for SetConfAttributes that combine bitwise, e.g. MSPA_RO | MSPA_DIG is 0x05.
             /// MSPA_NULL (0) sets none of them.
             /// </summary>
             MSPA_NULL = 0,
             MSPA_RO =   0x01,     // Read Only
             MSPA_TARIFF = 0x02,   // send call progress tones to this channel
             MSPA_DIG =  0x04,     // can collect digit from this channel
             MSPA_COACH =  0x08,     // coach mode
             MSPA_PUPIL =  0x010,    // pupil mode
             MSPA_NOAGC =  0x020       // disable auto-gain control
         }

        /// <summary>
        /// Route / unroute selection
        /// </summary>
        public enum RouteEnum:int
        {
            /// <summary>
            /// Route and HalfRoute pass this straight to cti32.dll as 0 or 1. Undoing a connection
            /// takes a second call with UNROUTE and the same devices.
            /// </summary>
            DOROUTE = 0,
            UNROUTE = 1
        }

        /// <summary>
        /// StatCommand
        /// </summary>
        public enum StatCommand:int
        {
            /// <summary>
            /// SetStatistic casts the chosen member to int, so these numbers from 0 to 6 are
            /// exactly what CTISetStatistic receives. The str argument goes along with every
            /// command.
            /// </summary>
            CTIENABLESTATS      = 0,
            CTIDISABLESTATS     = 1,
            CTISTATSCHANNEL     = 2,
            CTISTATSERROR	    = 3,
            CTISTATSDNIS		= 4,
            CTISTATSANI		= 5,
            CTISTATSREPORT      = 6     // final statistics report, asked for by 003 before Stop
        }
        #endregion

        /// <summary>
        /// Created by InitializeComponent for designer support.
        /// </summary>
        private System.ComponentModel.Container components = null;
        /// <summary>
        /// Version of this .NET wrapper as a fixed string. It is separate from Version(), which
        /// asks cti32.dll for its own version text at run time.
        /// </summary>
        public static string netLibVersion = "4.0.4";
        /// <summary>
        /// Counter shared by all instances. The parameterless constructor copies it into InstanceID
        /// and then increments it, so the first such instance gets 0, the next 1, and so on.
        /// </summary>
        private static int NextInstanceID = 0;
        /// <summary>
        /// Readonly, so it can only be set in a constructor. The parameterless one assigns it from
        /// NextInstanceID.
        /// </summary>
        public readonly int InstanceID;
        /// <summary>
        /// Counted up by the parameterless constructor and down by the finalizer. It therefore
        /// tracks instances that have not yet been finalized, not instances still in use.
        /// </summary>
        private static long ClassInstanceCount = 0;
        
        // Dictionary that stores the custom declared GCHandle objects used
        // by faxes and trapping play digit events.
        private static System.Collections.Hashtable GCHandles=new System.Collections.Hashtable(); 
        // The new call and hang-up delegates handed to native code, one of each per device, kept
        // here so the collector cannot reclaim them while the board may still call them.
        private static System.Collections.Hashtable CallBacks=new System.Collections.Hashtable();
        #region Constructor/Destructor
		/// <summary>
		/// Designer constructor. It adds the component to the given container so the container
		/// tracks it, then builds components. A null container throws NullReferenceException at the
		/// Add call.
		/// </summary>
		public cti(System.ComponentModel.IContainer container)
		{
			///
			/// Required for Windows.Forms Class Composition Designer support
			///
			container.Add(this);
			InitializeComponent();

		}

        /// <summary>
        /// Constructor for use in code. Besides building components, it takes the next InstanceID
        /// and raises the instance count by one.
        /// </summary>
        public cti(): base()
        {
            InitializeComponent();
            InstanceID = NextInstanceID++;
            ClassInstanceCount++;
        }
    
        /// <summary>
        /// Runs on the garbage collector's finalizer thread at an unpredictable time after the
        /// object becomes unreachable, which is when the count goes down.
        /// </summary>
        ~cti()
        {
            ClassInstanceCount--;
        }

        /// <summary>
        /// Reads the static counter. The value falls only when finalizers run, so an instance
        /// dropped a moment ago may still be counted.
        /// </summary>
        public static System.Int64 InstanceCount
        {
            get { return ClassInstanceCount;}
        }
        #endregion 

        #region framework methods
        /// <summary>
        /// Fills a StringBuilder supplied by CustomRead; count is sent as an unsigned 32-bit value.
        /// CustomRead sizes the builder and converts the result to a string.
        /// </summary>
        [DllImport("cti32.dll")]
        private static extern int CTICustomRead(int handle, StringBuilder buffer,
                                                [MarshalAs(UnmanagedType.U4)] int count);


        /// <summary>
        /// buffer goes out as an ANSI copy, and count is sent separately as an unsigned 32-bit
        /// value. The two are not tied together here.
        /// </summary>
        [DllImport("cti32.dll",CharSet=CharSet.Ansi)]
        private static extern int CTICustomWrite(int handle, [MarshalAs(UnmanagedType.LPStr)]string buffer,
                                                 [MarshalAs(UnmanagedType.U4)] int count);
        /// <summary>
        /// Seek on a handle used by CustomRead and CustomWrite. CustomSeek treats -1 as failure.
        /// </summary>
        [DllImport("cti32.dll")]
        private static extern int CTICustomSeek(int handle, int offset, int origin);

        [DllImport("cti32.dll")]
        private static extern int CTI_ISDN_DChanState(int brddev);

        /// <summary>
        /// The conference imports from here down to CTIConfGetDtmf take a vnddev as their first
        /// argument. Their wrappers, further down, each treat -1 as the failure value.
        /// </summary>
        [DllImport("cti32.dll")]
        private static extern int CTIConfMuteChannel(int vnddev, int mute, int dev);

        [DllImport("cti32.dll")]
        private static extern int CTIConfMusicOnHold(int vnddev, int confID, int on);

        [DllImport("cti32.dll")]
        private static extern int CTIConfSetVolume(int vnddev, int tx, int dev, int level);

        [DllImport("cti32.dll")]
        private static extern int CTIConfFlushDtmf(int vnddev, int dev);

        /// <summary>
        /// digit is an output buffer that the wrapper sizes at 50 characters, and digitdev is read
        /// and written through the ref.
        /// </summary>
        [DllImport("cti32.dll")]
        private static extern int CTIConfGetDtmf(int vnddev, int dev, StringBuilder digit, ref int digitdev);

        [DllImport("cti32.dll")]
        private static extern int CTIGetCallNumber();

        /// <summary>
        /// Declared to return TermCode, so the native int is reinterpreted as that enum with no
        /// check that it names a member; the other TermCode imports behave the same way.
        /// </summary>
        [DllImport("cti32.dll",CharSet=CharSet.Ansi)]
        private static extern TermCode CTIRecordConversation(int chdev, int dev1, DevType type1,
                  int dev2, DevType type2, Source source,
                  VoiceFormat voice_format, [MarshalAs(UnmanagedType.LPStr)]string FileName,
                  int Fhandle, int prompt, int MaxTime, int MaxSilence,
                  [MarshalAs(UnmanagedType.LPStr)]string digmask, int ClearDigitBuffer, int beep,
                  [MarshalAs(UnmanagedType.LPStr)]string error_file, ref int bytes_recorded, ref int talk_time);

        [DllImport("cti32.dll")]
        private static extern int CTIGetTimeSlot(int dev1, DevType type1);

        /// <summary>
        /// parm is sent as an ANSI string, and GetFaxResult returns the int result without checking
        /// it.
        /// </summary>
        [DllImport("cti32.dll",CharSet=CharSet.Ansi)]
        private static extern int CTIGetFaxResult(int faxdev, [MarshalAs(UnmanagedType.LPStr)]string parm);

        [DllImport("cti32.dll")]
        private static extern int CTIFaxCancel(int faxdev);

        /// <summary>
        /// IsFaxPortReady maps this int to bool, and only 1 means true.
        /// </summary>
        [DllImport("cti32.dll")]
        private static extern int CTIIsFaxPortReady(int faxdev);

        /// <summary>
        /// RecognizedWord is an output buffer sized at 100 characters by the wrapper. Score is read
        /// and written through the ref.
        /// </summary>
        [DllImport("cti32.dll", CharSet=CharSet.Ansi)]
        private static extern TermCode CTIPlayAndRecognizeWord([MarshalAs(UnmanagedType.LPStr)]string GrammerFile, int chdev,
                         Source source, VoiceFormat voice_format,
                         [MarshalAs(UnmanagedType.LPStr)]string FileName, int Fhandle,
                         [MarshalAs(UnmanagedType.LPStr)]string prompt, [MarshalAs(UnmanagedType.LPStr)]string digmask,
                         int ClearDigitBuffer, int EnableBargeIn, int Timeout,
                         [MarshalAs(UnmanagedType.LPStr)]string error_file, StringBuilder RecognizedWord,
                         ref int Score);

        [DllImport("cti32.dll")]
        private static extern int CTIGetBytesPlayed(int chdev);

        [DllImport("cti32.dll",CharSet=CharSet.Ansi)]
        private static extern int CTISetDialOption([MarshalAs(UnmanagedType.LPStr)]string dialoption);

        /// <summary>
        /// message is filled by native code into a builder of 50 characters, and GetLastCauseValue
        /// returns the int unchanged.
        /// </summary>
        [DllImport("cti32.dll")]
        private static extern int CTIGetLastCauseValue(int chdev, StringBuilder message);

        /// <summary>
        /// Eleven int arguments passed by position. SetGlobalTone forwards them in the same order,
        /// so swapping a frequency and its deviation compiles without complaint.
        /// </summary>
        [DllImport("cti32.dll")]
        private static extern int CTISetGlobalTone(int toneId,
				    int freq1, int freq1dev,
				    int freq2, int freq2dev,
				    int ontime, int ontimedev,
				    int offtime, int offtimedev,
				    int repeating, int trailEdge);

        [DllImport("cti32.dll")]
        private static extern int CTICallTime(int dev);

        [DllImport("cti32.dll",CharSet=CharSet.Ansi)]
        private static extern int CTIAppendToWave([MarshalAs(UnmanagedType.LPStr)]string fileToAppendTo, [MarshalAs(UnmanagedType.LPStr)]string fileToAppend);

        /// <summary>
        /// The text goes out as an ANSI string. PlayTTS applies the same TM_ERROR and TM_LCOFF
        /// handling as Play.
        /// </summary>
        [DllImport("cti32.dll",CharSet=CharSet.Ansi)]
        private static extern TermCode CTIPlayTTS(int chdev, [MarshalAs(UnmanagedType.LPStr)]string str, [MarshalAs(UnmanagedType.LPStr)]string TermDigits,
				 int ClearDigitBuffer, [MarshalAs(UnmanagedType.LPStr)]string error_file);
        /// <summary>
        /// Both PBX imports fill a StringBuilder supplied by the caller, and their wrappers size it
        /// at 200 characters.
        /// </summary>
        [DllImport("cti32.dll")]
        private static extern int CTIPbxCallInfo(int chdev, StringBuilder sbCallInfo);
        [DllImport("cti32.dll")]
        private static extern int CTIPbxDisplay(int chdev, StringBuilder sbCallInfo);

        /// <summary>
        /// Six ANSI strings, all passed through by SendEmail without checks. A null string is
        /// marshaled as a null pointer.
        /// </summary>
        [DllImport("cti32.dll",CharSet=CharSet.Ansi)]
        private static extern int CTISendEmail([MarshalAs(UnmanagedType.LPStr)]string to, [MarshalAs(UnmanagedType.LPStr)]string from, [MarshalAs(UnmanagedType.LPStr)]string sub,
                        [MarshalAs(UnmanagedType.LPStr)]string msg, [MarshalAs(UnmanagedType.LPStr)]string attachment, [MarshalAs(UnmanagedType.LPStr)]string mail_server);

        /// <summary>
        /// Returns the native result as it is; throwExceptions is not consulted, so a failed send
        /// shows up only in the return value.
        /// </summary>
        public static int SendEmail(string to, string from, string sub, string msg, string attachment, string mail_server)
        {
            int rc = CTISendEmail(to, from, sub, msg, attachment, mail_server);
            return rc;
        }

        /// <summary>
        /// Start
        /// </summary>
        /// <param name="logfile_name">name of the logfile to open
        /// this routine will append a timestamp to this name before opening</param>
        /// <param name="screen_flag">specify if logging should also be sent to the screen (or the console if there is no active screen)</param>
        /// <param name="path_to_deadairfiles">when there is a voice overflow, most of the silence is removed and the file is written to this directory</param>
        /// <param name="DoSetChannelState">determines how the CTI will set channel states</param>
        /// <returns></returns>
        [DllImport("cti32.dll",CharSet=CharSet.Ansi)]
        private static extern int CTIStart([MarshalAs(UnmanagedType.LPStr)]string logfile_name, int screen_flag, [MarshalAs(UnmanagedType.LPStr)]string path_to_deadairfiles, int DoSetChannelState);
        /// <summary>
        /// Any nonzero result throws CTIException when throwExceptions is set. Otherwise the
        /// nonzero code is simply returned.
        /// </summary>
        public static int Start(string logfile_name, int screen_flag, string path_to_deadairfiles, int DoSetChannelState)
        {
            int rc = CTIStart(logfile_name,screen_flag, path_to_deadairfiles, DoSetChannelState);
            if((rc != 0) && (throwExceptions == true))
            {
                throw new CTIException("Start");
            }
            return rc;
        }
        [DllImport("cti32.dll")]
        private static extern int CTIStop();

        /// <summary>
        /// Stop - shut down the Windows Telephony Bridge
        /// </summary>
        /// <returns></returns>
        public static int Stop()
        {
            // Same rule as Start: any nonzero return counts as failure.
            int rc = CTIStop();
            if((rc != 0) && (throwExceptions == true))
            {
                throw new CTIException("Stop");
            }
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTICheckLicense();

        /// <summary>
        /// CheckLicense
        /// </summary>
        /// <returns></returns>
        /// <remarks>
        /// This returns how many channels you are licensed for
        /// 
        /// </remarks>
        public static int CheckLicense()
        {
            // No exception path. Whatever count or code native code returns reaches the caller
            // directly, even with throwExceptions on.
            int rc = CTICheckLicense();
            return rc;
        }

        [DllImport("cti32.dll",CharSet=CharSet.Ansi)]
        private static extern int CTIOpenVoicePort([MarshalAs(UnmanagedType.LPStr)]string portname, int board, int perfectcall);

        /// <summary>
        /// OpenVoicePort
        /// </summary>
        /// <param name="portname">the name of the DCB as seen in the DBC Configuration Utility.
        /// use an empty string if there are no DCBs</param>
        /// <param name="board">the board number from the DBC Configuration Utility.
        /// use -1 if there are no DCBs</param>
        /// <param name="perfectcall">for DM3 cards this determines if perfect call defensive programming is to be used</param>
        /// <returns></returns>
        public static int OpenVoicePort(string portname ,int board, int perfectcall)
        {
            // Only -1 is treated as failure here. Every other value comes back as the port handle
            // that later channel calls take as chdev.
            int rc = CTIOpenVoicePort(portname, board, perfectcall);
            if((rc == -1) && (throwExceptions == true))
            {
                throw new CTIException("OpenVoicePort");
            }
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTICloseVoicePort(int chdev);

        /// <summary>
        /// CloseVoicePort
        /// </summary>
        /// <param name="chdev">value returned by OpenVoicePort()</param>
        /// <returns></returns>
        public static int CloseVoicePort(int chdev)
        {
            // Closing reports success as 0, so any other value throws when throwExceptions is set.
            int rc = CTICloseVoicePort(chdev);
            if((rc != 0) && (throwExceptions == true))
            {
                throw new CTIException("CloseVoicePort");
            }
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTISetHook(int chdev, HookState hook);

        /// <summary>
        /// SetHook - go onh/off/flash hook for a voice port
        /// </summary>
        /// <param name="chdev">value returned by OpenVoicePort</param>
        /// <param name="hook">OFFHOOK, ONHOOK, FLASHHOOK for voice ports</param>
        /// <returns></returns>
        public static int SetHook(int chdev , HookState hook)
        {
            // No failure check: the native code is returned even when throwExceptions is true.
            int rc = CTISetHook(chdev , hook);
            return rc;
        }

        /// <summary>
        /// The nine arguments reach cti32.dll in this order. The strings are ANSI copies, so
        /// nothing native code writes into them returns to the caller.
        /// </summary>
        [DllImport("cti32.dll",CharSet=CharSet.Ansi)]
        private static extern TermCode CTIPlay(int chdev, Source source, VoiceFormat voice_format, 
            [MarshalAs(UnmanagedType.LPStr)]string FileName, int Fhandle, [MarshalAs(UnmanagedType.LPStr)]string prompt_to_play, 
            [MarshalAs(UnmanagedType.LPStr)]string digmask, int ClearDigitBuffer, [MarshalAs(UnmanagedType.LPStr)]string error_file);

        /// <summary>
        /// Play
        /// </summary>
        /// <param name="chdev"></param>
        /// <param name="source"></param>
        /// <param name="voice_format"></param>
        /// <param name="FileName"></param>
        /// <param name="Fhandle"></param>
        /// <param name="prompt_to_play"></param>
        /// <param name="digmask"></param>
        /// <param name="ClearDigitBuffer">whether or not any previously input digits should be cleared from the buffer before the playing of the message begins.</param>
        /// <param name="error_file"></param>
        /// <returns></returns>
        public static TermCode Play(int chdev, Source source, VoiceFormat voice_format, string FileName, int Fhandle, string prompt_to_play, string digmask, int ClearDigitBuffer, string error_file)
        {
            // With the default switches (throwExceptions false, throwHangUp true), a TM_ERROR
            // result is returned quietly, a caller hanging up mid-prompt yields TM_LCOFF and so a
            // HangupException, and a digit press returns TM_DIGIT normally.
            TermCode rc = CTIPlay(chdev, source, voice_format, FileName, Fhandle, prompt_to_play, digmask, ClearDigitBuffer, error_file);
            if((rc == TermCode.TM_ERROR) && (throwExceptions == true))
            {
                throw new CTIException("Play");
            }
            else if((rc == TermCode.TM_LCOFF) && (throwHangUp == true))
            {
                throw new HangupException("Play");
            }

            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTIWaitForRing(int chdev, int NumRings, int Timeout);
 
        /// <summary>
        /// CTSSetRingCount
        /// </summary>
        /// <remarks>
        /// The preferred method for detecting a ring when using the UNISYN or Intel
        /// D/41 boards is to use either CTSOffhookOnRing() or CTSWaitEvent() to detect
        /// the ring.  In the event that you are unable to use either of these methods,
        /// use this function to set the number of ringing cycles that must be received
        /// before the call is considered as ringing, this value should then be followed
        /// by a call to either CTSWaitForOffhook() or CTSOffhookOnRing().
        /// Setting the value to 0 disables ring detection for a given channel
        /// 
        /// NOTE: this function overrides the setting maintained by CTSSetButtons() (StartUP Parameter 0x3000001 )
        /// </remarks>
        /// <param name="chdev">the voice channel device descriptor you want to modify</param>
        /// <param name="NumRings">number of ring cycles that must be sensed before the channel is considered as ringing.
        /// A value of 1 works if you are using CTSWaitForRing() or if you have SetButtons set to 1
        /// (because Dialogic counts an on-hook period after the ring cycle as 1 count)
        /// </param>
        /// <param name="Timeout">NumRings has been sxet to zero indicating we should wait until the channel starts
        /// ringing, this wait will timeout based on the time selected
        /// (should be enough time until the channel starts ringing with rhythm
        /// (esp. for TASI channels), after which we can do a WaitForHook to pick the line up again)
        /// in milliseconds, use -1 if you never want to time out</param>
        /// <returns></returns>
        /// <returns></returns>
        public static int WaitForRing(int chdev, int NumRings , int Timeout)
        {
            // Returned untouched. NumRings and Timeout reach native code exactly as given, -1
            // included.
            int rc = CTIWaitForRing(chdev, NumRings , Timeout);
            return rc;
        }

        /// <summary>
        /// buffer is a StringBuilder, marshaled as a writable ANSI buffer whose capacity is all the
        /// room native code gets.
        /// </summary>
        [DllImport("cti32.dll",CharSet=CharSet.Ansi)]
        private static extern TermCode CTIGetDigits(int chdev, int MaxDigits, int MaxTime, int IDDTimeout, 
            [MarshalAs(UnmanagedType.LPStr)]string TermDigits, StringBuilder buffer, int ClearDigitBuffer);

        /// <summary>
        /// GetDigits - get/collect digits from the phone line
        /// </summary>
        /// <param name="chdev">handle returned by OpenVoicePort</param>
        /// <param name="MaxDigits">max number of digits before terminating</param>
        /// <param name="MaxTime">max time (in milliseconds) before terminating; the timer starts with the first digit.
        /// use -1 for infinite time</param>
        /// <param name="IDDTimeout">timeout on first digit; use -1 for infinite</param>
        /// <param name="TermDigits">list of termination digits e.g. "#*"; these digits will be added to the buffer; blank line means no termination digits</param>
        /// <param name="buffer">buffer where the digits will be returned to</param>
        /// <param name="ClearDigitBuffer">whether to clear previously input digits before executing play</param>
        /// <returns>returns a reason for termination as defined in cti32.cs</returns>
        public static TermCode GetDigits(int chdev, int MaxDigits, int MaxTime, int IDDTimeout, string TermDigits, ref string buffer, int ClearDigitBuffer)
        {
            
            // The 100 characters of capacity are all the room handed to native code, and the
            // collected digits, including any termination digit, land here.
            StringBuilder sb = new StringBuilder(100);
           
            TermCode rc = CTIGetDigits(chdev, MaxDigits, MaxTime, IDDTimeout, TermDigits, sb, ClearDigitBuffer);
            // If an exception is thrown here, the assignment below never runs. The caller's buffer
            // then keeps its old value, and the digits that were collected are lost.
            if((rc == TermCode.TM_ERROR) && (throwExceptions == true))
            {
                throw new CTIException("GetDigits");
            }
            else if((rc == TermCode.TM_LCOFF) && (throwHangUp == true))
            {
                throw new HangupException("GetDigits");
            }
            
            // Reached only when no exception was thrown. If native code wrote nothing, this is an
            // empty string.
            buffer = sb.ToString();
            return rc;
        }

        /// <summary>
        /// bytes_recorded and talk_time are passed by ref, so native code writes the counts
        /// straight into the caller's variables.
        /// </summary>
        [DllImport("cti32.dll",CharSet=CharSet.Ansi)]
        private static extern TermCode CTIRecord(int chdev, Source source, VoiceFormat voice_format, 
            [MarshalAs(UnmanagedType.LPStr)]string FileName, int Fhandle, int prompt, int MaxTime, int MaxSilence, 
            [MarshalAs(UnmanagedType.LPStr)]string digmask, int ClearDigitBuffer, int beep, [MarshalAs(UnmanagedType.LPStr)]string error_file, ref int bytes_recorded, ref int talk_time);

        /// <summary>
        /// Record
        /// </summary>
        /// <param name="chdev"></param>
        /// <param name="source"></param>
        /// <param name="voice_format"></param>
        /// <param name="FileName"></param>
        /// <param name="Fhandle"></param>
        /// <param name="prompt"></param>
        /// <param name="MaxTime">Max time (in milliseconds) to record, use -1 for infinite</param>
        /// <param name="MaxSilence">max silence (in miliseconds) to record, use -1 for infinite</param>
        /// <param name="digmask"></param>
        /// <param name="ClearDigitBuffer">whether or not any previously input digits should be cleared from the buffer before the recording begins.</param>
        /// <param name="beep">whether or not a beep should be played to indicate the start of the recording</param>
        /// <param name="error_file"></param>
        /// <param name="bytes_recorded"></param>
        /// <param name="talk_time">If the call is terminated because of silence, the return will give the amount of 
        /// talk seconds before the silence. The application can play silence to verify that at least
        /// seconds of the recording is talk.</param>
        /// <returns></returns>
        public static TermCode Record(int chdev, Source source, VoiceFormat voice_format, string FileName, int Fhandle,  int prompt, int MaxTime, int MaxSilence, string digmask, int ClearDigitBuffer, int beep,  string error_file, ref int bytes_recorded, ref int talk_time)
        {
            TermCode rc = CTIRecord(chdev, source, voice_format , FileName, Fhandle, prompt, MaxTime, MaxSilence, digmask, ClearDigitBuffer, beep, error_file , ref bytes_recorded, ref talk_time);
            // Because the counts travel by ref, they are already updated when a CTIException or
            // HangupException leaves this method. A caller that catches the exception can still
            // read them.
            if((rc == TermCode.TM_ERROR) && (throwExceptions == true))
            {
                throw new CTIException("Record");
            }
            else if((rc == TermCode.TM_LCOFF) && (throwHangUp == true))
            {
                throw new HangupException("Record");
            }
            return rc;
        }

        [DllImport("cti32.dll",CharSet=CharSet.Ansi)]
        private static extern TermCode CTIPlayError(int chdev, [MarshalAs(UnmanagedType.LPStr)]string system_error_file, VoiceFormat voice_format);
        /// <summary>
        /// PlayError
        /// </summary>
        /// <param name="chdev"></param>
        /// <param name="system_error_file">file name opened with CTSSetErrorFileName()</param>
        /// <param name="voice_format">enumerator describing how to playback the data</param>
        /// <returns></returns>
        /// <remarks>
        /// Plays an announcement to the channel based upon the last CTS function
        /// that returned errors.  You set the file name used in this call using
        /// CTSSetErrorFileName().
        /// </remarks>
        public static TermCode PlayError(int chdev, string system_error_file, VoiceFormat voice_format)
        {
            // Same TM_ERROR and TM_LCOFF handling as Play.
            TermCode rc = CTIPlayError(chdev, system_error_file, voice_format);
            if((rc == TermCode.TM_ERROR) && (throwExceptions == true))
            {
                throw new CTIException("PlayError");
            }
            else if((rc == TermCode.TM_LCOFF) && (throwHangUp == true))
            {
                throw new HangupException("PlayError");
            }
            return rc;
        }

        [DllImport("cti32.dll",CharSet=CharSet.Ansi)]
        private static extern TermCode CTIPlayNumber(int chdev, Source source,
                VoiceFormat voice_format, [MarshalAs(UnmanagedType.LPStr)]string MemPtr, int Fhandle, [MarshalAs(UnmanagedType.LPStr)]string str,
                [MarshalAs(UnmanagedType.LPStr)]string format_spoken, [MarshalAs(UnmanagedType.LPStr)]string TermDigits, int ClearDigitBuffer, [MarshalAs(UnmanagedType.LPStr)]string error_file);

        /// <summary>
        /// PlayNumber
        /// </summary>
        /// <param name="chdev"></param>
        /// <param name="source"></param>
        /// <param name="voice_format"></param>
        /// <param name="MemPtr"></param>
        /// <param name="Fhandle"></param>
        /// <param name="str"></param>
        /// <param name="format_spoken"></param>
        /// <param name="TermDigits"></param>
        /// <param name="ClearDigitBuffer"></param>
        /// <param name="error_file"></param>
        /// <returns></returns>
        /// <remarks>
        /// Notes: This is NOT printf.
        ///        This function has unique formatting instructions, see cti32.doc for details.
        /// </remarks>
        public static TermCode PlayNumber(int chdev, Source source, VoiceFormat voice_format, string MemPtr, int Fhandle, string str, string format_spoken, string TermDigits, int ClearDigitBuffer, string error_file)
        {
            // Every string goes through unchanged; the wrapper inspects only the returned
            // TermCode.
            TermCode rc = CTIPlayNumber(chdev, source, voice_format, MemPtr, Fhandle, str, format_spoken, TermDigits, ClearDigitBuffer, error_file);
            if((rc == TermCode.TM_ERROR) && (throwExceptions == true))
            {
                throw new CTIException("PlayNumber");
            }
            else if((rc == TermCode.TM_LCOFF) && (throwHangUp == true))
            {
                throw new HangupException("PlayNumber");
            }
            return rc;
        }

        [DllImport("cti32.dll", CharSet=CharSet.Ansi)]
        private static extern TermCode CTIPlayNumberSpanish(int chdev, Source source,
            VoiceFormat voice_format, [MarshalAs(UnmanagedType.LPStr)]string MemPtr, int Fhandle, [MarshalAs(UnmanagedType.LPStr)]string str,
            [MarshalAs(UnmanagedType.LPStr)]string format_spoken, [MarshalAs(UnmanagedType.LPStr)]string TermDigits, int ClearDigitBuffer, [MarshalAs(UnmanagedType.LPStr)]string error_file);

        /// <summary>
        /// Takes the same arguments as PlayNumber and applies the same result checks, but forwards
        /// to the Spanish entry point.
        /// </summary>
        public static TermCode PlayNumberSpanish(int chdev, Source source, VoiceFormat voice_format, string MemPtr, int Fhandle, string str, string format_spoken, string TermDigits, int ClearDigitBuffer, string error_file)
        {
            TermCode rc = CTIPlayNumberSpanish(chdev, source, voice_format, MemPtr, Fhandle, str, format_spoken, TermDigits, ClearDigitBuffer, error_file);
            if((rc == TermCode.TM_ERROR) && (throwExceptions == true))
            {
                throw new CTIException("PlayNumber");
            }
            else if((rc == TermCode.TM_LCOFF) && (throwHangUp == true))
            {
                throw new HangupException("PlayNumber");
            }
            return rc;
        }

        [DllImport("cti32.dll", CharSet=CharSet.Ansi)]
        private static extern TermCode CTIPlayOrdinal(int chdev, Source source,
            VoiceFormat voice_format, [MarshalAs(UnmanagedType.LPStr)]string MemPtr, int Fhandle, [MarshalAs(UnmanagedType.LPStr)]string str, [MarshalAs(UnmanagedType.LPStr)]string TermDigits,
            int ClearDigitBuffer , [MarshalAs(UnmanagedType.LPStr)]string error_file);

        /// <summary>
        /// Unlike PlayNumber, it has no format_spoken argument; the result checks are the same.
        /// </summary>
        public static TermCode PlayOrdinal(int chdev, Source source, VoiceFormat voice_format, string MemPtr, int Fhandle, string str, string TermDigits, int ClearDigitBuffer, string error_file)
        {
            TermCode rc = CTIPlayOrdinal(chdev, source, voice_format, MemPtr, Fhandle, str, TermDigits, ClearDigitBuffer, error_file);
            if((rc == TermCode.TM_ERROR) && (throwExceptions == true))
            {
                throw new CTIException("PlayOrdinal");
            }
            else if((rc == TermCode.TM_LCOFF) && (throwHangUp == true))
            {
                throw new HangupException("PlayOrdinal");
            }
            return rc;
        }


        [DllImport("cti32.dll", CharSet=CharSet.Ansi)]
        private static extern TermCode CTIPlayDate(int chdev, Source source,
            VoiceFormat voice_format, [MarshalAs(UnmanagedType.LPStr)]string MemPtr, int Fhandle, [MarshalAs(UnmanagedType.LPStr)]string str, [MarshalAs(UnmanagedType.LPStr)]string TermDigits,
            int ClearDigitBuffer, [MarshalAs(UnmanagedType.LPStr)]string error_file);

        /// <summary>
        /// PlayDate, PlayTime and their Spanish forms share one argument list and the same TM_ERROR
        /// and TM_LCOFF checks.
        /// </summary>
        public static TermCode PlayDate(int chdev, Source source, VoiceFormat voice_format, string MemPtr, int Fhandle, string str, string TermDigits, int ClearDigitBuffer, string error_file)
        {
            TermCode rc = CTIPlayDate(chdev, source, voice_format, MemPtr, Fhandle, str, TermDigits, ClearDigitBuffer, error_file);
            if((rc == TermCode.TM_ERROR) && (throwExceptions == true))
            {
                throw new CTIException("PlayDate");
            }
            else if((rc == TermCode.TM_LCOFF) && (throwHangUp == true))
            {
                throw new HangupException("PlayDate");
            }
            return rc;
        }

        [DllImport("cti32.dll", CharSet=CharSet.Ansi)]
        private static extern TermCode CTIPlayDateSpanish(int chdev, Source source,
            VoiceFormat voice_format, [MarshalAs(UnmanagedType.LPStr)]string MemPtr, int Fhandle, [MarshalAs(UnmanagedType.LPStr)]string str, [MarshalAs(UnmanagedType.LPStr)]string TermDigits,
            int ClearDigitBuffer, [MarshalAs(UnmanagedType.LPStr)]string error_file);


        public static TermCode PlayDateSpanish(int chdev, Source source, VoiceFormat voice_format, string MemPtr, int Fhandle, string str, string TermDigits, int ClearDigitBuffer, string error_file)
        {
            TermCode rc = CTIPlayDateSpanish(chdev, source, voice_format, MemPtr, Fhandle, str, TermDigits, ClearDigitBuffer, error_file);
            if((rc == TermCode.TM_ERROR) && (throwExceptions == true))
            {
                throw new CTIException("PlayDate");
            }
            else if((rc == TermCode.TM_LCOFF) && (throwHangUp == true))
            {
                throw new HangupException("PlayDate");
            }
            return rc;
        }

        [DllImport("cti32.dll", CharSet=CharSet.Ansi)]
        private static extern TermCode CTIPlayTime(int chdev, Source source,
            VoiceFormat voice_format, [MarshalAs(UnmanagedType.LPStr)]string MemPtr, int Fhandle, [MarshalAs(UnmanagedType.LPStr)]string str, [MarshalAs(UnmanagedType.LPStr)]string TermDigits,
            int ClearDigitBuffer, [MarshalAs(UnmanagedType.LPStr)]string error_file);

        public static TermCode PlayTime(int chdev, Source source, VoiceFormat voice_format, string MemPtr, int Fhandle, string str, string TermDigits, int ClearDigitBuffer, string error_file)
        {
            TermCode rc = CTIPlayTime(chdev, source, voice_format, MemPtr, Fhandle, str, TermDigits, ClearDigitBuffer, error_file);
            if((rc == TermCode.TM_ERROR) && (throwExceptions == true))
            {
                throw new CTIException("PlayTime");
            }
            else if((rc == TermCode.TM_LCOFF) && (throwHangUp == true))
            {
                throw new HangupException("PlayTime");
            }
            return rc;
        }

        [DllImport("cti32.dll", CharSet=CharSet.Ansi)]
        private static extern TermCode CTIPlayTimeSpanish(int chdev, Source source,
            VoiceFormat voice_format, [MarshalAs(UnmanagedType.LPStr)]string MemPtr, int Fhandle, [MarshalAs(UnmanagedType.LPStr)]string str, [MarshalAs(UnmanagedType.LPStr)]string TermDigits, int ClearDigitBuffer, [MarshalAs(UnmanagedType.LPStr)]string error_file);

        public static TermCode PlayTimeSpanish(int chdev, Source source, VoiceFormat voice_format, string MemPtr, int Fhandle, string str, string TermDigits, int ClearDigitBuffer, string error_file)
        {
            TermCode rc = CTIPlayTimeSpanish(chdev , source , voice_format, MemPtr, Fhandle, str, TermDigits, ClearDigitBuffer, error_file);
            if((rc == TermCode.TM_ERROR) && (throwExceptions == true))
            {
                throw new CTIException("PlayTime");
            }
            else if((rc == TermCode.TM_LCOFF) && (throwHangUp == true))
            {
                throw new HangupException("PlayTime");
            }

            return rc;
        }
        [DllImport("cti32.dll",CharSet=CharSet.Ansi)]
        private static extern TermCode CTIPlayChars(int chdev, Source source, VoiceFormat voice_format, [MarshalAs(UnmanagedType.LPStr)]string MemPtr,
                                                    int Fhandle, [MarshalAs(UnmanagedType.LPStr)]string str, [MarshalAs(UnmanagedType.LPStr)]string TermDigits,
                                                    int ClearDigitBuffer , [MarshalAs(UnmanagedType.LPStr)]string error_file);
        /// <summary>
        /// Same argument list and checks as PlayDate, forwarded to CTIPlayChars.
        /// </summary>
        public static TermCode PlayChars(int chdev, Source source, VoiceFormat voice_format, string MemPtr, int Fhandle, string str, string TermDigits, int ClearDigitBuffer, string error_file)
        {
            TermCode rc = CTIPlayChars(chdev, source, voice_format, MemPtr, Fhandle, str, TermDigits, ClearDigitBuffer, error_file);
            if((rc == TermCode.TM_ERROR) && (throwExceptions == true))
            {
                throw new CTIException("PlayChars");
            }
            else if((rc == TermCode.TM_LCOFF) && (throwHangUp == true))
            {
                throw new HangupException("PlayChars");
            }
            return rc;
        }

        /// <summary>
        /// Returns DialResult, so the native int becomes that enum without a check.
        /// originating_phone_number is a separate ANSI string argument.
        /// </summary>
        [DllImport("cti32.dll",CharSet=CharSet.Ansi)]
        private static extern DialResult CTIDial(int chdev, [MarshalAs(UnmanagedType.LPStr)]string dialstr, int call_progress, int maxtime, 
                                                 [MarshalAs(UnmanagedType.LPStr)]string originating_phone_number);

        /// <summary>
        /// CTSDialTone
        /// </summary>
        /// <param name="chdev"></param>
        /// <param name="dialstr">first character "t"for tone dialing and "p" for pulse.
        /// Digits can be 0 to 9, *, #, :, A, B, C, D and T (for 5.5 s timer context) or
        /// P (for pause). V indicates waiting to DSP Voice Detection or Positive
        /// Voice Detection (VOD) if call progress is enabled. "d", "w" and "W", where
        /// d means dial, w means wait dial tone (1 sec) and W means wait second dial
        /// tone (5 secs). S means to wait for silence. v means to wait for energy.
        /// </param>
        /// <param name="call_progress">either ENABLE_CALL_PROGRESS or DISABLE_CALL_PROGRESS</param>
        /// <param name="maxtime">maximum time in ms that the dialing process will take, set this conservativly as SIT/busy
        /// times are usually passed over very quickly</param>
        /// <param name="originating_phone_number"></param>
        /// <returns></returns>
        /// <remarks>
        /// </remarks>
        public static DialResult Dial(int chdev , string dialstr , int call_progress , int maxtime, string originating_phone_number)
        {
            // A busy line returns CR_BUSY (7) whatever the switches are. A native -1 becomes
            // CR_FAIL and throws only if throwExceptions is true; otherwise the caller must
            // compare against both error codes.
            DialResult rc = CTIDial(chdev , dialstr , call_progress , maxtime, originating_phone_number);
            if((rc == DialResult.CR_ERROR) && (throwExceptions == true))
            {
                throw new CTIException("Dial");
            }
            else if((rc == DialResult.CR_FAIL) && (throwExceptions == true))
            {
                throw new CTIException("Dial");
            }
            return rc;
        }

        [DllImport("cti32.dll",CharSet=CharSet.Ansi)]
        private static extern DialResult CTIDialE1(int chdev, [MarshalAs(UnmanagedType.LPStr)]string dialstr, int call_progress, int maxtime, 
            [MarshalAs(UnmanagedType.LPStr)]string originating_phone_number);
        /// <summary>
        /// Applies the same two checks as Dial but calls a separate native entry point.
        /// </summary>
        public static DialResult DialE1(int chdev, string dialstr, int call_progress, int maxtime, string originating_phone_number)
        {
            DialResult rc = CTIDialE1(chdev , dialstr , call_progress , maxtime, originating_phone_number);
            if((rc == DialResult.CR_ERROR) && (throwExceptions == true))
            {
                throw new CTIException("Dial");
            }
            else if((rc == DialResult.CR_FAIL) && (throwExceptions == true))
            {
                throw new CTIException("Dial");
            }
            return rc;
        }

        [DllImport("cti32.dll", EntryPoint="CTISetDigType")]
        private static extern int CTISetDigType(int chdev, [MarshalAs(UnmanagedType.U2)] int dmask);

        /// <summary>
        /// CTSSetDigType
        /// </summary>
        /// <param name="chdev"></param>
        /// <param name="dmask">DM_DTMF means all digits will be considered termination digits;
        /// DM_NONE means that no digit will terminate playback; bitwise-or of
        /// (digmask = DM_0, for example, bitwise DM_1, DM_2,DM_3, DM_4 ,DM_5, DM_6, DM_7,
        /// DM_8, DM_9, DM_STAR, DM_POUND, DM_A, DM_B, DM_C, or DM_D) means
        /// just these digits will be termination digits.
        /// </param>
        /// <returns></returns>
        public static int SetDigType(int chdev, int dmask)
        {
            // Nonzero means failure for this setter.
            int rc = CTISetDigType(chdev, dmask);
            if((rc != 0) && (throwExceptions == true))
            {
                throw new CTIException("SetDigType");
            }
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTISetVolume(int chdev, int adjsize);

        /// <summary>
        /// CTSSetVolume
        /// </summary>
        /// <param name="chdev"></param>
        /// <param name="adjsize">-1 decreases the volume by 1 dB, 1 increases the volume by 1 dB and 0 
        /// keeps the volume subject to the Volume parameter</param>
        /// <returns></returns>
        public static int SetVolume(int chdev, int adjsize)
        {
            int rc = 0;
            // -1, 0 and 1 are the documented steps. Other values still go to native code
            // unchanged, and there is no failure check.
            rc = CTISetVolume(chdev, adjsize);
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTISetSpeed(int chdev, int adjsize);

        /// <summary>
        /// CTSSetSpeed
        /// </summary>
        /// <param name="chdev"></param>
        /// <param name="adjsize">-1 decreases the speed by 10%, 1 increases the speed by 10% and 0 keeps
        /// the speed subject to the Speed parameter
        /// </param>
        /// <returns></returns>
        public static int SetSpeed(int chdev, int adjsize)
        {
            // Same convention as SetVolume: the step is forwarded as given, and the result comes
            // back unchecked.
            int rc = CTISetSpeed(chdev, adjsize);
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTIClearDigitBuffer(int chdev);

        public static int ClearDigitBuffer(int chdev)
        {
            // Throws on any nonzero result when throwExceptions is set.
            int rc = CTIClearDigitBuffer(chdev);
            if((rc != 0) && (throwExceptions == true))
            {
                throw new CTIException("ClearDigitBuffer");
            }
            return rc;
        }

        /// <summary>
        /// Two frequencies, two amplitudes and a duration, all forwarded by the wrapper without
        /// checks.
        /// </summary>
        [DllImport("cti32.dll", CharSet=CharSet.Ansi)]
        private static extern TermCode CTIPlayTone(int chdev, int freq1, int freq2, int amp1, int amp2, 
            int duration, [MarshalAs(UnmanagedType.LPStr)]string TermDigits, int ClearDigitsBuffer);

        public static TermCode PlayTone(int chdev, int freq1, int freq2, int amp1, int amp2,  int duration, string TermDigits, int ClearDigitsBuffer)
        {
            TermCode rc = CTIPlayTone(chdev, freq1, freq2, amp1, amp2, duration, TermDigits, ClearDigitsBuffer);
            if((rc == TermCode.TM_ERROR) && (throwExceptions == true))
            {
                throw new CTIException("PlayTone");
            }
            else if((rc == TermCode.TM_LCOFF) && (throwHangUp == true))
            {
                throw new HangupException("PlayTone");
            }
            return rc;
        }

        [DllImport("cti32.dll", CharSet=CharSet.Ansi)]
        private static extern int CTIPlayStream(int chdev, VoiceFormat voice_format, int StreamHandle, [MarshalAs(UnmanagedType.LPStr)]string digmask, 
            int ClearDigitBuffer, [MarshalAs(UnmanagedType.LPStr)]string error_file);

        public static int PlayStream(int chdev, VoiceFormat voice_format, int StreamHandle, string digmask, int ClearDigitBuffer, string error_file)
        {
            // PlayStream returns int rather than TermCode. Its failure test is therefore any
            // nonzero value, and a hang-up raises no HangupException here.
            int rc = CTIPlayStream(chdev, voice_format, StreamHandle, digmask, ClearDigitBuffer, error_file);
            if((rc != 0) && (throwExceptions == true))
            {
                throw new CTIException("PlayStream");
            }
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTIAllocateStream(int dev);

        public static int AllocateStream(int dev)
        {
            // Only -1 counts as failure; any other value is returned as the result.
            int rc = CTIAllocateStream(dev);
            if((rc == -1) && (throwExceptions == true))
            {
                throw new CTIException("AllocateStream");
            }
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTIDeallocateStream(int dev, int sh);

        public static int DeallocateStream(int dev, int sh)
        {
            // No failure check; the native result comes back as it is.
            int rc = CTIDeallocateStream(dev , sh);
            return rc;
        }

        [DllImport("cti32.dll", CharSet=CharSet.Ansi)]
        private static extern int CTIAddStreamBuffer(int dev, int sh, [MarshalAs(UnmanagedType.LPStr)]string buf, int len);

        public static int AddStreamBuffer(int dev, int sh, string buf, int len)
        {
            // len is passed separately from buf and is not compared with the string's length. -1
            // is the failure value.
            int rc = CTIAddStreamBuffer(dev, sh, buf, len);
            if((rc == -1) && (throwExceptions == true))
            {
                throw new CTIException("AddStreamBuffer");
            }
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTIIsStreamDone(int dev);

        public static int IsStreamDone(int dev)
        {
            // Checks two values. -1 throws CTIException when throwExceptions is set, and 8, the
            // same number as TermCode.TM_LCOFF, throws HangupException when throwHangUp is set,
            // which is the default.
            int rc = CTIIsStreamDone(dev);
            if((rc == -1) && (throwExceptions == true))
            {
                throw new CTIException("IsStreamDone");
            }
            else if((rc == 8) && (throwHangUp == true))
            {
                throw new HangupException("IsStreamDone");
            }
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTISetEndOfData(int sh);

        public static int SetEndOfData(int sh)
        {
            int rc = CTISetEndOfData(sh);
            return rc;
        }

        /// <summary>
        /// dev and event_type are ref ints that native code fills; event_data is sent as an ANSI
        /// copy.
        /// </summary>
        [DllImport("cti32.dll")]
        private static extern int CTIWaitEvent(int timeout, ref int dev, ref int event_type, 
            [MarshalAs(UnmanagedType.LPStr)]string event_data);

        /// <summary>
        /// CTSWaitEvent
        /// </summary>
        /// <param name="timeout">max time in ms to wait for an event to occur.  Use -1 to wait forever</param>
        /// <param name="dev"> a descriptor can be returned indicating which channel the event occured</param>
        /// <param name="event_type">the type of event can be returned in this integer, i.e. CTSEV_MSGGOOD</param>
        /// <param name="event_data">any extended data associated with the event can be returned in this string</param>
        /// <returns></returns>
        public static int WaitEvent(int timeout, ref int dev, ref int event_type, string event_data)
        {
            int rc = CTIWaitEvent(timeout , ref dev, ref event_type , event_data);
            // Any nonzero result throws when throwExceptions is set, so with that switch on, 0 is
            // the only value a caller can receive.
            if((rc != 0) && (throwExceptions == true))
            {
                throw new CTIException("WaitEvent");
            }
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTIWaitForWink(int chdev, int Timeout);

        public static int WaitForWink(int chdev, int Timeout)
        {
            // Neither WaitForWink nor WaitForHangup checks its result; timeouts and errors alike
            // come back as the return value.
            int rc = CTIWaitForWink(chdev , Timeout);
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTIWaitForHangup(int chdev, int Timeout);

        public static int WaitForHangup(int chdev, int Timeout)
        {
            int rc = CTIWaitForHangup(chdev, Timeout);
            return rc;
        }

        [DllImport("cti32.dll", CharSet=CharSet.Ansi)]
        private static extern int CTIVersion(StringBuilder str);

        /// <summary>
        /// Returns null rather than throwing when the native call reports a nonzero result,
        /// regardless of throwExceptions.
        /// </summary>
        public static string Version()
        {
            // Room for 50 characters of version text.
            StringBuilder str = new StringBuilder(50);
            int rc = CTIVersion(str);
            if(rc != 0) return null;
            else return str.ToString();
        }

        [DllImport("cti32.dll")]
        private static extern int CTIWink(int chdev);

        public static int Wink(int chdev)
        {
            int rc = CTIWink(chdev);
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTILastPlay(int chdev);

        public static int LastPlay(int chdev)
        {
            int rc = CTILastPlay(chdev);
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTIStopChannel(int dev);

        public static int StopChannel(int dev)
        {
            int rc = CTIStopChannel(dev);
            if((rc != 0) && (throwExceptions == true))
            {
                throw new CTIException("StopChannel");
            }
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTIIsHangUp(int chdev);

        public static int IsHangUp(int chdev)
        {
            // Only -1 throws; every other value is the native answer and is returned.
            int rc = CTIIsHangUp(chdev);
            if((rc == -1) && (throwExceptions == true))
            {
                throw new CTIException("IsHangUp");
            }
            return rc;
        }

        [DllImport("cti32.dll", CharSet=CharSet.Ansi)]
        private static extern int CTIOpenStation([MarshalAs(UnmanagedType.LPStr)]string portname, int board);

        /// <summary>
        /// CTSOpenStation
        /// </summary>
        /// <param name="portname">the name of the DCB as seen in the DBC Configuration Utility.
        /// use an empty string if there are no DCBs</param>
        /// <param name="board">the board number from the DBC Configuration Utility.
        /// use -1 if there are no DCBs</param>
        /// <returns></returns>
        public static int OpenStation(string portname, int board)
        {
            // Only -1 is failure; any other value is the station handle returned to the caller.
            int rc = CTIOpenStation(portname, board);
            if((rc == -1) && (throwExceptions == true))
            {
                throw new CTIException("OpenStation");
            }
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTICloseStation(int chdev);

        public static int CloseStation(int chdev)
        {
            int rc = CTICloseStation(chdev);
            if((rc != 0) && (throwExceptions == true))
            {
                throw new CTIException("CloseStation");
            }
            return rc;
        }

        [DllImport("cti32.dll", CharSet=CharSet.Ansi)]
        private static extern int CTIOpenDCB([MarshalAs(UnmanagedType.LPStr)]string portname, int board);

        public static int OpenDCB(string portname, int board)
        {
            // Unlike the other Open methods, this one treats any nonzero result as failure.
            int rc = CTIOpenDCB(portname , board);
            if((rc != 0) && (throwExceptions == true))
            {
                throw new CTIException("OpenDCB");
            }
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTICloseDCB(int chdev);

        public static int CloseDCB(int chdev)
        {
            int rc = CTICloseDCB(chdev);
            if((rc == -1) && (throwExceptions == true))
            {
                throw new CTIException("CloseStation");
            }
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTIGetStationHookState(int chdev);

        public static int GetStationHookState(int chdev)
        {
            // Only -1 throws; any other value is returned as the hook state.
            int rc = CTIGetStationHookState(chdev);
            if((rc == -1) && (throwExceptions == true))
            {
                throw new CTIException("GetStationHookState");
            }
            return rc;
        }

		[DllImport("cti32.dll")]
		private static extern int CTIWaitForOffhook(int chdev, int Timeout);

		public static int WaitForOffhook(int chdev, int Timeout)
		{
			int rc = CTIWaitForOffhook(chdev , Timeout);
			return rc;
		}

		[DllImport("cti32.dll")]
		private static extern int CTIRingStation(int chdev, int rings);

		public static int RingStation(int chdev, int rings)
		{
			// rings is forwarded as given, and only -1 throws.
			int rc = CTIRingStation(chdev , rings);
			if((rc == -1) && (throwExceptions == true))
			{
				throw new CTIException("RingStation");
			}
			return rc;
		}

		[DllImport("cti32.dll")]
		private static extern int CTIZiptoneStation(int chdev);

		public static int ZiptoneStation(int chdev)
		{
			// Nonzero means failure.
			int rc = CTIZiptoneStation(chdev);
			if((rc != 0) && (throwExceptions == true))
			{
				throw new CTIException("ZiptoneStation");
			}
			return rc;
		}

		[DllImport("cti32.dll")]
		private static extern int CTIStationVolume(int chdev, int step, int reset_flag);

		public static int StationVolume(int chdev, int step, int reset_flag)
		{
            // step and reset_flag are forwarded as given, and nonzero means failure.
            int rc = CTIStationVolume(chdev, step, reset_flag);
			if((rc != 0) && (throwExceptions == true))
			{
				throw new CTIException("StationVolume");
			}
			return rc;
		}

        [DllImport("cti32.dll")]
        private static extern int CTISetConfAttributes(int chdev, ConfChanAttr attr);
        public static int SetConfAttributes(int chdev , ConfChanAttr attr)
        {
            // attr may combine several ConfChanAttr flags and reaches native code as one int, e.g.
            // MSPA_DIG | MSPA_NOAGC is 0x24. Nonzero means failure.
            int rc = CTISetConfAttributes(chdev , attr);
            if((rc != 0) && (throwExceptions == true))
            {
                throw new CTIException("SetConfAttributes");
            }
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTIEstConf(int msidev, int dev1, int dev2, int dev3, int dev4, ConfAttrib ConfAttrib);
        public static int EstConf(int msidev, int dev1, int dev2, int dev3, int dev4, ConfAttrib ConfAttrib)
        {
            // Only -1 counts as failure, so the result is handed back as a value rather than a
            // plain status. All four device arguments are always passed.
            int rc = CTIEstConf(msidev , dev1, dev2, dev3, dev4, ConfAttrib);
            if((rc == -1) && (throwExceptions == true))
            {
                throw new CTIException("EstConf");
            }
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTIDelConf(int msidev, int confID);
        public static int DelConf(int msidev, int confID)
        {
            // DelConf, AddToConf and RemFromConf report success as 0 and throw on anything else.
            int rc = CTIDelConf(msidev , confID);
            if((rc != 0) && (throwExceptions == true))
            {
                throw new CTIException("DelConf");
            }
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTIAddToConf(int msidev, int confID, int chdev);
        public static int AddToConf(int msidev, int confID, int chdev)
        {
            int rc = CTIAddToConf(msidev , confID , chdev);
            if((rc != 0) && (throwExceptions == true))
            {
                throw new CTIException("AddToConf");
            }
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTIRemFromConf(int msidev, int confID, int chdev);
        public static int RemFromConf(int msidev, int confID, int chdev)
        {
            int rc = CTIRemFromConf(msidev, confID, chdev);
            if((rc != 0) && (throwExceptions == true))
            {
                throw new CTIException("RemFromConf");
            }
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTIEstExtCon(int msibrddev, int msidevtoextend, int extdev);
        public static int EstExtCon(int msibrddev, int msidevtoextend, int extdev)
        {
            // Only -1 is failure; any other value is returned as the result.
            int rc = CTIEstExtCon(msibrddev , msidevtoextend , extdev);
            if((rc == -1) && (throwExceptions == true))
            {
                throw new CTIException("EstExtCon");
            }
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTIDelExtCon(int msibrddev, int extID, int extdev);

        public static int DelExtCon(int msibrddev, int extID, int extdev)
        {
            // Nonzero means failure.
            int rc = CTIDelExtCon(msibrddev , extID , extdev);
            if((rc != 0) && (throwExceptions == true))
            {
                throw new CTIException("DelExtCon");
            }
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTIMonitorConf(int msidev, int confID);

        public static int MonitorConf(int msidev, int confID)
        {
            // MonitorConf treats only -1 as failure, while UnmonitorConf below throws on any
            // nonzero result.
            int rc = CTIMonitorConf(msidev , confID);
            if((rc == -1) && (throwExceptions == true))
            {
                throw new CTIException("MonitorConf");
            }
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTIUnmonitorConf(int msidev, int confID);

        public static int UnmonitorConf(int msidev, int confID)
        {
            int rc = CTIUnmonitorConf(msidev , confID);
            if((rc != 0) && (throwExceptions == true))
            {
                throw new CTIException("UnmonitorConf");
            }
            return rc;
        }

        [DllImport("cti32.dll", CharSet=CharSet.Ansi)]
        private static extern int CTIFileOpen([MarshalAs(UnmanagedType.LPStr)]string filep, FileFlags flags);

        public static int FileOpen(string filep, FileFlags flags)
        {
            // flags reaches native code as the int of the combined FileFlags. Only -1 is failure,
            // so any other value is the handle returned to the caller.
            int rc = CTIFileOpen(filep , flags);
            if((rc == -1) && (throwExceptions == true))
            {
                throw new CTIException("FileOpen");
            }
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTIFileClose(int handle);

        public static int FileClose(int handle)
        {
            int rc = CTIFileClose(handle);
            if((rc != 0) && (throwExceptions == true))
            {
                throw new CTIException("Fileclose");
            }
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTIFileSeek(int handle, int offset, int origin);

        public static int FileSeek(int handle, int offset, int origin)
        {
            // -1 is failure. origin is a raw int here, with no enum to limit it.
            int rc = CTIFileSeek(handle , offset , origin);
            if((rc == -1) && (throwExceptions == true))
            {
                throw new CTIException("FileSeek");
            }
            return rc;
        }

        public static int FileRead(int handle, ref string buffer, int count)
        {
            // Gives native code count plus 100 characters of room; for a count of 512 the builder
            // holds 612.
            StringBuilder sbBuf = new StringBuilder(count+100);
            int rc = CTIFileRead(handle , sbBuf , count);

            if((rc == -1) && (throwExceptions == true))
            {
                throw new CTIException("FileRead");
            }
            // Skipped when an exception is thrown, which leaves the caller's buffer as it was.
            // Otherwise it holds the ANSI text native code wrote, up to its terminating zero.
            buffer = sbBuf.ToString();
            return rc;
        }

        /// <summary>
        /// Declared after its wrapper, which C# allows because member order within a class does not
        /// matter.
        /// </summary>
        [DllImport("cti32.dll")]
        private static extern int CTIFileRead(int handle, StringBuilder buffer, 
            [MarshalAs(UnmanagedType.U4)] int count);

        [DllImport("cti32.dll", CharSet=CharSet.Ansi)]
        private static extern int CTIFileWrite(int handle, [MarshalAs(UnmanagedType.LPStr)]string buffer, [MarshalAs(UnmanagedType.U4)] int count);

        public static int FileWrite(int handle, string buffer, int count)
        {
            // -1 is failure.
            int rc = CTIFileWrite(handle , buffer, count);
            if((rc == -1) && (throwExceptions == true))
            {
                throw new CTIException("FileWrite");
            }
            return rc;
        }

        [DllImport("cti32.dll", CharSet=CharSet.Ansi)]
        private static extern int CTIOpenT1Port([MarshalAs(UnmanagedType.LPStr)]string portname, int board);
        
        public static int OpenT1Port(string portname, int board)
        {
            // Only -1 is failure; any other value is the T1 port handle.
            int rc = CTIOpenT1Port(portname , board);
            if((rc == -1) && (throwExceptions == true))
            {
                throw new CTIException("OpenT1Port");
            }
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTICloseT1Port(int chdev);

        public static int CloseT1Port(int chdev)
        {
            // Nonzero means failure.
            int rc = CTICloseT1Port(chdev);
            if((rc != 0) && (throwExceptions == true))
            {
                throw new CTIException("CloseT1Port");
            }
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTI_ISDN_DNIS_ANI(int chdev, StringBuilder dnis, StringBuilder ani);
        /// <summary>
        /// Both outputs get 200 characters of room and are assigned whatever rc is, so they may be
        /// empty after a failure. This wrapper has no exception path.
        /// </summary>
        public static int ISDN_DNIS_ANI(int chdev , ref string dnis , ref string ani)
        {
            StringBuilder dnisSB = new StringBuilder(200);
            StringBuilder aniSB  = new StringBuilder(200);
            int rc = CTI_ISDN_DNIS_ANI(chdev, dnisSB, aniSB);
            dnis = dnisSB.ToString();
            ani = aniSB.ToString();
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTI_ISDN_DNIS_ANI_EX(int chdev, StringBuilder dnis, StringBuilder ani, StringBuilder name);
        /// <summary>
        /// Adds a third 200-character buffer for name. As above, all three outputs are set
        /// regardless of rc.
        /// </summary>
        public static int ISDN_DNIS_ANI_EX(int chdev , ref string dnis , ref string ani, ref string name)
        {
            StringBuilder dnisSB = new StringBuilder(200);
            StringBuilder aniSB  = new StringBuilder(200);
            StringBuilder nameSB = new StringBuilder(200);
            int rc = CTI_ISDN_DNIS_ANI_EX(chdev, dnisSB, aniSB, nameSB);
            dnis = dnisSB.ToString();
            ani = aniSB.ToString();
            name = nameSB.ToString();
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTI_ISDN_Shutdown();

        public static int ISDN_Shutdown()
        {
            // Nonzero means failure.
            int rc = CTI_ISDN_Shutdown();
            if((rc != 0) && (throwExceptions == true))
            {
                throw new CTIException("ISDN_Shutdown");
            }
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTI_ISDN_IsConnect(int chdev);

        /// <summary>
        /// Private, so only code inside this class can call it. It returns the native result
        /// without a check.
        /// </summary>
        private static int ISDN_IsConnect(int chdev)
        {
            int rc = CTI_ISDN_IsConnect(chdev);
            return rc;
        }

		[DllImport("cti32.dll", CharSet=CharSet.Ansi)]
		private static extern int CTIOpenISDNPort([MarshalAs(UnmanagedType.LPStr)]string portname, int board);

		public static int OpenISDNPort(string portname, int board)
		{
			// Only -1 is failure; any other value is the port handle.
			int rc = CTIOpenISDNPort(portname , board);
			if((rc == -1) && (throwExceptions == true))
			{
				throw new CTIException("OpenISDNPort");
			}
			return rc;
		}

		[DllImport("cti32.dll")]
		private static extern int CTICloseISDNPort(int chdev);

		public static int CloseISDNPort(int chdev)
		{
			int rc = CTICloseISDNPort(chdev);
			if((rc != 0) && (throwExceptions == true))
			{
				throw new CTIException("CloseISDNPort");
			}
			return rc;
		}

		[DllImport("cti32.dll", CharSet=CharSet.Ansi)]
		private static extern int CTIOpenGCPort([MarshalAs(UnmanagedType.LPStr)]string portname, int board, [MarshalAs(UnmanagedType.LPStr)]string protocol);
		
		public static int OpenGCPort(string portname, int board, string protocol)
		{
			// protocol is an extra ANSI string compared with OpenISDNPort, and -1 is failure.
			int rc = CTIOpenGCPort(portname , board , protocol);
			if((rc == -1) && (throwExceptions == true))
			{
				throw new CTIException("OpenGCPort");
			}
			return rc;
		}

		[DllImport("cti32.dll")]
		private static extern int CTICloseGCPort(int chdev);

		public static int CloseGCPort(int chdev)
		{
			int rc = CTICloseGCPort(chdev);
			if((rc != 0) && (throwExceptions == true))
			{
				throw new CTIException("CloseISDNPort");
			}
			return rc;
		}

		[DllImport("cti32.dll")]
		private static extern int CTISetGCOption(int dev, int option, int optionValue);
		
		public static int SetGCOption(int dev, int option, int optionValue)
		{
			// option and optionValue are plain ints forwarded as given, and a nonzero result
			// throws when throwExceptions is set.
			int rc = CTISetGCOption(dev, option, optionValue);
			if((rc != 0) && (throwExceptions == true))
			{
				throw new CTIException("CloseISDNPort");
			}
			return rc;
		}

        [DllImport("cti32.dll")]
        private static extern int CTI_ISDN_Restart(int chdev);

        public static int ISDN_Restart(int chdev)
        {
            // ISDN_Restart and ISDN_SetChanState return the native result without any exception
            // path.
            int rc = CTI_ISDN_Restart(chdev);
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTI_ISDN_SetChanState(int chdev, int state);

        public static int ISDN_SetChanState(int chdev, int state)
        {
            int rc = CTI_ISDN_SetChanState(chdev , state);
            return rc;
        }

        [DllImport("cti32.dll", CharSet=CharSet.Ansi)]
        private static extern int CTIStartTrace(int chdev, [MarshalAs(UnmanagedType.LPStr)]string filename);
        public static int StartTrace(int chdev , string filename)
        {
            // StartTrace and StopTrace forward their arguments and return the result unchecked.
            int rc = CTIStartTrace(chdev , filename);
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTIStopTrace(int chdev);
        public static int StopTrace(int chdev)
        {
            int rc = CTIStopTrace(chdev);
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTIRoute(RouteEnum route, int dev1, DevType type1, int dev2, DevType type2);
        public static int Route(RouteEnum route, int dev1, DevType type1, int dev2, DevType type2)
        {
            // type1 and type2 tell native code what kind each device is. Nonzero means failure.
            int rc = CTIRoute(route , dev1 , type1 , dev2, type2);
            if((rc != 0) && (throwExceptions == true))
            {
                throw new CTIException("Route");
            }
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTIHalfRoute(RouteEnum route, int dev1, DevType type1, int timeslot);
        public static int HalfRoute(RouteEnum route, int dev1, DevType type1, int timeslot)

        {
            // Uses a time slot number in place of the second device and its type. Nonzero means
            // failure.
            int rc = CTIHalfRoute(route , dev1 , type1, timeslot);
            if((rc != 0) && (throwExceptions == true))
            {
                throw new CTIException("HalfRoute");
            }
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTIGetParmInt(int chdev, uint parm, ref int valuep);

        public static int GetParmInt(int chdev, Parm parm, ref int valuep)
        {
            // The Parm value is cast to uint for the native call. valuep is written through the
            // ref, so it already holds whatever native code wrote even if an exception follows.
            int rc = CTIGetParmInt(chdev , (uint) parm, ref valuep);
            if((rc != 0) && (throwExceptions == true))
            {
                throw new CTIException("GetParmInt");
            }
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTISetParmInt(int chdev, uint parm, int valuep);

        public static int SetParmInt(int chdev, Parm parm, int valuep)
        {
            // Unlike GetParmInt, failure raises nothing here; the caller must read the returned
            // value.
            int rc = CTISetParmInt(chdev , (uint) parm, valuep);
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTIClrCap(int chdev);

        public static int ClrCap(int chdev)
        {
            // Nonzero means failure.
            int rc = CTIClrCap(chdev);
            if((rc != 0) && (throwExceptions == true))
            {
                throw new CTIException("ClrCap");
            }
            return rc;
        }

        [DllImport("cti32.dll", CharSet=CharSet.Ansi)]
        private static extern int CTISetCap(int chdev, [MarshalAs(UnmanagedType.LPStr)]string fieldp, int val);

        public static int SetCap(int chdev, string fieldp, int val)
        {
            // SetCap and GetCapResult forward fieldp as an ANSI string and return the native int
            // unchecked.
            int rc = CTISetCap(chdev , fieldp , val);
            return rc;
        }

        [DllImport("cti32.dll", CharSet=CharSet.Ansi)]
        private static extern int CTIGetCapResult(int chdev, [MarshalAs(UnmanagedType.LPStr)]string fieldp);
        public static int GetCapResult(int chdev, string fieldp)
        {
            int rc = CTIGetCapResult(chdev, fieldp);
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTIInitializeFax(int chanstart, int chanend);

        public static int InitializeFax(int chanstart, int chanend)
        {
            // InitializeFax and ShutdownFax both throw on a nonzero result when throwExceptions is
            // set.
            int rc = CTIInitializeFax(chanstart , chanend);
            if((rc != 0) && (throwExceptions == true))
            {
                throw new CTIException("InitializeFax");
            }
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTIShutdownFax(int chanstart, int chanend);

        public static int ShutdownFax(int chanstart , int chanend)
        {
            int rc = CTIShutdownFax(chanstart , chanend);
            if((rc != 0) && (throwExceptions == true))
            {
                throw new CTIException("ShutdownFax");
            }
            return rc;
        }

        [DllImport("cti32.dll", CharSet=CharSet.Ansi)]
        private static extern int CTISendFax(int faxchan, [MarshalAs(UnmanagedType.LPStr)]string filepath, [MarshalAs(UnmanagedType.LPStr)]string cover, [MarshalAs(UnmanagedType.LPStr)]string send_csid, 
			int time_to_answer, StringBuilder received_csid, ref int items_sent, int chdev_to_watch, [MarshalAs(UnmanagedType.LPStr)]string header_text);

        public static int SendFax(int faxchan, string filepath, string cover, string send_csid, 
			int time_to_answer, ref string received_csid, ref int items_sent, int chdev_to_watch, string header_text)
        {
            // received_csid gets 50 characters of room.
            StringBuilder csid=new StringBuilder(50);
            int rc = CTISendFax(faxchan, filepath, cover, send_csid, 
				                time_to_answer, csid, ref items_sent, chdev_to_watch ,header_text);

            // On a thrown exception received_csid is left as it was, though items_sent has already
            // been written through its ref.
            if((rc == -1) && (throwExceptions == true))
            {
                throw new CTIException("SendFax");
            }
            received_csid = csid.ToString();
            return rc;
        }

        [DllImport("cti32.dll", CharSet=CharSet.Ansi)]
        private static extern int CTIReceiveFax(int faxchan, [MarshalAs(UnmanagedType.LPStr)]string filepath, StringBuilder received_csid, 
                                                ref int items_received, int chdev_to_watch);

        public static int ReceiveFax(int faxchan, string filepath, 
            ref string received_csid, ref int items_received , int chdev_to_watch)
        {
            StringBuilder csid=new StringBuilder(50);

            // Seeds the buffer with the caller's current received_csid, so native code starts with
            // that text in place. A null received_csid throws NullReferenceException at the Length
            // check.
            if(received_csid.Length > 0)
            {
                csid.Append(received_csid);
            }

            int rc = CTIReceiveFax(faxchan, filepath, csid, ref items_received, chdev_to_watch);

            if((rc == -1) && (throwExceptions == true))
            {
                throw new CTIException("ReceiveFax");
            }
            received_csid = csid.ToString();
            return rc;
        }

        [DllImport("cti32.dll", CharSet=CharSet.Ansi)]
        private static extern int CTISetStatistic(int command, int chdev, [MarshalAs(UnmanagedType.LPStr)]string str);

        public static int SetStatistic(StatCommand command, int chdev, string str)
        {
            // The StatCommand member is cast to int for the native call, and nonzero means
            // failure.
            int rc = CTISetStatistic((int) command, chdev , str);
            if((rc != 0) && (throwExceptions == true))
            {
                throw new CTIException("SetStatistic");
            }
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTIRestartBChannel(int chdev);

        public static int RestartBChannel(int channel)
        {
            // Nonzero means failure, and the same holds for RestartBChannelChdev below.
            int rc = CTIRestartBChannel(channel);
            if((rc != 0) && (throwExceptions == true))
            {
                throw new CTIException("RestartBChannel");
            }
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTIRestartBChannelChdev(int chdev);

        public static int RestartBChannelChdev(int chdev)
        {
            int rc = CTIRestartBChannelChdev(chdev);
            if((rc != 0) && (throwExceptions == true))
            {
                throw new CTIException("RestartBChannelChdev");
            }
            return rc;
        }

		[DllImport("cti32.dll")]
        private static extern int CTIZipAndSendLogs([MarshalAs(UnmanagedType.LPStr)]string send_to, [MarshalAs(UnmanagedType.LPStr)]string mail_server, [MarshalAs(UnmanagedType.LPStr)]string mail_from);
        public static int ZipAndSendLogs(string send_to, string mail_server, string mail_from)
        {
            // Three ANSI strings forwarded as given; nonzero means failure.
            int rc = CTIZipAndSendLogs(send_to, mail_server, mail_from);
            if((rc != 0) && (throwExceptions == true))
            {
                throw new CTIException("CTIZipAndSendLogs");
            }
            return rc;
        }

        [DllImport("cti32.dll", CharSet=System.Runtime.InteropServices.CharSet.Ansi)]
        private static extern int CTISendStatsReport(int Year, int Month, int Day, [MarshalAs(UnmanagedType.LPStr)]string send_to, int include_attachment, [MarshalAs(UnmanagedType.LPStr)]string mail_server, [MarshalAs(UnmanagedType.LPStr)]string mail_from);
        public static int SendStatsReport(int Year, int Month, int Day, string send_to, int include_attachment, string mail_server, string mail_from)
        {
            // Year, Month and Day are separate ints passed as given; nothing here checks that they
            // form a valid date.
            int rc = CTISendStatsReport(Year, Month, Day, send_to, include_attachment, mail_server, mail_from);
            if((rc != 0) && (throwExceptions == true))
            {
                throw new CTIException("SendStatsReport");
            }
            return rc;			
        }

        [DllImport("cti32.dll", CharSet=System.Runtime.InteropServices.CharSet.Ansi)]
        private static extern int CTIDChannelTrace(int brdnum, [MarshalAs(UnmanagedType.LPStr)]string send_to, [MarshalAs(UnmanagedType.LPStr)]string mail_server, [MarshalAs(UnmanagedType.LPStr)]string mail_from);
        public static int DChannelTrace(int brdnum, string send_to, string mail_server, string mail_from)
        {
            // Returns the native result directly, with no exception path.
            return CTIDChannelTrace(brdnum, send_to, mail_server, mail_from);
        }

        /// <summary>
        /// The delegate is marshaled as a native function pointer. That pointer stays callable only
        /// while the delegate object is alive.
        /// </summary>
        [DllImport("cti32.dll")]
        private static extern int CTISetCallBack(int dev, CallBack newcall);

        public static int SetCallBack(int dev, CallBack newcall)
        {
            // Stored before the native call under "call" plus dev (device 5 gives "call5"). A
            // later registration for the same device replaces the entry, which releases the old
            // delegate. The lock is needed because Hashtable permits only one writer at a time.
            lock(CallBacks) { CallBacks["call" + dev] = newcall; }
            // If this call fails, the delegate stays in CallBacks anyway; registering again for
            // the same device replaces it.
            int rc = CTISetCallBack(dev , newcall);
            if((rc != 0) && (throwExceptions == true))
            {
                throw new CTIException("SetCallBack");
            }
            return rc;
        }
        

        //
        // For async. CT management.
        //
        [DllImport("cti32.dll")]
        private static extern int CTISetHangupCallBack(int dev, HangUp hangup);

        public static int SetHangupCallBack(int dev, HangUp hangup)
        {
            // The "hangup" prefix keeps these keys apart from new-call entries for the same
            // device, e.g. "hangup5" next to "call5".
            lock(CallBacks) { CallBacks["hangup" + dev] = hangup; }
            int rc = CTISetHangupCallBack(dev , hangup);
            if((rc != 0) && (throwExceptions == true))
            {
                throw new CTIException("SetHangupCallBack");
            }
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTISetFaxCallBack(int dev, FaxCallBack faxPageBreak);

        public static int SetFaxCallBack(int faxdev, FaxCallBack faxPageBreak)
        {
            int rc = CTISetFaxCallBack(faxdev, faxPageBreak);
            // Negative native results collapse to -1, and 0 returns at once without keeping any
            // reference to faxPageBreak. Only a positive result goes on to pin the delegate, and
            // that case also returns 0. throwExceptions plays no part here.
            if(rc < 0)
            {
                return -1;
            }
            else if(rc == 0)
            {
                return 0;
            }
            GCHandle handle;
            GCHandle h;
            lock(GCHandles)
            { 
                // At most one handle per fax device. An earlier one is freed and removed before
                // the new one is added, since Hashtable.Add throws on a duplicate key.
                if (GCHandles.ContainsKey(faxdev))
                {
                    handle = (GCHandle)GCHandles[faxdev];
                    handle.Free();
                    GCHandles.Remove(faxdev);
                }
                // GCHandle.Alloc with the default Normal type keeps the delegate reachable until
                // Free is called, so the collector cannot reclaim it while the board may still
                // call the page-break callback.
                h= GCHandle.Alloc(faxPageBreak);
                GCHandles.Add(faxdev, h);
            }
            return 0;
        }

        [DllImport("cti32.dll")]
        private static extern int CTIGetAnalogCallerId(int chdev, StringBuilder callerid);
        public static int GetAnalogCallerId(int chdev, ref string callerid)
        {
            // Caller ID gets 50 characters of room, and callerid is set whatever rc is.
            StringBuilder callerIDsb = new StringBuilder(50);
            int rc = CTIGetAnalogCallerId(chdev, callerIDsb);
            callerid = callerIDsb.ToString();
            return rc ;
        }


        [DllImport("cti32.dll")]
        private static extern int CTIStopDial(int dev);
        public static int StopDial(int dev)
        {
            // StopDial and TBCT return the native result without any exception path.
            int rc = CTIStopDial(dev);
            return rc;
        }

        [DllImport("cti32.dll")]
        private static extern int CTI_TBCT(int dev1, int dev2);

        public static int TBCT(int dev1, int dev2)
        {
            int rc = CTI_TBCT(dev1, dev2);
            return rc;
        }

        public static int CustomRead(int handle, ref string buffer, int count)
        {
            // count plus 100 characters, e.g. 200 for a count of 100. As in FileRead, buffer stays
            // unchanged if an exception is thrown.
            StringBuilder sbBuf = new StringBuilder(count+100);
            int rc = CTICustomRead(handle , sbBuf , count);

            if((rc == -1) && (throwExceptions == true))
            {
                throw new CTIException("CustomRead");
            }
            buffer = sbBuf.ToString();
            return rc;
        }

        public static int CustomWrite(int handle, string buffer, int count)
        {
            // -1 is failure; CustomSeek below uses the same rule.
            int rc = CTICustomWrite(handle , buffer, count);
            if((rc == -1) && (throwExceptions == true))
            {
                throw new CTIException("CustomWrite");
            }
            return rc;
        }

        public static int CustomSeek(int handle, int offset, int origin)
        {
            int rc = CTICustomSeek(handle , offset , origin);
            if((rc == -1) && (throwExceptions == true))
            {
                throw new CTIException("CustomSeek");
            }
            return rc;
        }

        public static int ISDN_DChan_State(int brddev)
        {
            // Only -1 throws; any other value is returned as the state.
            int rc = CTI_ISDN_DChanState(brddev);
            if((rc == -1) && (throwExceptions == true))
            {
                throw new CTIException("ISDN_DChan_State");
            }
            return rc;
        }

        public static int ConfMuteChannel(int vnddev, int mute, int dev)
        {
            // mute is a plain int forwarded as given, and only -1 throws.
            int rc = CTIConfMuteChannel(vnddev, mute, dev);
            if((rc == -1) && (throwExceptions == true))
            {
                throw new CTIException("ConfMuteChannel");
            }
            return rc;
        }

        public static int ConfMusicOnHold(int vnddev, int confID, int on)
        {
            // on is a plain int forwarded as given, and only -1 throws.
            int rc = CTIConfMusicOnHold(vnddev, confID, on);
            if((rc == -1) && (throwExceptions == true))
            {
                throw new CTIException("ConfMusicOnHold");
            }
            return rc;
        }

        public static int ConfSetVolume(int vnddev, int tx, int dev, int level)
        {
            // tx and level are forwarded as given, and only -1 throws.
            int rc = CTIConfSetVolume(vnddev, tx, dev, level);
            if((rc == -1) && (throwExceptions == true))
            {
                throw new CTIException("ConfSetVolume");
            }
            return rc;
        }

        public static int ConfFlushDtmf(int vnddev, int dev)
        {
            int rc = CTIConfFlushDtmf(vnddev, dev);
            if((rc == -1) && (throwExceptions == true))
            {
                throw new CTIException("ConfFlushDtmf");
            }
            return rc;
        }

        public static int ConfGetDtmf(int vnddev, int dev, ref string digit, ref int digitdev)
        {
            StringBuilder digitSB=new StringBuilder(50);
            // digitdev is written through its ref by native code. digit receives the builder's
            // text only when no exception is thrown.
            int rc = CTIConfGetDtmf(vnddev, dev, digitSB, ref digitdev);
            if((rc == -1) && (throwExceptions == true))
            {
                throw new CTIException("ConfGetDtmf");
            }
            digit = digitSB.ToString();
            return rc;
        }

        public static int GetCallNumber()
        {
            // Returned as it is, with no failure check.
            int rc = CTIGetCallNumber();
            return rc;
        }

        public static TermCode RecordConversation(int chdev, int dev1, DevType type1,
                  int dev2, DevType type2, Source source,
                  VoiceFormat voice_format, string FileName,
                  int Fhandle, int prompt, int MaxTime, int MaxSilence,
                  string digmask, int ClearDigitBuffer, int beep,
                  string error_file, ref int bytes_recorded, ref int talk_time)
        {
            // Same argument order as Record, with two device and DevType pairs inserted after
            // chdev. The ref counts behave as in Record.
            TermCode rc = CTIRecordConversation(chdev,dev1,type1, dev2, type2, source,
                voice_format ,   FileName, Fhandle, prompt,MaxTime, MaxSilence,
                digmask ,  ClearDigitBuffer,  beep, error_file , ref bytes_recorded, ref talk_time);
            if((rc == TermCode.TM_ERROR) && (throwExceptions == true))
            {
                throw new CTIException("RecordConversation");
            }
            else if((rc == TermCode.TM_LCOFF) && (throwHangUp == true))
            {
                throw new HangupException("RecordConversation");
            }
            return rc;
        }

        public static int GetTimeSlot(int dev1, DevType type1)
        {
            // Any nonzero result throws when throwExceptions is set, so with that switch on, 0 is
            // the only result that can be returned.
            int rc = CTIGetTimeSlot(dev1 , type1);
            if((rc != 0) && (throwExceptions == true))
            {
                throw new CTIException("GetTimeSlot");
            }
            return rc;
        }

        public static int GetFaxResult(int faxdev, string parm)
        {
            // GetFaxResult and FaxCancel return the native int unchecked.
            int rc = CTIGetFaxResult(faxdev , parm);
            return rc;
        }

        public static int FaxCancel(int faxdev)
        {
            int rc = CTIFaxCancel(faxdev);
            return rc;
        }

        public static bool IsFaxPortReady(int faxdev)
        {
            int rc = CTIIsFaxPortReady(faxdev);
            // Only 1 means ready; 0, -1 or any other value gives false.
            if(rc == 1)
            {
                return true;
            }
            else return false;
        }

        public static TermCode PlayAndRecognizeWord(string GrammerFile, int chdev,
                     Source source, VoiceFormat voice_format,
                     string FileName, int Fhandle,
                     string prompt, string digmask,
                     int ClearDigitBuffer, int EnableBargeIn, int Timeout,
                     string error_file, ref string RecognizedWord,
                     ref int Score)
        {
            // RecognizedWord gets 100 characters of room.
            StringBuilder csb=new StringBuilder(100);
            TermCode rc = CTIPlayAndRecognizeWord(GrammerFile, chdev, source, voice_format,
                FileName,  Fhandle,  prompt, digmask, ClearDigitBuffer,
                EnableBargeIn, Timeout, error_file, csb, ref Score);

            if((rc == TermCode.TM_ERROR) && (throwExceptions == true))
            {
                throw new CTIException("PlayAndRecognizeWord");
            }
            else if((rc == TermCode.TM_LCOFF) && (throwHangUp == true))
            {
                throw new HangupException("PlayAndRecognizeWord");
            }
            // Set only after both exception checks pass; by then Score has already been written
            // through its ref.
            RecognizedWord = csb.ToString();
            return rc;
        }

        public static int GetBytesPlayed(int chdev)
        {
            int rc = CTIGetBytesPlayed(chdev);
            return rc;
        }

        public static int SetDialOption(string dialoption)
        {
            // No failure check; the string is forwarded as given.
            int rc=CTISetDialOption(dialoption);
            return rc;
        }

        public static int GetLastCauseValue(int chdev, ref string message)
        {
            // The message gets 50 characters of room and is assigned whatever rc is.
            StringBuilder messageSB = new StringBuilder(50);
           int rc = CTIGetLastCauseValue(chdev, messageSB);
            message = messageSB.ToString();
            return rc;
        }

        public static int SetGlobalTone(int toneId,
            int freq1, int freq1dev,
            int freq2, int freq2dev,
            int ontime, int ontimedev,
            int offtime, int offtimedev,
            int repeating, int trailEdge)

        {
            // Forwards all eleven values by position without checking them.
            int rc = CTISetGlobalTone(toneId,freq1 ,  freq1dev, freq2 ,  freq2dev,
            ontime, ontimedev, offtime ,  offtimedev, repeating, trailEdge);
            return rc;
        }

        public static int CallTime(int dev)
        {
            return CTICallTime(dev);
        }

        public static int AppendToWave(string fileToAppendTo, string fileToAppend)
        {
            // No failure check; both file names go out as ANSI strings.
            int rc = CTIAppendToWave(fileToAppendTo, fileToAppend);
            return rc;
        }

        public static TermCode PlayTTS(int chdev, string TTSstr, string TermDigits, int ClearDigitBuffer, string error_file)
        {
            // Same TM_ERROR and TM_LCOFF handling as Play.
            TermCode rc = CTIPlayTTS(chdev, TTSstr, TermDigits, ClearDigitBuffer, error_file);
            if((rc == TermCode.TM_ERROR) && (throwExceptions == true))
            {
                throw new CTIException("PlayTTS");
            }
            else if((rc == TermCode.TM_LCOFF) && (throwHangUp == true))
            {
                throw new HangupException("PlayTTS");
            }
            return rc;
        }

        public static int PbxCallInfo(int chdev, ref string callInfo)
        {
            // The call information gets 200 characters of room and is assigned whatever rc is;
            // PbxDisplay does the same.
            StringBuilder sb = new StringBuilder(200);
            int rc = CTIPbxCallInfo(chdev, sb);
            callInfo = sb.ToString();
            return rc;
        }
        public static int PbxDisplay(int chdev, ref string callInfo)
        {
            StringBuilder sb = new StringBuilder(200);
            int rc = CTIPbxDisplay(chdev, sb);
            callInfo = sb.ToString();
            return rc;
        }
        #endregion

		/// <summary>
		/// Off by default, so wrappers return their failure codes unless this is set to true. As a
		/// public static field it is shared by every thread and caller, so turning it on changes
		/// behavior for the whole process.
		/// </summary>
		public static bool throwExceptions = false;
		/// <summary>
		/// On by default: TM_LCOFF from the TermCode wrappers, and 8 from IsStreamDone, surface as
		/// HangupException unless this is set to false. Like throwExceptions, it applies to the
		/// whole process.
		/// </summary>
		public static bool throwHangUp = true;

        /// <summary>
        /// Required designer variable.
        /// </summary>
        #region Component Designer generated code
        /// <summary> 
        /// Required method for Designer support - do not modify 
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
        }
        #endregion
    }
}
