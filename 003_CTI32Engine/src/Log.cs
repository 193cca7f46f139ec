/*
 * Writes timestamped messages, filtered by level, to a trace file that is moved to a .bak file
 * once it grows past maxSize, optionally to the console, and to every monitor connection whose
 * service is M. It also keeps status tables of per-port and global name/value pairs, each stamped
 * with its change time, which StatusSendAll serializes as XML for entries changed after a given
 * time. Daily call counters roll into six previous-period slots. The constructor starts the
 * MonitorServer thread and Stop shuts it down; Write reads that server's connection arrays under
 * the Log lock.
 */
using System;
using System.IO;
using System.Data;
using System.Diagnostics;
using System.Timers;
using System.Xml;
using System.Net.Sockets;
using System.Threading;

namespace CTI32Engine
{
	public partial class Log
	{
		public bool writeConsole = false;
		public bool writeLog = false;
		/// <summary>
		/// File size in bytes above which the log file is moved to fname.bak.
		/// </summary>
		public int maxSize = 1000000;
		/// <summary>
		/// Threshold: a message reaches the file and console only if its level is at least this
		/// value.
		/// </summary>
		public int logLevel = 0;
		/// <summary>
		/// Number of written lines between size checks; zero or less turns the check off.
		/// </summary>
		public int checkSize = 10000;

		public string monitorLogin = "Monitor";
		public string monitorPassword = "Monitor";
		/// <summary>
		/// Chooses the fifth argument that the four-argument StatusSetValue passes on.
		/// </summary>
		public bool push = false;

		internal string serverName = null;
		internal string serverLogin = null;
		internal string serverPassword = null;
		internal int serverIpPort = 0;
		internal int serverUserDefinedFields = 5;
		internal int serverNumPorts = 0;

		internal DateTime systemStart;

		private Thread monitorThread = null;

		private TextWriterTraceListener t1;

		private MonitorServer cm;
		private string fname;

		internal int totalCallsIn = 0;
		internal int totalCallsOut = 0;
		internal int callsTodayIn = 0;
		internal int callsTodayOut = 0;

		/// <summary>
		/// callYester01 is the most recent finished period and callYester06 the oldest;
		/// RollCallCount shifts them.
		/// </summary>
		internal int callYester01In = 0;
		internal int callYester02In = 0;
		internal int callYester03In = 0;
		internal int callYester04In = 0;
		internal int callYester05In = 0;
		internal int callYester06In = 0;

		internal int callYester01Out = 0;
		internal int callYester02Out = 0;
		internal int callYester03Out = 0;
		internal int callYester04Out = 0;
		internal int callYester05Out = 0;
		internal int callYester06Out = 0;

		private int logCount = 0;

		private int maxPorts = 500;
		/// <summary>
		/// Port loops in this file run from 0 through portCount inclusive.
		/// </summary>
		private int portCount = 0;
		private int maxNameValuePairs = 50;

		/// <summary>
		/// Number of used slots per port in the status arrays; lookups search linearly over this
		/// range.
		/// </summary>
		private int[] nameValueCount = null;
		public string[,] statusName = null;
		public string[,] statusValue = null;
		public DateTime[,] statusChanged = null;
		/// <summary>
		/// Entries flagged here are erased when the port goes on hook.
		/// </summary>
		public bool[,] statusClearFlag = null;

		public int[] portCallsTodayIn = null;
		public int[] portCallsTodayOut = null;
		public int[] portTotalCallsIn = null;
		public int[] portTotalCallsOut = null;

		/// <summary>
		/// Used slots in the global arrays; new names are appended at this index, within
		/// maxNameValuePairs.
		/// </summary>
		private int gblNameValueCount = 0;

		public string[] gblStatusName = null;
		public string[] gblStatusValue = null;
		public DateTime[] gblStatusChanged = null;

