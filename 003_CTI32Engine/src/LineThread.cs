/*
 * Runs one telephone channel's call loop plus two helper loops. CallLogic registers NewCall as the
 * trunk device's incoming-call callback, hangs up, and waits on lineData.syncVar until NewCall
 * pulses it. It then reads the caller's numbers according to lineType and may ask a configured
 * method which assembly, type and method should handle the number. Finally it loads that handler
 * by reflection, invokes it with cfg and lineData, and starts over when it returns. A positive
 * shutdown field (lineData.shutdown for calls, shutdown for StatsThread) requests a stop, and the
 * loop writes 2 to acknowledge it. Only CallLogic assigns log, so StatsThread and UserThread need
 * it set beforehand.
 */
using System;
using System.Reflection;
using System.Threading;
using CTI32NetLib;

namespace CTI32Engine
{
	public class LineThread
	{
		/// <summary>
		/// Channel state shared with NewCall and with the external call module; its syncVar is the
		/// monitor CallLogic sleeps on between calls.
		/// </summary>
		public ChannelData lineData;
		public MsiPortData msiData;
		public ConfigData cfg;
		public Log log;

		/// <summary>
		/// StatsThread stops only when this is 1; StatsThread and UserThread both write 2 when they
		/// finish.
		/// </summary>
		public int shutdown = 0;
		/// <summary>
		/// Raised by NewCall and cleared by CallLogic, both under lineData.syncVar, so a call
		/// signalled while CallLogic is not yet waiting is not lost.
		/// </summary>
		private bool callPending = false;

