/*
 * Serves one accepted monitor connection on its own thread. It polls the socket, reads each
 * incoming XML message, records the message's Service code and LogLevel in the MonitorServer slot
 * arrays at index handle, then acts on the code. S checks credentials, confirms login and sends
 * the full status table; R sends status changed since a given time; T and L start outbound calls;
 * C signals every channel to shut down; U queues a user command. A slot whose code is M is fed log
 * lines by Log.Write. When the peer closes or the server shuts down, the slot is freed under the
 * MonitorServer lock.
 */
using System;
using System.Net.Sockets;
using System.Text;
using System.Xml;
using System.Threading;

namespace CTI32Engine
{
  internal class ConnectionThread
  {
    /// <summary>
    /// Socket handed over by MonitorServer.Server; it is closed and set to null when the loop ends.
    /// </summary>
    public Socket client;
    public Log log;
    public MonitorServer ms;
    /// <summary>
    /// Created from client at the start of HandleConnection; Log.Write, StatusSendAll and
    /// ConfirmLogin write log lines and replies to it from other threads through ms.ct[handle].
    /// </summary>
    public NetworkStream ns;
    /// <summary>
    /// Index of this connection's slot in ms.connected, ms.cService, ms.cLevel and ms.ct.
    /// </summary>
    public int handle;