		//
		// Constructor
		//
		public Log(string fname, int logLevel, 
			string serverName, string serverLogin, string serverPassword, int serverIpPort,
			int serverUserDefinedFields, int serverNumPorts)
		{
			this.serverName = serverName;
			this.serverLogin = serverLogin;
			this.serverPassword = serverPassword;
			this.serverIpPort = serverIpPort;
			this.serverUserDefinedFields = serverUserDefinedFields;
			this.serverNumPorts = serverNumPorts;

			this.fname = fname;

			// ***********
			// Check size and rename if too big
			// ***********
			FileInfo f = new FileInfo(fname);

			// At startup an oversized log is moved to fname.bak, replacing any earlier backup, and
			// a new file is started.
			if (f.Exists && f.Length > maxSize)
			{
				string bakname = fname;

				bakname += ".bak";

				FileInfo fi = new FileInfo(bakname);

				if (fi.Exists)
					fi.Delete();

				f.MoveTo(bakname);
			}

			t1 = new TextWriterTraceListener(fname);
			Trace.Listeners.Add(t1);
			// AutoFlush writes each Trace line to disk at once.
			Trace.AutoFlush = true;

			writeLog = true;
			systemStart = DateTime.Now;

			// cm must exist before the first Write, because Write reads cm.monitorStarted.
			cm = new MonitorServer();
			cm.log = this;

			this.logLevel = logLevel;

			// ************
			// Initialize Port Status Structure
			// ************
			if (maxPorts > 0)
			{
				this.statusName = new string[maxPorts, maxNameValuePairs];
				this.statusValue = new string[maxPorts, maxNameValuePairs];
				this.statusClearFlag = new bool[maxPorts, maxNameValuePairs];
				this.statusChanged = new DateTime[maxPorts, maxNameValuePairs];
				this.portCallsTodayIn = new int[maxPorts];
				this.portCallsTodayOut = new int[maxPorts];
				this.portTotalCallsIn = new int[maxPorts];
				this.portTotalCallsOut = new int[maxPorts];
				this.nameValueCount = new int[maxPorts];
			}

			this.gblStatusName = new string[maxNameValuePairs];
			this.gblStatusValue = new string[maxNameValuePairs];
			this.gblStatusChanged = new DateTime[maxNameValuePairs];
			this.gblNameValueCount = 0;

			int i;

			for (i = 0; i < maxNameValuePairs; i++)
			{
				this.gblStatusName[i] = null;
				this.gblStatusValue[i] = null;
				this.gblStatusChanged[i] = DateTime.Now;
			}

			for (i = 0; i < maxPorts; i++)
			{
				portCallsTodayIn[i] = 0;
				portCallsTodayOut[i] = 0;
				portTotalCallsIn[i] = 0;
				portTotalCallsOut[i] = 0;

				this.nameValueCount[i] = 0;

				for (int j = 0; j < maxNameValuePairs; j++)
				{
					this.statusName[i,j] = null;
					this.statusValue[i,j] = null;
					this.statusClearFlag[i,j] = false;
					this.statusChanged[i,j] = DateTime.Now;
				}
			}

			// Called while all counters are zero, so the global table holds CallsToday and
			// CallYester01 to CallYester06 as "0 (In:0 Out:0)" from the start.
			GblStatusSetValue("SystemStart", systemStart.ToString());
			RollCallCount();

			string temp = String.Format("{0} (In:{1} Out:{2})", (this.totalCallsIn+this.totalCallsOut), this.totalCallsIn, this.totalCallsOut);
			GblStatusSetValue("TotalCalls", temp);

			// ********
			// Start Monitor thread
			// ********
			this.monitorThread = new Thread(new ThreadStart(cm.Server));
			// Server allocates the connection arrays and sets monitorStarted once its listener is
			// open.
			this.monitorThread.Start();

			Write ("Waiting for Monitor to start . . .");
			// Polls ten times at 500 ms, up to five seconds; i reaches 10 only if the server never
			// reported started, and the constructor then returns with that thread still running.
			for (i = 0; i < 10; i++)
			{
				Thread.Sleep(500);

				if (this.cm.monitorStarted)
					break;
			}

			if (i == 10)
			{
				Write ("Error starting Monitor");
				return;
			}

			Write ("Monitor started");
		}



