/*
 * Runs a telephony service. Start reads an XML configuration into a shared ConfigData, then a
 * background thread opens the telephony library, boards, channel devices, MSI stations and fax
 * resources, and launches one LineThread per configured port plus optional statistics and
 * user-dispatch threads. The channel array in that ConfigData is the state every thread shares:
 * the outbound-call and fax-resource methods reserve entries under cfg.syncVar and wake a line's
 * thread by pulsing that channel's syncVar. Stop must follow Start. StopSystem flags each channel
 * for shutdown, waits up to about ten seconds for the line threads to finish, then closes devices
 * and stops the library, database and log.
 */
using System;
using System.Collections.Generic;
using CTI32NetLib;
using System.Threading;
using System.Reflection;

namespace CTI32Engine
{
  /// <summary>
  /// Raised only from the catch block of StartSystem, after the failure text is stored in
  /// exception, so a host can react when startup fails on the background thread.
  /// </summary>
  public delegate void ShuttingDown();

  /// <summary>
  /// Owns the lifecycle of one configured service. The host calls Start and Stop, and call-handling
  /// code calls the outbound, fax and dial-mask methods while the line threads run.
  /// </summary>
  public class Engine
  {
    #region Members
    /// <summary>
    /// Created in LoadConfiguration once the log-related keys are read. It stays null if loading
    /// fails before that point, which is why the catch blocks test it before writing.
    /// </summary>
    private Log log;
    /// <summary>
    /// Built by LoadConfiguration and handed to every LineThread, so all threads read and write the
    /// same channel, board and fax tables through this one object.
    /// </summary>
    private ConfigData cfg;
    /// <summary>
    /// Static, so the "already running" check in Start holds across every Engine instance in the
    /// process. It is cleared only at the end of a StopSystem that completes every step.
    /// </summary>
    static private bool serviceRunning = false;
    private string version = "4.0.4";
    /// <summary>
    /// Kept as fields, unlike the per-port LineThread objects, because StopSystem later sets and
    /// reads their shutdown flags.
    /// </summary>
    private LineThread statThread;
    private LineThread userThread;
    /// <summary>
    /// Holds the text of the latest failure from Start, StartSystem or Stop. A host can read it
    /// after StartSystem fails on its own thread, where nothing is thrown to the caller.
    /// </summary>
    public string exception;

    /// <summary>
    /// Static reference to the most recently created configuration, assigned in LoadConfiguration
    /// right after the ConfigData object is made.
    /// </summary>
    public static ConfigData gCfg;

    public event ShuttingDown ShuttingDown;

