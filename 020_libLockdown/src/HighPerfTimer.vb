''' <summary>
''' Times intervals with the Windows high-resolution performance counter from Kernel32. The
''' constructor reads the counter frequency in ticks per second and throws if no such counter
''' exists. Start and StopTimer each store a raw tick reading. Duration divides the difference
''' between them by that frequency, so Start must come before StopTimer: 3,000,000 ticks at
''' 10,000,000 per second gives 0.3 seconds.
''' </summary>
Public Class HighPerfTimer
    Dim startTime As Long = 0
    Dim stopTime As Long = 0
    Dim freq As Long = 0

    Public Sub New()
        'Determine timer's resolution
        If (QueryPerformanceFrequency(freq) = False) Then
            'high - performance counter not supported
            Throw New Exception("Timer not supported")
        End If
    End Sub
    Function Start() As Long
        QueryPerformanceCounter(startTime)
        Return startTime
    End Function

    Function StopTimer() As Long
        QueryPerformanceCounter(stopTime)
        Return stopTime
    End Function
    ReadOnly Property Duration() As Double
        Get
            Return (stopTime - startTime) / freq
        End Get
    End Property

    ReadOnly Property Frequency() As Long
        Get
            QueryPerformanceFrequency(freq)
            Return freq
        End Get
    End Property

    Declare Function QueryPerformanceCounter Lib "Kernel32.dll" (ByRef lpPerformanceCount As Long) As Boolean
    Declare Function QueryPerformanceFrequency Lib "Kernel32.dll" (ByRef lpFrequency As Long) As Boolean
End Class
