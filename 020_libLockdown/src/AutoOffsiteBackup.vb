' Tracks one offsite database backup as a row in a typed dataset and moves it through a status
' lifecycle stored in that row. A new record starts as in progress, is compressed into a zip, then
' is uploaded in chunks to a remote transfer service. CompressToZip and UploadBackupFile both
' reload the working folder from site options and save each status change through DBUpdate as they
' go, so readers of the table see Compressing, ReadyToUpload, Uploading or Completed.
' UploadBackupFile expects the zip that CompressToZip writes under the ZipFiles subfolder.
' AutoOffsiteBackupList loads, finds and enumerates these records, wrapping each row in a fresh
' AutoOffsiteBackup on access.
Imports System.Security.Cryptography
Imports clDatabase

Public Class AutoOffsiteBackup
    Inherits TableBase
    ''' <summary>
    ''' Typed row that every property reads and writes; it is also assigned to _Baserow so the base
    ''' class works on the same row.
    ''' </summary>
    Protected _row As dsAutoOffsiteBackups.AutoOffsiteBackupsRow

    ''' <summary>
    ''' Folder with a trailing backslash added by the BackupFilePath setter; it is reset at the
    ''' start of each compress or upload run.
    ''' </summary>
    Private Property _BackupFilePath As String
    ''' <summary>
    ''' Cache for CCCode; the empty string means not loaded yet.
    ''' </summary>
    Private Property _CreditCardCode As String = String.Empty

    ''' <summary>
    ''' Creates a record in its own new dataset, with the defaults from NewData.
    ''' </summary>
    Sub New()
        NewPrep()
        NewData(New dsAutoOffsiteBackups)
        NewPost()
    End Sub

    ''' <summary>
    ''' Wraps an existing row without changing it; the list's indexers and enumerator use this, so
    ''' several wrappers can share one row and see each other's edits.
    ''' </summary>
    Sub New(ByRef row As dsAutoOffsiteBackups.AutoOffsiteBackupsRow)
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()
    End Sub

    Sub New(ByRef row As dsAutoOffsiteBackups.AutoOffsiteBackupsRow, ByRef ParentList As AutoOffsiteBackupList)
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()
    End Sub

    ''' <summary>
    ''' Adds a new default row to the given dataset; the list uses this so new records join its
    ''' table.
    ''' </summary>
    Sub New(ByRef ds As dsAutoOffsiteBackups, ByRef ParentList As AutoOffsiteBackupList)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Fills defaults before the row is added to the table: empty file name, type 0, status
    ''' BackupInProgress, zero failures, and a fixed early placeholder as the upload date until an
    ''' upload completes.
    ''' </summary>
    Public Sub NewData(ByRef ds As dsAutoOffsiteBackups)
        _row = ds.AutoOffsiteBackups.NewAutoOffsiteBackupsRow
        _Baserow = _row
        _row.FileName = String.Empty
        _row.BackupType = 0
        _row.BackupDate = DateNow()
        _row.BackupStatus = CType(BackupStatuses.BackupInProgress, Byte)
        _row.UploadedDate = #1/1/1900#
        _row.UploadFailures = 0
        ds.AutoOffsiteBackups.AddAutoOffsiteBackupsRow(_row)
    End Sub

    Public ReadOnly Property AutoOffsiteBackupID() As Integer
        Get
            Return _row.AutoOffsiteBackupID
        End Get
    End Property

    Public Property FileName() As String
        Get
            Return _row.FileName
        End Get
        Set(ByVal Value As String)
            _row.FileName = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored as a Byte in the row and cast to the transfer service's backup-type enum, so the enum
    ''' values must fit in a byte.
    ''' </summary>
    Public Property BackupType() As LockdownTransfer.ILockdownTransferBackupType
        Get
            Return CType(_row.BackupType, LockdownTransfer.ILockdownTransferBackupType)
        End Get
        Set(ByVal value As LockdownTransfer.ILockdownTransferBackupType)
            _row.BackupType = CType(value, Byte)
        End Set
    End Property

    Public Property BackupDate() As Date
        Get
            Return _row.BackupDate
        End Get
        Set(ByVal Value As Date)
            _row.BackupDate = Value
        End Set
    End Property

    Public Property UploadedDate() As Date
        Get
            Return _row.UploadedDate
        End Get
        Set(ByVal Value As Date)
            _row.UploadedDate = Value
        End Set
    End Property

    Public Property BackupStatus() As BackupStatuses
        Get
            Return CType(_row.BackupStatus, BackupStatuses)
        End Get
        Set(ByVal Value As BackupStatuses)
            _row.BackupStatus = CByte(Value)
        End Set
    End Property

    Public Property UploadFailures() As Integer
        Get
            Return _row.UploadFailures
        End Get
        Set(ByVal Value As Integer)
            _row.UploadFailures = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter appends a backslash, so later code concatenates names directly: folder X becomes
    ''' X\ and the zip path becomes X\ZipFiles\name.zip.
    ''' </summary>
    Public Property BackupFilePath() As String
        Get
            Return _BackupFilePath
        End Get
        Set(ByVal value As String)
            _BackupFilePath = value & "\"
        End Set
    End Property

    ''' <summary>
    ''' Lower-cased site code sent with every service call, read from user options on first use and
    ''' then cached; if the option is empty the cache stays empty and is read again on each access.
    ''' </summary>
    Private ReadOnly Property CCCode As String
        Get
            If _CreditCardCode = String.Empty Then
                _CreditCardCode = GlobalSettings.UserOptions.CreditCardSiteCode.ToLower
            End If
            Return _CreditCardCode
        End Get
    End Property

    ''' <summary>
    ''' Lifecycle values saved in the row as numbers, so reordering or inserting members changes the
    ''' meaning of existing records.
    ''' </summary>
    Enum BackupStatuses
        BackupInProgress
        ReadyToCompress
        Compressing
        ReadyToUpload
        Uploading
        Completed
    End Enum

    ''' <summary>
    ''' Hands the rows to the base save handler together with this table's data adapter.
    ''' </summary>
    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        DBSaveHandler(GlobalSettings.Database.TableAdapters.AutoOffsiteBackups.DataAdapter, rows)
    End Sub

    ''' <summary>
    ''' Uploads this record's zip in resumable chunks. It first asks the service how many bytes it
    ''' already holds, and either resumes from there or goes straight to Completed. Otherwise it
    ''' reads the file in slices of up to 12,600,000 bytes, sends each slice as 63,000-byte chunks
    ''' with an MD5 per chunk, commits each slice with CommitPartial, and sends EndOfFile once
    ''' nothing remains. On success it stamps the date, saves the row and deletes the local zip. Any
    ''' error counts a failure and returns the status to ReadyToUpload.
    ''' </summary>
    Public Sub UploadBackupFile()
        Dim transferService As ILockdownTransferSvc
        Dim md5Hash As String
        Dim zipFileName As Object
        Dim fileInfo As IO.FileInfo
        Dim bLastChunk As Boolean = False
        Dim uploadFileSize As Long

        Try
            ' Reloads the folder from site options so the path matches where CompressToZip wrote
            ' the zip.
            BackupFilePath = GlobalSettings.SiteOptions.DBOffsiteBackupPath
            zipFileName = GetZipFileName(FileName)
            fileInfo = New IO.FileInfo(BackupFilePath & "ZipFiles\" & zipFileName)

            Dim blobSize As Long = 0
            Dim completedUpload As Boolean = False
            ' Slice size held in memory per pass; it equals exactly 200 of the 63,000-byte chunks
            ' sent to the service.
            Dim maxChunkSize As Long = 12600000 '12.6MB 
            Dim buffer() As Byte = New Byte(maxChunkSize - 1) {}
            Dim mStream As IO.MemoryStream
            Dim mStreamChunk As IO.MemoryStream
            ' StartUpload goes only with the first chunk of a fresh upload; after any successful
            ' chunk, or when resuming, the step becomes Uploading.
            Dim uploadStep As LockdownTransfer.ILockdownTransferBackupSteps = LockdownTransfer.ILockdownTransferBackupSteps.StartUpload

            transferService = ServiceWrappers.GetLockdownTransfer
            uploadFileSize = fileInfo.Length
            Dim remainingSize = uploadFileSize

            Dim uploadResponse As LockdownTransfer.ILockdownTransferwsBackupUploadResponse

            Try
                ' Check Existing Upload
                BackupStatus = BackupStatuses.Uploading
                ' Saves the Uploading status before contacting the service, so the record shows
                ' the upload is under way even if the check fails.
                DBUpdate(Nothing)
                uploadResponse = transferService.UploadLockdownBackup(CCCode, mStreamChunk, blobSize, md5Hash, fileInfo.Name, BackupType, LockdownTransfer.ILockdownTransferBackupSteps.CheckExistingUpload)

                ' Offset is the number of bytes the service already holds for this file name.
                ' Between zero and the file size the upload resumes there; for example, 25,200,000
                ' of 30,000,000 leaves 4,800,000 to send. Equal to the size means the file is
                ' already complete, and zero starts from the beginning.
                blobSize = uploadResponse.Offset
                If blobSize > 0 AndAlso blobSize < uploadFileSize Then
                    remainingSize = uploadFileSize - blobSize
                    uploadStep = LockdownTransfer.ILockdownTransferBackupSteps.Uploading
                ElseIf blobSize = uploadFileSize Then
                    completedUpload = True
                End If

            Catch ex As Exception
                ' Rethrown so the outer handler counts a failure and resets the status.
                Throw New Exception("Failed to check for existing upload for (" & AutoOffsiteBackupID.ToString & "): " & ex.Message)
            End Try

            If Not completedUpload Then

                Do
                    ' Reads the smaller of the slice size and what remains; a 30,000,000-byte file
                    ' gives slices of 12,600,000, 12,600,000 and 4,800,000.
                    Dim readSize As Integer = If(maxChunkSize > remainingSize, remainingSize, maxChunkSize)

                    'open stream
                    ReDim buffer(readSize - 1)
                    ' The file is reopened for each slice and positioned at blobSize, the running
                    ' count of bytes the service has accepted, so each slice starts right after
                    ' the last accepted byte.
                    Using fs As New IO.BinaryReader(New IO.FileStream(fileInfo.FullName, IO.FileMode.Open))
                        fs.BaseStream.Seek(blobSize, IO.SeekOrigin.Begin)
                        fs.Read(buffer, 0, readSize)
                    End Using
                    mStream = New IO.MemoryStream(buffer)
                    ' Drops this variable's reference to the slice array, which mStream now wraps.
                    ReDim buffer(0)

                    'process stream
                    Dim chunkOffset As Integer = 0
                    Do
                        ' chunkOffset is relative to the slice, not the file, and it is the offset
                        ' passed to the service for data chunks; CommitPartial is given blobSize,
                        ' the position in the whole file.
                        mStreamChunk = GetStreamChunkFromFullStream(mStream, chunkOffset)

                        'upload
                        Try
                            ' An empty chunk means the slice is exhausted, so that pass sends
                            ' CommitPartial instead of data; in the 4,800,000-byte slice this
                            ' follows 76 full chunks and one chunk of 12,000 bytes.
                            If mStreamChunk.Length > 0 Then
                                md5Hash = GenerateMD5Hash(mStreamChunk)
                                uploadResponse = transferService.UploadLockdownBackup(CCCode, mStreamChunk, chunkOffset, md5Hash, fileInfo.Name, BackupType, uploadStep)
                            Else
                                uploadResponse = transferService.UploadLockdownBackup(CCCode, mStreamChunk, blobSize, md5Hash, fileInfo.Name, BackupType, LockdownTransfer.ILockdownTransferBackupSteps.CommitPartial)
                            End If

                            ' Only a successful response advances the three counters, so a
                            ' rejected chunk is never counted as sent.
                            If Not uploadResponse.Success Then
                                Throw New Exception(uploadResponse.ErrorMessage)
                            Else
                                uploadStep = LockdownTransfer.ILockdownTransferBackupSteps.Uploading
                                chunkOffset += mStreamChunk.Length
                                remainingSize = remainingSize - mStreamChunk.Length
                                blobSize += mStreamChunk.Length
                            End If

                        Catch ex As Exception
                            ' A failure with the message MD5 Check Failed is swallowed without
                            ' advancing chunkOffset, so the inner loop resends the same chunk;
                            ' every other error aborts the upload.
                            If ex.Message <> "MD5 Check Failed" Then
                                Throw New Exception("Error sending chunk: " & ex.Message)
                            End If
                        End Try

                    Loop Until mStreamChunk Is Nothing OrElse mStreamChunk.Length <= 0 OrElse mStream.Length <= 0

                    'commit file
                    If remainingSize = 0 Then
                        ' Sent once the last slice's CommitPartial has left nothing remaining;
                        ' only a successful reply marks the record Completed.
                        uploadResponse = transferService.UploadLockdownBackup(CCCode, mStreamChunk, blobSize, md5Hash, fileInfo.Name, BackupType, LockdownTransfer.ILockdownTransferBackupSteps.EndOfFile)
                        EventLogEntry(Me.GetType, "blobSize: " & uploadResponse.Offset.ToString & ", uploadFileSize: " & uploadFileSize.ToString, EventLogType.Information)
                        If uploadResponse.Success Then
                            BackupStatus = BackupStatuses.Completed
                        Else
                            Throw New Exception("Failure uploading backup file: " & uploadResponse.ErrorMessage)
                        End If
                    End If

                Loop While (Not mStream Is Nothing AndAlso mStream.Length > 0) AndAlso remainingSize > 0
            Else
                ' The service already holds the whole file, so nothing is sent.
                BackupStatus = BackupStatuses.Completed
            End If

            ' Reached only when nothing threw; the zip is deleted after the row is saved.
            UploadedDate = DateNow()
            DBUpdate(Nothing)
            fileInfo.Delete()
        Catch ex As Exception
            ' Each failed run adds one and puts the status back to ReadyToUpload, so a later run
            ' retries and resumes from the service's offset.
            UploadFailures = UploadFailures + 1
            BackupStatus = BackupStatuses.ReadyToUpload
            DBUpdate(Nothing)

            ' Notifies on every multiple of the threshold, not just the first crossing: with a
            ' threshold of 5 it fires at the 5th, 10th and 15th failures.
            If UploadFailures Mod GlobalSettings.UserOptions.OffsiteBackupFailureThreshold = 0 Then
                Try
                    ' A notification failure is only logged, so the original error is still logged
                    ' next.
                    transferService.CreateAdminNotificationFromLockdown("Failure to upload Lockdown backup exceeded failure threshold for " & GlobalSettings.UserOptions.CreditCardSiteCode)
                Catch exc As Exception
                    EventLogEntry(Me.GetType, "Failed to create Admin Notification: " & exc.Message, EventLogType.Error)
                End Try
            End If
            EventLogEntry(Me.GetType, "AutoOffsiteBackupID: (" & AutoOffsiteBackupID.ToString & ") " & ex.Message, EventLogType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies up to 63,000 bytes, one byte at a time, from offset into a new stream and moves the
    ''' passed stream's position. An offset at or past the end returns an empty stream, which the
    ''' upload loop treats as the end of the slice.
    ''' </summary>
    Private Function GetStreamChunkFromFullStream(ByRef mStream As IO.MemoryStream, offset As Integer) As IO.MemoryStream
        Dim chunk As New List(Of Byte)
        If mStream.Length > offset Then
            mStream.Position = offset
            For i As Integer = offset To offset + 63000 - 1
                If i < mStream.Length Then chunk.Add(Convert.ToByte(mStream.ReadByte)) Else Exit For
            Next
        End If
        Return New IO.MemoryStream(chunk.ToArray)
    End Function

    ''' <summary>
    ''' Hashes the stream from its current position to the end and returns the 16-byte digest as 32
    ''' lower-case hex characters; the chunks passed in are new streams, so the hash covers the
    ''' whole chunk.
    ''' </summary>
    Private Function GenerateMD5Hash(mStream As IO.MemoryStream) As String
        Dim md5Hash As String = String.Empty
        Try
            Using hasher As MD5 = MD5.Create()
                Dim hash() As Byte = hasher.ComputeHash(mStream)

                For i = 0 To hash.GetUpperBound(0)
                    md5Hash = md5Hash & hash(i).ToString("x2")
                Next
            End Using
        Catch e As Exception
            Throw New Exception("Failed to compute md5 hash: " & e.Message)
        End Try
        Return md5Hash

    End Function

    ''' <summary>
    ''' Zips each file in the backup folder that matches FileName into the ZipFiles subfolder,
    ''' deletes the original, then marks the record ReadyToUpload. Errors are only logged, so a
    ''' failure mid-run leaves the status at Compressing.
    ''' </summary>
    Public Sub CompressToZip()

        Dim fileInfo As IO.FileInfo

        Try
            BackupFilePath = GlobalSettings.SiteOptions.DBOffsiteBackupPath
            Dim backupFileZipFolder As String = BackupFilePath & "ZipFiles"
            If Not IO.Directory.Exists(backupFileZipFolder) Then
                IO.Directory.CreateDirectory(backupFileZipFolder)
            End If
            If IO.Directory.Exists(BackupFilePath) Then

                BackupStatus = BackupStatuses.Compressing
                DBUpdate(Nothing)
                ' FileName is used as a search pattern: a plain name matches one file, while
                ' wildcard characters would match several, each zipped separately.
                For Each oFile In System.IO.Directory.GetFiles(BackupFilePath, FileName)

                    fileInfo = New IO.FileInfo(oFile)

                    ' The zip takes the source name with its extension replaced by .zip, the same
                    ' rule as GetZipFileName, so the upload finds it.
                    Dim zipPath = backupFileZipFolder & "\" & IO.Path.GetFileNameWithoutExtension(oFile) & ".zip"

                    ' Create mode makes a new archive; if a zip of that name already exists the
                    ' open fails and the catch below logs the error.
                    Using zipStream = IO.Compression.ZipFile.Open(zipPath, IO.Compression.ZipArchiveMode.Create)
                        IO.Compression.ZipFileExtensions.CreateEntryFromFile(zipStream, fileInfo.FullName, fileInfo.Name, IO.Compression.CompressionLevel.Fastest)
                    End Using
                    ' The source is removed only after its zip has been closed.
                    System.IO.File.Delete(fileInfo.FullName)
                Next
                BackupStatus = BackupStatuses.ReadyToUpload
                DBUpdate(Nothing)
            Else
                EventLogEntry(Me.GetType, "File path " & backupFileZipFolder & " doesn't exist", EventLogType.Error)
            End If
        Catch ex As Exception
            EventLogEntry(Me.GetType, "Error compressing (" & AutoOffsiteBackupID.ToString & "): " & ex.Message, EventLogType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the extension with .zip and drops any folder part, so backup.bak becomes
    ''' backup.zip.
    ''' </summary>
    Private Function GetZipFileName(fileName As String) As String
        Dim zipFileName As String = IO.Path.GetFileNameWithoutExtension(fileName)
        zipFileName = zipFileName & ".zip"
        Return zipFileName
    End Function

    Private Sub NotifyOperationsOfFailures()
        Try

        Catch ex As Exception
            EventLogEntry(Me.GetType, "Failed to notify operations of failures: " & ex.Message, EventLogType.Error)
        End Try
    End Sub
End Class

''' <summary>
''' Collection of backup records over a private typed dataset; items are wrappers created on each
''' access, not stored objects.
''' </summary>
Public Class AutoOffsiteBackupList
    Inherits TableCollectionBase(Of AutoOffsiteBackup)

    Protected _ds As dsAutoOffsiteBackups
    Protected _table As dsAutoOffsiteBackups.AutoOffsiteBackupsDataTable

    ''' <summary>
    ''' Makes the auto-increment ID count down from -1 (-1, -2, ...), so records added locally get
    ''' negative IDs.
    ''' </summary>
    Sub New()
        _ds = New dsAutoOffsiteBackups
        _table = _ds.AutoOffsiteBackups
        For Each column As DataColumn In _ds.Tables(0).Columns
            If column.AutoIncrement Then
                column.AutoIncrementSeed = -1
                column.AutoIncrementStep = -1
                Exit For
            End If
        Next
        _Baseds = _ds
        Basetable = _table
    End Sub

    ''' <summary>
    ''' Adds a default row to this list's dataset and returns its wrapper.
    ''' </summary>
    Public Function NewAutoOffsitBackup() As AutoOffsiteBackup
        Return New AutoOffsiteBackup(_ds, Me)
    End Function

    Enum FindEnum
        ByAutoOffsiteBackupID
    End Enum

    ''' <summary>
    ''' Searches rows already loaded in memory with a DataTable filter expression; more than one
    ''' match throws and no match returns Nothing.
    ''' </summary>
    Public Function Find(ByVal Type As FindEnum, ByVal Value As Object) As AutoOffsiteBackup
        Dim r() As dsAutoOffsiteBackups.AutoOffsiteBackupsRow
        Select Case Type
            Case FindEnum.ByAutoOffsiteBackupID
                r = _table.Select("AutoOffsiteBackupID = " & Value.ToString)
        End Select
        If r.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple details found with the same identifier.")
        ElseIf r.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New AutoOffsiteBackup(r(0), Me)
        End If
    End Function

    Enum DBFindEnum
        ByAutoOffsiteBackupID
        ByBackupStatus
    End Enum

    ''' <summary>
    ''' Loads rows from the database into this list's dataset, using an equality test on the ID or
    ''' the status column. ClearRecords empties the list first and is also passed on to the query;
    ''' any other find type throws.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal DBFindType As DBFindEnum, ByVal Value As Object) As Object
        Dim dba As System.Data.IDbDataAdapter
        Dim db As clDatabase.Database
        db = GlobalSettings.Database
        dba = GlobalSettings.Database.TableAdapters.AutoOffsiteBackups.DataAdapter

        If ClearRecords Then
            Me.Clear()
        End If
        _iCurrentRow = 0
        Select Case DBFindType
            Case DBFindEnum.ByAutoOffsiteBackupID
                db.AddSelectParameter("AutoOffsiteBackupID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
            Case DBFindEnum.ByBackupStatus
                db.AddSelectParameter("BackupStatus", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
            Case Else
                Throw New NotImplementedException(DBFindType.ToString)
        End Select
        db.DBSelectQuery(ClearRecords, _ds, dba)
    End Function

    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Me.Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Returns a new wrapper on each call: over the filtered rows when a filter is active,
    ''' otherwise over the table row at that index.
    ''' </summary>
    Public Overloads ReadOnly Property Item(ByVal index As Integer) As AutoOffsiteBackup
        Get
            If Not _bFilterActive Then
                Return New AutoOffsiteBackup(_table(index))
            Else
                With Me.FilteredRows
                    Return New AutoOffsiteBackup(.Item(index))
                End With
            End If
        End Get
    End Property

    Public Overrides Sub Add(ByVal value As AutoOffsiteBackup)
        ' Accepts only the exact AutoOffsiteBackup type, so a derived type is rejected.
        If value.GetType Is New AutoOffsiteBackup().GetType Then
            _table.AddAutoOffsiteBackupsRow(value.DataRow)
        Else
            Throw New ArgumentException("Bad data type")
        End If
    End Sub

    Public Overloads Overrides Sub Remove(ByVal value As Object)
        Remove(CType(value, AutoOffsiteBackup))
    End Sub

    ''' <summary>
    ''' Removes the first row whose ID matches and returns False when none does; it throws while a
    ''' filter is active.
    ''' </summary>
    Public Overloads Overrides Function Remove(ByVal value As AutoOffsiteBackup) As Boolean
        If _bFilterActive Then
            Throw New Exception("Remove attempted with filter active")
        Else
            Dim bRemoved As Boolean
            Dim row As dsAutoOffsiteBackups.AutoOffsiteBackupsRow
            For Each row In _table.Rows
                If row.AutoOffsiteBackupID = value.AutoOffsiteBackupID Then
                    _table.Rows.Remove(row)
                    bRemoved = True
                    Exit For
                End If
            Next
            Return bRemoved
        End If
    End Function

    ''' <summary>
    ''' Works in two modes. Locked takes a snapshot array of rows at creation using the filter, sort
    ''' and row state, so later table changes don't alter the sequence. Unlocked reads the parent
    ''' list live on each Current and follows its filter.
    ''' </summary>
    Public Class AutoOffsiteBackupEnumerator
        Implements IEnumerator(Of AutoOffsiteBackup)

        Private _iCurrentRow As Integer = -1
        Private _ParentList As AutoOffsiteBackupList
        Private _Rows() As DataRow
        Private _IsLocked As Boolean

        Public Sub New(ByVal table As dsAutoOffsiteBackups.AutoOffsiteBackupsDataTable, ByVal ParentList As AutoOffsiteBackupList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean, ByVal view As DataViewRowState)
            If IsLocked Then
                _Rows = table.Select(filter, sort, view)
                _IsLocked = True
            End If
            _ParentList = ParentList
        End Sub

        Public Overloads ReadOnly Property Current() As AutoOffsiteBackup Implements IEnumerator(Of AutoOffsiteBackup).Current
            Get
                If _IsLocked Then
                    Return New AutoOffsiteBackup(_Rows(_iCurrentRow))
                Else
                    If _ParentList.IsFilterActive Then
                        With _ParentList.FilteredRows
                            Return New AutoOffsiteBackup(.Item(_iCurrentRow))
                        End With
                    Else
                        Return New AutoOffsiteBackup(_ParentList._table(_iCurrentRow))
                    End If
                End If
            End Get
        End Property

        Private ReadOnly Property System_Collections_IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Me.Current
            End Get
        End Property

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub

        ''' <summary>
        ''' Unlocked mode checks the parent's Count at every step, so rows added or removed during
        ''' iteration change how far it goes.
        ''' </summary>
        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1
            If _IsLocked Then
                If _iCurrentRow > _Rows.Length - 1 Then
                    Return False
                Else
                    Return True
                End If
            Else
                If _iCurrentRow > _ParentList.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            End If
        End Function

        Private disposedValue As Boolean     ' To detect redundant calls

        ' IDisposable
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                End If
            End If
            Me.disposedValue = True
        End Sub

#Region " IDisposable Support "
        Public Sub Dispose() Implements IDisposable.Dispose
            Dispose(True)
        End Sub
#End Region

    End Class

    ''' <summary>
    ''' Live enumerator; the filter and sort are passed but only the locked mode uses them.
    ''' </summary>
    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of AutoOffsiteBackup)
        Return New AutoOffsiteBackupEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False, DataViewRowState.CurrentRows)
    End Function

    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of AutoOffsiteBackup)
        Return New AutoOffsiteBackupEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, DataViewRowState.CurrentRows)
    End Function

    ''' <summary>
    ''' Locked snapshot limited to the given row state, such as Deleted or Added rows instead of
    ''' current ones.
    ''' </summary>
    Public Function GetLockedEnumeratorView(ByVal View As DataViewRowState) As System.Collections.Generic.IEnumerator(Of AutoOffsiteBackup)
        Return New AutoOffsiteBackupEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, View)
    End Function
End Class