    /// <summary>
    /// Holds one-based fax port numbers read from the DisableFaxPort keys, packed from index 0.
    /// Only the first disableFaxPortCount entries are meaningful, and StartSystem copies them into
    /// the disabled flags of cfg.faxPorts.
    /// </summary>
    public int[] disableFaxPort;
    public int disableFaxPortCount = 0;
    #endregion
    public Engine() { }
    /// <summary>
    /// Loads configuration synchronously, so a bad file throws to the caller. Device opening runs
    /// on a separate thread and Start returns once that thread is launched; later hardware failures
    /// arrive through the exception field and the ShuttingDown event instead.
    /// </summary>
    public void Start(string xmlFile)
    {
      try
      {
        // A second Start in the same process fails here until StopSystem clears the static flag.
        if (serviceRunning) throw new Exception("Service already running");
        serviceRunning = true;

        LoadConfiguration(xmlFile);
        // The log, the engine and the file path are attached to cfg after loading because the
        // thread code receives only cfg. LoadCap also rereads the file through cfg.xmlFile.
        cfg.log = log;
        cfg.eng = this;
        cfg.xmlFile = xmlFile;
        log.Write("Configuration Loaded - {0}", xmlFile);

        log.Write("Starting Initialization Thread");
        // StartSystem runs on its own thread, so the host's Start call is not held while the
        // hardware library starts and the configured pause elapses.
        ThreadStart tsStartSystem = new ThreadStart(this.StartSystem);
        Thread tStartSystem = new Thread(tsStartSystem);
        tStartSystem.Start();
        log.Write("StartSystem thread started");
      }
      catch (Exception ex)
      {
        // The log can still be null if the failure happened inside LoadConfiguration before the
        // log was created.
        if (log != null) log.Write("Exception: {0}", ex.ToString());
        exception = ex.ToString();
        // Rethrown as a new Exception whose message is the full text of the original, stack trace
        // included, rather than rethrowing the original object.
        throw new Exception(ex.ToString());
      }
    }
    //
    public void StartSystem()
    {
      int i;
      int rc = 0;
      try
      {
        // pauseBeforeExecution is in seconds: a value of 5 sleeps 5000 ms. Zero or a negative
        // value skips the pause.
        if (cfg.pauseBeforeExecution > 0)
        {
          log.Write("Pausing {0} seconds", cfg.pauseBeforeExecution);
          Thread.Sleep(cfg.pauseBeforeExecution * 1000);
        }
        // *************** Open SQL Connection ******************
        cfg.dbConnection = null;
        // An empty connect string leaves dbConnection null. That null also decides whether the
        // stats thread starts and whether StopSystem disconnects.
        if (cfg.databaseConnectString.Length > 0)
        {
          log.Write("Connecting to database");
          cfg.dbConnection = new DbConnection(log);
          cfg.dbConnection.connectionType = "ODBC";
          // The return code is only logged; startup continues with dbConnection already pointing
          // at the new object.
          rc = cfg.dbConnection.Connect(cfg.databaseConnectString);
          log.Write("Connect rc: {0}", rc);
        }
        else
        {
          log.Write("Database connection bypassed");
        }
        log.Write("Initializing CTI32 and waiting for Dialogic service to start . . .");
        log.Write("CTI32Engine Version: {0}", version);
        log.Write("CTI32NetLib Version: {0}", cti.netLibVersion);
        // The option passed to cti.Start is 0 for the plain API and 2 for GlobalCall, plus one
        // when SetChannelState is configured; for example, GlobalCall with channel state gives 3.
        if (cfg.useGlobalCall)
        {
          int option = 2;
          if (cfg.setChannelState) option = 3;
          rc = cti.Start(cfg.ctiLogName, cfg.ctiLogOption, "", option);
        }
        else
        {
          int option = 0;
          if (cfg.setChannelState) option = 1;
          rc = cti.Start(cfg.ctiLogName, cfg.ctiLogOption, "", option);
        }
        if (rc != 0)
        {
          // -99 gets its own message and every other non-zero code gets a generic one. Both throw
          // into the catch below, which raises ShuttingDown.
          if (rc == -99)
          {
            log.Write("DEMO License has expired");
            exception = "DEMO License has expired";
          }
          else
          {
            log.Write("Exception: CTI Failed to Start");
            exception = "CTI Failed to Start";
          }
          throw new Exception(exception);
        }
        log.Write("CTI Started");
        // The library's version text is logged as returned.
        string sd = cti.Version();
        log.Write(sd);
        if (cfg.sendStatsReport)
        {
          // Channel -1 with an empty name is passed for the global enable; per-channel statistics
          // names are registered later in the channel loop.
          cti.SetStatistic(cti.StatCommand.CTIENABLESTATS, -1, "");
        }
        // dialMethod is never null here because LoadConfiguration replaces a missing DialMethod
        // with an empty string.
        if (cfg.dialMethod.Length > 0)
        {
          cti.SetDialOption(cfg.dialMethod);
        }

        // *********** GC, ANALOG, T1, PRI and PBX Boards ****
        for (i = 0; i < cfg.numBoards; i++)
        {
          if (cfg.useGlobalCall)
          {
            log.Write("Opening GC Board {0}. . .", cfg.boardData[i].boardName);
            cfg.boardData[i].dev = cti.OpenGCPort(cfg.boardData[i].boardName, 1, cfg.globalCallProtocol);
          }
          else
          {
            // ******** Analog boards *************************
            if (cfg.boardData[i].boardLineType == 0 || cfg.boardData[i].boardLineType == 4) //4 for PBX
            {
              log.Write("Opening Analog Board {0}.", cfg.boardData[i].boardName);
              cfg.boardData[i].dev = cti.OpenVoicePort(cfg.boardData[i].boardName, 1, 0);
              cti.SetParmInt(cfg.boardData[i].dev, cti.Parm.DX_BLOCKING, 10);
            }
            // ******** T1 boards ************************
            if (cfg.boardData[i].boardLineType == 1)
            {
              log.Write("Opening T1 Board {0}.", cfg.boardData[i].boardName);
              cfg.boardData[i].dev = cti.OpenT1Port(cfg.boardData[i].boardName, 1);
              cti.SetParmInt(cfg.boardData[i].dev, cti.Parm.DTO_PULSE, 25);
              cti.SetParmInt(cfg.boardData[i].dev, cti.Parm.DTO_DIALINTERVAL, 10);
            }
            // ******** ISDN PRI boards **************
            if (cfg.boardData[i].boardLineType == 2)
            {
              log.Write("Opening ISDN PRI Board {0}.", cfg.boardData[i].boardName);
              cfg.boardData[i].dev = cti.OpenISDNPort(cfg.boardData[i].boardName, 1);
            }
            // ******** MSI boards **************
            if (cfg.boardData[i].boardLineType == 3)
            {
              log.Write("Opening MSI Board {0}.", cfg.boardData[i].boardName);
              cfg.boardData[i].dev = cti.OpenStation(cfg.boardData[i].boardName, 1);
            }
          }  // globalCall
          // ********** Touchtone and flash settings for non-MSI boards **********
          if (cfg.boardData[i].boardLineType != 3)
          {
            if (cfg.timeBetweenTouchTones > 0)
            {
              cti.SetParmInt(cfg.boardData[i].dev, cti.Parm.DXBD_T_IDD, cfg.timeBetweenTouchTones);
              log.Write("Time between Touchtones set to: {0}", cfg.timeBetweenTouchTones);
            }
            if (cfg.lengthOfTouchTone > 0)
            {
              cti.SetParmInt(cfg.boardData[i].dev, cti.Parm.DXBD_TTDATA, cfg.lengthOfTouchTone);
              log.Write("Length of Touchtone set to: {0}", cfg.lengthOfTouchTone);
            }
            if (cfg.flashTime > 0)
            {
              cti.SetParmInt(cfg.boardData[i].dev, cti.Parm.DXBD_FLASHTM, cfg.flashTime);
              log.Write("Flash Time set to: {0}", cfg.flashTime);
            }
          }
        }
        // *********** Voice, GC, T1, ISDN and MSI resources *********
        int Sd = cfg.perfectCall;
        for (i = 0; i < cfg.numPorts; i++)
        {
          // -1 marks that no file handle is open on this channel; StopSystem calls FileClose only
          // for handles of zero or more.
          cfg.channelData[i].vapHandle = -1;
          // Each channel gets its own monitor object; the outbound-call methods and StopSystem
          // pulse it to wake the channel's thread.
          cfg.channelData[i].syncVar = new object();
          cfg.channelData[i].log = log;
          cfg.channelData[i].dbConnection = cfg.dbConnection;
          //
          // *************** VOICE **************
          if (cfg.channelData[i].openName.Length > 0)
          {
            log.Write("Opening Port {0} . . .", cfg.channelData[i].openName);
            cfg.channelData[i].chdev = cti.OpenVoicePort(cfg.channelData[i].openName, 0, Sd);
            log.Write("{0} started - chdev: {1}", cfg.channelData[i].openName, cfg.channelData[i].chdev);
          }
          // *************** GlobalCall ************
          if (cfg.useGlobalCall)
          {
            log.Write("Opening GlobalCall Port {0} . . .", cfg.channelData[i].t1Name);
            cfg.channelData[i].t1dev = cti.OpenGCPort(cfg.channelData[i].t1Name, 0, cfg.globalCallProtocol);
            cti.Route(cti.RouteEnum.DOROUTE, cfg.channelData[i].chdev, cti.DevType.SC_VOX, cfg.channelData[i].t1dev, cti.DevType.SC_DTI);
            cti.SetStatistic(cti.StatCommand.CTISTATSCHANNEL, cfg.channelData[i].t1dev, cfg.channelData[i].port.ToString());
            // twoWay 1 is the OUT setting from the configuration; in every branch such ports get
            // the outbound_only capability.
            if (cfg.channelData[i].twoWay == 1)
            {
              cti.SetCap(cfg.channelData[i].t1dev, "outbound_only", 1);
            }
            // *************** Analog Loop-Start or PBX ************
          }
          else if (cfg.channelData[i].lineType == 0 || cfg.channelData[i].lineType == 4)
          {
            cti.SetHook(cfg.channelData[i].chdev, cti.HookState.ONHOOK);
            cfg.channelData[i].t1dev = cfg.channelData[i].chdev;
            cti.Route(cti.RouteEnum.DOROUTE, cfg.channelData[i].chdev, cti.DevType.SC_VOX, cfg.channelData[i].t1dev, cti.DevType.SC_LSI);
            cti.SetStatistic(cti.StatCommand.CTISTATSCHANNEL, cfg.channelData[i].chdev, cfg.channelData[i].port.ToString());
            if (cfg.channelData[i].twoWay == 1)
            {
              cti.SetCap(cfg.channelData[i].t1dev, "outbound_only", 1);
            }
            // *************** T1 ************
          }
          else if (cfg.channelData[i].lineType == 1)
          {
            log.Write("Opening DTI Port {0} . . .", cfg.channelData[i].t1Name);
            cfg.channelData[i].t1dev = cti.OpenT1Port(cfg.channelData[i].t1Name, 0);
            if (cfg.channelData[i].openName.Length > 0)
              cti.Route(cti.RouteEnum.DOROUTE, cfg.channelData[i].chdev, cti.DevType.SC_VOX, cfg.channelData[i].t1dev, cti.DevType.SC_DTI);
            cti.SetHook(cfg.channelData[i].t1dev, cti.HookState.ONHOOK);
            cti.SetStatistic(cti.StatCommand.CTISTATSCHANNEL, cfg.channelData[i].t1dev, cfg.channelData[i].port.ToString());
            if (cfg.channelData[i].twoWay == 1)
            {
              cti.SetCap(cfg.channelData[i].t1dev, "outbound_only", 1);
            }
            // *************** ISDN ************
          }
          else if (cfg.channelData[i].lineType == 2)
          {
            log.Write("Opening DTI Port {0} . . .", cfg.channelData[i].t1Name);
            cfg.channelData[i].t1dev = cti.OpenISDNPort(cfg.channelData[i].t1Name, 0);
            if (cfg.channelData[i].openName.Length > 0)
              cti.Route(cti.RouteEnum.DOROUTE, cfg.channelData[i].chdev, cti.DevType.SC_VOX, cfg.channelData[i].t1dev, cti.DevType.SC_DTI);
            cti.SetStatistic(cti.StatCommand.CTISTATSCHANNEL, cfg.channelData[i].t1dev, cfg.channelData[i].port.ToString());
            if (cfg.channelData[i].twoWay == 1)
            {
              cti.SetCap(cfg.channelData[i].t1dev, "outbound_only", 1);
            }
            // *************** MSI ************
          }
          else if (cfg.channelData[i].lineType == 3)
          {
            log.Write("Opening MSI Port {0} . . .", cfg.channelData[i].t1Name);
            cfg.channelData[i].t1dev = cti.OpenStation(cfg.channelData[i].t1Name, 0);
            if (cfg.channelData[i].openName.Length > 0)
              cti.Route(cti.RouteEnum.DOROUTE, cfg.channelData[i].chdev, cti.DevType.SC_VOX, cfg.channelData[i].t1dev, cti.DevType.SC_MSI);
            cti.SetStatistic(cti.StatCommand.CTISTATSCHANNEL, cfg.channelData[i].t1dev, cfg.channelData[i].port.ToString());
            if (cfg.channelData[i].twoWay == 1)
            {
              cti.SetCap(cfg.channelData[i].t1dev, "outbound_only", 1);
            }
          }
        }

        //
        // *********** MSI BOARDS AND PORTS **********
        if (cfg.msiNumBoards > 0)
        {
          for (i = 0; i < cfg.msiNumBoards; i++)
          {
            log.Write("Opening MSI Board {0}. . .", cfg.msiBoardData[i].boardName);
            cfg.msiBoardData[i].dev = cti.OpenStation(cfg.msiBoardData[i].boardName, 1);
            log.Write("MSI Board {0} - dev: {1}", cfg.msiBoardData[i].boardName, cfg.msiBoardData[i].dev);
          }
          for (i = 0; i < cfg.msiNumPorts; i++)
          {
            log.Write("Opening MSI Port {0} - {1} . . .", cfg.msiPortData[i].port, cfg.msiPortData[i].openName);
            cfg.msiPortData[i].msidev = cti.OpenStation(cfg.msiPortData[i].openName, 0);
            // Every MSI port starts with currentVolume -3.
            cfg.msiPortData[i].currentVolume = -3;
            log.Write("MSI Port {0} - {1} - dev: {2}", cfg.msiPortData[i].port, cfg.msiPortData[i].openName, cfg.msiPortData[i].msidev);
          }
        }
        // ************* Fax *******************
        if (cfg.numFaxPorts > 0)
        {
          // The array has one extra slot so fax ports can be indexed by their one-based number;
          // index 0 is never filled and stays null.
          cfg.faxPorts = new FaxPorts[cfg.numFaxPorts + 1];
          for (i = 1; i <= cfg.numFaxPorts; i++)
          {
            cfg.faxPorts[i] = new FaxPorts();
            cfg.faxPorts[i].busy = false;
            cfg.faxPorts[i].disabled = false;
          }
          // Turns the packed list from LoadConfiguration into per-port flags. For example, a list
          // {2,4} with count 2 disables faxPorts[2] and faxPorts[4].
          for (i = 0; i < disableFaxPortCount; i++)
          {
            cfg.faxPorts[disableFaxPort[i]].disabled = true;
          }
          rc = cti.InitializeFax(1, cfg.numFaxPorts);
          log.Write("Fax Resources started - RC:{0}", rc);
          // Starting at 0 makes the first GetFaxResource call try port 1.
          cfg.nextFaxPort = 0;
        }
        // *************** START A THREAD FOR EACH PORT ******************
        LoadCap();
        // The LineThread and Thread objects are held only in these local arrays. The threads are
        // stopped later through each channel's shutdown flag and syncVar, not through these
        // references.
        var lineThreads = new LineThread[cfg.numPorts];
        var tsLaunchThreads = new ThreadStart[cfg.numPorts];
        var tLaunchThreads = new Thread[cfg.numPorts];
        for (i = 0; i < cfg.numPorts; i++)
        {
          log.Write("Starting thread for port {0}", cfg.channelData[i].port);
          lineThreads[i] = new LineThread();
          lineThreads[i].lineData = cfg.channelData[i];
          lineThreads[i].msiData = null;
          lineThreads[i].cfg = cfg;
          tsLaunchThreads[i] = new ThreadStart(lineThreads[i].CallLogic);
          tLaunchThreads[i] = new Thread(tsLaunchThreads[i]);
          // Thread names use the configured port ID, not the array index.
          tLaunchThreads[i].Name = "Line" + cfg.channelData[i].port.ToString();
          tLaunchThreads[i].Start();
        }
        // *************** STATISTICS THREAD ******************
        if (cfg.sendStatsReport || cfg.dbConnection != null)
        {
          log.Write("Starting Stats Thread");
          statThread = new LineThread();
          statThread.lineData = null;
          statThread.msiData = null;
          statThread.cfg = cfg;
          statThread.log = log;
          ThreadStart tsStatsThread = new ThreadStart(statThread.StatsThread);
          Thread tStatsThread = new Thread(tsStatsThread);
          tStatsThread.Name = "StatsThread";
          tStatsThread.Start();
        }
        // *************** USER CUSTOM THREAD ******************
        if (cfg.dispatchDLL.Length > 0)
        {
          log.Write("Starting User Custom Thread");
          userThread = new LineThread();
          userThread.lineData = null;
          userThread.cfg = cfg;
          userThread.log = log;
          ThreadStart tsUserThread = new ThreadStart(userThread.UserThread);
          Thread tUserThread = new Thread(tsUserThread);
          tUserThread.Name = cfg.dispatchDLL;
          tUserThread.Start();
        }
      }
      catch (Exception ex)
      {
        log.Write("Exception: {0}", ex.ToString());
        exception = ex.ToString();
        // serviceRunning stays true here, so a later Stop still reaches StopSystem and closes
        // whatever was already opened.
        if (ShuttingDown != null) ShuttingDown();
      }
    }
    //
    public void Stop()
    {
      try
      {
        log.Write("CTI32 engine is stopping.");
        if (!serviceRunning) throw new Exception("Service not running");
        StopSystem();
      }
      catch (Exception ex)
      {
        log.Write("Exception: {0}", ex.ToString());
        exception = ex.ToString();
        throw new Exception(ex.ToString());
      }
    }
    //
    public void StopSystem()
    {
      int i, j, rc;
      try
      {
        log.Write("Signaling {0} threads to shut down", cfg.numPorts);
        // *************** SET SHUTDOWN MODE TO ALL THREADS ******************
        cti.ISDN_Shutdown();
        for (i = 0; i < cfg.numPorts; i++)
        {
          if (cfg.channelData == null) continue;
          // Only moves 0 to 1, so a channel that has already reached 2 is not set back.
          if (cfg.channelData[i].shutdown == 0)
          {
            cfg.channelData[i].shutdown = 1;
          }
          // When IsHangUp returns 0, the network device is put on hook and StopChannel is called
          // on the voice device before the thread is woken.
          if (cti.IsHangUp(cfg.channelData[i].t1dev) == 0)
          {
            log.Write("Stop: Hanging up on {0}", cfg.channelData[i].port);
            cti.SetHook(cfg.channelData[i].t1dev, cti.HookState.ONHOOK);
            cti.StopChannel(cfg.channelData[i].chdev);
          }
          // Pulse must be called while holding the monitor, hence the lock. It wakes the channel's
          // thread if it is waiting on syncVar, so it can see shutdown = 1.
          lock (cfg.channelData[i].syncVar)
          {
            Monitor.Pulse(cfg.channelData[i].syncVar);
          }
        }
        if (cfg.sendStatsReport || cfg.dbConnection != null)
        {
          log.Write("Stopping Stats Thread");
          // The stats thread uses the same "1 means requested" convention and is woken through
          // cfg.statsSyncVar.
          statThread.shutdown = 1;
          lock (cfg.statsSyncVar)
          {
            Monitor.Pulse(cfg.statsSyncVar);
          }
        }

        // The stop method is found by reflection and must be a public method on dispatchType
        // taking a single ConfigData. It is called on a new instance made by the type's
        // parameterless constructor. Any failure here is logged and ignored, so shutdown
        // continues.
        if (cfg.dispatchDLL.Length > 0 && cfg.dispatchStopMethod.Length > 0)
        {
          log.Write("Stopping user dispatch thread");
          try
          {
            Type[] types = new Type[1];
            types[0] = Type.GetType("CTI32Engine.ConfigData", true);
            Assembly assembly = Assembly.LoadFrom(cfg.dispatchDLL);
            Type type = assembly.GetType(cfg.dispatchType, true);
            MethodInfo stopMethod = type.GetMethod(cfg.dispatchStopMethod, types);
            object userObject = Activator.CreateInstance(type);
            object[] o2 = new object[1];
            o2[0] = cfg;
            stopMethod.Invoke(userObject, o2);
          }
          catch
          {
            log.Write("UserThread: Error stopping user thread");
          }
        }

        log.Write("Waiting for all threads to stop . . .");
        // Polls up to 10 times with a 1-second sleep between polls. The inner loop breaks at the
        // first channel whose shutdown is not 2, so i equals numPorts only when all channels are
        // finished. For example, with 3 ports where index 1 is still at 1, i stops at 1 and the
        // loop sleeps again.
        int tryCount = 10;
        for (j = 0; j < tryCount; j++)
        {
          for (i = 0; i < cfg.numPorts; i++)
          {
            if (cfg.channelData == null) continue;
            if (cfg.channelData[i].shutdown != 2) break;
          }
          if (i == cfg.numPorts) break;
          Thread.Sleep(1000);
        }
        //
        if (j == tryCount)
        {
          log.Write("Threads did not stop");
          for (i = 0; i < cfg.numPorts; i++)
          {
            if (cfg.channelData == null) continue;
            if (cti.IsHangUp(cfg.channelData[i].t1dev) == 0)
            {
              log.Write("Stop: Hanging up on {0}", cfg.channelData[i].port);
              cti.SetHook(cfg.channelData[i].t1dev, cti.HookState.ONHOOK);
              cti.StopChannel(cfg.channelData[i].chdev);
            }
          }
        }
        // Waits one more second before the non-line threads are checked and devices are closed.
        Thread.Sleep(1000);

        if (cfg.sendStatsReport || cfg.dbConnection != null)
        {
          // A value still at 1 means the stats thread never acknowledged the request; only a
          // warning is written.
          if (statThread.shutdown == 1) log.Write("Warning: The stat thread did not stop normally");
        }
        if (cfg.dispatchDLL.Length > 0 && cfg.dispatchStopMethod.Length > 0)
        {
          // Checked only when a stop method was configured; a userThread.shutdown of 2 is read as
          // a normal stop.
          if (userThread.shutdown != 2) log.Write("Warning: The user dispatch thread did not stop normally");
        }

        // ************ CLOSE/SHUTDOWN FAX ***************
        if (cfg.numFaxPorts > 0)
        {
          rc = cti.ShutdownFax(1, cfg.numFaxPorts);
          log.Write("Fax Shutdown - RC:{0}", rc);
        }
        // ************ CLOSE/SHUTDOWN MSI BOARDS AND PORTS ************
        if (cfg.msiNumBoards > 0)
        {
          for (i = 0; i < cfg.msiNumPorts; i++)
          {
            log.Write("Closing MSI Port {0} - {1} . . .", cfg.msiPortData[i].port, cfg.msiPortData[i].openName);
            cti.CloseStation(cfg.msiPortData[i].msidev);
          }
          for (i = 0; i < cfg.msiNumBoards; i++)
          {
            log.Write("Closing MSI Board {0}. . .", cfg.msiBoardData[i].boardName);
            cti.CloseStation(cfg.msiBoardData[i].dev);
          }
        }
        // ************ GC, CHANNEL, T1, PRI and MSI CHANNEL CLOSE ************
        for (i = 0; i < cfg.numPorts; i++)
        {
          if (cfg.useGlobalCall)
          {
            log.Write("Closing GC port {0}", cfg.channelData[i].t1Name);
            cti.CloseGCPort(cfg.channelData[i].t1dev);
          }
          else
          {
            // ******** VOICE *************************
            if (cfg.channelData[i].chdev >= 0)
            {
              log.Write("Closing Port {0} . . .", cfg.channelData[i].openName);
              cti.CloseVoicePort(cfg.channelData[i].chdev);
            }
            // ******** T1 CHANNEL ************
            if (cfg.channelData[i].lineType == 1 && cfg.channelData[i].t1dev >= 0)
            {
              log.Write("Closing DTI Port {0} . . .", cfg.channelData[i].t1Name);
              cti.CloseT1Port(cfg.channelData[i].t1dev);
            }
            // ******** ISDN CHANNEL *******************
            if (cfg.channelData[i].lineType == 2 && cfg.channelData[i].t1dev >= 0)
            {
              log.Write("Closing ISDN Port {0} . . .", cfg.channelData[i].t1Name);
              cti.CloseISDNPort(cfg.channelData[i].t1dev);
            }
            // ******** MSI CHANNEL **************
            if (cfg.channelData[i].lineType == 3 && cfg.channelData[i].t1dev >= 0)
            {
              log.Write("Closing MSI Station Port {0} . . .", cfg.channelData[i].t1Name);
              cti.CloseStation(cfg.channelData[i].t1dev);
            }
          }
          // *************** VAP file handle ***************
          if (cfg.channelData[i].vapHandle >= 0)
          {
            cti.FileClose(cfg.channelData[i].vapHandle);
          }
        }
        // ******** GC, Analog, T1, PRI, PBX and MSI board CLOSE ***************
        for (i = 0; i < cfg.numBoards; i++)
        {
          if (cfg.useGlobalCall)
          {
            log.Write("Closing GC board {0}.", cfg.boardData[i].boardName);
            cti.CloseGCPort(cfg.boardData[i].dev);
          }
          else
          {
            // ******** Analog boards *************************
            if (cfg.boardData[i].boardLineType == 0 || cfg.boardData[i].boardLineType == 4) //4 for PBX
            {
              log.Write("Closing Analog Board {0}.", cfg.boardData[i].boardName);
              cti.CloseVoicePort(cfg.boardData[i].dev);
            }
            // ******** T1 boards ************************
            if (cfg.boardData[i].boardLineType == 1)
            {
              log.Write("Closing T1 Board {0}.", cfg.boardData[i].boardName);
              cti.CloseT1Port(cfg.boardData[i].dev);
            }
            // ******** ISDN PRI boards **************
            if (cfg.boardData[i].boardLineType == 2)
            {
              log.Write("Closing ISDN PRI Board {0}.", cfg.boardData[i].boardName);
              cti.CloseISDNPort(cfg.boardData[i].dev);
            }
            // ******** MSI boards **************
            if (cfg.boardData[i].boardLineType == 3)
            {
              log.Write("Closing MSI Station {0}.", cfg.boardData[i].boardName);
              cti.CloseStation(cfg.boardData[i].dev);
            }
          }
        }
        // Requests the statistics report before cti.Stop, while the library is still running.
        cti.SetStatistic(cti.StatCommand.CTISTATSREPORT, -1, "");
        cti.Stop();
        log.Write("CTI Stopped");
        if (cfg.dbConnection != null)
        {
          cfg.dbConnection.Disconnect();
        }
        // The log is stopped last, after every other step has written its message. serviceRunning
        // is cleared only if everything above completed.
        log.Stop();
        serviceRunning = false;
      }
      catch (Exception ex)
      {
        log.Write("Exception: {0}", ex.ToString());
        throw new Exception(ex.ToString());
      }
    }
    //
    public string ApplyDialingMask(int chdev, string number)
    {
      int i;
      int port = -1, mask = -1;
      string source, destination;
      for (i = 0; i < cfg.numPorts; i++)
      {
        if (cfg.channelData[i].chdev == chdev ||
           cfg.channelData[i].t1dev == chdev)
        {
          port = i;
          break;
        }
      }
      if (port == -1)
      {
        log.Write("Could not find port with Dialing Rule");
        return null;
      }
      // Ports without a UseDialMask entry hold "" because LoadConfiguration replaces null, so the
      // number passes through untouched.
      if (cfg.channelData[port].dialMask.Length == 0)
      {
        return number;
      }
      for (i = 0; i < cfg.numDialMasks; i++)
      {
        // Mask IDs are compared case-sensitively.
        if (string.Compare(cfg.dialMask[i].id, cfg.channelData[port].dialMask) == 0)
        {
          mask = i;
          break;
        }
      }
      if (mask == -1)
      {
        log.Write("Could not find DialingMask {0}", cfg.channelData[port].dialMask);
        return number;
      }
      for (i = 0; i < cfg.dialMask[mask].numRules; i++)
      {
        source = cfg.dialMask[mask].dialRule[i].source;
        destination = cfg.dialMask[mask].dialRule[i].destination;
        // A rule with an empty Source always matches and prepends Destination, so later rules in
        // the same mask are never reached. For example, Destination "9" turns "5551234" into
        // "95551234".
        if (source.Length == 0)
        {
          log.Write("Dial rule {0} source:{1} dest:{2} input:{3} result:{4}",
             cfg.dialMask[mask].id, source, destination,
             number, destination + number);
          return destination + number;
        }
        // A prefix rule replaces the matched Source with Destination. For example, Source "011"
        // with Destination "00" turns "0114412" into "004412".
        if (number.StartsWith(source))
        {
          string remain = number.Remove(0, source.Length);
          log.Write("Dial rule {0} source:{1} dest:{2} input:{3} result:{4}",
             cfg.dialMask[mask].id, source, destination,
             number, destination + remain);
          return destination + remain;
        }
      }
      return number;
    }
    // 
    public int LaunchOutboundCall(string module, string method, string namespaceDotClass, object userData)
    {
      int port;
      lock (cfg.syncVar)
      {
        for (port = cfg.numPorts - 1; port >= 0; port--)
        {
          if (cfg.channelData[port].twoWay == 1 &&
              cfg.channelData[port].lineType != 3 &&
              cfg.channelData[port].busy == false) break;
        }
        if (port < 0)
        {
          for (port = cfg.numPorts - 1; port >= 0; port--)
          {
            if (cfg.channelData[port].twoWay == 2 &&
                cfg.channelData[port].lineType != 3 &&
                cfg.channelData[port].busy == false) break;
          }
        }
        if (port < 0)
        {
          log.Write("All outbound lines are busy");
          return -1;
        }
        // The port is marked busy and its call details are filled in while cfg.syncVar is still
        // held, so a concurrent search cannot pick the same port.
        cfg.channelData[port].busy = true;
        cfg.channelData[port].isOutbound = true;
        cfg.channelData[port].module = module;
        cfg.channelData[port].method = method;
        cfg.channelData[port].userData = userData;
        cfg.channelData[port].namespaceDotClass = namespaceDotClass;
      }

      // The channel's own lock is taken only after the shared lock is released. Pulse wakes the
      // channel's thread if it is waiting on syncVar, so it can pick up isOutbound and the module
      // details.
      lock (cfg.channelData[port].syncVar)
      {
        Monitor.Pulse(cfg.channelData[port].syncVar);
      }
      return 0;
    }

