' Wraps a ScanToolsPlusLink ScanningManager so the application can configure a mark-reading
' scanner, run scan sessions and replay saved sheet records. The manager's callbacks are turned
' into this class's SessionStart, SheetComplete and SessionComplete events. Settings flow from the
' user options through LoadConfig into the manager, and back through AutoConfigure and
' SaveScanSettings once the scanner reports its own configuration. Scan and ScanFile reset the
' shared SheetNumber counter. Each sheet reaching the print head then raises SheetComplete and
' stamps the next number, and in synchronous sessions Scan pumps events itself through
' GetScannedData until the session ends or modScan.StopNow is set.
Imports ScanToolsPlusLink
Imports System.IO
Imports System.Runtime.InteropServices.COMException
Imports libLockdown
Imports libLockdown.Globals
Imports libLockdown.modMisc
Public Class OMRScan
    ''' <summary>
    ''' WithEvents binds every Handles clause below to this one manager instance, so replacing the
    ''' field would detach those handlers.
    ''' </summary>
    Private WithEvents myScanMgr As New ScanToolsPlusLink.ScanningManager
    Private myScanner As Scanner
    Private myScanErrDlg As frmScanError
    ''' <summary>
    ''' Sheet number printed on the next sheet. Scan and ScanFile reset it to 1 and
    ''' OnSheetAtPrintHead advances it, so the third sheet of a session is stamped 3.
    ''' </summary>
    Private SheetNumber As Integer = 1
    ''' <summary>
    ''' Scan opens this writer when asked to scan to file, naming it by the current time in
    ''' yyyyMMddHHmmss form with a .sof extension under the facility's export folder.
    ''' </summary>
    Public Outfile As IO.StreamWriter

    Public Function Quit()
        myScanMgr.Quit()
    End Function
    ''' <summary>
    ''' Any exception from assigning the license is swallowed, so construction always succeeds.
    ''' </summary>
    Public Sub New()
        Try
            myScanMgr.License = "YOUR_SCANTOOLS_LICENSE"
        Catch e As Exception
        End Try
    End Sub
    ''' <summary>
    ''' If handing over the window handle fails, the manager is quit, matching processes are killed
    ''' and the call is tried once more. That retry sits outside the Try, so a second failure
    ''' propagates to the caller.
    ''' </summary>
    Public Function Init(ByVal wHandle)
        Try
            myScanMgr.SetClientWindowHandle(wHandle.ToInt32)
        Catch e As Exception
            myScanMgr.Quit()
            Dim p As Process
            Dim d() As Process
            d = System.Diagnostics.Process.GetProcesses
            For Each p In d
                ' The name is trimmed and upper-cased before comparing, so case and padding in the
                ' process name do not matter.
                If p.ProcessName.Trim.ToUpper = "SCANTO~1" Then
                    p.Kill()
                End If
            Next
            myScanMgr.SetClientWindowHandle(wHandle.ToInt32)
        End Try
    End Function
    ''' <summary>
    ''' No action is needed per document; sheet data arrives through OnSheetAtPrintHead.
    ''' </summary>
    Private Sub myScanMgr_OnDocComplete(ByVal docO As DocOutput) Handles myScanMgr.OnDocComplete
    End Sub
    ''' <summary>
    ''' Turns each kind of general error into a continue or stop resolution for the manager. Every
    ''' type other than the two yes/no types shows an information box and stops.
    ''' </summary>
    Private Sub myScanMgr_OnGeneralError(ByVal genError As GeneralError) Handles myScanMgr.OnGeneralError
        Dim Errmsg As String = genError.Message
        Select Case genError.ErrorType
            Case L_ERRMSG_TYPE_ENUM.L_ERRMSG_TYPE_YESNO_NOFATAL
                If MsgBox(Errmsg, MsgBoxStyle.YesNo, "Scanning Error") = MsgBoxResult.Yes Then
                    myScanMgr.SetGenErrorResolution(L_GENERROR_RESOLUTION_ENUM.L_GENERROR_RESOLUTION_CONTINUE)
                Else
                    myScanMgr.SetGenErrorResolution(L_GENERROR_RESOLUTION_ENUM.L_GENERROR_RESOLUTION_STOP)
                End If
            ' Here the question is worded the other way round, so answering Yes stops the session
            ' rather than continuing it.
            Case L_ERRMSG_TYPE_ENUM.L_ERRMSG_TYPE_YESNO_YESFATAL
                If MsgBox(Errmsg, MsgBoxStyle.YesNo, "Scanning Error") = MsgBoxResult.Yes Then
                    myScanMgr.SetGenErrorResolution(L_GENERROR_RESOLUTION_ENUM.L_GENERROR_RESOLUTION_STOP)
                Else
                    myScanMgr.SetGenErrorResolution(L_GENERROR_RESOLUTION_ENUM.L_GENERROR_RESOLUTION_CONTINUE)
                End If
            Case L_ERRMSG_TYPE_ENUM.L_ERRMSG_TYPE_FATAL
                MsgBox(Errmsg, MsgBoxStyle.Information, "Scanning Fatal Error")
                myScanMgr.SetGenErrorResolution(L_GENERROR_RESOLUTION_ENUM.L_GENERROR_RESOLUTION_STOP)
            Case L_ERRMSG_TYPE_ENUM.L_ERRMSG_TYPE_NOT_FATAL
                MsgBox(Errmsg, MsgBoxStyle.Information, "Scanning Error")
                myScanMgr.SetGenErrorResolution(L_GENERROR_RESOLUTION_ENUM.L_GENERROR_RESOLUTION_STOP)
            Case Else
                MsgBox(Errmsg, MsgBoxStyle.Information, "Scanning Error")
                myScanMgr.SetGenErrorResolution(L_GENERROR_RESOLUTION_ENUM.L_GENERROR_RESOLUTION_STOP)
        End Select
    End Sub
    ''' <summary>
    ''' A new dialog is built for every scan error and shown modelessly, so this handler returns at
    ''' once. The resolution is not set here; ReportScanErrRes passes one to the manager later.
    ''' </summary>
    Private Sub myScanMgr_OnScanError(ByVal scanErrors As scanErrors) Handles myScanMgr.OnScanError
        myScanErrDlg = New frmScanError
        myScanErrDlg.RecStr.Text = scanErrors.RecoveryString
        myScanErrDlg.ExpSheet.Text = scanErrors.ExpectedSheetString & "(" & scanErrors.ExpectedSheetNo & ")"

        Dim scanErr As ScanToolsPlusLink.ScanError
        ' The list is cleared before filling so it only ever shows the errors of this event.
        myScanErrDlg.ErrorList.Items.Clear()
        For Each scanErr In scanErrors
            myScanErrDlg.ErrorList.Items.Add(scanErr.Description)
        Next
        myScanErrDlg.Show()
    End Sub
    Public Function ModifyStackerSelection(ByVal Stacker As L_STACKDIRECTIVE_ENUM)
        myScanMgr.ModifyStackerSelection(Stacker)
    End Function
    ''' <summary>
    ''' Handlers of SheetComplete run first with the sheet's partial record, then the current number
    ''' is printed and the counter advanced. If either step throws a COM error, the message is shown
    ''' and the counter stays unchanged.
    ''' </summary>
    Private Sub myScanMgr_OnSheetAtPrintHead(ByVal sheetO As SheetOutput) Handles myScanMgr.OnSheetAtPrintHead
        Try
            RaiseEvent SheetComplete(sheetO.PartialDataRecordinNCSFormat)

            myScanMgr.ModifyPrintString(SheetNumber)
            SheetNumber += 1
        Catch e As Runtime.InteropServices.COMException
            MsgBox("Failure in OnSheetComplete " & vbCrLf & e.Message & "#(" & e.ErrorCode & ")")
        End Try
    End Sub
    ''' <summary>
    ''' Any scanner button press dismisses the scan error dialog if one has been created.
    ''' </summary>
    Private Sub myScanMgr_OnScannerButtonPressed(ByVal ButtonPressed As Integer) Handles myScanMgr.OnScannerButtonPressed
        If myScanErrDlg IsNot Nothing Then
            myScanErrDlg.Close()
        End If
    End Sub

    ''' <summary>
    ''' Hands the user's choice for the pending scan error to the manager.
    ''' </summary>
    Public Sub ReportScanErrRes(ByRef Action As L_SCANERROR_RESOLUTION_ENUM)
        myScanMgr.SetScanErrorResolution(Action)
    End Sub
    Private Sub myScanMgr_OnSessionComplete() Handles myScanMgr.OnSessionComplete
        RaiseEvent SessionComplete()
    End Sub
    ''' <summary>
    ''' On failure a message is shown and the function returns 0, the Integer default.
    ''' </summary>
    Public Function AutoDetect() As Integer
        Try
            AutoDetect = myScanMgr.GetPortsWithScanners(0)
        Catch e As Exception
            MsgBox("AutoDetect Failed" & vbCrLf & e.Message)
        End Try
    End Function
    ''' <summary>
    ''' Builds a hardware configuration from the user options and applies it on the stored port. The
    ''' options record whether a device is present, while the configuration records whether it is
    ''' disabled, so those flags are inverted: ScannerHasBarcodeReader = No gives
    ''' DisableBarcodeReader = Yes.
    ''' </summary>
    Public Sub LoadConfig()
        Dim HwConfig As New HardwareConfig
        HwConfig.BaudRate = GlobalSettings.UserOptions.ScannerBaud
        HwConfig.BarcodePort = GlobalSettings.UserOptions.ScannerBarcodePort
        HwConfig.DataBits = GlobalSettings.UserOptions.ScannerDataBits
        If GlobalSettings.UserOptions.ScannerHasBarcodeReader = Utilities.YesNumber.No Then
            HwConfig.DisableBarcodeReader = Utilities.YesNumber.Yes
        Else
            HwConfig.DisableBarcodeReader = Utilities.YesNumber.No
        End If
        ' ScanSelectStacker is tested as a Boolean, unlike the two YesNumber options around it.
        If Not GlobalSettings.UserOptions.ScanSelectStacker Then
            HwConfig.DisableSelectStacker = Utilities.YesNumber.Yes
        Else
            HwConfig.DisableSelectStacker = Utilities.YesNumber.No
        End If
        If GlobalSettings.UserOptions.ScannerHasTransportPrinter = Utilities.YesNumber.No Then
            HwConfig.DisableTransportPrinter = Utilities.YesNumber.Yes
        Else
            HwConfig.DisableTransportPrinter = Utilities.YesNumber.No
        End If
        HwConfig.Model = GlobalSettings.UserOptions.ScannerModel
        HwConfig.Parity = GlobalSettings.UserOptions.ScannerParity
        HwConfig.StopBits = GlobalSettings.UserOptions.ScannerStopBits
        HwConfig.Timeout = GlobalSettings.UserOptions.ScannerTimeout
        HwConfig.WriteOperationsLog = GlobalSettings.UserOptions.ScannerWriteOperationsLog
        myScanMgr.ConfigureScanner(GlobalSettings.UserOptions.ScannerPort, HwConfig)
    End Sub
    ''' <summary>
    ''' Reverse of LoadConfig for the serial, model, timeout and log settings plus the port. The
    ''' disable flags are not written back, and ScannerConfigured is set to record that a
    ''' configuration has been saved.
    ''' </summary>
    Private Sub SaveScanSettings(ByRef HwConfig As HardwareConfig, ByVal Port As L_PORT_ENUM)
        GlobalSettings.UserOptions.ScannerBaud = HwConfig.BaudRate
        GlobalSettings.UserOptions.ScannerBarcodePort = HwConfig.BarcodePort
        GlobalSettings.UserOptions.ScannerDataBits = HwConfig.DataBits
        GlobalSettings.UserOptions.ScannerModel = HwConfig.Model
        GlobalSettings.UserOptions.ScannerParity = HwConfig.Parity
        GlobalSettings.UserOptions.ScannerStopBits = HwConfig.StopBits
        GlobalSettings.UserOptions.ScannerTimeout = HwConfig.Timeout
        GlobalSettings.UserOptions.ScannerWriteOperationsLog = HwConfig.WriteOperationsLog
        GlobalSettings.UserOptions.ScannerPort = Port
        GlobalSettings.UserOptions.ScannerConfigured = (True)
    End Sub
    ''' <summary>
    ''' Pings the manager for its state; on failure a message is shown and the enum's zero value is
    ''' returned.
    ''' </summary>
    Public Function State() As L_SCANNER_STATE_ENUM
        Try
            State = myScanMgr.Ping
        Catch e As Runtime.InteropServices.COMException
            MsgBox("State Failed" & vbCrLf & e.Message & "#(" & e.ErrorCode & ")")
        Catch e As Exception
            MsgBox("State Failed" & vbCrLf & e.Message)
        End Try
    End Function

    ''' <summary>
    ''' Loops on BlockForScannerEvent, which waits for each scanner event in turn. Session complete
    ''' or an unexpected event ends the loop.
    ''' </summary>
    Private Sub GetScannedData()
        Try
            Dim e As L_EVENTTYPES_ENUM
            Dim GetMoreData As Boolean = True
            While GetMoreData
                e = myScanMgr.BlockForScannerEvent
                Select Case e
                    Case L_EVENTTYPES_ENUM.L_EVENTTYPE_SHEETATPRINTHEAD
                        Dim SheetO As SheetOutput
                        SheetO = myScanMgr.GetSheetOutput
                    Case L_EVENTTYPES_ENUM.L_EVENTTYPE_DOCCOMPLETE
                        Dim DocO As DocOutput
                        DocO = myScanMgr.GetDocOutput
                    Case L_EVENTTYPES_ENUM.L_EVENTTYPE_SESSIONCOMPLETE
                        GetMoreData = False
                    ' Any event type other than sheet, document or session complete ends the loop after a
                    ' message.
                    Case Else
                        MsgBox("Error Uknown State" & e)
                        GetMoreData = False
                End Select
                ' StopNow is checked after every event while the loop is still running, and the
                ' stop takes effect at the end of the current sheet.
                If GetMoreData And modScan.StopNow Then
                    myScanMgr.Stop(L_WHENTOSTOP_ENUM.L_WHENTOSTOP_EOFSHEET)
                    GetMoreData = False
                End If
            End While
        Catch e As Runtime.InteropServices.COMException
            ' The error text pings the manager again to report its state alongside the hex error
            ' code.
            MsgBox("GetScannedData Failed (State =  " & myScanMgr.Ping & " )" & vbCrLf & e.Message & " #(" & Hex(e.ErrorCode) & ")")
        End Try
    End Sub
    ''' <summary>
    ''' SessionComplete is raised right after the stop request, without waiting for the manager to
    ''' report completion.
    ''' </summary>
    Public Sub StopScan()
        Try
            myScanMgr.Stop(L_WHENTOSTOP_ENUM.L_WHENTOSTOP_EOFSHEET)
            RaiseEvent SessionComplete()
        Catch e As Runtime.InteropServices.COMException
            MsgBox("StopScanning Failed" & vbCrLf & e.Message & " #(" & Hex(e.ErrorCode) & ")")
        End Try
    End Sub

    ''' <summary>
    ''' Re-reads the active scanner's configuration and overrides only the select-stacker flag from
    ''' the user options before reapplying it.
    ''' </summary>
    Public Function VerifySelectStackerSettings(ByVal Port As ScanToolsPlusLink.L_SCANNERMODEL_ENUM)

        myScanner = myScanMgr.ActiveScanner
        Dim cfg As ScanToolsPlusLink.HardwareConfig = myScanner.GetScannerConfig
        If GlobalSettings.UserOptions.ScanSelectStacker Then
            cfg.DisableSelectStacker = Utilities.YesNumber.No
        Else
            cfg.DisableSelectStacker = Utilities.YesNumber.Yes
        End If
        myScanMgr.ConfigureScanner(Port, cfg)

    End Function

    ''' <summary>
    ''' Kernel errors are switched to message boxes before diagnostics. The mode stays changed until
    ''' Scan sets its own mode.
    ''' </summary>
    Public Sub Diagnose(ByVal mode As ScanToolsPlusLink.L_DIAGMODE_ENUM, ByVal port As ScanToolsPlusLink.L_PORT_ENUM)
        Try
            myScanMgr.SetKernelErrorMode(L_KERNEL_ERRORMODE_ENUM.L_KERNEL_ERRORMODE_MSGBOXES)
            myScanMgr.Diagnose(mode, port)
        Catch e As Runtime.InteropServices.COMException
            MsgBox("Diagnose Failed" & vbCrLf & e.Message & " #(" & Hex(e.ErrorCode) & ")")
        End Try
    End Sub
    Public Event SessionStart()
    ''' <summary>
    ''' Returns "Scanning In Progress" once the session is started, or an "Error: ..." text after a
    ''' COM failure. Listeners receive SessionStart before any setup work begins.
    ''' </summary>
    Public Function Scan(ByVal mode As Long, ByVal ScanToFile As Boolean)
        Try
            RaiseEvent SessionStart()
            SheetNumber = 1
            If ScanToFile Then
                ' The export folder is the configured path joined with the facility code, created
                ' on first use.
                Dim FolderPath As String = IO.Path.Combine(GlobalSettings.UserOptions.ScanExportPath, GlobalSettings.CurrentFacility.FacilityCode)
                Dim d As New IO.DirectoryInfo(FolderPath)
                If Not d.Exists Then
                    d.Create()
                End If
                Outfile = New IO.StreamWriter(Path.Combine(FolderPath, DateNow.ToString("yyyyMMddHHmmss") & ".sof"))
            End If
            myScanMgr.SetKernelErrorMode(mode)

            ' The application number is zero-padded to three digits, so application 7 reads
            ' z007.sds. It is copied from the startup folder into the shared folder only if it is
            ' not already there.
            Dim FileName As String = "z" & modScan.ScanApplication.ToString.PadLeft(3, "0") & ".sds"
            Dim FilePath As String = IO.Path.Combine(GlobalSettings.StationConfig.SharedFolder, FileName)
            If Not IO.File.Exists(FilePath) Then
                IO.File.Copy(IO.Path.Combine(Application.StartupPath, FileName), FilePath)
            End If
            mySession.DataDirectory = GlobalSettings.StationConfig.SharedFolder
            mySession.ApplicationDirectory = GlobalSettings.StationConfig.SharedFolder
            mySession.ProfileDirectory = GlobalSettings.StationConfig.SharedFolder
            ' The session's application uses the same padded code as the file name, so 7 becomes
            ' "007".
            mySession.Application = modScan.ScanApplication.ToString.PadLeft(3, "0")
            mySession.LightSource = L_LIGHT_SOURCE_ENUM.L_LIGHT_SOURCE_UV
            myScanMgr.Scan(mySession, L_PORT_ENUM.L_PORT_USE_CURRENT)
            Scan = "Scanning In Progress"
            ' In synchronous mode this call blocks until the scanner reports session complete or a
            ' stop is requested.
            If mySession.Synchronous Then
                GetScannedData()
            End If
        Catch e As Runtime.InteropServices.COMException
            Scan = "Error: " & e.Message & " #(" & Hex(e.ErrorCode) & ")"
            MsgBox(Scan)
        End Try
    End Function
    ''' <summary>
    ''' Replays a text file as if scanned. Each line except a lone null character raises
    ''' SheetComplete, and SessionComplete follows the last line. An empty file gives just the start
    ''' and complete events. Only COM errors are caught here, so file errors reach the caller.
    ''' </summary>
    Public Function ScanFile(ByVal InputFile As String)
        Dim ErrorText As String
        Try
            RaiseEvent SessionStart()
            SheetNumber = 1
            Using fs As New FileStream(InputFile, FileMode.Open, FileAccess.Read)
            Dim rd As New StreamReader(fs)
            Dim buf As String
            buf = rd.ReadLine
            While Not buf Is Nothing
                If buf <> vbNullChar Then
                    RaiseEvent SheetComplete(buf)
                End If
                buf = rd.ReadLine
                ' Lets the UI process messages between sheets while a long file is replayed.
                Application.DoEvents()
            End While
            RaiseEvent SessionComplete()
            fs.Close()
            End Using
        Catch e As Runtime.InteropServices.COMException
            ErrorText = "Error: " & e.Message & " #(" & Hex(e.ErrorCode) & ")"
            MsgBox(ErrorText)
        End Try
    End Function
    ''' <summary>
    ''' Auto-configures the scanner on the port, then reapplies the select-stacker choice from the
    ''' user options. On a COM failure it returns Nothing, which AutoConfigure checks.
    ''' </summary>
    Public Function ConfigScanner(ByVal Port As L_PORT_ENUM) As Scanner
        Try
            myScanMgr.AutoConfigureScanner(Port, 0)
            VerifySelectStackerSettings(Port)
            ConfigScanner = myScanMgr.ActiveScanner

        Catch e As Runtime.InteropServices.COMException
            MsgBox("ConfigScanner Failed" & vbCrLf & e.Message & " #(" & Hex(e.ErrorCode) & ")")
        End Try
    End Function
    ''' <summary>
    ''' Configures the scanner on the port and keeps the configuration it reports in the user
    ''' options, for LoadConfig at the next start.
    ''' </summary>
    Public Sub AutoConfigure(ByVal Port As L_PORT_ENUM)
        Dim Scanner As Scanner = ConfigScanner(Port)
        If Scanner IsNot Nothing Then
            Dim HwConfig As HardwareConfig = Scanner.GetScannerConfig
            SaveScanSettings(HwConfig, Port)
        End If
    End Sub
    ''' <summary>
    ''' Applies a caller-built configuration; unlike AutoConfigure, the result is not saved to the
    ''' user options.
    ''' </summary>
    Public Function ManualConfigScanner(ByVal Port As L_PORT_ENUM, ByRef hwConfig As IHardwareConfig) As Scanner
        Try
            myScanMgr.ConfigureScanner(Port, hwConfig)
            ManualConfigScanner = myScanMgr.ActiveScanner
        Catch e As Runtime.InteropServices.COMException
            MsgBox("ConfigScanner Failed" & vbCrLf & e.Message & " #(" & Hex(e.ErrorCode) & ")")
        End Try
    End Function

    ''' <summary>
    ''' Returns Nothing after showing a message if the manager cannot supply its active scanner.
    ''' </summary>
    Public Function GetActiveScanner() As Scanner
        Try
            GetActiveScanner = myScanMgr.ActiveScanner
        Catch e As Runtime.InteropServices.COMException
            MsgBox("GetActiveScanner Failed" & vbCrLf & e.Message & " #(" & Hex(e.ErrorCode) & ")")
        End Try
    End Function
    Public Event SheetAtPrinthead(ByVal SheetData As String)
    ''' <summary>
    ''' Carries one sheet's record, either from the scanner's print-head callback or from one line
    ''' of a replayed file.
    ''' </summary>
    Public Event SheetComplete(ByVal SheetData As String)
    ''' <summary>
    ''' Raised by the manager's session callback, by StopScan and at the end of ScanFile.
    ''' </summary>
    Public Event SessionComplete()
End Class
