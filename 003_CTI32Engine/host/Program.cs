using System;
using System.IO;
using System.Threading;

namespace CTI32Engine
{
  /// <summary>
  /// Console host of the telephony engine: starts Engine with the configuration file named on the
  /// command line (CTI32Engine.xml beside the program by default) and stops it on Enter, or ends
  /// when the engine reports that it shut down.
  /// </summary>
  public static class Program
  {
    public static int Main(string[] args)
    {
      string xmlFile = args.Length > 0 ? args[0] : Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CTI32Engine.xml");
      ManualResetEvent shutDown = new ManualResetEvent(false);
      Engine eng = new Engine();
      eng.ShuttingDown += delegate { shutDown.Set(); };
      eng.Start(xmlFile);
      Console.WriteLine("CTI32Engine started with {0}. Press Enter to stop.", xmlFile);

      Thread console = new Thread(delegate () { if (Console.ReadLine() != null) shutDown.Set(); });
      console.IsBackground = true;
      console.Start();
      shutDown.WaitOne();

      if (eng.exception != null)
      {
        Console.WriteLine(eng.exception);
        return 1;
      }
      eng.Stop();
      return 0;
    }
  }
}