		/// <summary>
		/// Loops on its own thread for one channel, one call per pass, until lineData.shutdown
		/// becomes positive.
		/// </summary>
		public void CallLogic()
		{
			bool firstLine = true;
			int rc, port, chdev, t1dev;
			CTI32NetLib.cti.TermCode tc;
			
			port = lineData.port;
			chdev = lineData.chdev;
			t1dev = lineData.t1dev;
			log = lineData.log;

			log.Write("{0}: CallLogic thread started.", lineData.port.ToString() );

			// The delegate is kept in lineData and then registered with the trunk device, so
			// incoming-call events run NewCall from this point on.
			lineData.incomingCall = new CTI32NetLib.CallBack(NewCall);
			cti.SetCallBack( t1dev, lineData.incomingCall );

			// Line types 0 and 4 take the channel device off hook once, before the loop starts.
			if ((lineData.lineType == 0) || (lineData.lineType == 4)) {
				cti.SetHook( chdev, cti.HookState.OFFHOOK );
				System.Threading.Thread.Sleep(2000); //give time for dialtone
			}

			//construct mask Boolean vars
			bool CUSTOMmask = false;
			int digitCountMask = 0;
			int maskLength = lineData.mask.Length;
			bool getTag = false;
			bool isSwitchMask	= false;
			bool isIntellectualMask = false;
			string tag = "";
			string digitMask = "";
			// Only lineType 1 parses the mask. Text inside angle brackets is the tag, and every
			// other character goes to digitMask and counts as one expected digit. For example,
			// "<SW>DDDDAAAA" gives tag SW, digitMask DDDDAAAA and digitCountMask 8. A mask of
			// exactly CUSTOM is not parsed, and such a line later skips winking, digit collection
			// and auto-answer.
			if (lineData.lineType == 1) 
			{
				if (lineData.mask == "CUSTOM") {
					CUSTOMmask = true;
				}
				else {
					for (int i=0; i < maskLength; i++) {
						if (lineData.mask[i] == '<') {
							getTag=true;
						}
						else if (lineData.mask[i] == '>') {
							getTag=false;
						}
						else if (getTag==true) {
							tag += lineData.mask[i].ToString();
						}
						else {
							digitCountMask++;
							digitMask += lineData.mask[i].ToString();
						}
					}
					// Only the exact tags SW and IS are recognised; any other tag leaves both
					// flags false, which selects the two-wink path.
					if (tag == "SW")  isSwitchMask	= true;
					if (tag == "IS")  isIntellectualMask = true;
				}
			}


			while (true) {

				try 
				{
					// Checked at the top of each pass, so a shutdown noticed after the wait ends
					// the loop here. Unregistering the callback stops new NewCall signals, and
					// writing 2 tells the requester the line has stopped.
					if (lineData.shutdown >0) {
						CTI32NetLib.cti.SetCallBack( t1dev, null);  //turn off temi event trapping
						if (lineData.lineType == 2) cti.ISDN_Restart(t1dev);
						lineData.shutdown = 2;
						log.WriteWithStatus(port, "Shutdown - Not accepting Calls");
						break;
					}

					// Hanging up here ends the previous call once its module returns. It also runs
					// on the first pass and after a DNIS lookup rejects a call.
					cti.SetHook( t1dev, cti.HookState.ONHOOK );
					log.StatusSetHook( lineData.port, Log.HookState.ONHOOK );

					// Stamped on every pass, including the first one, before any call has been
					// taken.
					lineData.callEnd = System.DateTime.Now;
					if ((lineData.isOutbound) && (cfg.pauseBetweenCallsMilliseconds > 0)) {
						System.Threading.Thread.Sleep(cfg.pauseBetweenCallsMilliseconds);
					}

					// A file opened for the previous call is closed, so each call opens its own
					// handle.
					if (lineData.vapHandle >= 0) {
						log.Write("{0}: Closing VAP FH:{1}", lineData.port, lineData.vapHandle);
						CTI32NetLib.cti.FileClose(lineData.vapHandle);
						lineData.vapHandle = -1;
					}

					//wait for a call on c or c and l
					if (firstLine) 
					{
						// Runs only on the first pass and only when twoWay is 0 or 2. The second
						// argument is 2 when analog caller ID is wanted and 1 otherwise; rc is not
						// checked.
						if ((lineData.twoWay == 0) || (lineData.twoWay == 2)) 
						{
							firstLine=false;
							if (cfg.lookForAnalogCallerID) 
							{
								rc = cti.WaitForRing( t1dev, 2, 1);
							} 
							else 
							{
								rc = cti.WaitForRing( t1dev, 1, 1);
							}
						}
					}

					//wait for an event
					log.WriteWithStatus( port, "Waiting For Call" );
					// Per-call fields are cleared before waiting, so a call that never sets them
					// does not inherit the previous caller's values.
					lineData.startWait=System.DateTime.Now;
					lineData.transferState = 0;
					lineData.inboundReady = 0;
					lineData.did = "";
					lineData.ani = "";
					lineData.callerIDName = "";

					lock (lineData.syncVar) {
						lineData.busy = callPending;
						// busy is cleared inside the same lock as the wait, so no pulse can slip
						// in between; a call that NewCall flagged before this lock keeps it set
						// and is taken without waiting. NewCall sets busy back to true, and if it
						// finds busy already true it logs glare.
						if (!callPending) Monitor.Wait(lineData.syncVar);
						callPending = false;
					}
					log.WritePort( lineData.port, "Received Event" );
					// If shutdown was requested while waiting, no call is handled; continue
					// reaches the shutdown check at the top.
					if (lineData.shutdown > 0) continue;

					lineData.callStart=System.DateTime.Now;

					lineData.callNumber = cti.GetCallNumber();

					// For example, a 90-minute wait logs 0 days 1 hours 30 minutes 0 seconds; Days
					// is printed separately, so waits over 24 hours still show in full.
					System.TimeSpan idleTime = lineData.callStart - lineData.startWait ;
					log.WriteWithStatus( port, "Idle for {0} days {1} hours {2} minutes {3} seconds", idleTime.Days, idleTime.Hours, idleTime.Minutes, idleTime.Seconds);
					
					string fn = cfg.vapFileName;
					// With an empty vapFileName, vapHandle stays as reset at the top of the loop;
					// otherwise the file is opened read-only in shared mode for this call.
					if ( fn.Length > 0 ) {
						lineData.vapHandle = cti.FileOpen( fn, CTI32NetLib.cti.FileFlags.O_RDONLY | CTI32NetLib.cti.FileFlags.O_SHARE_DENY_NONE );
						log.Write("{0}: Opened VAP file: {1}",  lineData.port, fn );
					}

					// Call type determining function
					if (lineData.isOutbound) {
						log.WriteWithStatus( port, "Starting outbound call" );
						log.StatusSetHook( lineData.port, Log.HookState.OFFHOOK );
						log.AddToCallCount(port, false);
					}
					else {
						log.WriteWithStatus( port, "Received incoming call" );
						log.AddToCallCount(port, true);

						if (lineData.lineType == 1) {
							lineData.did = "";
							lineData.ani = "";
							// Winks before collecting digits unless the tag is IS; the second wink
							// after the digits happens only when neither SW nor IS is set.
							if (!CUSTOMmask) {
								if (!isIntellectualMask)	{
									log.WriteWithStatus( port, "Winking.");
									CTI32NetLib.cti.Wink(t1dev);
								}

								string buf = "";
								if (digitCountMask > 0) {
									// Asks for exactly digitCountMask digits; on a timeout, buf
									// keeps whatever arrived and is still split below.
									tc = CTI32NetLib.cti.GetDigits(
										chdev, 
										digitCountMask,
										8, 
										8, "",  ref buf, 
										1
										);
									if (tc == CTI32NetLib.cti.TermCode.TM_MAXTIME)
										log.WritePort(lineData.port, "Timeout waiting for DNIS");
								}
								
								lineData.rawDigits = buf;
						 	
								log.WriteWithStatus( port, "Received digits: {0}", buf  );
							
								if ( !isSwitchMask && !isIntellectualMask)	{
									log.Write("{0}: Second Wink", lineData.port);
									cti.Wink(t1dev);
								}
								System.Threading.Thread.Sleep(100);
							
								log.Write("{0}: Offhook.", lineData.port);
							
								string DNIS="", ANI="";
								int iANIcnt = 0;
								int iDNIScnt = 0;
								// For example, digitMask DDDDAAAA with buf 12345678 gives DNIS
								// 1234 and ANI 5678, while a short buf of 123 gives DNIS 123 and
								// an empty ANI.
								int maskCnt = buf.Length; 

								// Each collected digit is routed to DNIS or ANI by the mask's
								// digit character (the tag left out) at the same position. Digits
								// beyond buf's length are never read.
								for (int j=0; j < maskCnt; j++) {
									if (digitMask[j] == 'D') {
										DNIS = DNIS + buf[j];
										iDNIScnt++;
									}
									if (digitMask[j] == 'A') {
										ANI = ANI + buf[j];
										iANIcnt++;
									}
								}
							
								lineData.did = DNIS;
								lineData.ani = ANI;
							
								//add stat support for inbound
								CTI32NetLib.cti.SetStatistic(CTI32NetLib.cti.StatCommand.CTISTATSDNIS, t1dev, lineData.did );
								CTI32NetLib.cti.SetStatistic(CTI32NetLib.cti.StatCommand.CTISTATSANI, t1dev, lineData.ani );
							}
						}

						if (lineData.lineType == 2) {
							String sDNIS, sANI, sCallerIDName;
							sDNIS = "";
							sANI = "";
							sCallerIDName = "";
							// ISDN lines read DNIS, ANI and caller name from the trunk. After a
							// nonzero rc, an empty DNIS or ANI is filled with a fixed ten-digit
							// value, while a non-empty partial read is kept.
							rc = cti.ISDN_DNIS_ANI_EX(t1dev, ref sDNIS, ref sANI, ref sCallerIDName);
							if (rc != 0) {
								log.Write("{0}: Error Reading DNIS and ANI", lineData.port);
								if ( sDNIS.Length == 0 ) sDNIS = "0000000000";
								if ( sANI.Length == 0 ) sANI = "0000000000";
							}

							lineData.did = sDNIS;
							lineData.ani = sANI;
							lineData.callerIDName = sCallerIDName;
							
							//add stat support for inbound
							CTI32NetLib.cti.SetStatistic(CTI32NetLib.cti.StatCommand.CTISTATSDNIS, t1dev, lineData.did );
							CTI32NetLib.cti.SetStatistic(CTI32NetLib.cti.StatCommand.CTISTATSANI, t1dev, lineData.ani );
						}

						// For lineType 0, DID is the configured defaultDID, and ANI is read only
						// when analog caller ID is enabled; otherwise it stays empty.
						if (lineData.lineType == 0) {
							lineData.ani = "";
							if (cfg.lookForAnalogCallerID) {
								string sANI = "";
								CTI32NetLib.cti.GetAnalogCallerId(chdev, ref sANI);
								lineData.ani = sANI;
							}
							
							lineData.did = lineData.defaultDID;

							//add stat support for inbound
							CTI32NetLib.cti.SetStatistic(CTI32NetLib.cti.StatCommand.CTISTATSDNIS, t1dev, lineData.did );
							CTI32NetLib.cti.SetStatistic(CTI32NetLib.cti.StatCommand.CTISTATSANI, t1dev, lineData.ani );
						}

						if (lineData.lineType == 4) {
							
							string pbxCallInfo, pbxCallDisplay;
							pbxCallInfo = "";
							pbxCallDisplay = "";

							// For lineType 4, DNIS comes from the PBX call info and ANI from the
							// PBX display text. Each field falls back to a fixed ten-digit value
							// only when its read fails and returns nothing.
							rc = cti.PbxCallInfo(chdev, ref pbxCallInfo);
							if (rc != 0) 
							{
								log.Write("{0}: Error Reading CallInfo", lineData.port);
								if ( pbxCallInfo.Length == 0 ) pbxCallInfo = "0000000000";
							}
							
							rc = cti.PbxDisplay(chdev, ref pbxCallDisplay);
							if (rc != 0)
							{
								log.Write("{0}: Error Reading CallDisplay", lineData.port);
								if ( pbxCallDisplay.Length == 0 ) pbxCallDisplay = "0000000000";
							}

							lineData.did = pbxCallInfo;
							lineData.ani = pbxCallDisplay;
							lineData.callerIDName = "";
							
							//add stat support for inbound
							CTI32NetLib.cti.SetStatistic(CTI32NetLib.cti.StatCommand.CTISTATSDNIS, t1dev, lineData.did );
							CTI32NetLib.cti.SetStatistic(CTI32NetLib.cti.StatCommand.CTISTATSANI, t1dev, lineData.ani );
						}

						// lineType 3 only sets the DID; ANI stays as cleared before the wait, and
						// no statistics are set.
						if (lineData.lineType == 3) {
							lineData.did = lineData.defaultDID;
						}

						log.WriteWithStatus( port, "DNIS: {0} ANI: {1} Name: {2}", lineData.did, lineData.ani, lineData.callerIDName );
					
					
						// Create copies of all of the parameters so that the external
						// method cannot modify the current values.
						lineData.module = cfg.defaultDLL;
						lineData.method = cfg.defaultMethod;
						lineData.namespaceDotClass = cfg.defaultType;
					

						// A configured dnisMethod is looked up on the default type with the
						// signature (ConfigData, ChannelData, string, StringBuilder,
						// StringBuilder, StringBuilder). It receives the DID and writes the
						// handler's assembly path, method and type into the three builders, which
						// replace the defaults.
						if (cfg.dnisMethod.Length > 0)  //ConfigData field
						{
							log.Write("{0}: Finding DLL for DNIS: {1}", lineData.port, lineData.did );
							Type[] types = new Type[6];
							try 
							{
								types[0] = Type.GetType("CTI32Engine.ConfigData", true);
								types[1] = Type.GetType("CTI32Engine.ChannelData", true);
								types[2] = Type.GetType("System.String", true);
								types[3] = Type.GetType("System.Text.StringBuilder", true);
								types[4] = Type.GetType("System.Text.StringBuilder", true);
								types[5] = Type.GetType("System.Text.StringBuilder", true);

								Assembly assem = System.Reflection.Assembly.LoadFrom(cfg.defaultDLL);
								Type t = assem.GetType(cfg.defaultType, true);
								System.Reflection.MethodInfo methD = t.GetMethod(cfg.dnisMethod, types);

								//Create an instance of the class 
								object dispObj = Activator.CreateInstance(t);

								object[] dispParameters = new object[6];
								dispParameters[0] = cfg;
								dispParameters[1] = lineData;
								dispParameters[2] = lineData.did;

								System.Text.StringBuilder module = new System.Text.StringBuilder(50);
								System.Text.StringBuilder method = new System.Text.StringBuilder(50);
								System.Text.StringBuilder type = new System.Text.StringBuilder(50);						
								dispParameters[3] = module;
								dispParameters[4] = method;
								dispParameters[5] = type;
						
								// The result must unbox to int. Any nonzero value skips the
								// module, and the loop returns to the top, hangs up and waits
								// again.
								object r = methD.Invoke( dispObj, dispParameters );
								rc = (int) r;
								
								log.Write("{0}: Module: {1}  Method: {2} Type: {3} Ret:{4}", lineData.port, module.ToString(), method.ToString( ), type.ToString(), rc);

								lineData.module = module.ToString();
								lineData.method = method.ToString();
								lineData.namespaceDotClass = type.ToString();
					
								if (rc != 0) continue;
							} 
							catch(Exception exc)
							{
							
								// Errors are logged and the call goes on with the module settings
								// reached so far, which are still the defaults when the failure
								// comes before the builders are read.
								log.Write("{0}: Error finding module for DNIS {1} - {2}", lineData.port, lineData.did, exc.ToString() );
							}
						}
					}

					// Only inbound calls on lines without a CUSTOM mask are taken off hook here,
					// followed by the optional post-answer delay.
					if ((cfg.autoAnswerIncomingCall) && (! lineData.isOutbound) && (!CUSTOMmask)) {
						cti.SetHook( t1dev, cti.HookState.OFFHOOK );
						log.StatusSetHook( lineData.port, Log.HookState.OFFHOOK );
						if (cfg.delayAfterAnswer > 0) {
							System.Threading.Thread.Sleep(cfg.delayAfterAnswer);
						}
					}

					// Call the external method to process the call
					try 
					{
						// The handler is resolved from lineData on every call, so the DNIS lookup
						// can send different numbers to different assemblies. It must take
						// (ConfigData, ChannelData), a fresh instance is created each time, and
						// this thread stays inside Invoke for the whole call.
						Type[] types = new Type[2];
						types[0] = Type.GetType("CTI32Engine.ConfigData", true);
						types[1] = Type.GetType("CTI32Engine.ChannelData", true);
						
						Assembly assem = System.Reflection.Assembly.LoadFrom(lineData.module);
						Type t = assem.GetType(lineData.namespaceDotClass, true);
						System.Reflection.MethodInfo methD = t.GetMethod(lineData.method, types );

						// Create an instance of the class 
						object dispObj = Activator.CreateInstance(t);
						object[] dispParameters = new object[2];
						dispParameters[0] = cfg;
						dispParameters[1] = lineData;
						
						log.WriteWithStatus( port, "Calling Module: {0}:{1}", lineData.module, lineData.method );
						object r = methD.Invoke( dispObj, dispParameters );
					} 
					catch(Exception exc ) 
					{
						// A load or run failure is only logged; the loop still returns to the top
						// to hang up and wait.
						log.Write("{0}: Error executing module for phone call {1} - {2}",  lineData.port, lineData.did, exc.ToString() );
					}
					
					log.Write("{0}: Call Ended - returned from module {1}",  lineData.port,  lineData.module); 
				} catch ( Exception e ) {
					// This outer catch keeps the line alive after any unexpected error; the next
					// pass starts by hanging up.
					log.Write("Exception in LineThread {0}: {1}",lineData.port,e.ToString());
				}
			}
			log.Write("{0}: CallLogic thread ended.", lineData.port.ToString() );
		}

