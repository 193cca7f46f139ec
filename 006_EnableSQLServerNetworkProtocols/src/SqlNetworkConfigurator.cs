using System;
using System.Management;

namespace EnableSQLServerNetworkProtocols
{
	class SqlNetworkConfigurator
	{
		/// <summary>
		/// The main entry point for the application.
		/// </summary>
		[STAThread]
		static int Main(string[] args)
		{
            // Any exception in the steps below ends up in the catch, which prints a message; Main
            // still returns 0, so callers cannot tell success from failure by exit code.
            try
            {
                // The scope is the ComputerManagement10 WMI namespace on the local machine, so
                // only servers registered there are seen.
                ManagementScope scope = new ManagementScope(@"\\127.0.0.1\root\Microsoft\SqlServer\ComputerManagement10");
                ManagementClass service = new ManagementClass(scope, new ManagementPath("SqlService"), null);
                ManagementClass serverProtocol = new ManagementClass(scope, new ManagementPath("ServerNetworkProtocol"), null);
                service.Get();
                serverProtocol.Get();
                foreach (ManagementObject instance in serverProtocol.GetInstances())
                {
                    // Each instance is refreshed before reading ProtocolName and InstanceName so
                    // the comparisons use current property values.
                    instance.Get();
                    //Use these conditionals to set other protocols as necessary. //Tcp is the TCP/IP protocol.//Np is the Named Pipes protocol.// The InstanceName condition specifies the SQL instance.
                    if ((string)instance.GetPropertyValue("ProtocolName") == "Tcp" && (string)instance.GetPropertyValue("InstanceName") == "PRIDELOR")
                    {
                        instance.InvokeMethod("SetEnable", null);
                    }
                    else if ((string)instance.GetPropertyValue("ProtocolName") == "Np" && (string)instance.GetPropertyValue("InstanceName") == "PRIDELOR")
                    {
                        instance.InvokeMethod("SetEnable", null);
                    }

                }
                foreach (ManagementObject instance in service.GetInstances())
                {
                    //SqlServiceType 1 is SQLServer
                    //2 is Agent
                    //3 is Full text search
                    if ((uint)instance.GetPropertyValue("SqlServiceType") == 1)
                    {
                        //Use this conditional to specify which SQL instance to configure and restart.
                        //Note that MSSQLSERVER is for a default instance.  A named instance takes the form of MSSQL$InstanceName
                        if ((string)instance.GetPropertyValue("ServiceName") == "MSSQL$PRIDELOR")
                        {
                            instance.Get();
                            // The service is stopped only when State is not 1, and is then started
                            // either way, so a protocol change made above is picked up on start.
                            if ((uint)instance.GetPropertyValue("State") != 1)
                            {
                                instance.InvokeMethod("StopService", null);
                            }
                            instance.InvokeMethod("StartService", null);
                        }
                    }
                }
            }
            catch 
            {
                // Output goes to the console and Console.Read blocks until input arrives.
                Console.WriteLine("There was an error configuring network settings. Please contact customer support");
                Console.WriteLine("Press Enter to continue");
                Console.Read();
                
            }

            return 0;
		}
	}
}
