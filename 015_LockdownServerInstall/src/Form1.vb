Imports System.IO
Imports System.Text
Imports Microsoft.Win32
Imports System.Threading
Imports System.Diagnostics

''' <summary>
''' Runs the installs on a background thread, queues their output by message ID, and shows it in the
''' text box once a second.
''' </summary>
Public Class Form1

#Region "Members"
    Private Const Net20RegistryKey As String = "v2.0.50727"
    Private Const Net30RegistryKey As String = "v3.0"
    Private Const Net35RegistryKey As String = "v3.5"
    ''' <summary>
    ''' These four names are joined under SOFTWARE\Microsoft\NET Framework Setup\NDP\ in
    ''' NetFrameworkVersionInstalled.
    ''' </summary>
    Private Const Net47RegistryKey As String = "v4\Client"
    Private Const NetInstallRegistryKey As String = "Install"
    Private Const NetVersionRegistryKey As String = "Version"

#Region "Events"
    Private Event InteractionRequired(ByVal InteractionType As InteractionTypeEnum, ByVal Message As String)
    Private Event OutputMessage(ByVal MessageID As Integer, ByVal Message As String, ByVal MessageLocation As OutputMessageLocationEnum)
    Private Event InitConfigCompleted()
    Private Event UpdateScreen()
    Private WithEvents StartupTimer As System.Windows.Forms.Timer
    Private WithEvents TextTimer As System.Windows.Forms.Timer
#End Region 'Events

    Private _objLock As New Object
    Private _TextLock As New Object
    Private _DisplayedMessageStringList As New List(Of String)
    Private _InstallInProgress As Boolean = False
    Private _InitConfigInProgress As Boolean = True
    Private _LastMessageID As Integer = 0
    Private _DateStarted As Date = Date.Now
    Private _BasicErrorDict As Dictionary(Of String, String)
    Private _OutputMessageQueue As New Dictionary(Of Integer, String)
    Private LogExporter As LogExport
    Private WithEvents Proc As Process
#End Region 'Members

#Region "New"
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub
#End Region

