''' <summary>
''' Implements log4net's ILog by forwarding each call to an inner log4net logger and putting "User
''' &lt;name&gt;: " in front of the message or format string. The user name is read from the global
''' settings and kept once a non-empty name is found. If the settings are not set up on the current
''' thread, they are initialized and the lookup is retried once, and "UNKNOWN" is used if that fails
''' too. The level checks, the Logger property and the overloads taking an IFormatProvider forward
''' without any prefix.
''' </summary>
Public Class LogWrapper
    Implements log4net.ILog

    ''' <summary>
    ''' The inner logger that does all output, chosen by type or by name in the constructors.
    ''' </summary>
    Private Log As log4net.ILog
    ''' <summary>
    ''' Cached user name. An empty string means no name has been found yet, so the lookup runs again
    ''' on the next call.
    ''' </summary>
    Private Username As String = ""
    ''' <summary>
    ''' Set while the single retry after re-initializing the global settings is under way, so a
    ''' second failure of the same kind returns instead of recursing again.
    ''' </summary>
    Private GetUsernameRetry As Boolean = False

    Public Sub New(ByVal Type As Type)
        Log = log4net.LogManager.GetLogger(Type)
    End Sub

    Public Sub New(ByVal Logger As String)
        Log = log4net.LogManager.GetLogger(Logger)
    End Sub

    ''' <summary>
    ''' Runs on every logging call that adds a prefix, whether or not that level is enabled, but
    ''' reaches the global settings only until a non-empty name is cached. If the lookup returns an
    ''' empty name, it is tried again each time.
    ''' </summary>
    Private Function CurrentUserName() As String
        '*** I know this is goofy, but...
        '***  Should only need to get this once, and this would help us solve other problems.
        If Username = "" Then
            Try
                Username = Globals.GlobalSettings.CurrentUser.UserName
            Catch ex As Exception
                ' Only an exception whose message starts with this text leads to re-initializing
                ' the global settings. Any other exception is logged, and an empty name is
                ' returned.
                If ex.Message.StartsWith("Database was not set on current thread") Then
                    If Not GetUsernameRetry Then
                        GetUsernameRetry = True
                        ' Re-initializes and calls itself once; the flag set above sends a repeat
                        ' of the same failure to the Else branch.
                        Globals.InitGlobalSettings()
                        Return CurrentUserName()
                    Else
                        ' Cleared so a later call may try the re-initialization again. "UNKNOWN"
                        ' is not cached, so the next call attempts the lookup anew.
                        GetUsernameRetry = False
                        Return "UNKNOWN"
                    End If
                Else
                    ' Logged through the inner logger rather than this wrapper, so the error does
                    ' not call CurrentUserName again. Username stays empty and is returned below.
                    Log.Error("Exception getting GlobalSettings.CurrentUser.UserName", ex)
                End If
            End Try
        End If
        ' For example, after a successful lookup of "clerk1", every later message reads "User
        ' clerk1: ..." without touching the settings again.
        Return Username
    End Function