		public void Stop()
		{
			Write ("Log Stopping, waiting for monitor shutdown");

			// Clearing monitorStarted makes Write stop sending to connections; stopping the
			// listener makes the blocked AcceptSocket throw so Server can leave its loop.
			this.cm.shutdown = true;
			this.cm.monitorStarted = false;

			this.cm.tcp1.Stop();

			int i;

			// Each connection thread sees shutdown on its next poll and clears its connected flag;
			// this waits up to five seconds for all of them.
			for (i = 0; i < 10; i++)
			{
				int j;

				for (j = 0; j < this.cm.maxConnections; j++)
				{
					if (this.cm.connected[j])
						break;
				}

				if (j == this.cm.maxConnections)
					break;

				Thread.Sleep(500);
			}

			if (i == 10)
			{
				Write ("Monitor did not stop");
			}
			else
			{
				Write ("Monitor Threads stopped");
			}

			// Then up to five more seconds for Server to set monitorStopped.
			for (i = 0; i < 10; i++)
			{
				if (this.cm.monitorStopped)
					break;

				Thread.Sleep(500);
			}

			if (i == 10)
			{
				Write ("Main Monitor Thread would not stop");
			}
			else
			{
				Write ("Main Monitor Stopped");
			}




			// The trace listener is closed last, after the final messages above.
			Trace.Listeners.Clear();
			this.t1.Flush();
			this.t1.Close();
			this.t1.Dispose();
		}



		/*
		 * Default Write method
		 */
		public void Write (string logMessage)
		{
			// Level 0 messages reach the file and console only while logLevel is 0 or less.
			this.Write(0, logMessage);
		}

		/*
		 * Leveled Write Method
		 */
		public void Write (int logLevel, string logMessage)
		{
			// One lock serializes file writes, rotation and sends to connections, so lines from
			// different threads are not interleaved.
			lock (this)
			{
				DateTime s1 = DateTime.Now;
				string temp = s1.ToString("M-d H:mm:ss.fff ") + logMessage;

				// Example: with logLevel 2, Write(1, ...) is dropped from file and console, while
				// Write(2, ...) and higher are kept.
				if (this.writeLog && (logLevel >= this.logLevel))
				{
					Trace.WriteLine(temp);
	
					logCount++;
	
					// After checkSize lines the listener is closed so the file can be measured
					// and, if over maxSize, moved to fname.bak before a new listener is opened on
					// fname.
					if ((this.checkSize > 0) && (logCount > this.checkSize))
					{
						logCount = 0;
	
						// ***********
						// Check size and rename if too big
						// ***********
						Trace.Listeners.Clear();
						this.t1.Flush();
						this.t1.Close();
						this.t1.Dispose();
	
						FileInfo f = new FileInfo(fname);
	
						if (f.Length > maxSize)
						{
							string bakname = fname;
	
							bakname += ".bak";
	
							FileInfo fi = new FileInfo(bakname);
	
							if (fi.Exists)
								fi.Delete();
	
							f.MoveTo(bakname);
						}
	
						t1 = new TextWriterTraceListener(fname);
						Trace.Listeners.Add(t1);
	
					}
				}

				if (this.writeConsole && (logLevel >= this.logLevel))
				{
					Console.WriteLine(temp);
				}
	
				// Each connection with service M receives the line plus CRLF as ASCII when the
				// level reaches that connection's cLevel, set from its LogLevel element; a failed
				// send is ignored so logging goes on.
				if (this.cm.monitorStarted)
				{
					for (int i = 0; i < this.cm.maxConnections; i++)
					{
						if ((this.cm.connected[i]) && (this.cm.cService[i] == "M") && (logLevel >= this.cm.cLevel[i]))
						{
							try
							{
								byte[] bytes1 = System.Text.Encoding.ASCII.GetBytes(temp);
								this.cm.ct[i].ns.Write(bytes1, 0, bytes1.Length);
								bytes1 = System.Text.Encoding.ASCII.GetBytes("\r\n");
								this.cm.ct[i].ns.Write(bytes1, 0, 2);

								this.cm.ct[i].ns.Flush();
							}
							catch
							{
							}
						}
					}
				}
			}
		}

