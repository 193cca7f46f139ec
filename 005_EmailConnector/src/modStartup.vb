Imports log4net

Module modStartup
    <MTAThread()>
    Sub Main()
        Dim ServicesToRun() As System.ServiceProcess.ServiceBase

        ' More than one NT Service may run within the same process. To add
        ' another service to this process, change the following line to
        ' create a second service object. For example,
        '   ServicesToRun = New System.ServiceProcess.ServiceBase() {New Service1, New MySecondUserService}
        '
        ServicesToRun = New System.ServiceProcess.ServiceBase() {New RemoteConnector(RemoteConnector.ServiceTypes.EmailConnector)}

        ' Blocks until the service controller stops every service in the array.
        System.ServiceProcess.ServiceBase.Run(ServicesToRun)


    End Sub
End Module
