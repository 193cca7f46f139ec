' Runs a configurable external command line and writes any failure to the Windows Application
' event log.
Imports System.ServiceModel.Channels
Imports clDatabase
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Management
Public Class CommandInterface


    Private _RunCommand As String = ""

    Public Property RunCommand() As String
        Get
            Return _RunCommand
        End Get
        Set(ByVal Value As String)
            _RunCommand = Value
        End Set
    End Property
    ''' <summary>
    ''' Does nothing when RunCommand is Nothing or blank. Otherwise it starts the command minimized
    ''' without focus and waits up to 30000 ms for it to finish. Exceptions are logged under source
    ''' Lockdown and are not rethrown.
    ''' </summary>
    Public Sub Execute()

        If _RunCommand Is Nothing Then Exit Sub
        If _RunCommand.Trim.Length = 0 Then Exit Sub
            Try
                Shell(_RunCommand, AppWinStyle.MinimizedNoFocus, True, 30000)
            Catch ex As Exception
            Dim log As EventLog = New EventLog("Application")
            EventLog.WriteEntry("Lockdown", "Lockdown External Command Error" & vbCrLf & ex.Message, EventLogEntryType.Error)
        End Try

    End Sub
End Class