		/*
		 * Default Format and Write method
		 */
		public void Write (int logLevel, string s, params object[] args)
		{
			string logMessage = String.Format(s, args);

			this.Write(logLevel, logMessage);
		}

		/*
		 * Default Format and Write method
		 */
		public void Write (string s, params object[] args)
		{
			string logMessage = String.Format(s, args);

			this.Write(0, logMessage);
		}

		/*
		 * Port Specific Write
		 */
		public void WritePort (int port, string logMessage)
		{
			string temp;

			// Prefixes the port, as "(3): " for port 3.
			temp = "(" + port.ToString() + "): ";
			string temp2 = temp + logMessage;

			this.Write(0, temp2);
		}

		/*
		 * Port Specific FormatAnd Write
		 */
		public void WritePort (int port, string s, params object[] args)
		{
			string temp;

			temp = "(" + port.ToString() + "): ";
			temp = temp + String.Format(s, args);

			this.Write(0, temp);
		}


		/*
		 * WriteWithStatus: Write to Log File and update Status
		 */
		public void WriteWithStatus (int port, string s)
		{
			// Also records the text as the port's Status entry, with no clear flag, so going on
			// hook keeps it.
			this.Write(0, "(" + port.ToString() + "): " + s);
			this.StatusSetValue(port, "Status", s, false);
		}

		public void WriteWithStatus (int port, string s, params object[] args)
		{
			string text = String.Format(s, args);
			this.Write(0, "(" + port.ToString() + "): " + text);
			this.StatusSetValue(port, "Status", text, false);
		}


		/*
		 * Call Counters
		 */

		public void RollCallCount()
		{
			// Example: with callsTodayIn 4 and callYester01In 7, afterwards callYester01In is 4,
			// callYester02In is 7 and callsTodayIn is 0; the old callYester06In value is
			// discarded.
			lock (this)
			{
				callYester06In = callYester05In;
				callYester05In = callYester04In;
				callYester04In = callYester03In;
				callYester03In = callYester02In;
				callYester02In = callYester01In;
				callYester01In = callsTodayIn;
				callsTodayIn = 0;

				callYester06Out = callYester05Out;
				callYester05Out = callYester04Out;
				callYester04Out = callYester03Out;
				callYester03Out = callYester02Out;
				callYester02Out = callYester01Out;
				callYester01Out = callsTodayOut;
				callsTodayOut = 0;

				// Roll call counts
				for (int i = 0; i <= this.portCount; i++)
				{
					// Ports with calls today are reset and their CallsToday entry republished,
					// which then reads "0 (In:0 Out:0)".
					if ((portCallsTodayIn[i] > 0) || (portCallsTodayOut[i] > 0))
					{
						portCallsTodayIn[i] = 0;
						portCallsTodayOut[i] = 0;

						string temp = String.Format("{0} (In:{1} Out:{2})", (portCallsTodayIn[i]+portCallsTodayOut[i]), 
							portCallsTodayIn[i], portCallsTodayOut[i]);

						StatusSetValue(i, "CallsToday", temp, false, false);
					}
				}

				// All seven global count entries are republished with the rolled values.
				string temp2 = String.Format("{0} (In:{1} Out:{2})", (callsTodayIn+callsTodayOut), callsTodayIn, callsTodayOut);
				GblStatusSetValue("CallsToday", temp2);

				temp2 = String.Format("{0} (In:{1} Out:{2})", (callYester01In+callYester01Out), callYester01In, callYester01Out);
				GblStatusSetValue("CallYester01", temp2);

				temp2 = String.Format("{0} (In:{1} Out:{2})", (callYester02In+callYester02Out), callYester02In, callYester02Out);
				GblStatusSetValue("CallYester02", temp2);

				temp2 = String.Format("{0} (In:{1} Out:{2})", (callYester03In+callYester03Out), callYester03In, callYester03Out);
				GblStatusSetValue("CallYester03", temp2);

				temp2 = String.Format("{0} (In:{1} Out:{2})", (callYester04In+callYester04Out), callYester04In, callYester04Out);
				GblStatusSetValue("CallYester04", temp2);

				temp2 = String.Format("{0} (In:{1} Out:{2})", (callYester05In+callYester05Out), callYester05In, callYester05Out);
				GblStatusSetValue("CallYester05", temp2);

				temp2 = String.Format("{0} (In:{1} Out:{2})", (callYester06In+callYester06Out), callYester06In, callYester06Out);
				GblStatusSetValue("CallYester06", temp2);

			}
		}