    /// <summary>
    /// Reserves a port by setting busy under cfg.syncVar and returns its channelData index. That
    /// index is the handle StartOutboundCall and CancelOutboundCall take. Any algorithm other than
    /// 0, 1 or 2 leaves found false and returns -1.
    /// </summary>
    public int GetOutboundHandle(int algorithm)
    {
      int port = 0;
      bool found = false;
      lock (cfg.syncVar)
      {
        //algorithm 0 - Default - pick highest...
        if (algorithm == 0)
        {
          // Same order as LaunchOutboundCall: OUT ports from the top down, then INOUT ports from
          // the top down.
          for (port = cfg.numPorts - 1; port >= 0; port--)
          {
            if (cfg.channelData[port].twoWay == 1 &&
                cfg.channelData[port].lineType != 3 &&
                cfg.channelData[port].busy == false) { found = true; break; }
          }
          if (port < 0)
          {
            for (port = cfg.numPorts - 1; port >= 0; port--)
            {
              if (cfg.channelData[port].twoWay == 2 &&
                  cfg.channelData[port].lineType != 3 &&
                  cfg.channelData[port].busy == false) { found = true; break; }
            }
          }
        }
        //Algortihm 1 - Pick the lowest...
        if (algorithm == 1)
        {
          // The mirror image, counting up from index 0. A port value equal to numPorts after this
          // loop means no free OUT port was found.
          for (port = 0; port < cfg.numPorts; port++)
          {
            if (cfg.channelData[port].twoWay == 1 &&
                cfg.channelData[port].lineType != 3 &&
                cfg.channelData[port].busy == false) { found = true; break; }
          }
          if (port == cfg.numPorts)
          {
            for (port = 0; port < cfg.numPorts; port++)
            {
              if (cfg.channelData[port].twoWay == 2 &&
                  cfg.channelData[port].lineType != 3 &&
                  cfg.channelData[port].busy == false) { found = true; break; }
            }
          }
        }
        //Algorithm 2 - Pick the idle port with the shortest wait of at least 2 seconds...
        if (algorithm == 2)
        {
          // Looks at every idle non-MSI port regardless of its twoWay setting and skips those
          // whose startWait is less than 2 seconds ago. Of the rest it keeps the one with the
          // smallest elapsed time. For example, with idle times of 1, 5 and 30 seconds, the
          // 1-second port is skipped and the 5-second port is chosen.
          DateTime System = DateTime.Now;
          double longestWait = -1;
          int longestWaitPort = -1;
          for (port = 0; port < cfg.numPorts; port++)
          {
            if (cfg.channelData[port].lineType != 3 &&
                cfg.channelData[port].busy == false)
            {
              TimeSpan ts = System - cfg.channelData[port].startWait;
              if (ts.TotalSeconds < 2) continue;
              if (longestWait < 0)
              {
                longestWait = ts.TotalSeconds;
                longestWaitPort = port;
              }
              else
              {
                if (ts.TotalSeconds < longestWait)
                {
                  longestWait = ts.TotalSeconds;
                  longestWaitPort = port;
                }
              }
            }
          }
          if (longestWaitPort >= 0)
          {
            port = longestWaitPort;
            found = true;
          }
        }
        // busy is set inside the lock for whichever algorithm found a port, so the search and the
        // reservation happen together for all callers that use cfg.syncVar.
        if (found) cfg.channelData[port].busy = true;
      }
      if (!found)
      {
        log.Write("All outbound lines are busy");
        return -1;
      }
      return port;
    }
    /// <summary>
    /// Parameterless overload that behaves like algorithm 0 of GetOutboundHandle.
    /// </summary>
    public int GetOutboundHandle()
    {
      int port;
      lock (cfg.syncVar)
      {
        for (port = cfg.numPorts - 1; port >= 0; port--)
        {
          if (cfg.channelData[port].twoWay == 1
              && cfg.channelData[port].lineType != 3
              && cfg.channelData[port].busy == false)
            break;
        }
        if (port < 0)
        {
          for (port = cfg.numPorts - 1; port >= 0; port--)
          {
            if (cfg.channelData[port].twoWay == 2 && cfg.channelData[port].lineType != 3
               && cfg.channelData[port].busy == false) break;
          }
        }
        if (port < 0)
        {
          log.Write("All outbound lines are busy");
          return -1;
        }
        cfg.channelData[port].busy = true;
      }
      return port;
    }
    /// <summary>
    /// Looks up a channel by its configured port ID, not its array index, and returns the index as
    /// the handle. Returns -1 if that port is busy or no channel has that ID; the lock is released
    /// when a return leaves the lock block.
    /// </summary>
    public int GetOutboundHandleForSpecificPort(int port)
    {
      int i;
      lock (cfg.syncVar)
      {
        for (i = 0; i < cfg.numPorts; i++)
        {
          if (cfg.channelData[i].port == port)
          {
            if (cfg.channelData[i].busy == true)
            {
              log.Write("Port {0} is already busy", port);
              return -1;
            }
            else
            {
              cfg.channelData[i].busy = true;
              return i;
            }
          }
        }
        log.Write("Could not find port {0}", port);
      }
      return -1;
    }