		/// <summary>
		/// Wakes after 60 seconds or when cfg.statsSyncVar is pulsed, then checks for shutdown, a
		/// new day and a new hour, in that order.
		/// </summary>
		public void StatsThread() {
			DateTime thisTime;
			int day, DBhour, month, year;
			log.Write("StatsThread: Started");
			thisTime = System.DateTime.Now;
			year=thisTime.Year;
			month= thisTime.Month;
			day = thisTime.Day;
			DBhour = thisTime.Hour;
			// Month and day are printed without zero padding, so single-digit values run together
			// in the logged YYYYMMDD.
			log.Write("StatsThread: Last YYYYMMDD {0}{1}{2} Last hour {3}", year, month, day, DBhour);
			while (true) {
				lock (cfg.statsSyncVar ) {
					Monitor.Wait( cfg.statsSyncVar, 60000);
				}

				if (shutdown == 1) {
					shutdown = 2;
					break;
				}

				thisTime = System.DateTime.Now;
				// On a day change, the report is sent while year, month and day still hold the
				// previous day; they roll forward only after sending.
				if (thisTime.Day != day)
				{
					log.RollCallCount();
					log.Write("StatsThread: Sending out Stats Report");
					cti.SendStatsReport(year, month, day, cfg.emailTo, 0, cfg.emailServer, cfg.emailFrom);
					day = thisTime.Day;  //rolling the day here
					month = thisTime.Month;
					year = thisTime.Year;
				}
			
				// The hour rolls even when the database step is skipped. That step needs both
				// dbConnection and dnisMethod, calls the dnisMethod overload without ChannelData
				// using a fixed number string, and only logs what it returns in the builders.
				if (thisTime.Hour != DBhour)
				{
					DBhour = thisTime.Hour; //rolling the hour here
					if (cfg.dbConnection != null) 
					{
						if (cfg.dnisMethod.Length > 0)  //ConfigData field
						{
							log.Write("StatsThread: Hitting database");
							Type[] types = new Type[5];
							try 
							{
								types[0] = Type.GetType("CTI32Engine.ConfigData", true);
								types[1] = Type.GetType("System.String", true);
								types[2] = Type.GetType("System.Text.StringBuilder", true);
								types[3] = Type.GetType("System.Text.StringBuilder", true);
								types[4] = Type.GetType("System.Text.StringBuilder", true);

								Assembly assem = System.Reflection.Assembly.LoadFrom(cfg.defaultDLL);
								Type t = assem.GetType(cfg.defaultType, true);
								System.Reflection.MethodInfo methD = t.GetMethod(cfg.dnisMethod, types);

								//Create an instance of the class 
								object dispObj = Activator.CreateInstance(t);

								object[] dispParameters = new object[5];
								dispParameters[0] = cfg;
								dispParameters[1] = "1111111111";

								System.Text.StringBuilder module = new System.Text.StringBuilder(50);
								System.Text.StringBuilder method = new System.Text.StringBuilder(50);
								System.Text.StringBuilder type = new System.Text.StringBuilder(50);						
								dispParameters[2] = module;
								dispParameters[3] = method;
								dispParameters[4] = type;

								methD.Invoke( dispObj, dispParameters );
							
								log.Write("Module: {0}  Method: {1}  Type: {2}", module.ToString(), method.ToString( ), type.ToString());
							}
							catch 
							{
								log.Write("StatsThread: DBconnection Catch");
							}
						}
					}
				}
			}
			log.Write("StatsThread: Thread ended");
		}