        public void StatusSetValue(int port, string name, string val, bool clearFlag)
        {
            if (push)
            {
                this.StatusSetValue(port, name, val, clearFlag, true);
            }
            else
            {
                this.StatusSetValue(port, name, val, clearFlag, false);
            }
        }

		public string StatusGetValue(int port, string name)
		{
			lock (this)
			{
				// Slots erased by StatusSetHook have a null name and never match.
				for (int i = 0; i < this.nameValueCount[port]; i++)
				{
					if (this.statusName[port,i] == name)
						return this.statusValue[port,i];
				}
				return null;
			}
		}

		public void GblStatusSetValue(string name, string val)
		{
			int j = -1;
			bool pushFlag = false;
	
			lock (this)
			{
				// Searches the used range, remembering the first erased slot in j; a matching name
				// gets its value and time replaced, and pushFlag then means found.
				for (int i = 0; i < this.gblNameValueCount; i++)
				{
					if (this.gblStatusName[i] == null)
					{
						if (j == -1)
							j = i;
					}
					else if (this.gblStatusName[i] == name)
					{
						this.gblStatusValue[i] = val;
						this.gblStatusChanged[i] = DateTime.Now;
						pushFlag = true;
						break;
					}
				}
			
				// A new name fills the first erased slot or is appended, which raises
				// gblNameValueCount.
				if (!pushFlag)
				{
					if (j >= 0)
					{
						this.gblStatusName[j] = name;
						this.gblStatusValue[j] = val;
						this.gblStatusChanged[j] = DateTime.Now;
					}
					else
					{
						this.gblStatusName[this.gblNameValueCount] = name;
						this.gblStatusValue[this.gblNameValueCount] = val;
						this.gblStatusChanged[this.gblNameValueCount] = DateTime.Now;
						this.gblNameValueCount++;
					}
				}
			}
		}

		public string GblStatusGetValue(string name)
		{
			lock (this)
			{
				for (int i = 0; i < this.gblNameValueCount; i++)
				{
					if (this.gblStatusName[i] == name)
						return this.gblStatusValue[i];
				}
				return null;
			}
		}

        public enum HookState
        {
            ONHOOK,
            OFFHOOK
        }

		public void StatusSetHook (int port, HookState hookState)
		{
			if (hookState == HookState.OFFHOOK)
			{
				StatusSetValue(port, "HookState", "OffHook", false);
			}
			else
			{
				// Going on hook erases every entry flagged for clearing by nulling its name and
				// value; nameValueCount is not reduced, so those slots stay inside the searched
				// range.
				lock (this)
				{
					for (int i = 0; i < this.nameValueCount[port]; i++)
					{
						if (this.statusName[port, i] != null && this.statusClearFlag[port, i] == true)
						{
							this.statusName[port, i] = null;
							this.statusValue[port, i] = null;
						}
					}
				}

				StatusSetValue(port, "HookState", "OnHook", false);
			}
		}




