using System;

namespace CTI32Engine
{
	/// <summary>
	/// Per-port status values and call counters kept for the monitor clients.
	/// </summary>
	public partial class Log
	{
		/*
		 * Status Value: stores a name/value pair for the port; push sends the change to the
		 * connected stats clients at once.
		 */
		public void StatusSetValue(int port, string name, string val, bool clearFlag, bool push)
		{
			DateTime before;
			lock (this)
			{
				int j = -1;
				int i;
				for (i = 0; i < this.nameValueCount[port]; i++)
				{
					if (this.statusName[port, i] == name)
						break;
					if ((this.statusName[port, i] == null) && (j == -1))
						j = i;
				}
				if (i == this.nameValueCount[port])
				{
					if (j >= 0)
						i = j;
					else
						this.nameValueCount[port]++;
				}
				before = this.statusChanged[port, i];
				this.statusName[port, i] = name;
				this.statusValue[port, i] = val;
				this.statusClearFlag[port, i] = clearFlag;
				this.statusChanged[port, i] = DateTime.Now;
				if (port > this.portCount)
					this.portCount = port;

				if (push && this.cm.monitorStarted)
				{
					for (int k = 0; k < this.cm.maxConnections; k++)
					{
						if (this.cm.connected[k] && (this.cm.cService[k] == "S" || this.cm.cService[k] == "R"))
						{
							try { StatusSendAll(k, before); }
							catch { }
						}
					}
				}
			}
		}

		/*
		 * Call Counters: one more call on the port, inbound or outbound
		 */
		public void AddToCallCount(int port, bool inbound)
		{
			lock (this)
			{
				if (inbound)
				{
					totalCallsIn++;
					callsTodayIn++;
					portCallsTodayIn[port]++;
					portTotalCallsIn[port]++;
				}
				else
				{
					totalCallsOut++;
					callsTodayOut++;
					portCallsTodayOut[port]++;
					portTotalCallsOut[port]++;
				}

				StatusSetValue(port, "CallsToday", String.Format("{0} (In:{1} Out:{2})", (portCallsTodayIn[port]+portCallsTodayOut[port]),
					portCallsTodayIn[port], portCallsTodayOut[port]), false);
				StatusSetValue(port, "TotalCalls", String.Format("{0} (In:{1} Out:{2})", (portTotalCallsIn[port]+portTotalCallsOut[port]),
					portTotalCallsIn[port], portTotalCallsOut[port]), false);
				GblStatusSetValue("CallsToday", String.Format("{0} (In:{1} Out:{2})", (callsTodayIn+callsTodayOut), callsTodayIn, callsTodayOut));
				GblStatusSetValue("TotalCalls", String.Format("{0} (In:{1} Out:{2})", (totalCallsIn+totalCallsOut), totalCallsIn, totalCallsOut));
			}
		}
	}
}