#Region "ILog Members"

    ''' <summary>
    ''' Exposes the inner logger, so calls made directly on it carry no user prefix.
    ''' </summary>
    Public ReadOnly Property Logger() As log4net.Core.ILogger Implements log4net.ILog.Logger
        Get
            Return Log.Logger
        End Get
    End Property

    ''' <summary>
    ''' The level checks only forward to the inner logger; the wrapper's own methods do not consult
    ''' them before building the prefix.
    ''' </summary>
    Public ReadOnly Property IsDebugEnabled() As Boolean Implements log4net.ILog.IsDebugEnabled
        Get
            Return Log.IsDebugEnabled
        End Get
    End Property

    Public ReadOnly Property IsInfoEnabled() As Boolean Implements log4net.ILog.IsInfoEnabled
        Get
            Return Log.IsInfoEnabled
        End Get
    End Property

    Public ReadOnly Property IsWarnEnabled() As Boolean Implements log4net.ILog.IsWarnEnabled
        Get
            Return Log.IsWarnEnabled
        End Get
    End Property

    Public ReadOnly Property IsErrorEnabled() As Boolean Implements log4net.ILog.IsErrorEnabled
        Get
            Return Log.IsErrorEnabled
        End Get
    End Property

    Public ReadOnly Property IsFatalEnabled() As Boolean Implements log4net.ILog.IsFatalEnabled
        Get
            Return Log.IsFatalEnabled
        End Get
    End Property

    Public Sub Debug(ByVal message As Object, ByVal exception As System.Exception) Implements log4net.ILog.Debug
        ' This overload writes "User name:" with no space after the colon, unlike the others. The
        ' exception travels as its own argument, not inside the text.
        Log.Debug("User " & CurrentUserName() & ":" & message, exception)
    End Sub

    Public Sub Debug(ByVal message As Object) Implements log4net.ILog.Debug
        ' The message is an Object joined with &, so Nothing joins as an empty string.
        Log.Debug("User " & CurrentUserName() & ": " & message)
    End Sub

    Public Sub DebugFormat(ByVal format As String, ByVal arg0 As Object) Implements log4net.ILog.DebugFormat
        ' The prefix goes before the format string, so placeholders still bind to the arguments
        ' after it: "Saved {0}" with 7 logs "User clerk1: Saved 7".
        Log.DebugFormat("User " & CurrentUserName() & ": " & format, arg0)
    End Sub

    Public Sub DebugFormat(ByVal format As String, ByVal arg0 As Object, ByVal arg1 As Object) Implements log4net.ILog.DebugFormat
        Log.DebugFormat("User " & CurrentUserName() & ": " & format, arg0, arg1)

    End Sub

    Public Sub DebugFormat(ByVal format As String, ByVal arg0 As Object, ByVal arg1 As Object, ByVal arg2 As Object) Implements log4net.ILog.DebugFormat
        Log.DebugFormat("User " & CurrentUserName() & ": " & format, arg0, arg1, arg2)

    End Sub

    Public Sub DebugFormat(ByVal format As String, ByVal ParamArray args() As Object) Implements log4net.ILog.DebugFormat
        ' The array is handed on as the ParamArray itself, so its items bind to {0}, {1} and so
        ' on.
        Log.DebugFormat("User " & CurrentUserName() & ": " & format, args)

    End Sub

    Public Sub DebugFormat(ByVal provider As System.IFormatProvider, ByVal format As String, ByVal ParamArray args() As Object) Implements log4net.ILog.DebugFormat
        ' Passed through unchanged: when a format provider is given, no user prefix is added, both
        ' here and in the other provider overloads.
        Log.DebugFormat(provider, format, args)

    End Sub

    Public Sub [Error](ByVal message As Object) Implements log4net.ILog.Error
        Log.Error("User " & CurrentUserName() & ": " & message)

    End Sub

    Public Sub [Error](ByVal message As Object, ByVal exception As System.Exception) Implements log4net.ILog.Error
        Log.Error("User " & CurrentUserName() & ": " & message, exception)

    End Sub

    Public Sub ErrorFormat(ByVal format As String, ByVal arg0 As Object) Implements log4net.ILog.ErrorFormat
        Log.ErrorFormat("User " & CurrentUserName() & ": " & format, arg0)

    End Sub

    Public Sub ErrorFormat(ByVal format As String, ByVal arg0 As Object, ByVal arg1 As Object) Implements log4net.ILog.ErrorFormat
        Log.ErrorFormat("User " & CurrentUserName() & ": " & format, arg0, arg1)

    End Sub

    Public Sub ErrorFormat(ByVal format As String, ByVal arg0 As Object, ByVal arg1 As Object, ByVal arg2 As Object) Implements log4net.ILog.ErrorFormat
        Log.ErrorFormat("User " & CurrentUserName() & ": " & format, arg0, arg1, arg2)

    End Sub

    Public Sub ErrorFormat(ByVal format As String, ByVal ParamArray args() As Object) Implements log4net.ILog.ErrorFormat
        Log.ErrorFormat("User " & CurrentUserName() & ": " & format, args)

    End Sub

    Public Sub ErrorFormat(ByVal provider As System.IFormatProvider, ByVal format As String, ByVal ParamArray args() As Object) Implements log4net.ILog.ErrorFormat
        Log.ErrorFormat(provider, format, args)

    End Sub

    Public Sub Fatal(ByVal message As Object) Implements log4net.ILog.Fatal
        Log.Fatal("User " & CurrentUserName() & ": " & message)

    End Sub

    Public Sub Fatal(ByVal message As Object, ByVal exception As System.Exception) Implements log4net.ILog.Fatal
        Log.Fatal("User " & CurrentUserName() & ": " & message, exception)

    End Sub

    Public Sub FatalFormat(ByVal format As String, ByVal arg0 As Object) Implements log4net.ILog.FatalFormat
        Log.FatalFormat("User " & CurrentUserName() & ": " & format, arg0)

    End Sub

    Public Sub FatalFormat(ByVal format As String, ByVal arg0 As Object, ByVal arg1 As Object) Implements log4net.ILog.FatalFormat
        Log.FatalFormat("User " & CurrentUserName() & ": " & format, arg0, arg1)

    End Sub

    Public Sub FatalFormat(ByVal format As String, ByVal arg0 As Object, ByVal arg1 As Object, ByVal arg2 As Object) Implements log4net.ILog.FatalFormat
        Log.FatalFormat("User " & CurrentUserName() & ": " & format, arg0, arg1, arg2)

    End Sub

    Public Sub FatalFormat(ByVal format As String, ByVal ParamArray args() As Object) Implements log4net.ILog.FatalFormat
        Log.FatalFormat("User " & CurrentUserName() & ": " & format, args)

    End Sub

    Public Sub FatalFormat(ByVal provider As System.IFormatProvider, ByVal format As String, ByVal ParamArray args() As Object) Implements log4net.ILog.FatalFormat
        ' As with the other provider overloads, no user-name lookup happens on this path.
        Log.FatalFormat(provider, format, args)

    End Sub

    Public Sub Info(ByVal message As Object) Implements log4net.ILog.Info
        Log.Info("User " & CurrentUserName() & ": " & message)

    End Sub

    Public Sub Info(ByVal message As Object, ByVal exception As System.Exception) Implements log4net.ILog.Info
        ' The exception is not appended to the message. The exception object is passed on, so its
        ' stack trace is logged.
        Log.Info("User " & CurrentUserName() & ": " & message, exception)

    End Sub

    Public Sub InfoFormat(ByVal format As String, ByVal arg0 As Object) Implements log4net.ILog.InfoFormat
        Log.InfoFormat("User " & CurrentUserName() & ": " & format, arg0)

    End Sub

    Public Sub InfoFormat(ByVal format As String, ByVal arg0 As Object, ByVal arg1 As Object) Implements log4net.ILog.InfoFormat
        Log.InfoFormat("User " & CurrentUserName() & ": " & format, arg0, arg1)

    End Sub

    Public Sub InfoFormat(ByVal format As String, ByVal arg0 As Object, ByVal arg1 As Object, ByVal arg2 As Object) Implements log4net.ILog.InfoFormat
        Log.InfoFormat("User " & CurrentUserName() & ": " & format, arg0, arg1, arg2)

    End Sub

    Public Sub InfoFormat(ByVal format As String, ByVal ParamArray args() As Object) Implements log4net.ILog.InfoFormat
        Log.InfoFormat("User " & CurrentUserName() & ": " & format, args)

    End Sub

    Public Sub InfoFormat(ByVal provider As System.IFormatProvider, ByVal format As String, ByVal ParamArray args() As Object) Implements log4net.ILog.InfoFormat
        Log.InfoFormat(provider, format, args)

    End Sub

    Public Sub Warn(ByVal message As Object) Implements log4net.ILog.Warn
        Log.Warn("User " & CurrentUserName() & ": " & message)

    End Sub

    Public Sub Warn(ByVal message As Object, ByVal exception As System.Exception) Implements log4net.ILog.Warn
        ' The prefix and exception handling follow the same pattern as the Debug, Error, Fatal and
        ' Info overloads.
        Log.Warn("User " & CurrentUserName() & ": " & message, exception)

    End Sub

    Public Sub WarnFormat(ByVal format As String, ByVal arg0 As Object) Implements log4net.ILog.WarnFormat
        Log.WarnFormat("User " & CurrentUserName() & ": " & format, arg0)

    End Sub

    Public Sub WarnFormat(ByVal format As String, ByVal arg0 As Object, ByVal arg1 As Object) Implements log4net.ILog.WarnFormat
        Log.WarnFormat("User " & CurrentUserName() & ": " & format, arg0, arg1)

    End Sub

    Public Sub WarnFormat(ByVal format As String, ByVal arg0 As Object, ByVal arg1 As Object, ByVal arg2 As Object) Implements log4net.ILog.WarnFormat
        Log.WarnFormat("User " & CurrentUserName() & ": " & format, arg0, arg1, arg2)

    End Sub

    Public Sub WarnFormat(ByVal format As String, ByVal ParamArray args() As Object) Implements log4net.ILog.WarnFormat
        Log.WarnFormat("User " & CurrentUserName() & ": " & format, args)

    End Sub

    Public Sub WarnFormat(ByVal provider As System.IFormatProvider, ByVal format As String, ByVal ParamArray args() As Object) Implements log4net.ILog.WarnFormat
        ' Forwards with the caller's provider and format untouched, so this output carries no user
        ' name.
        Log.WarnFormat(provider, format, args)

    End Sub

#End Region

End Class
