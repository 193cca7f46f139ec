/*
 * Listens for TCP connections on log.serverIpPort, gives each one a slot among maxConnections and
 * runs a ConnectionThread for it on its own thread. The slot-indexed arrays connected, ct,
 * cService and cLevel are shared with ConnectionThread, which frees its slot, and with Log.Write,
 * which streams to M slots. The Log constructor and Log.Stop poll monitorStarted and
 * monitorStopped; shutdown ends the accept loop and every connection loop.
 */
using System;
using System.Threading;
using System.Net;
using System.Net.Sockets;

namespace CTI32Engine
{
  internal class MonitorServer
  {
    public Log log;

    public bool shutdown = false;
    public int maxConnections = 100;
    public bool monitorStarted = false;
    public bool monitorStopped = false;

    public bool[] connected;
    public ConnectionThread [] ct;
    public string[] cService;
    public int[] cLevel;

    public TcpListener tcp1;
    public Socket newSocket;

    internal void Server()
    {
      // The arrays exist only from here on; Log.Write checks monitorStarted before indexing them.
      this.connected = new bool[this.maxConnections];
      this.ct = new ConnectionThread[this.maxConnections];
      this.cService = new string[this.maxConnections];
      this.cLevel = new int[this.maxConnections];

      int i;

      for (i = 0; i < this.maxConnections; i++)
      {
        this.connected[i] = false;
        this.cLevel[i] = 0;
      }
      this.tcp1 = new TcpListener(IPAddress.Any, this.log.serverIpPort);
      this.tcp1.Start();
      this.monitorStarted = true;

      this.log.Write("Waiting for clients . . .");

      do
      {
        try
        {
          // Blocks until a client connects; Log.Stop stops the listener, which makes this throw,
          // and the catch leaves the loop once shutdown is set.
          this.newSocket = this.tcp1.AcceptSocket();
          if (this.shutdown)
            break;

          lock (this)
          {
            // Claims the first free slot under the lock ConnectionThread takes to free one; with
            // every slot busy the socket is closed.
            for (i = 0; i < this.maxConnections; i++)
            {
              if (!this.connected[i])
              {
                this.connected[i] = true;
                break;
              }
            }

            if (i == this.maxConnections)
            {
              this.newSocket.Close();
              continue;
            }

            this.ct[i] = new ConnectionThread();
            this.ct[i].client = this.newSocket;
            this.ct[i].log = this.log;
            this.ct[i].ms = this;
            this.ct[i].handle = i;
          }

          this.log.Write("New Connection");

          Thread t1 = new Thread(new ThreadStart(this.ct[i].HandleConnection));
          t1.Start();
        }
        catch (Exception ex)
        {
          if (!this.shutdown)
            this.log.Write("MonitorServer: {0}", ex.ToString());
          else
            break;
        }
      } while (!this.shutdown);

      this.log.Write("Monitor Server shutdown");
      this.monitorStopped = true;
    }
  }
}