		/// <summary>
		/// Runs on the thread that raises the incoming-call event, not on CallLogic's thread. Under
		/// cfg.syncVar it marks the line busy and inbound; finding busy already true is logged as
		/// glare. It then sets callPending and pulses CallLogic, and always returns true.
		/// </summary>
		public bool NewCall()
		{
			log.Write("Event NewCall on line {0}", lineData.t1Name );
			lock (cfg.syncVar) 
			{
				// find out if we are in glare condition
				if (lineData.busy == true) 
				{
					log.Write("Detected Glare condition");
				}
				lineData.busy = true;
				lineData.isOutbound = false;
			}
			
			//send line thread signal to start the call going
			lock(lineData.syncVar)
			{
				// Setting callPending before Pulse lets a CallLogic that is not waiting yet see
				// the call when it reaches its check, instead of missing the pulse.
				callPending = true;
				Monitor.Pulse(lineData.syncVar);	//Monitor.Pulse is equal to object.notify()
			}
			return true;
		}

		/// <summary>
		/// Runs the configured dispatch method, which takes only ConfigData, once on this thread
		/// and returns when that method returns or fails; shutdown becomes 2 either way.
		/// </summary>
		public void UserThread()
		{
			log.Write("UserThread: Started");
			Type[] types = new Type[1];
			try
			{
				types[0] = Type.GetType("CTI32Engine.ConfigData", true);
				Assembly assem = Assembly.LoadFrom(cfg.dispatchDLL);
				Type t = assem.GetType(cfg.dispatchType, true);
				System.Reflection.MethodInfo methD = t.GetMethod(cfg.dispatchMethod, types);

				object dispObj = Activator.CreateInstance(t);
				object[] parameters1 = new object[1];
				parameters1[0] = cfg;
				methD.Invoke( dispObj, parameters1);
			}
			catch 
			{
				log.Write("UserThread: Error running user thread");
			}
			
			shutdown = 2;
			log.Write("StatsThread: Thread ended");
		}	
	}
}