    /// <summary>
    /// Expects a handle already reserved by one of the GetOutboundHandle methods, since it does not
    /// set busy itself. It fills in the call details and pulses the channel's syncVar to wake its
    /// thread.
    /// </summary>
    public void StartOutboundCall(int handle,
      string module, string method, string namespaceDotClass, object userData)
    {
      int port = handle;
      cfg.channelData[port].isOutbound = true;
      cfg.channelData[port].module = module;
      cfg.channelData[port].method = method;
      cfg.channelData[port].userData = userData;
      cfg.channelData[port].namespaceDotClass = namespaceDotClass;
      lock (cfg.channelData[port].syncVar)
      {
        Monitor.Pulse(cfg.channelData[port].syncVar);
      }
    }
    /// <summary>
    /// Releases a reserved handle that will not be used, under the same lock used for reservation.
    /// </summary>
    public void CancelOutboundCall(int handle)
    {
      int port = handle;
      lock (cfg.syncVar)
      {
        cfg.channelData[port].busy = false;
      }
    }

    /// <summary>
    /// Round-robins over fax ports 1 to numFaxPorts, starting after the last one handed out and
    /// trying each at most once. A port qualifies if it is not disabled, not busy and
    /// IsFaxPortReady reports true. For example, with 3 ports and nextFaxPort at 3, the next try
    /// wraps to 1. Returns the one-based fax port number, or -1.
    /// </summary>
    public int GetFaxResource()
    {
      int index;
      lock (cfg.syncVar)
      {
        for (index = 0; index < cfg.numFaxPorts; index++)
        {
          cfg.nextFaxPort++;
          // The lower bound turns the initial 0 into 1.
          if (cfg.nextFaxPort < 1) cfg.nextFaxPort = 1;
          if (cfg.nextFaxPort > cfg.numFaxPorts) cfg.nextFaxPort = 1;
          if (!cfg.faxPorts[cfg.nextFaxPort].disabled &&
              !cfg.faxPorts[cfg.nextFaxPort].busy &&
              cti.IsFaxPortReady(cfg.nextFaxPort) == true)
          {
            cfg.faxPorts[cfg.nextFaxPort].busy = true;
            return cfg.nextFaxPort;
          }
        }
        log.Write("All fax ports are busy");
      }
      return -1;
    }
    /// <summary>
    /// Clears the busy flag set by GetFaxResource; faxdev is the one-based number it returned.
    /// </summary>
    public int FreeFaxResource(int faxdev)
    {
      lock (cfg.syncVar)
      {
        cfg.faxPorts[faxdev].busy = false;
      }
      return 0;
    }
    /// <summary>
    /// Only sets the flag that makes GetFaxResource skip the port; a port already handed out stays
    /// busy until FreeFaxResource.
    /// </summary>
    public void DisableFaxResource(int faxdev)
    {
      cfg.faxPorts[faxdev].disabled = true;
    }
    public void EnableFaxResource(int faxdev)
    {
      cfg.faxPorts[faxdev].disabled = false;
    }