    internal void HandleConnection()
    {
      byte[] bytes = new byte[1024];
      log.Write("Connection {0} Started", this.handle);
      string inString = "";

      ns = new NetworkStream(client);

      bool droppedOut = false;
      bool loggedIn = false;

      while (true)
      {
        // Poll reporting readable while Available is zero means the peer closed the connection, so
        // the loop ends; a server shutdown ends it the same way.
        if (ms.shutdown || (client.Poll(0, SelectMode.SelectRead) && (client.Available == 0)))
          break;

        // A socket that is no longer Connected is logged as dropped out after the loop.
        if (!client.Connected)
        {
          droppedOut = true;
          break;
        }

        try
        {
#region xml
          // Each message is taken from one read of at most 1024 bytes, made after a 100 ms pause
          // that lets more of it arrive.
          if (ns.DataAvailable)
          {
            Thread.Sleep(100);
            int len = ns.Read(bytes, 0, 1024);
            string doc1 = Encoding.ASCII.GetString(bytes, 0, len);
            string xmlText;

            // A second XML declaration in the same read starts another document; the search begins
            // at index 5 to step past the first one, and everything from the second declaration on
            // is dropped. For "<?xml ...?><XML>A</XML><?xml ...?>..." only the part up to and
            // including </XML> is parsed.
            int x = doc1.IndexOf("<?xml", 5, doc1.Length - 5);

            if (x > 0)
            {
              int y = doc1.Length;

              xmlText = doc1.Remove(x, y - x);
            }
            else
              xmlText = doc1;

            XmlDocument xmldoc = new XmlDocument();
            // With no resolver, references to external DTDs or entities in the text are not
            // fetched.
            xmldoc.XmlResolver = null;
            xmldoc.LoadXml(xmlText);

            // Kept as the argument of a Line Tap call and for the exception log.
            inString = xmldoc.OuterXml;

            // Set from every message; without a Service element GetValue gives null and none of
            // the branches below runs. The value "M" makes Log.Write stream log lines to this
            // connection.
            ms.cService[handle] = GetValue(xmldoc, "Service");

            string temp = GetValue(xmldoc,"LogLevel");
            if (temp != null)
            {
              // cLevel is the minimum level Log.Write uses for this connection; text that is not a
              // number throws and is logged by the catch below.
              ms.cLevel[handle] = Convert.ToInt32(temp);
            }

            // ******************
            // Service Type is Stats
            // ******************
            if (ms.cService[handle] == "S")
            {
              string checkLogin = GetValue(xmldoc, "Login");
              string checkPassword = GetValue(xmldoc, "Password");

              // A wrong login ends the loop and closes the connection, unlike the other services,
              // which keep it open.
              if ((checkLogin != log.serverLogin) || (checkPassword != log.serverPassword))
              {
                log.Write("Invalid Login or Password");
                break;
              }

              // loggedIn lets later T, L, C and U messages on this connection skip the credential
              // check.
              loggedIn = true;
              log.ConfirmLogin(handle);

              // A date this early selects every entry whose change time is later, which includes
              // entries stamped at Log construction.
              DateTime old = new DateTime(2000,1,1);
              log.StatusSendAll(handle, old);
            }

            // ******************
            // Service Type is Refresh
            // ******************
            if (ms.cService[handle] == "R")
            {
              // A LastRefresh taken from an earlier StatusSendAll reply limits the reply to
              // changes after it. A missing or empty value becomes the current time, which returns
              // little more than a new LastRefresh.
              string lastRefresh = GetValue(xmldoc, "LastRefresh");

              if (lastRefresh == null)
              {
                DateTime lc1 = DateTime.Now;
                lastRefresh = lc1.ToString();
              }

              if (lastRefresh.Length == 0)
              {
                DateTime lc1 = DateTime.Now;
                lastRefresh = lc1.ToString();
              }

              // Parsed with the current culture, the same culture StatusSendAll uses to format
              // LastRefresh.
              DateTime lc = Convert.ToDateTime(lastRefresh);

              log.StatusSendAll(handle, lc);
            }

            // ********************
            // Service Type is Test
            // ********************
            if (ms.cService[handle] == "T")
            {
              // Credentials come from an earlier S message or from this one; a failure keeps the
              // connection open and waits for the next message.
              if (!loggedIn && !CredentialsValid(xmldoc))
              {
                log.Write("Invalid Login or Password");
                continue;
              }

              string portStr = GetValue(xmldoc, "Port");
              string phoneNumber = GetValue(xmldoc, "PhoneNumber");

              log.Write("Received Test Dial for Port {0} - PhoneNumber {1} - Total Ports {2}", portStr, phoneNumber, Engine.gCfg.numPorts);

              int handlex = Engine.gCfg.eng.GetOutboundHandleForSpecificPort(Convert.ToInt32(portStr));

              log.Write("Got Handle {0}", handlex);

              // A negative handle makes this message be ignored.
              if (handlex < 0)
                continue;

              Engine.gCfg.eng.StartOutboundCall(handlex, 
                "CTIUtility.DLL", "OutboundCall", "CTIUtility.CTIUtility", phoneNumber);
            }

            // ******************
            // Service Type is Line Tap
            // ******************
            if (ms.cService[handle] == "L")
            {
              if (!loggedIn && !CredentialsValid(xmldoc))
              {
                log.Write("Invalid Login or Password");
                continue;
              }

              string portStr = GetValue(xmldoc, "Port");
              string phoneNumber = GetValue(xmldoc, "PhoneNumber");

              log.Write("Received Line Tap for Port {0} - PhoneNumber {1} - Total Ports {2}", portStr, phoneNumber, Engine.gCfg.numPorts);

              int handlex = Engine.gCfg.eng.GetOutboundHandle();

              log.Write("Got Handle {0}", handlex);

              if (handlex < 0)
                continue;

              // The whole received document is passed as the call argument, not only the phone
              // number.
              Engine.gCfg.eng.StartOutboundCall(handlex, 
                "CTIUtility.DLL", "LineTap", "CTIUtility.CTIUtility", inString);
            }

            // ******************
            // Service Type is Channel Refresh
            // ******************
            if (ms.cService[handle] == "C")
            {
              if (!loggedIn && !CredentialsValid(xmldoc))
              {
                log.Write("Invalid Login or Password");
                continue;
              }

              // Each channel gets its shutdown flag set and then its syncVar pulsed; Pulse
              // requires holding the lock on that object, and it wakes a thread waiting on that
              // monitor so the thread sees the flag.
              for (int i = 0; i < Engine.gCfg.numPorts; i++)
              {
                if (Engine.gCfg.channelData != null)
                {
                  Engine.gCfg.channelData[i].shutdown = 1;
                  lock (Engine.gCfg.channelData[i].syncVar)
                  {
                    System.Threading.Monitor.Pulse(Engine.gCfg.channelData[i].syncVar);
                  }
                }
              }
            }

            // ********************
            // Service Type is User
            // ********************
            if (ms.cService[handle] == "U")
            {
              if (!loggedIn && !CredentialsValid(xmldoc))
              {
                log.Write("Invalid Login or Password");
                continue;
              }

              // Each of Parm1 to Parm5 defaults to an empty string when its element is absent.
              UserQueueData userData = new UserQueueData();

              userData.enterTime = DateTime.Now;
              userData.parm1 = "";
              temp = GetValue(xmldoc,"Parm1");
              if (temp != null)
              {
                userData.parm1 = temp;
              }

              userData.parm2 = "";
              temp = GetValue(xmldoc,"Parm2");
              if (temp != null)
              {
                userData.parm2 = temp;
              }

              userData.parm3 = "";
              temp = GetValue(xmldoc,"Parm3");
              if (temp != null)
              {
                userData.parm3 = temp;
              }

              userData.parm4 = "";
              temp = GetValue(xmldoc,"Parm4");
              if (temp != null)
              {
                userData.parm4 = temp;
              }

              userData.parm5 = "";
              temp = GetValue(xmldoc,"Parm5");
              if (temp != null)
              {
                userData.parm5 = temp;
              }

              // The queue is null until the dispatch thread creates it; commands arriving before
              // then are logged and dropped.
              if (Engine.gCfg.dispatchUserQueue != null)
              {
                Engine.gCfg.dispatchUserQueue.Enqueue(userData);

                log.Write("User Command entered into Queue - {0} {1} {2} {3} {4}", userData.parm1, userData.parm2, userData.parm3,
                  userData.parm4, userData.parm5);
              }
              else
              {
                log.Write("User Command IGNORED Queue not created in dispatch thread - {0} {1} {2} {3} {4}", userData.parm1, 
                  userData.parm2, userData.parm3, userData.parm4, userData.parm5);
              }

            }
          }
#endregion
        }
        catch (Exception e)
        {
          // inString holds the last document that parsed, so when LoadXml itself fails it shows
          // the previous message.
          log.Write("Exception in Connection Thread: {0}", e.ToString());
          log.Write(inString);
        }

        // Half-second pause between polls of the socket.
        Thread.Sleep(500);
      }

      if (droppedOut)
        log.Write("Connection {0} dropped out of loop", handle);

      // Locked on the MonitorServer, as Server does when it claims a slot, so freeing this slot
      // cannot race a new connection; clearing cService also stops Log.Write from sending to this
      // stream.
      lock (ms)
      {
        ms.connected[handle] = false;
        ms.cService[handle] = "";
        ns.Close();
        client.Close();
        client = null;
        ns = null;
      }

      log.Write("Connection {0} Ended", handle);
    }

    /// <summary>
    /// Returns the text of the first element with the given tag: its first child's Value, "" for an
    /// empty element such as &lt;Port/&gt;, and null with a log line when no such element exists.
    /// For &lt;Port&gt;3&lt;/Port&gt; it returns "3"; when the first child is another element, its
    /// Value is null.
    /// </summary>
    public string GetValue(XmlDocument xd, string name)
    {
      XmlNodeList nl = xd.GetElementsByTagName(name);

      foreach(XmlNode n1 in nl)
      {
        XmlNode n2 = n1.FirstChild;

        if (n2 == null)
          return "";

        return n2.Value;
      }

      if (this.log != null)
      {
        this.log.Write("Could not find XML tag: {0}", name);
      }
      return null;
    }

    /// <summary>
    /// Both Login and Password must equal the server's configured values; a missing element yields
    /// null, which fails against a non-null setting.
    /// </summary>
    private bool CredentialsValid(XmlDocument xd)
    {
      return (GetValue(xd, "Login") == log.serverLogin) && (GetValue(xd, "Password") == log.serverPassword);
    }
  }
}
