' Buffers error messages and emails them through the kiosk service's TFNotification call,
' throttled by StartThreshold, RateCount and RateInterval. LogError timestamps and appends each
' message, starts the one-minute timer, and sends the whole buffer when the throttle allows. On
' another thread, the timer handler sends a CLEARED notice once no error has been logged for
' ClearInterval, then resets the count and buffer and stops the timer. Both paths share the buffer
' and counters under SyncLock Me.
Imports System.Text
Imports System.Timers

Public Class ThrottledErrorEmailer
    Implements IDisposable

    ''' <summary>
    ''' The message count must exceed this before anything is sent; 0 lets the first error through.
    ''' </summary>
    Private _StartThreshold As Integer = 0
    Private _Messages As New StringBuilder
    Private _MessageCount As Integer = 0
    ''' <summary>
    ''' The 1900 start value makes the elapsed-time check against it pass until a send succeeds.
    ''' </summary>
    Private _LastMessageSent As Date = #1/1/1900#
    Private _LastError As Date = #1/1/1900#
    Private _MessageCountAtLastSend = 0
    Private _ErrorInProgress As Boolean = False


    ' Setting of: Subject
    Private _ErrorSubject As String = "Site Error"
    Public Property ErrorSubject
        Set(value)
            _ErrorSubject = value
        End Set
        Get
            Return _ErrorSubject
        End Get
    End Property


    ' Setting of: StartThreshold
    Public Property StartThreshold() As Integer
        Get
            Return _StartThreshold
        End Get
        Set(ByVal value As Integer)
            _StartThreshold = value
        End Set
    End Property


    ' Setting of: RateCount
    Private _RateCount As Integer = 1
    Public Property RateCount() As Integer
        Get
            Return _RateCount
        End Get
        Set(ByVal value As Integer)
            _RateCount = value
        End Set
    End Property


    ' Setting of: RateInterval
    Private _RateInterval As TimeSpan = TimeSpan.FromMinutes(10)
    Public Property RateInterval() As TimeSpan
        Get
            Return _RateInterval
        End Get
        Set(ByVal value As TimeSpan)
            _RateInterval = value
        End Set
    End Property


    ' Setting of: ClearInterval
    Private _ClearInterval As TimeSpan = TimeSpan.FromMinutes(5)
    Public Property ClearInterval() As TimeSpan
        Get
            Return _ClearInterval
        End Get
        Set(ByVal value As TimeSpan)
            _ClearInterval = value
        End Set
    End Property


    ''' <summary>
    ''' Ticks every 60000 ms; Elapsed is raised on a thread-pool thread, so TimerTick locks the same
    ''' object as LogError.
    ''' </summary>
    Private _Timer As New System.Timers.Timer(60000)

    Public Sub New()
        AddHandler _Timer.Elapsed, AddressOf TimerTick

    End Sub

    Private _ServiceToken As String
    Public Property ServiceToken As String
        Set(value As String)
            _ServiceToken = value
        End Set
        Get
            Return _ServiceToken
        End Get
    End Property

    Private _ErrorEmailAddress As String
    Public Property ErrorEmailAddress As String
        Set(value As String)
            _ErrorEmailAddress = value
        End Set
        Get
            Return _ErrorEmailAddress
        End Get
    End Property

    ''' <summary>
    ''' Drops the buffered text only; the count and timestamps stay as they are.
    ''' </summary>
    Public Sub ResetMessage()
        _Messages = New StringBuilder
    End Sub

    Public Sub LogError(Message As String)
        Try
            SyncLock Me
                ' Restarts the timer after TimerTick has stopped it with a cleared notice.
                If Not _Timer.Enabled Then
                    _Timer.Start()
                End If

                _MessageCount += 1
                _Messages.Append(Date.Now.ToString("MM/dd/yyyy hh:mm:ss tt"))
                _Messages.Append(": ")
                _Messages.Append(Message)
                _Messages.Append(vbCrLf)
                _LastError = Date.Now
                _ErrorInProgress = True
                ' Sends when the count is past StartThreshold and either the count is within the
                ' first RateCount, or RateInterval has passed since a previous send (or no send has
                ' succeeded yet). With the defaults (0, 1, 10 minutes), the first error sends at once.
                ' Later errors then wait until one arrives more than 10 minutes after the last send.
                If _MessageCount > _StartThreshold AndAlso
                        (_MessageCount <= _RateCount OrElse Date.Now.Subtract(_LastMessageSent) > _RateInterval) Then
                    Dim LI = ServiceWrappers.GetAlvoZaKioskService
                    Try
                        ' The token is read from the user options here, not from the ServiceToken
                        ' property that the cleared notice uses.
                        LI.TFNotification(GlobalSettings.UserOptions.AlvoZaKioskServiceToken(""), ErrorEmailAddress, _ErrorSubject, _Messages.ToString())
                        ' The buffer and last-send time change only on success, so after a failed
                        ' send the messages stay buffered for the next one.
                        _Messages = New StringBuilder
                        _LastMessageSent = Date.Now
                        _MessageCountAtLastSend = _MessageCount
                    Catch ex As Exception
                        EventLogEntry(Me.GetType(), "Could not send error email: " + ex.ToString + vbCrLf + vbCrLf + "Original Error: " + _Messages.ToString(), EventLogType.Error)
                    End Try
                End If
            End SyncLock
        Catch ex As Exception
            ' Any failure while logging goes to the event log, so callers of LogError never see an
            ' exception.
            EventLogEntry(Me.GetType(), "Error in Error Emailer: " + ex.ToString(), EventLogType.Error)
        End Try
    End Sub


    Private Sub TimerTick(sender As Object, e As ElapsedEventArgs)
        Try
            Dim ErrorTime As Date
            SyncLock Me
                ' Proceeds only when an error is pending and more than ClearInterval has passed
                ' since it; with the default 5 minutes, an error at 10:00 is cleared by the first
                ' tick after 10:05.
                If Not (_ErrorInProgress AndAlso Date.Now.Subtract(_LastError) > _ClearInterval AndAlso _LastError <> #1/1/1900#) Then
                    Return
                End If
                _ErrorInProgress = False
                ' Resetting the count puts the next error within RateCount again, so with the
                ' defaults it sends at once.
                _MessageCount = 0
                _Messages = New StringBuilder
                ErrorTime = _LastError
                _Timer.Stop()
            End SyncLock

            ' Sent outside the lock so a slow service call does not hold up LogError.
            Dim LI = ServiceWrappers.GetAlvoZaKioskService
            LI.TFNotification(_ServiceToken, ErrorEmailAddress, "CLEARED: " + _ErrorSubject, "No errors since " + ErrorTime.ToString())
        Catch ex As Exception
            EventLogEntry(Me.GetType(), "Error in emailer cleanup timer: " + ex.ToString(), EventLogType.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Stops the timer first so no further ticks arrive before it is released.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If _Timer IsNot Nothing Then
            _Timer.Stop()
            _Timer.Dispose()
        End If
    End Sub
End Class
