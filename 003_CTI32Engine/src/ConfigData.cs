/*
 * Holds plain data records with public fields and no behavior. ConfigData gathers system-wide
 * settings and also holds arrays of the per-board, per-channel, Msi board and port, dial mask and
 * fax port records declared below. Every field starts at its type's default value, because no
 * initializers or constructors are given.
 */
using System;
using System.Xml;
using System.Collections;

using CTI32NetLib;
using static CTI32NetLib.cti;

namespace CTI32Engine
{
	/// <summary>
	/// Config data. Contains all the properties EXCEPT the ones in the XML file. Theses properties are referred to as system global data
	/// </summary>
	public class ConfigData
	{
		public string logFile;
		public int logMaxSize;
		public int logLevel;
		public bool logDisable;

		public string databaseConnectString;

		public int numBoards;

		public string ctiLogName;
		public int ctiLogOption;

		public int pauseBeforeExecution;

		public VoiceFormat vFormat;

		public bool lookForAnalogCallerID;

		public int perfectCall;

		public string vapFileName;

		public string defaultDLL;
		public string defaultMethod;
		public string defaultType;

		public string dnisMethod;
		
		public bool sendStatsReport;

		public string dispatchDLL;
		public string dispatchMethod;
		public string dispatchStopMethod;
		public string dispatchType;

		public int delayAfterAnswer;

		public string emailServer;
		public string emailTo;
		public string emailFrom;

		public int pauseBetweenCallsMilliseconds;
		public int timeBetweenTouchTones;
		public int lengthOfTouchTone;

		/// <summary>
		/// Each array and its count field (numBoards, numPorts, msiNumBoards, msiNumPorts,
		/// numDialMasks, numFaxPorts) are separate values, and nothing in these classes keeps a
		/// count equal to its array's length.
		/// </summary>
		public BoardData[] boardData;

		public ChannelData[] channelData;
		public int numPorts;

		/// <summary>
		/// Declared as object with no initializer, so it stays null until assigned.
		/// </summary>
		public object syncVar;

		public XmlDocument origConfig;

		public DbConnection dbConnection;

		public Log log;
		
		public Engine eng;

		public string serverName;
		public string serverLogin;
		public string serverPassword;
		public int serverIpPort;

		public int serverUserDefinedFields;
		public int serverNumPorts;
		public bool useGlobalCall;
		public string globalCallProtocol;
		public MsiBoardData[] msiBoardData;
		public MsiPortData[] msiPortData;
		public int msiNumBoards;
		public int msiNumPorts;
		public DialMask[] dialMask;
		public int numDialMasks;
		public int numFaxPorts;
		public FaxPorts[] faxPorts;
		/// <summary>
		/// Starts at 0 by default. It is an int index kept apart from the faxPorts array itself.
		/// </summary>
		public int nextFaxPort;
		public string xmlFile;
		public bool autoAnswerIncomingCall;
		public string dialMethod;
		/// <summary>
		/// The non-generic Queue stores items as object, so anything dequeued must be cast back to
		/// its real type.
		/// </summary>
		public Queue dispatchUserQueue;
		public object statsSyncVar;
		public int flashTime;
		public bool setChannelState;
	}

	/// <summary>
	/// Channel data. Contains information about each channel.
	/// </summary>
	public class ChannelData
	{
		public Log log;

		// device handles
		public int chdev;
		public int t1dev;
		public int lineType;
		public string defaultDID;
		public string did;
		public string ani;
		public string callerIDName;
		public string openName;
		public string t1Name;
		public string rawDigits;

		public int port;
		public int vapHandle;

		/// <summary>
		/// Declared as an int rather than a bool, so it can hold more than two values. It starts at
		/// 0.
		/// </summary>
		public int shutdown;
		public int twoWay;
		public int index;

		/// <summary>
		/// This object is per channel and is a separate field from ConfigData.syncVar.
		/// </summary>
		public object syncVar;

		public DbConnection dbConnection;

		public string mask;

		public bool busy;

		public bool isOutbound;

		// module and method to execute
		public string module;
		public string method;
		public string namespaceDotClass;

		// user data
		public object userData;

		// times
		public DateTime startWait;
		public DateTime callStart;
		public DateTime callEnd;
		public int transferState;

		public int inboundReady;

		public CallBack incomingCall;

		public int callNumber;

		/// <summary>
		/// Here the dial mask is a single string, while ConfigData.dialMask is an array of DialMask
		/// records.
		/// </summary>
		public string dialMask;
	}

	public class BoardData
	{
		public int    id;
		public string boardName;
		public int    boardLineType;
		public int    numPorts;
		public int	  dev;
		public int    boardType;
	}

	public class MsiPortData
	{
		public int    msidev;
		public string openName;
		public int    port;
		public int    currentVolume;
		public int    connectDev;
		public DevType connectDevType;
	}

	public class MsiBoardData
	{
		public int    id;
		public string boardName;
		public int    numPorts;
		public int	  dev;
	}

	public class DialRule
	{
		public string source;
		public string destination;
	}

	public class DialMask
	{
		public string id;
		/// <summary>
		/// This count is stored separately from dialRule.Length and is not checked against it.
		/// </summary>
		public int numRules;

		public DialRule[] dialRule;
	}

	public class FaxPorts
	{
		/// <summary>
		/// Both flags start false, so a new FaxPorts entry reads as not busy and not disabled.
		/// </summary>
		public bool busy;
		public bool disabled;
	}

	public class UserQueueData
	{
		/// <summary>
		/// Starts at DateTime.MinValue until assigned.
		/// </summary>
		public DateTime enterTime;
		public string parm1;
		public string parm2;
		public string parm3;
		public string parm4;
		public string parm5;
	}


}
