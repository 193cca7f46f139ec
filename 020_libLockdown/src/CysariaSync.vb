' Passes the resident list and export settings held in the public fields to a CysaRiaWSInterface
' export in one call, with debug log lines timestamped on entry and exit.
Option Strict On
Option Explicit On

Public Class CysariaSync
    ''' <summary>
    ''' Callers set these fields before calling CysariaWSSync, because they are read only when
    ''' Export is called.
    ''' </summary>
    Public _Residents As New FinancialEntityList
    Public _ExportType As CysaRiaWSInterface.PINExportTypes
    Public _UserID As String = ""
    Public _UserKey As String = ""
    Public _Endpoint As String = ""
    Public _PhotosEnabled As Boolean = False
    Public _AppendPIN As Boolean = False

    ''' <summary>
    ''' Has no initializer, so it is False unless set.
    ''' </summary>
    Public _EmptyInmateVersions As Boolean

    Public Sub CysariaWSSync()
        LogToLog4Net("Entering CysariaWSSync Function: " & Date.Now.ToString("MM/dd/yyyy hh:mm:ss.fff tt"), EventLogType.Debug, New LogWrapper(Me.GetType))

        Try
            Dim Cysaria As New CysaRiaWSInterface
            Cysaria.Export(_Residents, _ExportType, _AppendPIN, _PhotosEnabled, _UserID, _UserKey, _Endpoint, _EmptyInmateVersions)
        Catch ex As Exception
            ' The export failure is logged here and not rethrown, so the caller gets no sign that
            ' the export failed.
            EventLogEntry(Me.GetType, "Cysaria WS Export failure: " & ex.ToString, EventLogType.Error)
        End Try


        LogToLog4Net("Exiting CysariaWSSync Function: " & Date.Now.ToString("MM/dd/yyyy hh:mm:ss.fff tt"), EventLogType.Debug, New LogWrapper(Me.GetType))
    End Sub
End Class