    /// <summary>
    /// Reads the XML in phases: Default settings, Boards with their Ports, optional MsiBoards,
    /// optional DialMask sections, then creates the shared lock objects. throwException is on for
    /// required values, so a missing key throws. It is switched off around optional keys, whose
    /// absence shows up as -1 or null and is turned into 0 or "". Any failure is logged when the
    /// log exists and replaced by a generic "Error loading configuration file" exception, so the
    /// detail appears only in the log.
    /// </summary>
    private void LoadConfiguration(string xmlFile)
    {
      try
      {
        XmlConfigFile xmlCfg;
        cfg = new ConfigData();
        // gCfg is assigned before loading, so it points at this ConfigData even if loading later
        // fails.
        gCfg = cfg;
        // ******* Create Log *************
        xmlCfg = new XmlConfigFile();
        xmlCfg.throwException = true;
        xmlCfg.Load(xmlFile);
        cfg.origConfig = xmlCfg.xd;
        cfg.logFile = xmlCfg.GetValue("Default", "LogFile");
        cfg.logLevel = xmlCfg.GetValueInt("Default", "LogLevel");
        cfg.serverName = xmlCfg.GetValue("Default", "ServerName");
        cfg.serverLogin = xmlCfg.GetValue("Default", "ServerLogin");
        cfg.serverPassword = xmlCfg.GetValue("Default", "ServerPassword");
        cfg.serverIpPort = xmlCfg.GetValueInt("Default", "ServerIpPort");
        cfg.serverUserDefinedFields = xmlCfg.GetValueInt("Default", "ServerUserDefinedFields");
        cfg.serverNumPorts = xmlCfg.GetValueInt("Default", "ServerNumPorts");

        // The log can only be created after its file, level and server settings are read, so
        // errors before this point are not logged.
        log = new Log(cfg.logFile, cfg.logLevel,
          cfg.serverName, cfg.serverLogin, cfg.serverPassword, cfg.serverIpPort,
          cfg.serverUserDefinedFields, cfg.serverNumPorts);
        xmlCfg.log = log;
        cfg.logMaxSize = xmlCfg.GetValueInt("Default", "LogMaxSize");
        log.maxSize = cfg.logMaxSize;
        cfg.logDisable = xmlCfg.GetValueBool("Default", "LogDisable");
        if (cfg.logDisable)
        {
          log.writeLog = false;
        }
        cfg.databaseConnectString = xmlCfg.GetValue("Default", "DatabaseConnectString");
        cfg.numBoards = xmlCfg.GetValueInt("Default", "NumBoards");
        cfg.ctiLogName = xmlCfg.GetValue("Default", "CTILogName");
        cfg.ctiLogOption = xmlCfg.GetValueInt("Default", "CTILogOption");
        cfg.pauseBeforeExecution = xmlCfg.GetValueInt("Default", "PauseBeforeExecution");
        cfg.lookForAnalogCallerID = xmlCfg.GetValueBool("Default", "LookForAnalogCallerID");
        {
          string format = xmlCfg.GetValue("Default", "VoiceFormat");
          // Kbps48 is the default. A VoiceFormat that matches none of the names (compared
          // case-insensitively) keeps it.
          cfg.vFormat = cti.VoiceFormat.Kbps48;
          if (string.Compare(format, "Wave11", true) == 0) cfg.vFormat = cti.VoiceFormat.Wave11;
          if (string.Compare(format, "Wave6", true) == 0) cfg.vFormat = cti.VoiceFormat.Wave6;
          if (string.Compare(format, "Wave8", true) == 0) cfg.vFormat = cti.VoiceFormat.Wave8;
          if (string.Compare(format, "Kbps24", true) == 0) cfg.vFormat = cti.VoiceFormat.Kbps24;
          if (string.Compare(format, "Kbps32", true) == 0) cfg.vFormat = cti.VoiceFormat.Kbps32;
          if (string.Compare(format, "Kbps64", true) == 0) cfg.vFormat = cti.VoiceFormat.Kbps64;
          if (string.Compare(format, "G726", true) == 0) cfg.vFormat = cti.VoiceFormat.G726;
          if (string.Compare(format, "GSM610", true) == 0) cfg.vFormat = cti.VoiceFormat.GSM610;
          if (string.Compare(format, "Wave8Mulaw", true) == 0) cfg.vFormat = cti.VoiceFormat.Wave8Mulaw;
          if (string.Compare(format, "Wave11Mulaw", true) == 0) cfg.vFormat = cti.VoiceFormat.Wave11Mulaw;
          if (string.Compare(format, "Wave8Alaw", true) == 0) cfg.vFormat = cti.VoiceFormat.Wave8Alaw;
          if (string.Compare(format, "Wave11Alaw", true) == 0) cfg.vFormat = cti.VoiceFormat.Wave11Alaw;
          if (string.Compare(format, "Vox8Mulaw", true) == 0) cfg.vFormat = cti.VoiceFormat.Vox8Mulaw;
        }
        cfg.perfectCall = xmlCfg.GetValueInt("Default", "PerfectCall");
        cfg.vapFileName = xmlCfg.GetValue("Default", "VapFileName");
        cfg.defaultDLL = xmlCfg.GetValue("Default", "DefaultDLL");
        cfg.defaultMethod = xmlCfg.GetValue("Default", "DefaultMethod");
        cfg.defaultType = xmlCfg.GetValue("Default", "DefaultType");
        cfg.dnisMethod = xmlCfg.GetValue("Default", "DnisMethod");
        cfg.sendStatsReport = xmlCfg.GetValueBool("Default", "SendStatsReport");
        cfg.dispatchDLL = xmlCfg.GetValue("Default", "DispatchDLL");
        cfg.dispatchMethod = xmlCfg.GetValue("Default", "DispatchMethod");
        cfg.dispatchStopMethod = xmlCfg.GetValue("Default", "DispatchStopMethod");
        cfg.dispatchType = xmlCfg.GetValue("Default", "DispatchType");
        cfg.delayAfterAnswer = xmlCfg.GetValueInt("Default", "DelayAfterAnswer");
        cfg.emailServer = xmlCfg.GetValue("Default", "EmailServer");
        cfg.emailTo = xmlCfg.GetValue("Default", "EmailTo");
        cfg.emailFrom = xmlCfg.GetValue("Default", "EmailFrom");
        cfg.pauseBetweenCallsMilliseconds = xmlCfg.GetValueInt("Default", "PauseBetweenCallsMilliseconds");
        cfg.timeBetweenTouchTones = xmlCfg.GetValueInt("Default", "TimeBetweenTouchTones");
        cfg.lengthOfTouchTone = xmlCfg.GetValueInt("Default", "LengthOfTouchTone");

        // From here to the next throwException = true, the keys are optional.
        xmlCfg.throwException = false;
        cfg.useGlobalCall = xmlCfg.GetValueBool("Default", "UseGlobalCall");

        cfg.globalCallProtocol = xmlCfg.GetValue("Default", "GlobalCallProtocol");
        cfg.msiNumBoards = xmlCfg.GetValueInt("Default", "MsiNumBoards");
        // -1 is the value taken as a missing key. Counts are forced to 0 so the loops and array
        // sizes below stay valid.
        if (cfg.msiNumBoards == -1) cfg.msiNumBoards = 0;
        cfg.numDialMasks = xmlCfg.GetValueInt("Default", "NumDialMasks");
        if (cfg.numDialMasks == -1) cfg.numDialMasks = 0;
        cfg.numFaxPorts = xmlCfg.GetValueInt("Default", "NumFaxPorts");
        if (cfg.numFaxPorts == -1) cfg.numFaxPorts = 0;
        disableFaxPortCount = 0;
        // Keys DisableFaxPort1 through DisableFaxPortN are read. For example, NumFaxPorts 4 with
        // ports 2 and 4 disabled yields {2,4,0,0,0} and a count of 2.
        disableFaxPort = new int[cfg.numFaxPorts + 1];
        for (int i = 1; i <= cfg.numFaxPorts; i++)
        {
          string s = "DisableFaxPort" + i.ToString();
          bool b = xmlCfg.GetValueBool("Default", s);
          if (b == true)
          {
            disableFaxPort[disableFaxPortCount] = i;
            log.Write("Disabled Fax Port {0} - {1}", disableFaxPortCount, disableFaxPort[disableFaxPortCount]);
            disableFaxPortCount++;
          }

        }
        cfg.autoAnswerIncomingCall = xmlCfg.GetValueBool("Default", "AutoAnswerIncomingCall", true);
        cfg.dialMethod = xmlCfg.GetValue("Default", "DialMethod");
        if (cfg.dialMethod == null) cfg.dialMethod = "";
        cfg.flashTime = xmlCfg.GetValueInt("Default", "FlashTime");
        if (cfg.flashTime == -1) cfg.flashTime = 0;

        cfg.setChannelState = xmlCfg.GetValueBool("Default", "SetChannelState", false);

        xmlCfg.throwException = true;
        // ********** CREATE MAIN BOARDS ***************
        cfg.boardData = new BoardData[cfg.numBoards];
        int i1, i2;
        int numPorts = 0;
        for (i1 = 0; i1 < cfg.numBoards; i1++)
        {
          log.Write("Loading config info for Board {0} . . .", i1 + 1);
          cfg.boardData[i1] = new BoardData();
          cfg.boardData[i1].id = xmlCfg.GetValueInt("Boards", i1, "ID");
          cfg.boardData[i1].boardName = xmlCfg.GetValue("Boards", i1, "Name");
          string s = xmlCfg.GetValue("Boards", i1, "LineType");
          cfg.boardData[i1].boardLineType = -1;
          if (string.Compare(s, "ANALOG", true) == 0) cfg.boardData[i1].boardLineType = 0;
          if (string.Compare(s, "PBX", true) == 0) cfg.boardData[i1].boardLineType = 4;
          if (string.Compare(s, "T1", true) == 0) cfg.boardData[i1].boardLineType = 1;
          if (string.Compare(s, "PRI", true) == 0) cfg.boardData[i1].boardLineType = 2;
          if (string.Compare(s, "MSI", true) == 0) cfg.boardData[i1].boardLineType = 3;
          // LineType is matched case-insensitively. Anything other than the five names throws,
          // which becomes the generic configuration error.
          if (cfg.boardData[i1].boardLineType == -1)
          {
            throw new Exception("Invalid board LineType");
          }
          cfg.boardData[i1].numPorts = xmlCfg.GetValueInt("Boards", i1, "NumPorts");
          numPorts += cfg.boardData[i1].numPorts;
        }

        // ********* CREATE VOICE/CHANNEL RESOURCES ***********
        cfg.channelData = new ChannelData[numPorts + 10];
        cfg.numPorts = 0;
        for (i1 = 0; i1 < cfg.numBoards; i1++)
        {
          for (i2 = 0; i2 < cfg.boardData[i1].numPorts; i2++)
          {
            log.Write("Loading config info for Port {0} . . .", cfg.numPorts + 1);
            cfg.channelData[cfg.numPorts] = new ChannelData();
            // Ports are read from under the Boards element whose ID equals this board's ID, by
            // position i2 among its Ports. Channel indexes run across boards in board order.
            string boardBase = string.Format("descendant::Boards[ID='{0}']", cfg.boardData[i1].id);
            cfg.channelData[cfg.numPorts].port = xmlCfg.SelectValueInt(boardBase, "Ports", i2, "ID");
            string s = xmlCfg.SelectValue(boardBase, "Ports", i2, "TwoWay");
            cfg.channelData[cfg.numPorts].twoWay = -1;
            // TwoWay maps IN to 0, OUT to 1 and INOUT to 2, case-insensitively; any other value
            // throws.
            if (string.Compare(s, "IN", true) == 0) cfg.channelData[cfg.numPorts].twoWay = 0;
            if (string.Compare(s, "OUT", true) == 0) cfg.channelData[cfg.numPorts].twoWay = 1;
            if (string.Compare(s, "INOUT", true) == 0) cfg.channelData[cfg.numPorts].twoWay = 2;
            if (cfg.channelData[cfg.numPorts].twoWay == -1)
            {
              throw new Exception("Invalid twoway parm");
            }
            cfg.channelData[cfg.numPorts].defaultDID = xmlCfg.SelectValue(boardBase, "Ports", i2, "DefaultDID");
            cfg.channelData[cfg.numPorts].openName = xmlCfg.SelectValue(boardBase, "Ports", i2, "Name");
            cfg.channelData[cfg.numPorts].t1Name = xmlCfg.SelectValue(boardBase, "Ports", i2, "T1Name");
            cfg.channelData[cfg.numPorts].mask = xmlCfg.SelectValue(boardBase, "Ports", i2, "Mask");
            // UseDialMask is optional: exceptions are turned off just for it, and a missing entry
            // becomes "".
            xmlCfg.throwException = false;
            cfg.channelData[cfg.numPorts].dialMask = xmlCfg.SelectValue(boardBase, "Ports", i2, "UseDialMask");
            if (cfg.channelData[cfg.numPorts].dialMask == null) cfg.channelData[cfg.numPorts].dialMask = "";
            xmlCfg.throwException = true;
            // Each channel inherits the LineType of its board, which StartSystem and StopSystem
            // use to pick the open and close calls.
            cfg.channelData[cfg.numPorts].lineType = cfg.boardData[i1].boardLineType;
            cfg.channelData[cfg.numPorts].index = cfg.numPorts;
            cfg.numPorts++;
          }
        }

        // ********* CREATE MSI BOARDS ***************
        if (cfg.msiNumBoards > 0)
        {
          cfg.msiBoardData = new MsiBoardData[cfg.msiNumBoards];
          numPorts = 0;
          for (i1 = 0; i1 < cfg.msiNumBoards; i1++)
          {
            log.Write("Loading config info for MsiBoard {0} . . .", i1 + 1);
            cfg.msiBoardData[i1] = new MsiBoardData();
            cfg.msiBoardData[i1].id = xmlCfg.GetValueInt("MsiBoards", i1, "ID");
            cfg.msiBoardData[i1].boardName = xmlCfg.GetValue("MsiBoards", i1, "Name");
            cfg.msiBoardData[i1].numPorts = xmlCfg.GetValueInt("MsiBoards", i1, "NumPorts");
            numPorts += cfg.msiBoardData[i1].numPorts;
          }
          // *********** MSI PORTS ***********
          cfg.msiPortData = new MsiPortData[numPorts + 10];
          cfg.msiNumPorts = 0;
          for (i1 = 0; i1 < cfg.msiNumBoards; i1++)
          {
            for (i2 = 0; i2 < cfg.msiBoardData[i1].numPorts; i2++)
            {
              log.Write("Loading config info for MSI Port {0} . . .", cfg.msiNumPorts + 1);
              cfg.msiPortData[cfg.msiNumPorts] = new MsiPortData();
              string boardBase = string.Format("descendant::MsiBoards[ID='{0}']", cfg.msiBoardData[i1].id);
              cfg.msiPortData[cfg.msiNumPorts].port = xmlCfg.SelectValueInt(boardBase, "Ports", i2, "ID");
              cfg.msiPortData[cfg.msiNumPorts].openName = xmlCfg.SelectValue(boardBase, "Ports", i2, "Name");
              cfg.msiNumPorts++;
            }
          }
        }


        // ************ CREATE DIALING MASKS ***************
        if (cfg.numDialMasks > 0)
        {
          // The first pass allocates each mask and its rule array from NumRules. The second pass
          // fills the rules, looked up under the DialMask element with the matching ID.
          cfg.dialMask = new DialMask[cfg.numDialMasks];
          for (i1 = 0; i1 < cfg.numDialMasks; i1++)
          {
            log.Write("Loading config info for DialMask {0} . . .", i1 + 1);
            cfg.dialMask[i1] = new DialMask();
            cfg.dialMask[i1].id = xmlCfg.GetValue("DialMask", i1, "ID");
            cfg.dialMask[i1].numRules = xmlCfg.GetValueInt("DialMask", i1, "NumRules");
            cfg.dialMask[i1].dialRule = new DialRule[cfg.dialMask[i1].numRules];
            log.Write("DialMask {0}-{1} has {2} rules", i1, cfg.dialMask[i1].id,
              cfg.dialMask[i1].numRules);
          }

          for (i1 = 0; i1 < cfg.numDialMasks; i1++)
          {
            for (i2 = 0; i2 < cfg.dialMask[i1].numRules; i2++)
            {
              cfg.dialMask[i1].dialRule[i2] = new DialRule();
              string ruleBase = string.Format("descendant::DialMask[ID='{0}']", cfg.dialMask[i1].id);
              cfg.dialMask[i1].dialRule[i2].source = xmlCfg.SelectValue(ruleBase, "Rule", i2, "Source");
              cfg.dialMask[i1].dialRule[i2].destination = xmlCfg.SelectValue(ruleBase, "Rule", i2, "Destination");
              log.Write("DialMask {0}-{1}-Rule {2} source {3} dest {4}",
                i1, cfg.dialMask[i1].id, i2,
                cfg.dialMask[i1].dialRule[i2].source,
                cfg.dialMask[i1].dialRule[i2].destination);
            }
          }



        }
        // ******** CREATE SYNCHRONIZATION FLAG ***************
        cfg.syncVar = new object();
        cfg.statsSyncVar = new object();
      }
      catch (Exception ex)
      {
        if (log != null) log.Write("Exception: {0}", ex.ToString());
        throw new Exception("Error loading configuration file");
      }
    }
    /// <summary>
    /// Reopens the configuration file from cfg.xmlFile and tries each listed key of the dx_cap
    /// section in turn. Each key is handled independently, so a missing key only skips that
    /// parameter.
    /// </summary>
    private void LoadCap()
    {
      XmlConfigFile xmlCfg = new XmlConfigFile();
      xmlCfg.throwException = true;
      xmlCfg.Load(cfg.xmlFile);
      LoadCapParm(xmlCfg, "ca_nbrdna");
      LoadCapParm(xmlCfg, "ca_intflg");
      LoadCapParm(xmlCfg, "ca_stdely");
      LoadCapParm(xmlCfg, "ca_cnosig");
      LoadCapParm(xmlCfg, "ca_lcdly");
      LoadCapParm(xmlCfg, "ca_lcdly1");
      LoadCapParm(xmlCfg, "ca_hedge");
      LoadCapParm(xmlCfg, "ca_cnosil");
      LoadCapParm(xmlCfg, "ca_lo1tola");
      LoadCapParm(xmlCfg, "ca_lo1tolb");
      LoadCapParm(xmlCfg, "ca_lo2tola");
      LoadCapParm(xmlCfg, "ca_lo2tolb");
      LoadCapParm(xmlCfg, "ca_hi1tola");
      LoadCapParm(xmlCfg, "ca_hi1tolb");
      LoadCapParm(xmlCfg, "ca_lo1bmax");
      LoadCapParm(xmlCfg, "ca_lo2bmax");
      LoadCapParm(xmlCfg, "ca_hi1bmax");
      LoadCapParm(xmlCfg, "ca_nsbusy");
      LoadCapParm(xmlCfg, "ca_logltch");
      LoadCapParm(xmlCfg, "ca_higltch");
      LoadCapParm(xmlCfg, "ca_lo1rmax");
      LoadCapParm(xmlCfg, "ca_lo2rmin");
      LoadCapParm(xmlCfg, "ca_intfltr");
      LoadCapParm(xmlCfg, "rfu1");
      LoadCapParm(xmlCfg, "rfu2");
      LoadCapParm(xmlCfg, "rfu3");
      LoadCapParm(xmlCfg, "rfu4");
      LoadCapParm(xmlCfg, "ca_hisiz");
      LoadCapParm(xmlCfg, "ca_alowmax");
      LoadCapParm(xmlCfg, "ca_blowmax");
      LoadCapParm(xmlCfg, "ca_nbrbeg");
      LoadCapParm(xmlCfg, "ca_hi1ceil");
      LoadCapParm(xmlCfg, "ca_lo1ceil");
      LoadCapParm(xmlCfg, "ca_lowerfrq");
      LoadCapParm(xmlCfg, "ca_upperfrq");
      LoadCapParm(xmlCfg, "ca_timefrq");
      LoadCapParm(xmlCfg, "ca_rejctfrq");
      LoadCapParm(xmlCfg, "ca_maxansr");
      LoadCapParm(xmlCfg, "ca_ansrdgl");
      LoadCapParm(xmlCfg, "ca_mxtimefrq");
      LoadCapParm(xmlCfg, "ca_lower2frq");
      LoadCapParm(xmlCfg, "ca_upper2frq");
      LoadCapParm(xmlCfg, "ca_time2frq");
      LoadCapParm(xmlCfg, "ca_mxtime2frq");
      LoadCapParm(xmlCfg, "ca_lower3frq");
      LoadCapParm(xmlCfg, "ca_upper3frq");
      LoadCapParm(xmlCfg, "ca_time3frq");
      LoadCapParm(xmlCfg, "ca_mxtime3frq");
      LoadCapParm(xmlCfg, "ca_dtn_pres");
      LoadCapParm(xmlCfg, "ca_dtn_npres");
      LoadCapParm(xmlCfg, "ca_dtn_deboff");
      LoadCapParm(xmlCfg, "ca_pamd_failtime");
      LoadCapParm(xmlCfg, "ca_pamd_minring");
      LoadCapParm(xmlCfg, "ca_pamd_spdval");
      LoadCapParm(xmlCfg, "ca_pamd_qtemp");
      LoadCapParm(xmlCfg, "ca_noanswer");
      LoadCapParm(xmlCfg, "ca_maxintering");
    }
    /// <summary>
    /// Applies one dx_cap value to the chdev of every channel when the value is greater than zero;
    /// zero or negative values are ignored. A missing key throws from GetValueInt because
    /// throwException is on, and the catch logs it as not found. SetCap failures are logged per
    /// channel, and the number of successful calls is logged at the end.
    /// </summary>
    private void LoadCapParm(XmlConfigFile xml, string parm)
    {
      int value;
      int i;
      int successful = 0;
      try
      {
        value = xml.GetValueInt("dx_cap", parm);
        if (value > 0)
        {
          log.Write("LoadCap: Loading all ports: {0} {1}", parm, value);
          for (i = 0; i < cfg.numPorts; i++)
          {
            int retValue = cti.SetCap(cfg.channelData[i].chdev, parm, value);
            if (retValue != 0)
            {
              log.Write("Error Setting CAP block: {0} - {1} - {2} - {3}",
                 retValue, cfg.channelData[i].chdev, parm, value);
            }
            else
            {
              successful++;
            }
          }
          log.Write("LoadCap: {0} successful calls", successful);
        }
      }
      catch
      {
        log.Write("LoadCap: Did not find value for {0}", parm);
      }
    }
  }
}
