' Persists booking records as one small text file per record, each in a KioskJournal folder and
' named after its guid with a .jrn extension. AddEntry formats the amount, the guid and the
' current EntityId into the _Buffer field, and WriteFile saves it. GetFiles lists the .jrn files,
' ReadEntry loads one through ReadFile and parses it back, and DeleteEntry removes it by guid. A
' lock shared by all instances serialises these calls, because _Buffer carries the text between
' the public methods and the file helpers.
Imports System.IO

Public Class BookingJournal
    ''' <summary>
    ''' Values come back as the raw strings split from the file, and Amount is not parsed to a
    ''' number.
    ''' </summary>
    Public Structure Entry
        Public Amount As String
        Public Guid As String
        Public EntityID As String
    End Structure

    ''' <summary>
    ''' These are the zero-based positions of the fields in a semicolon-separated line such as
    ''' 500;guid;entity.
    ''' </summary>
    Private Enum Fields
        Amount
        Guid
        EntityID
    End Enum

    Private _Path As String
    Private _Items As Integer
    Private _JournalFileOut As FileStream
    Private _JournalFileIn As FileStream
    Private _Buffer As String
    Private _EntityId As String

    Private Const _CountLine As Integer = 0
    ''' <summary>
    ''' The lock is shared, so calls made on different instances still do not touch journal files at
    ''' the same time.
    ''' </summary>
    Private Shared _Lock As Object = New Object

    Public Sub New(ByVal Path As String)

        Try
            ' No separator is inserted, so Path must end with one: a base of X:\Kiosk\ gives
            ' X:\Kiosk\KioskJournal.
            _Path = Path + "KioskJournal"
            CheckPath()
        Catch ex As Exception
            GlobalSettings.Log.AddEntry(BookingLog.LogSource.BookingService, "Error creating/opening Journal file: " + ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' CheckPath runs before every file operation, so the folder is created again if it was
    ''' removed.
    ''' </summary>
    Private Function CheckPath() As DirectoryInfo
        Dim d As New DirectoryInfo(_Path)
        If Not d.Exists Then d.Create()
        Return d
    End Function

    ''' <summary>
    ''' Set this before AddEntry, because an unset value is concatenated as an empty third field.
    ''' </summary>
    Public WriteOnly Property EntityId As String
        Set(ByVal value As String)
            _EntityId = value
        End Set
    End Property

    Private Sub ReadFile(ByVal File As String)
        _JournalFileIn = New FileStream(Path.Combine(CheckPath.FullName, File), FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
        Dim b As New StreamReader(_JournalFileIn)

        ' Closing the reader in Finally also closes the underlying stream, so no handle is left
        ' open on the file.
        Try
            _Buffer = b.ReadToEnd
        Finally
            b.Close()
        End Try
    End Sub

    Private Sub WriteFile(ByVal file As String)

        ' FileMode.Create truncates an existing file, so writing the same guid twice keeps only
        ' the latest entry.
        _JournalFileOut = New FileStream(Path.Combine(CheckPath.FullName, file), FileMode.Create, FileAccess.ReadWrite, FileShare.Read)
        Dim b As New StreamWriter(_JournalFileOut)

        Try
            b.Write(_Buffer)
        Finally
            b.Flush()
            b.Close()
        End Try
    End Sub

    Public Sub AddEntry(ByVal Amount As Integer, ByVal guid As String)
        SyncLock _Lock
            Try
                Dim sb As New Text.StringBuilder
                sb.Append(CStr(Amount) + ";" + guid + ";" + _EntityId)
                _Buffer = sb.ToString

                WriteFile(guid + ".jrn")

            Catch ex As Exception
                GlobalSettings.Log.AddEntry(BookingLog.LogSource.BookingService, "Error writing to Journal file: " + ex.Message)
            End Try
        End SyncLock
    End Sub

    Public Function GetFiles() As FileInfo()
        SyncLock _Lock
            Try
                ' If listing fails, the error is logged and the function returns Nothing, so
                ' callers must allow for a missing array.
                Return CheckPath.GetFiles("*.jrn")
            Catch ex As Exception
                GlobalSettings.Log.AddEntry(BookingLog.LogSource.BookingService, "Error Reading from Journal folder: " + ex.Message)
            End Try
        End SyncLock
    End Function

    Public Function ReadEntry(ByVal File As FileInfo) As Entry
        SyncLock _Lock
            Try

                ReadFile(File.Name)
                ' A line with fewer than three fields throws here and ends in the outer handler,
                ' which sets the file aside as bad. Extra fields are ignored.
                ReadEntry.Amount = _Buffer.Split(";")(Fields.Amount)
                ReadEntry.Guid = _Buffer.Split(";")(Fields.Guid)
                ' The Guid is built only to check the guid text, and a malformed guid throws, so
                ' the file is treated as bad.
                Dim g As Guid = New Guid(ReadEntry.Guid)
                ReadEntry.EntityID = _Buffer.Split(";")(Fields.EntityID)

                ' A rejected EntityID is rethrown so that the file is set aside. Any other failure
                ' of the check leaves the file in place for a later retry.
                Try
                    ' Check that the EntityID is valid and in the process make sure the network is active.
                    If Not GlobalSettings.Database.DBValidEntityID(ReadEntry.EntityID) Then
                        ReadEntry.EntityID = Nothing
                        Throw New Exception("Bad EntityID")
                    End If
                Catch ex As Exception
                    ' The message text is the only marker that separates the two kinds of failure,
                    ' so it must match the string thrown above.
                    If ex.Message = "Bad EntityID" Then
                        Throw ex
                    Else
                        ' Lets not publish this as it just fills the log what can we do if the network is down
                        GlobalSettings.Log.AddEntry(BookingLog.LogSource.BookingService, "Error Networn not restored will retry!")
                        ' An entry with every field set to Nothing tells the caller to skip this
                        ' file for now, and the file stays on disk.
                        ReadEntry.Amount = Nothing
                        ReadEntry.Guid = Nothing
                        ReadEntry.EntityID = Nothing
                    End If
                End Try

            Catch ex As Exception
                GlobalSettings.Log.AddEntry(BookingLog.LogSource.BookingService, "Error Reading from Journal file: " + ex.Message)
                ' The .bad suffix stops the copy from matching *.jrn, so it is not listed again.
                ' Fields parsed before the failure stay set in the returned entry.
                File.CopyTo(File.FullName + ".bad")
                File.Delete()
                GlobalSettings.Log.BackupLog()
            End Try
        End SyncLock
    End Function

    Public Sub DeleteEntry(ByVal ItemGuid As Guid)
        SyncLock _Lock
            Try
                Dim f As FileInfo()
                ' The exact file name is used as the search pattern, so at most one file can
                ' match.
                f = CheckPath.GetFiles(ItemGuid.ToString + ".jrn")
                If f.Length < 1 Then
                    GlobalSettings.Log.AddEntry(BookingLog.LogSource.BookingService, "Error Journal file " + ItemGuid.ToString + ".jrn Does not exist!")
                    Exit Sub
                End If
                f(0).Delete()

            Catch ex As Exception
                GlobalSettings.Log.AddEntry(BookingLog.LogSource.BookingService, "Error writing to Journal file: " + ex.Message)
            End Try
        End SyncLock
    End Sub
End Class
