' Starts a program under another account's credentials, falling back to the current user when that
' fails. start calls CreateProcessWithLogonW through P/Invoke, using the two structures below laid
' out to match the native ones. start2 does the same job with ProcessStartInfo credentials. Both
' split a "DOMAIN\name" user string first, and both fall back to running the command through Shell
' and showing an error box. Neither method waits for the started program or reports the outcome to
' its caller.
Imports System.Runtime.InteropServices

Public Class RunProcessAsUser


    ''' <summary>
    ''' Receives the handles and IDs of the process started by CreateProcessWithLogonW; sequential
    ''' layout keeps the field order identical to the native structure so it can be passed ByRef.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode)> _
    Public Structure PROCESS_INFO

        Public hProcess As IntPtr
        Public hThread As IntPtr
        Public dwProcessId As Int32
        Public dwThreadId As Int32

    End Structure


    ''' <summary>
    ''' Passed ByRef to CreateProcessWithLogonW as its startup description, so field order and sizes
    ''' must follow the native startup structure; with CharSet Unicode the LPTStr strings are
    ''' marshaled as wide strings.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode)> _
    Public Structure STARTUP_INFO

        Public cb As Int32
        Public lpReserved As Int32            ' !!! must be set at Int32
        <MarshalAs(UnmanagedType.LPTStr)> Public lpDesktop As String
        <MarshalAs(UnmanagedType.LPTStr)> Public lpTitle As String
        Public dwX As Int32
        Public dwY As Int32
        Public dwXSize As Int32
        Public dwYSize As Int32
        Public dwXCountChars As Int32
        Public dwYCountChars As Int32
        Public dwFillAttribute As Int32
        Public dwFlags As Int32
        Public wShowWindow As Int16
        Public cbReserved2 As Int16
        Public lpReserved2 As Int32
        Public hStdInput As Int32
        Public hStdOutput As Int32
        Public hStdError As Int32

    End Structure


    ''' <summary>
    ''' Every string parameter is marked LPWStr, so the wide-character entry point receives UTF-16
    ''' text; lpVoid is the environment block and start only ever passes Nothing for it.
    ''' </summary>
    <DllImport("C:\\Windows\\System32\\advapi32.dll")> _
    Public Shared Function CreateProcessWithLogonW(<MarshalAs(UnmanagedType.LPWStr)> ByVal lpUsername As String, <MarshalAs(UnmanagedType.LPWStr)> ByVal lpDomain As String, <MarshalAs(UnmanagedType.LPWStr)> ByVal lpPassword As String, ByVal dwLogonFlags As Int32, <MarshalAs(UnmanagedType.LPWStr)> ByVal lpApplicationName As String, <MarshalAs(UnmanagedType.LPWStr)> ByVal lpCommandLine As String, ByVal lpCreationFlags As Int32, ByVal lpVoid As Int32, <MarshalAs(UnmanagedType.LPWStr)> ByVal lpCurrentDirectory As String, ByRef lpStartupInfo As STARTUP_INFO, ByRef lpProcessInfo As libLockdown.RunProcessAsUser.PROCESS_INFO) As Boolean
    End Function

    <DllImport("kernel32.dll", SetLastError:=True)> _
    Private Shared Function CloseHandle(ByVal hObject As IntPtr) As Boolean
    End Function


    ''' <summary>
    ''' strUser may be "DOMAIN\name" or a bare name; strPass is passed to the native call as plain
    ''' text.
    ''' </summary>
    Public Sub start(ByVal strCMD As String, ByVal strUser As String, ByVal strPass As String, Optional ByVal strArguments As String = "")
        Dim strDomain As String

        Try
            ' With "DOMAIN\name" the split gives domain "DOMAIN" and user "name". A bare name
            ' yields a one-element array, so index 1 throws, strUser keeps its original value and
            ' the catch substitutes the current user's domain.
            strDomain = Split(strUser, "\")(0)
            strUser = Split(strUser, "\")(1)
        Catch
            strDomain = System.Environment.UserDomainName
        End Try

        Dim success As Long
        Dim logonInfo As New STARTUP_INFO, procInfo As New PROCESS_INFO

        ' LOGON_WITH_PROFILE loads the target user's profile during logon;
        ' CREATE_DEFAULT_ERROR_MODE stops the new process inheriting this process's error mode.
        Dim LOGON_WITH_PROFILE As Long = 1
        Dim CREATE_DEFAULT_ERROR_MODE As Long = &H4000000

        Dim paramUsername As String = strUser
        Dim paramPassword As String = strPass
        Dim paramCommandLine As String = strCMD
        Dim paramDomain As String = strDomain
        Dim paramArguments As String
        ' Without arguments the command itself is passed as the command line; otherwise only
        ' strArguments is passed there.
        If strArguments = "" Then
            paramArguments = strCMD
        Else
            paramArguments = strArguments
        End If

        Dim paramCurrentDirectory As String = "c:\"

        ' The native call reads cb as the size of the structure it was handed.
        logonInfo.cb = Len(logonInfo)
        logonInfo.lpTitle = "LockdownConsole"
        ' No flags are set, so the position, size, show-window and standard-handle fields are not
        ' used.
        logonInfo.dwFlags = 0

        Try
            ' The Boolean result widens to Long, where True becomes -1, so only a failed call
            ' leaves success at 0.
            success = CreateProcessWithLogonW(paramUsername, paramDomain, paramPassword, LOGON_WITH_PROFILE, paramCommandLine, paramArguments, CREATE_DEFAULT_ERROR_MODE, Nothing, paramCurrentDirectory, logonInfo, procInfo)

            If success = 0 Then
                ' The fallback joins program and arguments for Shell under the current user; with
                ' no arguments the string just gains a trailing space.
                Dim cmdToStart As String = paramCommandLine & " " & strArguments

                Shell(cmdToStart, AppWinStyle.NormalFocus)
                ' The warning appears after Shell has already launched the command, because Shell
                ' does not wait for it to finish.
                Windows.Forms.MessageBox.Show("The upgrade failed to start with the provided credentials.  Attempting to run with the current user's credentials." & vbCrLf & vbCrLf & "If the current user doesn't have the required permissions, you need to log on with one who does and update the credentials in Lockdown.", "Upgrade Failed", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Else
                ' Only the launch matters, so both returned handles are released at once; closing
                ' them does not end the new process.
                CloseHandle(procInfo.hThread)
                CloseHandle(procInfo.hProcess)
            End If
        Catch ex As Exception
            ' Exceptions such as a marshaling failure are shown to the user and not rethrown, so
            ' the caller cannot tell success from failure.
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Managed variant: the same domain parsing, then Process.Start with credentials; any
    ''' exception, including rejected credentials, leads to the Shell fallback.
    ''' </summary>
    Public Sub start2(ByVal strCMD As String, ByVal strUser As String, ByVal strPass As String, Optional ByVal strArguments As String = "")

        Dim strDomain As String

        Try
            strDomain = Split(strUser, "\")(0)
            strUser = Split(strUser, "\")(1)
        Catch
            strDomain = System.Environment.UserDomainName
        End Try

        Try
            ' Begin building up the data structures so we can add the process.
            ' Create the ProcessStartInfo object.
            Dim PSI As New ProcessStartInfo()
            ' ProcessStartInfo.Password only accepts a SecureString, so the plain password is
            ' copied into one character by character below.
            Dim password As Security.SecureString = New Security.SecureString()
            Dim p As System.Diagnostics.Process

            ' Create a SecureString of your password.
            For Each x As Char In strPass
                password.AppendChar(x)
            Next

            ' Prepare the ProcessStartInfo object to start the process.
            PSI.UseShellExecute = False
            ' Supplying credentials requires UseShellExecute to be off, as set just above;
            ' otherwise Start throws an InvalidOperationException.
            PSI.UserName = strUser
            PSI.Password = password
            PSI.Domain = strDomain

            ' Specify the name of the process you want to start.

            PSI.FileName = strCMD
            PSI.Arguments = strArguments

            ' Construct a new Process object.
            p = New System.Diagnostics.Process()
            p.StartInfo = PSI

            ' Finally!  Start the process with the proper credentials.
            p.Start()                 ' It's outta here!!!
            ' Dispose frees only this Process object's resources; the started program keeps
            ' running and is not waited for.
            p.Dispose()
        Catch ex As Exception
            Try
                ' The nested Try keeps an exception from Shell or the message box inside this
                ' method, where it is shown instead of propagated.
                Dim strCMDline As String = strCMD & " " & strArguments

                'Try running it with the current user
                Shell(strCMDline, AppWinStyle.NormalFocus)
                Windows.Forms.MessageBox.Show("The upgrade failed to start with the provided credentials.  Attempting to run with the current user's credentials." & vbCrLf & vbCrLf & "If the current user doesn't have the required permissions, you need to log on with one who does and update the credentials in Lockdown.", "Upgrade Failed", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Catch eX2 As Exception
                MsgBox(eX2.ToString)
            End Try

        End Try


    End Sub


End Class