#Region "Functions"

    Private Sub UserInteractionNeeded(ByVal InteractionType As InteractionTypeEnum, ByVal Message As String) Handles Me.InteractionRequired
        If Me.InvokeRequired Then
            Me.Invoke(New Action(Of InteractionTypeEnum, String)(AddressOf UserInteractionNeeded), InteractionType, Message)
            Return
        End If
        ' Flushes queued output into the text box first, so the error search below sees the latest
        ' setup output. It only sees the last MaxLength characters, though.
        UpdateTextBox()
        ' _objLock stays held until the dialogs are closed and the log is written, so queued
        ' output and new message IDs wait for it.
        SyncLock _objLock
            Dim BackupDate As Date = Date.Now
            Dim DialogText As String = String.Empty
            Select Case InteractionType
                Case InteractionTypeEnum.Complete
                    Dim ErrorMessage As String = String.Empty
                    ' Setup can finish without an exception and still have failed. The console
                    ' text is scanned to decide which dialog to show.
                    If LogContainsError(txtConsoleMessages.Text, ErrorMessage) Then
                        DialogText = "There were problems during the installation:" + vbNewLine + vbNewLine + ErrorMessage
                        MessageBox.Show(Me, DialogText, "Installation Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Else
                        ' Elapsed minutes are rounded half up, so 12.5 shows 13. _DateStarted is
                        ' set when the form is built, so this includes the startup delay and the
                        ' checks.
                        DialogText = "The installation completed successfully." + vbNewLine + vbNewLine + "Total time elapsed: " + CStr(ArithmeticRoundingToInt(BackupDate.Subtract(_DateStarted).TotalMinutes)) + " minutes"
                        MessageBox.Show(Me, DialogText, "Installation Successful", MessageBoxButtons.OK)
                    End If
                Case InteractionTypeEnum.InstallError
                    DialogText = "There were problems during the installation:" + vbNewLine + vbNewLine + Message
                    MessageBox.Show(Me, DialogText, "Installation Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Case Else
                    DialogText = "There were problems during the installation:" + vbNewLine + vbNewLine + Message
                    MessageBox.Show(Me, DialogText, "Installation Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Select
            '************************************************************************************
            '* Try to save the log file
            Try
                Dim ExportMessage As String = String.Empty
                ' Added before export so the saved log ends with the dialog text.
                LogExporter.AddExportLine(DialogText)
                ' The same Logs folder that CleanupOldLogs scans.
                LogExporter.FolderName = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "Logs")
                ' Names have one-second resolution, so two exports in the same second share a file
                ' name.
                LogExporter.FileName = BackupDate.ToString("MMddyyyy_HHmmss") + ".log"
                If Not LogExporter.Export(ExportMessage) Then
                    MessageBox.Show(Me, ExportMessage, "Errors during export", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    MessageBox.Show(Me, "Log export complete.  Log is located at " + Path.Combine(LogExporter.FolderName, LogExporter.FileName), "Log Exported.", MessageBoxButtons.OK)
                End If
            Catch ex As Exception
                MessageBox.Show(Me, "There were errors exporting the log file." + vbNewLine + vbNewLine + ex.Message, "Errors during export", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
            ' Cleared only after the dialogs and the export. Every exit from InstallSQLServer
            ' raises InteractionRequired, so this is the single place that lets Close work again.
            _InstallInProgress = False
        End SyncLock
    End Sub

    Private Sub InitialConfigCompleted() Handles Me.InitConfigCompleted
        SyncLock _objLock
            _InitConfigInProgress = False
        End SyncLock
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Closing is refused until UserInteractionNeeded clears the flag.
        If _InstallInProgress Then
            '*********************************************************************************
            '* There is still an active installation running, warn the user and don't close
            MessageBox.Show(Me, "There is an active installation in progress.", "Installation In Progress", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            '*********************************************************************************
            '* Dispose form
            MyBase.Dispose()
        End If
    End Sub

    Private Sub InstallSQLServer()
        Try

            ' Set before any check so Close is refused from the first step.
            _InstallInProgress = True
            Dim ActiveDirectory As String

            RaiseEvent OutputMessage(GetNextMessageID, "Starting SQL Server 2022 install...", OutputMessageLocationEnum.InitialConfig)
            '*******************************************************************************
            '* Verify the Prerequisites
            If Not NetFrameworkVersionInstalled(NetFrameworkVersionEnum.Net20) Then
                RaiseEvent InteractionRequired(InteractionTypeEnum.InstallError, "Missing .NET Framework Version: v2")
                Exit Sub
            Else
                RaiseEvent OutputMessage(GetNextMessageID, "Found .NET Framework Version: v2", OutputMessageLocationEnum.InitialConfig)
            End If
            If Not NetFrameworkVersionInstalled(NetFrameworkVersionEnum.Net30) Then
                RaiseEvent InteractionRequired(InteractionTypeEnum.InstallError, "Missing .NET Framework Version: v3")
                Exit Sub
            Else
                RaiseEvent OutputMessage(GetNextMessageID, "Found .NET Framework Version: v3", OutputMessageLocationEnum.InitialConfig)
            End If
            If Not NetFrameworkVersionInstalled(NetFrameworkVersionEnum.Net35) Then
                RaiseEvent InteractionRequired(InteractionTypeEnum.InstallError, "Missing .NET Framework Version: v3.5")
                Exit Sub
            Else
                RaiseEvent OutputMessage(GetNextMessageID, "Found .NET Framework Version: v3.5", OutputMessageLocationEnum.InitialConfig)
            End If
            If Not NetFrameworkVersionInstalled(NetFrameworkVersionEnum.Net47) Then
                RaiseEvent InteractionRequired(InteractionTypeEnum.InstallError, "Missing .NET Framework Version: v4.7")
                Exit Sub
            Else
                RaiseEvent OutputMessage(GetNextMessageID, "Found .NET Framework Version: v4.7", OutputMessageLocationEnum.InitialConfig)
            End If

            ActiveDirectory = Path.GetDirectoryName(Application.ExecutablePath)
            RaiseEvent OutputMessage(GetNextMessageID, "App Path: " + ActiveDirectory, OutputMessageLocationEnum.InitialConfig)

            Dim InstallerDirectory As New DirectoryInfo(Path.Combine(ActiveDirectory, "SQLServerExpress2022"))
            If Not InstallerDirectory.Exists Then
                RaiseEvent InteractionRequired(InteractionTypeEnum.InstallError, "Missing SQL Server folder at " + InstallerDirectory.FullName)
                Exit Sub
            Else
                RaiseEvent OutputMessage(GetNextMessageID, "Installer Directory: " + InstallerDirectory.FullName, OutputMessageLocationEnum.InitialConfig)
            End If
            Dim UpdateDirectory As New DirectoryInfo(Path.Combine(InstallerDirectory.FullName, "SQL2022CU"))
            If Not UpdateDirectory.Exists Then
                RaiseEvent InteractionRequired(InteractionTypeEnum.InstallError, "Missing SQL Server SQL2022CU (slipstream updates) folder at " + UpdateDirectory.FullName)
                Exit Sub
            Else
                RaiseEvent OutputMessage(GetNextMessageID, "Cumulative Update Source Directory: " + UpdateDirectory.FullName, OutputMessageLocationEnum.InitialConfig)
            End If
            Dim InstallFile As New FileInfo(Path.Combine(InstallerDirectory.FullName, "setup.exe"))
            If Not InstallFile.Exists Then
                RaiseEvent InteractionRequired(InteractionTypeEnum.InstallError, "Missing SQL Server Installer at " + InstallFile.FullName)
                Exit Sub
            Else
                RaiseEvent OutputMessage(GetNextMessageID, "Setup file location: " + InstallFile.FullName, OutputMessageLocationEnum.InitialConfig)
            End If
            Dim ConfigFile As New FileInfo(Path.Combine(InstallerDirectory.FullName, "ConfigurationFile.ini"))
            If Not ConfigFile.Exists Then
                RaiseEvent InteractionRequired(InteractionTypeEnum.InstallError, "Missing SQL Server Config file at " + ConfigFile.FullName)
                Exit Sub
            Else
                RaiseEvent OutputMessage(GetNextMessageID, "Config file location: " + ConfigFile.FullName, OutputMessageLocationEnum.InitialConfig)
            End If

            '*******************************************************************************
            '* Initial Config Complete
            RaiseEvent InitConfigCompleted()

            '*******************************************************************************
            '* Build and Run the installer command
            Dim SetupCommand As New StringBuilder
            SetupCommand.Append("/IACCEPTSQLSERVERLICENSETERMS ")
            SetupCommand.Append("/UpdateEnabled=True ")
            ' The path is wrapped in quotes so that spaces in it survive argument parsing.
            SetupCommand.Append("/UpdateSource=" + Chr(34) + UpdateDirectory.FullName + Chr(34) + " ")
            SetupCommand.Append("/SAPWD=""<SA_PASSWORD>"" ")
            SetupCommand.Append("/CONFIGURATIONFILE=" + Chr(34) + ConfigFile.FullName + Chr(34) + " ")

            Proc = New Process
            Dim SetupProcInfo As New ProcessStartInfo
            SetupProcInfo.FileName = InstallFile.FullName
            SetupProcInfo.Arguments = SetupCommand.ToString
            ' Redirecting output requires UseShellExecute to be False.
            SetupProcInfo.UseShellExecute = False
            SetupProcInfo.CreateNoWindow = True
            SetupProcInfo.RedirectStandardOutput = True
            SetupProcInfo.RedirectStandardError = True
            Proc.StartInfo = SetupProcInfo
            Proc.Start()
            ' Asynchronous reads can only begin after Start. Lines reach Proc_OutputDataReceived
            ' and Proc_ErrorDataReceived through the WithEvents field.
            Proc.BeginOutputReadLine()
            Proc.BeginErrorReadLine()
            ' Needs a running process, so it comes after Start. If setup has already exited, this
            ' throws and the outer Catch reports it.
            Proc.PriorityClass = ProcessPriorityClass.High
            ' The parameterless WaitForExit also waits for the redirected output to finish, so
            ' every line reaches the handlers before the next message is raised.
            Proc.WaitForExit()

            ' Success of SQL setup is judged at the end from the console text, not from its exit
            ' code.
            RaiseEvent OutputMessage(GetNextMessageID, "SQL Install Complete.", OutputMessageLocationEnum.InitialConfig)
            RaiseEvent OutputMessage(GetNextMessageID, "Starting SQL Server Management Studio...", OutputMessageLocationEnum.InitialConfig)

            Try
                Dim SSMSPackage As New FileInfo(Path.Combine(InstallerDirectory.FullName, "SSMS-Setup-ENU.exe"))
                If Not SSMSPackage.Exists Then
                    RaiseEvent InteractionRequired(InteractionTypeEnum.InstallError, "Missing SQL Server Management Studio Installer at " + SSMSPackage.FullName)
                    Exit Sub
                Else
                    RaiseEvent OutputMessage(GetNextMessageID, "SSMS Setup file location: " + SSMSPackage.FullName, OutputMessageLocationEnum.InitialConfig)
                End If

                '*******************************************************************************
                '* Build and Run the SSMS installer command
                Dim SSMSCommand As New StringBuilder
                SSMSCommand.Append(" /Install /Passive")

                ' Reassigning the WithEvents field moves the output handlers to the new process,
                ' so SSMS output lands in the same console and log.
                Proc.Dispose()
                Proc = New Process
                Dim Proc2ProcInfo As New ProcessStartInfo
                Proc2ProcInfo.Verb = "runas"
                Proc2ProcInfo.FileName = SSMSPackage.FullName
                Proc2ProcInfo.Arguments = SSMSCommand.ToString
                Proc2ProcInfo.UseShellExecute = False
                Proc2ProcInfo.CreateNoWindow = True
                Proc2ProcInfo.RedirectStandardOutput = True
                Proc2ProcInfo.RedirectStandardError = True
                Proc.StartInfo = Proc2ProcInfo
                Proc.Start()
                Proc.BeginOutputReadLine()
                Proc.BeginErrorReadLine()
                Proc.PriorityClass = ProcessPriorityClass.High
                Proc.WaitForExit()
                Dim SSMSExitCode As Integer = Proc.ExitCode
                Proc.Dispose()

                ' Only the SSMS exit code is checked. Any nonzero value stops with a pointer to
                ' its logs.
                If SSMSExitCode <> 0 Then
                    RaiseEvent InteractionRequired(InteractionTypeEnum.InstallError, "SSMS install is not install correctly. See %TEMP%\SSMSSetup for logs")
                    Exit Sub
                End If
            Catch ex As Exception
                Dim InstallMsg As String = "Error installing SQL Server Management Studio." + vbNewLine
                RaiseEvent InteractionRequired(InteractionTypeEnum.InstallError, InstallMsg + ex.ToString)
                Exit Sub
            End Try

            '*******************************************************************************
            '* Installation complete
            RaiseEvent InteractionRequired(InteractionTypeEnum.Complete, String.Empty)

        Catch ex As Exception
            RaiseEvent InteractionRequired(InteractionTypeEnum.InstallError, ex.ToString)
        End Try
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            '****************************************
            '* Set the thread to run at the lowest 
            '* priority possible so it does not 
            '* slow the installation down.
            Thread.CurrentThread.Priority = ThreadPriority.Lowest
        Catch ex As Exception
            MsgBox("Problem setting thread priority." + vbNewLine + ex.Message)
            If MsgBox("Would you like to stop the installation?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                MyBase.Dispose()
            End If
        End Try

        SyncLock _objLock
            ' Must exist before CleanupOldLogs and the timers raise OutputMessage, since that
            ' handler writes to it.
            LogExporter = New LogExport
        End SyncLock

        '*********************************************************************************
        '* Build the Error dictionary
        BuildBasicErrorDictionary()

        '*********************************************************************************
        '* Start the update screen timer
        TextTimer = New System.Windows.Forms.Timer
        '* 1 second interval
        TextTimer.Interval = 1000
        ' Started before log cleanup, so cleanup messages show on the first tick.
        TextTimer.Start()

        '********************************************************************************
        '* Cleanup old logs
        CleanupOldLogs()

        '*********************************************************************************
        '* Start the Install Thread
        StartupTimer = New System.Windows.Forms.Timer
        '* 1 second interval
        StartupTimer.Interval = 1000
        ' The one-second delay lets the form show before the install thread starts. The tick runs
        ' on the UI thread.
        StartupTimer.Start()
    End Sub

    ''' <summary>
    ''' Runs on whichever thread raises OutputMessage, including the process output threads, so the
    ''' exporter and queue are touched only under _objLock. Every message is written to the log,
    ''' even one whose ID is already queued.
    ''' </summary>
    Private Sub UpdateMessageQueue(ByVal MessageID As Integer, ByVal Message As String, ByVal MessageLocation As OutputMessageLocationEnum) Handles Me.OutputMessage
        SyncLock _objLock
            LogExporter.AddExportLine(MessageLocation.ToString + ": " + CStr(MessageID) + " - " + Message)
            ' IDs come from GetNextMessageID and should be unique. If one repeats, the first
            ' message is kept.
            If Not _OutputMessageQueue.ContainsKey(MessageID) Then
                _OutputMessageQueue.Add(MessageID, Message)
            End If
        End SyncLock
    End Sub

    Private Sub UpdateTextBox() Handles Me.UpdateScreen
        ' Lock order is _TextLock then _objLock. Any other code that takes both must use the same
        ' order, or two threads can each wait on the other's lock.
        SyncLock _TextLock
            Dim SortMsgList As New List(Of String)

            SyncLock _objLock
                '* Get list of message keys
                Dim KeyList As List(Of Integer) = _OutputMessageQueue.Keys.ToList
                '* sort the keylist by integer (so we keep the order)
                KeyList = (From x In KeyList Order By x).ToList
                For Each Key In KeyList
                    '* Add the message to the master messageList
                    SortMsgList.Add(_OutputMessageQueue(Key))
                Next
                '* Clear out the output message queue
                _OutputMessageQueue.Clear()
            End SyncLock

            Dim SBuild As New StringBuilder
            Dim ConsoleMessage As String = String.Empty
            SBuild.Append(txtConsoleMessages.Text)

            '* Add all the new lines of output to 
            '* our sb
            For Each Line In SortMsgList
                SBuild.AppendLine(Line)
            Next

            ConsoleMessage = SBuild.ToString
            ' TextBox.MaxLength only limits typing, so the code trims itself and keeps the last
            ' MaxLength characters. For example, 150200 characters with a MaxLength of 150000
            ' drops the first 200, which may cut a line in half.
            If ConsoleMessage.Length > txtConsoleMessages.MaxLength Then
                '* Add the last x number of lines to the text box
                '* x = txtConsoleMessages.MaxLength
                ConsoleMessage = ConsoleMessage.Substring(ConsoleMessage.Length - txtConsoleMessages.MaxLength)
            End If

            txtConsoleMessages.Text = ConsoleMessage
            txtConsoleMessages.SelectionStart = txtConsoleMessages.Text.Length
            txtConsoleMessages.ScrollToCaret()
        End SyncLock

    End Sub

    Private Sub StartupTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles StartupTimer.Tick
        '******************************************************
        '* Stop the Timer
        StartupTimer.Stop()

        Try
            '*****************************************************
            '* Start the Install thread
            Dim InstallThread As New Thread(AddressOf InstallSQLServer)
            ' Only this coordinating thread runs at low priority. The setup processes it starts
            ' are raised to High.
            InstallThread.Priority = ThreadPriority.Lowest
            InstallThread.Start()
        Catch ex As Exception
            ' A failure to start the thread goes through the same dialog and log export as an
            ' install error.
            RaiseEvent InteractionRequired(InteractionTypeEnum.InstallError, ex.Message)
        End Try

    End Sub

    Private Sub TextTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextTimer.Tick
        ' A Windows.Forms.Timer ticks on the UI thread, so this refresh updates the text box from
        ' that thread.
        RaiseEvent UpdateScreen()
    End Sub

    Private Sub Proc_ErrorDataReceived(ByVal sender As Object, ByVal e As System.Diagnostics.DataReceivedEventArgs) Handles Proc.ErrorDataReceived
        '* Error Messages go here
        Try
            If e IsNot Nothing AndAlso e.Data IsNot Nothing Then
                ' Trim and ToUpper make the filter ignore case and surrounding spaces. A Nothing
                ' Data value marks the end of the stream and is skipped.
                If e.Data.Trim.ToUpper <> "SCO: ATTEMPTING TO REPLACE PROPERTY IN STRING" Then
                    RaiseEvent OutputMessage(GetNextMessageID, e.Data, OutputMessageLocationEnum.ProcError)
                End If
            End If
        Catch ex As Exception
            RaiseEvent InteractionRequired(InteractionTypeEnum.InstallError, ex.ToString)
        End Try
    End Sub

    Private Sub Proc_OutputDataReceived(ByVal sender As Object, ByVal e As System.Diagnostics.DataReceivedEventArgs) Handles Proc.OutputDataReceived
        '* Output goes here
        Try
            If e IsNot Nothing AndAlso e.Data IsNot Nothing Then
                If e.Data.Trim.ToUpper <> "SCO: ATTEMPTING TO REPLACE PROPERTY IN STRING" Then
                    RaiseEvent OutputMessage(GetNextMessageID, e.Data, OutputMessageLocationEnum.ProcMessage)
                End If
            End If
        Catch ex As Exception
            RaiseEvent InteractionRequired(InteractionTypeEnum.InstallError, ex.ToString)
        End Try
    End Sub

    '**************************************************************************************************
    '* Sets up the Basic error dictionary.  If a log has a specific error string in it, then set the 
    '* type with the dictionary
    Private Sub BuildBasicErrorDictionary()
        _BasicErrorDict = New Dictionary(Of String, String)
        _BasicErrorDict.Clear()

        '* Setup the vars
        Dim Key As String = String.Empty
        Dim Value As String = String.Empty

        Key = "The requested operation requires elevation"
        Value = "Try disabling UAC or manually running " + Application.ExecutablePath + " as Administrator."
        ' Stored uppercased because LogContainsError looks keys up with ToUpper.
        _BasicErrorDict.Add(Key.ToUpper, Value)

        ' Same text as the generic message in LogContainsError, so that fallback always gets this
        ' hint appended.
        Key = "An unrecognized error occurred."
        Value = "Check the output window for more information on the error that occurred."
        _BasicErrorDict.Add(Key.ToUpper, Value)
    End Sub

    ''' <summary>
    ''' Case-insensitive search of the console text for known failure markers, tried in order.
    ''' Returns True if any is found. ErrorString gets the extracted span, or the generic message
    ''' when no usable span was found.
    ''' </summary>
    Private Function LogContainsError(ByVal Log As String, ByRef ErrorString As String) As Boolean
        Dim ContainsError As Boolean = False

        '* GetStart and EndPos simplifies the returned 
        '* error string by grabbing everything within
        '* a certain area.  We know the known portion
        '* of the start string, so we can get the length of that
        '* string from the start index.  The length of the
        '* end string is fixed and we know that we are
        '* going to be starting at the beginning of that string
        '* so we don't need to subtract anything once we find
        '* the end index.
        Dim StartPos As Integer = 0
        Dim EndPos As Integer = Log.Length
        Dim ErrorMsg As String = String.Empty

        '****************************************************************************************
        '* Search for the first expected error.  This should give us the most verbose error
        '* on an unexpected install failure
        If Log.ToUpper.IndexOf("THE FOLLOWING ERROR OCCURRED:") > 0 Then
            '* This error should have a known end:  ErrorResult
            '* Start near the end of the known portion
            StartPos = Log.ToUpper.IndexOf("THE FOLLOWING ERROR OCCURRED:") + "THE FOLLOWING ERROR OCCURRED:".Length + 1
            ' ErrorMsg here is the text after the marker, so EndPos from the next line is relative
            ' to StartPos.
            ErrorMsg = Log.Substring(StartPos)
            EndPos = ErrorMsg.ToUpper.IndexOf("ERROR RESULT:")
            '* adjust the endPos by the startPos to add back in the
            '* known string.
            If EndPos > 0 Then
                ' Converts EndPos to a position in Log. A missing end marker (-1) or one at 0
                ' leaves EndPos at 0 or below, and the generic message is used.
                EndPos = EndPos + StartPos
            End If
            ContainsError = True

            '****************************************************************************************
            '* Search for the second expected error.  This should give us the most verbose error
            '* on an expected install failure
        ElseIf Log.ToUpper.IndexOf("AN ERROR OCCURRED DURING THE SQL SERVER") > 0 Then
            Dim TempStartString As String = "AN ERROR OCCURRED DURING THE SQL SERVER"
            ' Starts 500 characters before the marker to capture the lead-up. A marker at index
            ' 2000 gives StartPos 1500.
            StartPos = Math.Max(0, Log.ToUpper.IndexOf(TempStartString) - 500)
            ErrorMsg = Log.Substring(StartPos)
            ' The span ends at the marker itself, so the marker text is not included.
            EndPos = Log.ToUpper.IndexOf(TempStartString)

            If EndPos > 0 Then
                If ErrorMsg.ToUpper.IndexOf("COPYRIGHT (C) MICROSOFT CORPORATION") > 0 Then
                    TempStartString = "COPYRIGHT (C) MICROSOFT CORPORATION. ALL RIGHTS RESERVED."
                    StartPos = StartPos + ErrorMsg.ToUpper.IndexOf("COPYRIGHT (C) MICROSOFT CORPORATION") + TempStartString.Length + 1
                    ' Fewer than 10 characters between banner and marker count as no usable span.
                    If StartPos > (EndPos - 10) Then
                        EndPos = 0
                    End If
                Else
                    EndPos = 0
                End If
            Else
                EndPos = 0
            End If

            ContainsError = True

            '***************************************************************************************
            '* Alternate method of finding a basic error.  Typically returns an error we expect
            '* and doesn't give us the verbose circumstances prior to the error.
        ElseIf Log.ToUpper.IndexOf("ERROR RESULT:") > 0 Then
            ' Found a result but no context, so EndPos 0 forces the generic message.
            EndPos = 0
            ContainsError = True

            '****************************************************************************************
            '* No error messages or strings were found.  The log completed successfully and returned 
            '* a value of false for the ContainsError Property
        Else
            ContainsError = False
        End If

        '****************************************************************************************
        '* Trim out anything but the error
        '* The first error trim applies to install errors that are not expected
        '* The second error trim applies to install errors that are expected
        '* Removes some unnecessary links in the currently defined errors.
        If ContainsError Then
            ' A positive EndPos means a span was located.
            If EndPos > 0 Then
                ErrorMsg = Log.Substring(StartPos, EndPos - StartPos).TrimEnd
                ErrorMsg = ErrorMsg.TrimStart
            Else
                ErrorMsg = "An unrecognized error occurred."
            End If
            '* Add a reference to the basic error if it is found
            If _BasicErrorDict.ContainsKey(ErrorMsg.ToUpper) Then
                ErrorMsg = ErrorMsg + vbNewLine + _BasicErrorDict(ErrorMsg.ToUpper)
            End If
        End If

        '* Return the error data that may be needed.
        ErrorString = ErrorMsg
        '* Return true if this log contains an error
        Return ContainsError
    End Function

    '***********************************************************************************
    '* Checks to see if the Framwork version is installed on the machine
    Private Function NetFrameworkVersionInstalled(ByVal FrameworkVersion As NetFrameworkVersionEnum) As Boolean
        Dim FrameworkInstalled As Boolean = False
        '* Setup the registry root key for the .NET framework versions
        Dim VersionRootKey As String = "SOFTWARE\Microsoft\NET Framework Setup\NDP"
        Dim VersionKey As RegistryKey = Registry.LocalMachine

        '* Setup Registry Tree
        VersionRootKey = VersionRootKey + "\"

        '* Add on the version being tested
        Select Case FrameworkVersion
            Case NetFrameworkVersionEnum.Net20
                VersionRootKey = VersionRootKey + Net20RegistryKey
            Case NetFrameworkVersionEnum.Net30
                VersionRootKey = VersionRootKey + Net30RegistryKey
            Case NetFrameworkVersionEnum.Net35
                VersionRootKey = VersionRootKey + Net35RegistryKey
            Case NetFrameworkVersionEnum.Net47
                VersionRootKey = VersionRootKey + Net47RegistryKey
            Case Else
                ' Any enum value not listed here, such as 3, throws.
                Throw New NotImplementedException("Unknown Version Type")
        End Select

        '* Try to open the specific version registry key
        Using VersionRegKey As RegistryKey = VersionKey.OpenSubKey(VersionRootKey)
        '* If the key could not be opened, then that version of 
        '* .NET is not installed on the machine.  We can return 
        '* false immediately.
        If IsNothing(VersionRegKey) Then Return False


        '* If the Registry key is found, let's see if we can find out
        '* what is installed . We will get all the Registry values to 
        '* verify the Version and make sure the correct version is installed
        Dim RegKeyValues() As String
        RegKeyValues = VersionRegKey.GetValueNames()

        '* Make sure the version section is initialized to false (not found)
        Dim FoundVersionKey As Boolean = False
        '* first check to see if there are any values
        '* If there are not values, then the registry may not
        '* be valid.
        If RegKeyValues.Length <= 0 Then
            '* if there are no values, then assume the key is invalid
            Return False
        Else
            '* If there are values, let's look for an Install and Version key
            For Each RegValue As String In RegKeyValues
                '* First check for the Install registry value
                If RegValue = NetInstallRegistryKey Then
                    '* Get the value of the install key
                    Dim InstallValue As String = VersionRegKey.GetValue(RegValue).ToString()
                    '* See if the value exists and if it is set to 1 (Installed)
                    If Not IsNothing(InstallValue) AndAlso CDbl(InstallValue) = 1 Then
                        FrameworkInstalled = True
                        ' For 4.7 the loop continues past Install so the Version value can still
                        ' be seen.
                        If Not FrameworkVersion = NetFrameworkVersionEnum.Net47 Then
                            Exit For
                        End If
                    End If

                    '**********************************************************************
                    '* Only need to check the version for the Net 4.7 Client.
                    '* We perform our .NET deployment programmatically, and we
                    '* have to avoid the full installer, even if the client
                    '* is installed.  We cannot really programmattically do a
                    '* full install silently, but we can do a client install
                    '* silently
                ElseIf (FrameworkVersion = NetFrameworkVersionEnum.Net47) AndAlso (RegValue = NetVersionRegistryKey) Then
                    ' Only the presence of the Version value is checked, not its contents.
                    FoundVersionKey = True
                End If
            Next
        End If

        '* If the version has been found, let's return
        '* the install flag.  
        If FrameworkVersion = NetFrameworkVersionEnum.Net47 Then
            '* If the version registry key was not found
            '* We will set the Installed flag to false
            If Not FoundVersionKey Then FrameworkInstalled = False
            Return FrameworkInstalled
        Else
            Return FrameworkInstalled
        End If
        End Using

    End Function

    Private Function GetNextMessageID() As Integer
        SyncLock _objLock
            ' The lock keeps IDs unique and increasing across threads, starting at 1.
            _LastMessageID += 1
            Return _LastMessageID
        End SyncLock
    End Function

    '*******************************************************************************************
    '* Cleans out any logs older than 7 days
    Private Sub CleanupOldLogs()
        Try
            RaiseEvent OutputMessage(GetNextMessageID, "Attempting to clean out old log files.", OutputMessageLocationEnum.LogCleanup)
            Dim LogDir As New DirectoryInfo(Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "Logs"))
            If LogDir.Exists Then
                Dim BackupDate As Date = Date.Now
                ' AllDirectories also removes old logs in subfolders of Logs.
                Dim LogList() As FileInfo = LogDir.GetFiles("*.log", SearchOption.AllDirectories)

                '* Cycle through each file, check the creation date,
                '* and delete anything older than 7 days
                For Each LogFile As FileInfo In LogList
                    '* Check to see if we can delete the log file
                    If BackupDate.Subtract(LogFile.CreationTime).Days >= 7 Then
                        Try
                            ' The name is captured before Delete for the message.
                            Dim FileName As String = LogFile.Name
                            LogFile.Delete()
                            RaiseEvent OutputMessage(GetNextMessageID, FileName + " successfully deleted.", OutputMessageLocationEnum.LogCleanup)
                        Catch ex As Exception
                            RaiseEvent OutputMessage(GetNextMessageID, "There was a problem deleting " + LogFile.Name + "." + vbNewLine + ex.Message, OutputMessageLocationEnum.LogCleanup)
                        End Try
                    End If
                Next
            End If
        Catch ex As Exception
            RaiseEvent OutputMessage(GetNextMessageID, "Failed to clean out old log files." + vbNewLine + ex.Message, OutputMessageLocationEnum.LogCleanup)
        End Try
    End Sub

    Private Function ArithmeticRoundingToInt(ByVal Input As Double) As Integer

        Dim IntInput As Integer
        Dim DecInput As Decimal

        IntInput = CInt(Math.Floor(Input))
        ' The fractional part scaled to 0–100. For 7.63, floor is 7 and this is 63, so the result
        ' is 8. For 7.49 the result is 7. Values outside Integer range make CInt throw.
        DecInput = CDec((Input - IntInput) * 100)

        If DecInput >= 50 Then
            ArithmeticRoundingToInt = CInt(Math.Ceiling(Input))
        Else
            ArithmeticRoundingToInt = CInt(Math.Floor(Input))
        End If

    End Function

#End Region 'Functions

#Region "Enums"
    Private Enum InteractionTypeEnum As Integer
        Complete = 0
        InstallError = 1
    End Enum

    ''' <summary>
    ''' The numbers only feed Select Case, so their values do not matter.
    ''' </summary>
    Private Enum NetFrameworkVersionEnum As Integer
        Net20 = 0
        Net30 = 1
        Net35 = 2
        Net47 = 4
    End Enum

    ''' <summary>
    ''' ToString of these names prefixes each log line, so renaming one changes the log format.
    ''' </summary>
    Private Enum OutputMessageLocationEnum As Integer
        InitialConfig = 0
        ProcError = 1
        ProcMessage = 2
        LogCleanup = 3
    End Enum
#End Region 'Enums

End Class
