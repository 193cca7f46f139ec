' FileTransfer wraps one row of the FileTransfers dataset table. It exposes the columns as
' properties, and its string setters trim values to the column width through
' modMisc.TruncateStringForDB. SendFile builds a pending transfer record for a file and writes it
' through a FileTransferList. FeatureSetting asks the Lockdown web service for a feature's
' settings and copies the offsite backup values into the user options. On the first enablement it
' also switches the database to the full recovery model and takes a full backup. Two helpers turn
' stored hour and weekday numbers into display text.
#Region "FileSystem"

Public Class FileTransfer
    Inherits TableBase

    ''' <summary>
    ''' Backing row for every property; each constructor and NewData also hands it to the base class
    ''' through _Baserow.
    ''' </summary>
    Protected _row As clDatabase.dsFileTransfers.FileTransfersRow
    ''' <summary>
    ''' The members are unnumbered, so Pending is 0, Transferring 1, Complete 2 and Failed 3; these
    ''' integers are what the Type column holds.
    ''' </summary>
    Public Enum FileTransferType
        Pending
        Transferring
        Complete
        Failed
    End Enum
    ''' <summary>
    ''' Joins the site code and file name with a space, e.g. "ABC \orders\a.xml".
    ''' </summary>
    Public Overrides Function ToString() As String
        Return _row.SiteCode & " " & _row.FileName
    End Function

    ''' <summary>
    ''' Makes its own dataset, so the new row sits alone in a fresh FileTransfers table; NewPrep
    ''' runs before the row exists and NewPost after.
    ''' </summary>
    Public Sub New()
        NewPrep()
        Dim ds As New clDatabase.dsFileTransfers
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Wraps an existing row as it is, without adding it to a table or applying the defaults from
    ''' NewData.
    ''' </summary>
    Public Sub New(ByRef row As clDatabase.dsFileTransfers.FileTransfersRow)
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()
    End Sub

    ''' <summary>
    ''' Appends the new row to the caller's dataset, so it is saved along with that dataset's other
    ''' rows.
    ''' </summary>
    Public Sub New(ByRef ds As clDatabase.dsFileTransfers)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Fills every column before AddFileTransfersRow, because typed-row getters throw on DBNull.
    ''' FileName and SiteCode start empty, so Validate rejects the row until both are set; Type 0
    ''' means Pending.
    ''' </summary>
    Public Sub NewData(ByRef ds As clDatabase.dsFileTransfers)
        _row = ds.FileTransfers.NewFileTransfersRow
        _Baserow = _row
        _row.FileName = String.Empty
        _row.SiteCode = String.Empty
        _row.TransferTime = New Date(1900, 1, 1)
        _row.Type = 0
        _row.Retries = 0
        _row.StationName = String.Empty
        _row.UserID = 0
        _row.WindowsUser = String.Empty
        _row.Message = String.Empty
        _row.WebserviceFileTransfer = False
        _row.WebPackEmailCode = ""
        ds.FileTransfers.AddFileTransfersRow(_row)
    End Sub

    ''' <summary>
    ''' Zero is accepted; any negative value, such as -1, throws an ArgumentException and leaves the
    ''' row unchanged.
    ''' </summary>
    Public Property FileTransferID() As Integer
        Get
            Return _row.FileTransferID
        End Get
        Set(ByVal value As Integer)
            If value >= 0 Then
                _row.FileTransferID = value
            Else
                Throw New ArgumentException("FileTransferID cannot be negative.")
            End If
        End Set
    End Property

    Public Property FileName() As String
        Get
            Return _row.FileName
        End Get
        Set(ByVal value As String)
            ' Trims the value to the FileName column's size rather than letting the database
            ' reject an over-long string; the other string setters do the same for their own
            ' columns.
            _row.FileName = modMisc.TruncateStringForDB(_row, "FileName", value, False)
        End Set
    End Property

    Public Property SiteCode() As String
        Get
            Return _row.SiteCode
        End Get
        Set(ByVal value As String)
            _row.SiteCode = modMisc.TruncateStringForDB(_row, "SiteCode", value, False)
        End Set
    End Property

    Public Property TransferTime() As DateTime
        Get
            Return _row.TransferTime
        End Get
        Set(ByVal value As DateTime)
            _row.TransferTime = value
        End Set
    End Property

    ''' <summary>
    ''' The enum is stored as its integer value and converted back when read.
    ''' </summary>
    Public Property Type() As FileTransferType
        Get
            Return _row.Type
        End Get
        Set(ByVal value As FileTransferType)
            _row.Type = value
        End Set
    End Property

    Public Property Retries() As Integer
        Get
            Return _row.Retries
        End Get
        Set(ByVal value As Integer)
            _row.Retries = value
        End Set
    End Property

    Public Property StationName() As String
        Get
            Return _row.StationName
        End Get
        Set(ByVal value As String)
            _row.StationName = modMisc.TruncateStringForDB(_row, "StationName", value, False)
        End Set
    End Property

    Public Property UserID() As Integer
        Get
            Return _row.UserID
        End Get
        Set(ByVal value As Integer)
            _row.UserID = value
        End Set
    End Property

    Public Property WindowsUser() As String
        Get
            Return _row.WindowsUser
        End Get
        Set(ByVal value As String)
            _row.WindowsUser = modMisc.TruncateStringForDB(_row, "WindowsUser", value, False)
        End Set
    End Property

    Public Property Message() As String
        Get
            Return _row.Message
        End Get
        Set(ByVal value As String)
            _row.Message = modMisc.TruncateStringForDB(_row, "Message", value, False)
        End Set
    End Property

    Public Property WebserviceFileTransfer() As Boolean
        Get
            Return _row.WebserviceFileTransfer
        End Get
        Set(ByVal value As Boolean)
            _row.WebserviceFileTransfer = value
        End Set
    End Property

    Public Property WebPackEmailCode() As String
        Get
            Return _row.WebPackEmailCode
        End Get
        Set(ByVal value As String)
            _row.WebPackEmailCode = modMisc.TruncateStringForDB(_row, "WebPackEmailCode", value, False)
        End Set
    End Property

#Region "DB"
    ''' <summary>
    ''' Only the two identifying columns are checked; empty strings fail, and these are the defaults
    ''' NewData writes.
    ''' </summary>
    Protected Overrides Sub Validate()
        If _row.FileName.Length < 1 Then
            Throw New ArgumentException("FileName must be specified for File Transfer")
        End If
        If _row.SiteCode.Length < 1 Then
            Throw New ArgumentException("Site Code must be specified for File Transfer.")
        End If
    End Sub

    ''' <summary>
    ''' Queues a file for transfer by adding a Pending record with the current time, station, user
    ''' and Windows account; nothing is written until list.DBUpdate runs at the end.
    ''' </summary>
    Public Shared Sub SendFile(ByVal Filename As String, ByVal SiteID As String, ByVal WebserviceFileTransfer As Boolean, ByVal WebPackEmailCode As String)
        Dim list As New FileTransferList
        Dim XFR As FileTransfer = list.NewFileTransfer
        ' Files under the station's shared folder are stored relative to it with a leading
        ' backslash. With the shared folder "C:\Shared", "C:\Shared\orders\a.xml" becomes
        ' "\orders\a.xml"; with "C:\Shared\", "C:\Shared\a.xml" becomes "a.xml" and then "\a.xml".
        If Filename.StartsWith(Globals.GlobalSettings.StationConfig.SharedFolder) Then
            Filename = Filename.Replace(Globals.GlobalSettings.StationConfig.SharedFolder, "")
            If Not Filename.StartsWith("\") Then Filename = Filename.Insert(0, "\")
        End If
        XFR.FileName = Filename
        XFR.TransferTime = Date.Now
        XFR.Type = FileTransferType.Pending
        XFR.SiteCode = SiteID
        XFR.StationName = Globals.GlobalSettings.Station.Name
        XFR.UserID = Globals.GlobalSettings.CurrentUser.UserID
        XFR.WebserviceFileTransfer = WebserviceFileTransfer
        XFR.WebPackEmailCode = WebPackEmailCode
        ' If the Windows identity cannot be read, the error is swallowed and WindowsUser keeps the
        ' empty string from NewData.
        Try
            XFR.WindowsUser = System.Security.Principal.WindowsIdentity.GetCurrent().Name
        Catch ex As Exception

        End Try
        list.DBUpdate()
    End Sub

    ''' <summary>
    ''' Hands the changed rows to the shared save handler with the FileTransfers table adapter.
    ''' </summary>
    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.FileTransfers.DataAdapter, rows)
    End Sub