		/// <summary>
		/// Builds
		/// &lt;XML&gt;&lt;SystemStats&gt;…&lt;LastRefresh/&gt;&lt;/SystemStats&gt;&lt;Port&gt;&lt;ID/&gt;…&lt;/Port&gt;…&lt;/XML&gt;
		/// and writes it to the connection's stream. Only entries stamped strictly after
		/// lastChecked are included, each as an element named by its status name.
		/// </summary>
		internal void StatusSendAll(int handle, DateTime lastChecked)
		{
			DateTime now = DateTime.Now;

			string sendTime = now.ToString();

			MemoryStream w1 = new MemoryStream();
			// UTF8Encoding built with no arguments emits no byte-order mark, so the bytes sent
			// start with the XML declaration.
			XmlTextWriter x1 = new XmlTextWriter(w1, new System.Text.UTF8Encoding());
			int sendLen = 0;

			sendLen = 2000;

			x1.WriteStartDocument();
			x1.WriteStartElement("XML");
			x1.WriteStartElement("SystemStats");

			// Global Stats
			for (int j = 0; j < this.gblNameValueCount; j++)
			{
				if ((this.gblStatusName[j] != null) && (this.gblStatusChanged[j].CompareTo(lastChecked) > 0))
				{
					x1.WriteElementString(this.gblStatusName[j], this.gblStatusValue[j]);
					sendLen += this.gblStatusName[j].Length;
					sendLen += this.gblStatusValue[j].Length;
				}
			}
			// The send time in the current culture, which a later R message can return as its
			// LastRefresh.
			x1.WriteElementString("LastRefresh", sendTime);

			x1.WriteEndElement();

			// Port Stats
			for (int i = 0; i <= this.portCount; i++)
			{
				// A Port element is opened only at the first qualifying entry, so ports with no
				// changes are left out.
				bool start = true;

				for (int j = 0; j < this.nameValueCount[i]; j++)
				{
					if ((this.statusName[i, j] != null) && (this.statusChanged[i, j].CompareTo(lastChecked) > 0))
					{
						if (start)
						{
							start = false;

							x1.WriteStartElement("Port");
							x1.WriteElementString("ID", i.ToString());
						}
						
						x1.WriteElementString(this.statusName[i, j], this.statusValue[i, j]);
						sendLen += this.statusName[i, j].Length * 2;
						sendLen += this.statusValue[i, j].Length;
					}
				}

				if (!start)
				{
					x1.WriteEndElement();
				}
			}


			x1.WriteEndElement();

			x1.WriteEndDocument();

			x1.Close();

			byte[] buffer = new byte[sendLen];

			buffer = w1.ToArray();

			string str = System.Text.Encoding.ASCII.GetString(buffer);

			this.cm.ct[handle].ns.Write(buffer, 0, buffer.Length);
			this.cm.ct[handle].ns.Flush();
		}


		/// <summary>
		/// Reply to a successful S login, giving udfCount and NumberPorts from the constructor
		/// arguments.
		/// </summary>
		internal void ConfirmLogin(int handle)
		{
			MemoryStream w1 = new MemoryStream();
			XmlTextWriter x1 = new XmlTextWriter(w1, new System.Text.UTF8Encoding());

			x1.WriteStartDocument();
			x1.WriteStartElement("XML");
			x1.WriteStartElement("Login");
			x1.WriteElementString("udfCount", serverUserDefinedFields.ToString());
			x1.WriteElementString("NumberPorts", serverNumPorts.ToString());
			x1.WriteEndElement();

			x1.WriteEndElement();
			x1.WriteEndDocument();

			x1.Close();

			byte[] buffer = new byte[1000];

			buffer = w1.ToArray();

			this.cm.ct[handle].ns.Write(buffer, 0, buffer.Length);
			this.cm.ct[handle].ns.Flush();

		}

	}
}