#End Region
End Class

#End Region

#Region "Feature Setting"

Public Module FeatureSetting

    ''' <summary>
    ''' Returns True only when web exports are enabled, the service reports success and the feature
    ''' is LockdownOffsiteBackup; every other path returns False without changing any settings.
    ''' </summary>
    Public Function GetSettingsForFeature(ByVal Feature As LockdownTransactionsWeb.Features) As Boolean
        Dim result As Boolean = False
        If Globals.GlobalSettings.UserOptions.WebExportsEnabled Then
            Dim item As LockdownTransactionsWeb.wsFeatureSetting
            Dim DBName As String = Globals.GlobalSettings.Site.DBName
            Dim Response As LockdownTransactionsWeb.FeatureSettingsResponse
            Dim TransactionsWebService As LockdownTransactionsWeb.LockdownWeb = Globals.GlobalSettings.GetLockdownTransactionWebService
            Dim AccessToken As String = GetEncryptedAccessTokenAnswer()
            Response = TransactionsWebService.GetSettingsForFeature(AccessToken, Globals.GlobalSettings.UserOptions.EmailSiteCode, Feature)

            If Response.Success Then
                Select Case Feature
                    Case LockdownTransactionsWeb.Features.LockdownOffsiteBackup
                        Dim recoverymodel As String = String.Empty
                        Dim nextdifferential As Integer = 0
                        ' The old day, time and frequency are saved before the loop overwrites
                        ' them, so the later checks compare old values with new ones.
                        Dim existingDayOfWeek As Integer = Globals.GlobalSettings.UserOptions.OffsiteBackupDayOfTheWeek
                        Dim existingTime As Integer = Globals.GlobalSettings.UserOptions.OffsiteBackupTime
                        Dim existingFrequency As Integer = Globals.GlobalSettings.UserOptions.FullBackupFrequency

                        For Each item In Response.FeatureSettings
                            Select Case item.Key
                                ' FacilityID is received but deliberately not stored.
                                Case "FacilityID"
                                Case "Enabled"
                                    ' Setting values are assigned straight to the typed options,
                                    ' relying on implicit conversion from item.Value.
                                    Globals.GlobalSettings.UserOptions.EnableOffsiteBackups = item.Value
                                Case "RetentionPeriod"
                                    Globals.GlobalSettings.UserOptions.OffsiteBackupRetentionPeriod = item.Value
                                Case "FullBackupFrequency" ' frequency is stored as weekly weeks and lockdown client uses daily weeks
                                    Globals.GlobalSettings.UserOptions.FullBackupFrequency = item.Value
                                    ' Converts weeks to days, e.g. 2 weeks gives 14.
                                    nextdifferential = item.Value * 7
                                Case "DiffBackupFrequency"
                                    Globals.GlobalSettings.UserOptions.DifferentialBackupFrequency = item.Value
                                Case "LogBackupFrequency"
                                    Globals.GlobalSettings.UserOptions.LogBackupFrequency = item.Value
                                ' Whatever the service sends, the stored day is forced to 0.
                                Case "BackupDayOfWeek"
                                    'no longer used
                                    Globals.GlobalSettings.UserOptions.OffsiteBackupDayOfTheWeek = 0
                                Case "BackupTime"
                                    Globals.GlobalSettings.UserOptions.OffsiteBackupTime = item.Value
                                Case "FailureThreshold"
                                    Globals.GlobalSettings.UserOptions.OffsiteBackupFailureThreshold = item.Value
                            End Select
                        Next

                        'Start new backup chain if time changed or new full backup frequency
                        If Globals.GlobalSettings.UserOptions.EnableOffsiteBackups Then
                            ' A changed backup hour or full-backup frequency resets NextFullBackup
                            ' to the next run computed from tomorrow's weekday and the new hour,
                            ' so the next backup begins a fresh chain.
                            If existingTime <> Globals.GlobalSettings.UserOptions.OffsiteBackupTime OrElse
                             existingFrequency <> Globals.GlobalSettings.UserOptions.FullBackupFrequency Then
                                Globals.GlobalSettings.UserOptions.NextFullBackup = CalculateNextDayOfWeek(DateNow.AddDays(1).DayOfWeek, Globals.GlobalSettings.UserOptions.OffsiteBackupTime)
                            End If
                        End If

                        ' Day -1, time -1 and frequency 0 are the values of a site that was never
                        ' configured, so this block runs only on the first enablement; it tests
                        ' the saved values because the loop has already set the day to 0.
                        If Globals.GlobalSettings.UserOptions.EnableOffsiteBackups AndAlso
                            existingDayOfWeek = -1 AndAlso
                            existingTime = -1 AndAlso
                            existingFrequency = 0 Then

                            ' initialize a first full backup
                            Dim backupStage As Integer = 0
                            ' backupStage records which step was running, so the catch can log
                            ' whether the recovery-model change or the backup failed.
                            Try
                                recoverymodel = Globals.GlobalSettings.Database.GetDatabaseRecoveryModel(DBName)
                                ' The comparison ignores case; the model is changed only when it
                                ' is not already FULL.
                                If recoverymodel.ToUpper() <> "FULL" Then
                                    Globals.GlobalSettings.Database.ChangeDatabaseRecoveryModel(DBName, clDatabase.RecoveryModelTypes.Full)
                                End If

                                backupStage = 1
                                ' LastFullBackup is set only if this backup returns without
                                ' throwing.
                                Globals.GlobalSettings.Site.BackupDatabaseByType(LockdownTransfer.ILockdownTransferBackupType.Full)

                                ' set the date/time of last full backup
                                Globals.GlobalSettings.UserOptions.LastFullBackup = DateNow

                            Catch ex As Exception
                                ' Failures are logged and not rethrown, so the method still
                                ' returns True after a failed first backup.
                                Select Case backupStage
                                    Case 0
                                        EventLogEntry(GetType(FeatureSetting), "Error changing database recovery model to Full: " & ex.Message, EventLogType.Error)
                                    Case 1
                                        EventLogEntry(GetType(FeatureSetting), "Error performing first full backup of feature: " & ex.Message, EventLogType.Error)
                                End Select
                            End Try

                        End If

                        ' Success means the settings were applied; it does not depend on the first
                        ' backup.
                        result = True
                    Case Else
                        ' we don't handle this particular feature settings update
                        result = False
                End Select
            Else
                result = False
            End If
        End If
        Return result
    End Function

    ''' <summary>
    ''' Gets the user-friendly version of the number of hours (0-24) in the day
    ''' </summary>
    ''' <param name="Time"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetDisplayTime(ByVal Time As Integer) As String
        ' Maps an hour from 0 to 24 to 12-hour text: 0 and 24 give "12:00 AM", 7 gives "7:00 AM",
        ' 12 gives "12:00 PM" and 15 gives "3:00 PM". A negative hour matches no branch and
        ' returns "".
        Dim DisplayTime As String = ""
        If Time = 0 Or Time = 24 Then
            DisplayTime = "12:00 AM"
        End If
        If Time > 0 And Time < 12 Then
            DisplayTime = Time.ToString + ":00 AM"
        End If
        If Time = 12 Then
            DisplayTime = "12:00 PM"
        End If
        If Time > 12 And Time <> 24 Then
            DisplayTime = (Time - 12).ToString + ":00 PM"
        End If
        Return DisplayTime
    End Function
    ''' <summary>
    ''' Gets a user-friendly version of the day of the week (as an integer) from Workflow setting backupdaysofweek
    ''' </summary>
    ''' <param name="Day"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetDayOfTheWeek(ByVal Day As Integer) As String
        ' -1 means the day is not set; 0 to 6 run from Sunday to Saturday, the same numbering as
        ' .NET DayOfWeek. Any other value leaves dow unassigned, so Nothing is returned.
        Dim dow As String
        Select Case Day
            Case -1
                dow = "Not Set"
            Case 0
                dow = "Sunday"
            Case 1
                dow = "Monday"
            Case 2
                dow = "Tuesday"
            Case 3
                dow = "Wednesday"
            Case 4
                dow = "Thursday"
            Case 5
                dow = "Friday"
            Case 6
                dow = "Saturday"
        End Select
        Return dow
    End Function
End Module

#End Region
