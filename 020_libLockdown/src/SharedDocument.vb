' Handles two jobs: self-updating installed programs and storing named documents in a database
' table. ServiceUpdate finds the Windows service hosting the current process and builds a
' versioned copy of its install folder next to the running one, overlaid with the package from the
' shared update folder. It then checks the copy with MD5Check and restarts the service pointed at
' the new executable through sc and net commands. TFBackupUpdate copies its package into an
' unversioned sibling folder. SharedDocument wraps one typed SharedDocuments row, and its shared
' helpers find, insert, overwrite or delete documents by name and file type inside database
' transactions.
Imports clDatabase
Imports System.IO
Imports libUtilities
Imports System.Runtime.CompilerServices

''' <summary>
''' Update for a program hosted as a Windows service. The service name comes from WMI, so the
''' restart commands target the service actually running this code.
''' </summary>
Public Class ServiceUpdate
    Inherits Update

    ''' <summary>
    ''' Finds the Win32_Service whose ProcessID equals this process's id and takes its Name. This
    ''' requires the process to be running as a service. The name found here is used later in the sc
    ''' and net commands in DoUpdate.
    ''' </summary>
    Public Sub New(ByVal type As ProcessTypes)
        Dim query As New System.Management.WqlObjectQuery(String.Format("SELECT * FROM Win32_Service WHERE ProcessID = '{0}'", Process.GetCurrentProcess().Id))

        Dim search As New System.Management.ManagementObjectSearcher(query)
        Dim collection As System.Management.ManagementObjectCollection = search.[Get]()
        Dim service As System.Management.ManagementObject = collection(0)

        Name = service.GetPropertyValue("Name").ToString()

        ProcessType = type

    End Sub

    ''' <summary>
    ''' Maps the process type to the folder name used both under the shared update folder and for
    ''' the new install folder. Types not listed return an empty string, and Path.Combine with an
    ''' empty second part yields the first part unchanged.
    ''' </summary>
    Protected Overrides Function GetUpdateSubDirectory() As String
        Dim subDirectory As String = String.Empty

        Select Case ProcessType
            Case ProcessTypes.LockdownService
                subDirectory = "LockdownService"
            Case ProcessTypes.EmailConnector
                subDirectory = "EmailConnector"
            Case ProcessTypes.PhoneConnector
                subDirectory = "PhoneConnector"
            Case ProcessTypes.LockdownUpdateService
                subDirectory = "LockdownUpdateService"
        End Select

        Return subDirectory
    End Function


    Public Overrides Sub DoUpdate()
        Try

            ' FileInfo of the running executable; its Directory is the install being replaced.
            Dim oldFilesDirectory As New FileInfo(Process.GetCurrentProcess.MainModule.FileName)

            Dim newFilesDirectoryInfo As New DirectoryInfo(Path.Combine(GlobalSettings.StationConfig.SharedUpdateFolder, GetUpdateSubDirectory()))

            Dim filesDestination As String = Path.Combine(New DirectoryInfo(oldFilesDirectory.DirectoryName).Parent.FullName, GetUpdateSubDirectory()) & RequestedVersion.ToString()

            ' The running install is copied first, so files absent from the update package still
            ' exist in the new folder.
            Try
                DirectoryCopy(oldFilesDirectory.Directory, filesDestination, True, True)
            Catch ex As Exception
                GlobalSettings.Station.LogUpdateError(ProcessType, "Failed Copying old files.  " & ex.ToString())
                Throw
            End Try

            ' The package is copied second, on top of the old files, so its contents land over the
            ' running install's copy.
            Try
                DirectoryCopy(newFilesDirectoryInfo, filesDestination, True, True)
            Catch ex As Exception
                GlobalSettings.Station.LogUpdateError(ProcessType, "Failed copying new files.  " & ex.ToString())
                Throw
            End Try

            ' Verifies the assembled folder before anything touches the service. Any exception
            ' here stops the update while the service still points at the old executable.
            Try
                MD5Check(filesDestination)
            Catch ex As Exception
                GlobalSettings.Station.LogUpdateError(Me.ProcessType, "Update Failed MD5 checksum.  " & ex.ToString())
                Throw
            End Try

            ' The new executable must be named after the subfolder, for example
            ' LockdownService.exe. If it is missing, the service is left unchanged and the method
            ' returns without error.
            Dim updateProcess As New FileInfo(Path.Combine(filesDestination, GetUpdateSubDirectory() & ".exe"))
            If updateProcess.Exists Then
                Try
                    Dim Psi As New ProcessStartInfo
                    Psi.FileName = "cmd.exe"
                    Psi.CreateNoWindow = True
                    Psi.UseShellExecute = False
                    Dim args As New Text.StringBuilder()
                    ' One cmd line repoints the service's binary path, then stops and starts it.
                    ' cmd's single & runs each command after the previous one regardless of its
                    ' result. The quotes keep names and paths containing spaces intact, and sc
                    ' needs the space after "binpath=".
                    args.Append("/C sc config """ & Name & """ binpath= """ & updateProcess.FullName & """")
                    args.Append(" & net stop """ & Name & """")
                    args.Append(" & net start """ & Name & """")
                    Psi.Arguments = args.ToString()

                    ' Logged before starting the command because stopping the service ends this
                    ' process.
                    modMisc.EventLogEntry(Me.GetType(), Name & " restarting for update.", EventLogType.Warning)

                    ' Not waited on; the command's net stop will terminate the process running
                    ' this code.
                    Process.Start(Psi)

                Catch ex As Exception
                    GlobalSettings.Station.LogUpdateError(Me.ProcessType, "There was a problem restarting the process for an update.  " & ex.ToString())
                    Throw
                End Try
            End If

        Catch ex As Exception
            ' Failures already logged by the inner handlers are logged a second time here before
            ' being rethrown.
            GlobalSettings.Station.LogUpdateError(Me.ProcessType, "There was a problem updating..  " & ex.ToString())
            Throw
        End Try
    End Sub

End Class

''' <summary>
''' Entity wrapper over a single SharedDocuments row. Its properties read and write the row
''' directly, and its shared members look documents up by name and FileTypes.
''' </summary>
Public Class SharedDocument 'kind of an abuse but this was closest class I could find with commonality

    Inherits TableBase

    ''' <summary>
    ''' The same row object is also assigned to _Baserow, so the base class and this class work on
    ''' one row.
    ''' </summary>
    Protected _row As dsSharedDocuments.SharedDocumentsRow

    ''' <summary>
    ''' Creates a private dataset holding just the new row.
    ''' </summary>
    Public Sub New()
        NewPrep()
        Dim ds As New dsSharedDocuments
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Wraps an existing row as is; no defaults from NewData are applied.
    ''' </summary>
    Public Sub New(ByRef row As dsSharedDocuments.SharedDocumentsRow)
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()
    End Sub

    Public Sub New(ByRef ds As dsSharedDocuments)
        NewPrep()
        Me.NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Adds a new row to the given dataset with defaults that satisfy the non-null columns. Data is
    ''' an empty array so the Data getter returns an empty stream. DocumentName is empty, so
    ''' Validate rejects the row until Name is set.
    ''' </summary>
    Public Sub NewData(ByRef ds As dsSharedDocuments)
        _row = ds.SharedDocuments.NewSharedDocumentsRow
        _Baserow = _row
        _row.FileType = SharedDocument.FileTypes.PhotoFolder
        ' 1/1/1900 is also the "not supplied" value of the Update overloads' lastUpdateUtc.
        _row.ExpirationDate = #1/1/1900#
        _row.CreatedBy = GlobalSettings.CurrentUser.UserID
        _row.DocumentName = ""
        _row.LastUpdated = DateUtcNow()
        _row.Data = New Byte() {} 'zero length byte array
        ds.SharedDocuments.AddSharedDocumentsRow(_row)
    End Sub

    Public ReadOnly Property DocumentID() As Integer
        Get
            Return _row.DocumentID
        End Get
    End Property

    Public Property Name() As String
        Get
            Return _row.DocumentName
        End Get
        Set(ByVal value As String)
            _row.DocumentName = modMisc.TruncateStringForDB(_row, "DocumentName", value, False)
        End Set
    End Property

    Public Property FileType() As SharedDocument.FileTypes
        Get
            ' The column holds the enum's numeric value, so the FileTypes members' order matters
            ' for stored rows.
            Return DirectCast(_row.FileType, SharedDocument.FileTypes)
        End Get
        Set(ByVal value As SharedDocument.FileTypes)
            _row.FileType = value
        End Set
    End Property

    Public Property ExpirationDate() As Date
        Get
            Return _row.ExpirationDate
        End Get
        Set(ByVal value As Date)
            _row.ExpirationDate = value
        End Set
    End Property

    Public Property LastUpdated() As DateTime
        Get
            Return _row.LastUpdated
        End Get
        Set(ByVal value As DateTime)
            _row.LastUpdated = value
        End Set
    End Property

    Public Property CreatedBy() As Integer
        Get
            Return _row.CreatedBy
        End Get
        Set(ByVal value As Integer)
            _row.CreatedBy = value
        End Set
    End Property

    Public Property Data() As Stream
        Get
            ' Each read returns a new MemoryStream positioned at 0 over the stored bytes; the
            ' caller disposes it.
            Return New MemoryStream(_row.Data)
        End Get
        Set(ByVal value As Stream)
            ' Reads the stream from its current position to its end; the stream is neither rewound
            ' nor closed here.
            _row.Data = StreamToByteArray(value)
        End Set
    End Property

    ''' <summary>
    ''' Deletes only the first document matching name and type. It returns False when nothing
    ''' matches, or when the delete fails; in that case the transaction is rolled back and the
    ''' exception is not passed on.
    ''' </summary>
    Public Shared Function RemoveDocument(ByVal Name As String, ByVal Type As FileTypes) As Boolean
        Dim shrdDocs = New SharedDocumentList()
        shrdDocs.DBFindByNameAndType(Name, Type)
        If shrdDocs.Count > 0 Then
            Try
                GlobalSettings.Database.JoinTransaction()
                shrdDocs.Item(0).Delete()
                shrdDocs.DBUpdate()
                GlobalSettings.Database.CommitTransaction()
                Return True
            Catch ex As Exception
                GlobalSettings.Database.RollbackTransaction()
            End Try
        End If
        Return False
    End Function
    ''' <summary>
    ''' True when a matching document exists. The check works by loading the first match's data.
    ''' </summary>
    Public Shared Function Exists(ByVal name As String, ByVal type As FileTypes) As Boolean
        Return Not IsNothing(GetDataByNameAndType(name, type))
    End Function

    ''' <summary>
    ''' Same check, but the name is first suffixed for the priority, matching how the priority
    ''' overload of Update stores it.
    ''' </summary>
    Public Shared Function Exists(ByVal name As String, ByVal type As FileTypes, ByVal priority As Registry.Priority) As Boolean
        Return Not IsNothing(GetDataByNameAndTypeAndPriority(name, type, priority))
    End Function

    ''' <summary>
    ''' Uses the 1/1/1900 sentinel, so an existing document is always overwritten. The file is
    ''' closed even if the save throws.
    ''' </summary>
    Public Shared Sub Update(ByVal path As String, ByVal name As String, ByVal Type As FileTypes)
        Dim stream As Stream = File.OpenRead(path)
        Try
            Update(stream, name, Type, #1/1/1900#)
        Finally
            stream.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Example: name "CheckLogoImage" with Station priority and StationID 12 becomes
    ''' "CheckLogoImage12". Priorities not listed return the name unchanged.
    ''' </summary>
    Private Shared Function ModifyNameBasedOffPriority(ByVal name As String, ByVal priority As Registry.Priority) As String
        'the names of the files being saved have to be unique per priority.
        'stations have the stationid appended to the end.
        'facilities have the facilityid appended to the end.
        If priority = Registry.Priority.Station Then
            name &= GlobalSettings.Station.StationID
        ElseIf priority = Registry.Priority.CashDrawer Then
            name &= GlobalSettings.CashDrawer.CashDrawerID
        ElseIf priority = Registry.Priority.User Then
            name &= GlobalSettings.CurrentUser.UserID
        ElseIf priority = Registry.Priority.Facility Then
            name &= GlobalSettings.CurrentFacility.FacilityID
        ElseIf priority = Registry.Priority.Site Then
            name &= GlobalSettings.Site.SiteID
        End If
        Return name
    End Function

    Public Shared Sub Update(ByVal path As String, ByVal name As String, ByVal Type As FileTypes, ByVal priority As Registry.Priority)
        Dim stream As Stream = File.OpenRead(path)
        Try
            ' The name is suffixed before the lookup, so each priority scope keeps its own row.
            name = ModifyNameBasedOffPriority(name, priority)
            Update(stream, name, Type, #1/1/1900#)
        Finally
            stream.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites the first document matching name and type, or inserts one when none exists.
    ''' </summary>
    Public Shared Sub Update(ByVal stream As Stream, name As String, Type As FileTypes, Optional lastUpdateUtc As Date = #1/1/1900#)
        Dim shrdDocs = New SharedDocumentList()
        shrdDocs.DBFindByNameAndType(name, Type)
        ' When no document matches, this falls through to Upload. Upload rethrows on failure,
        ' and a failure in the update branch below is rolled back and rethrown.
        If shrdDocs.Count = 0 Then
            Upload(stream, name, Type)
        Else
            Dim doc As SharedDocument
            Try
                GlobalSettings.Database.JoinTransaction()
                doc = shrdDocs.Item(0)
                ' The sentinel forces an overwrite; otherwise the stored data is replaced only by
                ' a newer source. Example: if the stored LastUpdated is 10:00 and lastUpdateUtc is
                ' 09:00, nothing changes, but the transaction still commits.
                If lastUpdateUtc = #1/1/1900# OrElse lastUpdateUtc > doc.LastUpdated Then
                    doc.Data = stream
                    doc.CreatedBy = GlobalSettings.CurrentUser.UserID
                    ' Stores the save time, not lastUpdateUtc, so later comparisons run against
                    ' when this row was written.
                    doc.LastUpdated = DateUtcNow()
                    doc.DBUpdate()
                End If
                GlobalSettings.Database.CommitTransaction()
            Catch ex As Exception
                GlobalSettings.Database.RollbackTransaction()
                Throw
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Opens the file, inserts it as a new document and always closes the stream.
    ''' </summary>
    Public Shared Sub Upload(ByVal path As String, ByVal name As String, ByVal Type As FileTypes)
        Dim stream As Stream = File.OpenRead(path)
        Try
            Upload(stream, name, Type)
        Finally
            stream.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Always inserts a new row, even when a document with the same name and type exists; Update is
    ''' the path that replaces one. CreatedBy comes from the NewData default, the current user, and
    ''' a failure rolls back and rethrows.
    ''' </summary>
    Public Shared Sub Upload(ByVal stream As Stream, ByVal name As String, Type As FileTypes)
        Dim Doc As SharedDocument
        Try
            GlobalSettings.Database.JoinTransaction()
            Doc = New SharedDocument
            Doc.Data = stream
            Doc.FileType = Type
            Doc.Name = name
            Doc.LastUpdated = DateUtcNow()
            Doc.DBNew()
            GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Returns the first match's data as a new stream, or Nothing when no document matches.
    ''' </summary>
    Public Shared Function GetDataByNameAndType(name As String, type As FileTypes) As Stream
        Dim shrdDocs = New SharedDocumentList()
        shrdDocs.DBFindByNameAndType(name, type)
        If shrdDocs.Count = 0 Then
            Return Nothing
        Else
            Return shrdDocs.Item(0).Data
        End If
    End Function

    ''' <summary>
    ''' Looks up the priority-suffixed name, so it finds documents saved through the priority
    ''' overload of Update.
    ''' </summary>
    Public Shared Function GetDataByNameAndTypeAndPriority(name As String, type As FileTypes, priority As Registry.Priority) As Stream
        Dim shrdDocs = New SharedDocumentList()
        shrdDocs.DBFindByNameAndType(ModifyNameBasedOffPriority(name, priority), type)
        If shrdDocs.Count = 0 Then
            Return Nothing
        Else
            Return shrdDocs.Item(0).Data
        End If
    End Function
    ''' <summary>
    ''' Buffers the remaining bytes of inputStream into an array for the Data column.
    ''' </summary>
    Public Function StreamToByteArray(inputStream As Stream) As Byte()
        Using target As New MemoryStream()
            inputStream.CopyTo(target)
            Return target.ToArray()
        End Using
    End Function

    ''' <summary>
    ''' A CreatedBy of 0 or an empty DocumentName is rejected with a TFValidationException.
    ''' </summary>
    Protected Overrides Sub Validate()
        If _row.CreatedBy = 0 Then
            Throw New TFValidationException("CreatedBy must be specified.")
        End If
        If _row.DocumentName.Length = 0 Then
            Throw New TFValidationException("Name must be specified.")
        End If
    End Sub

    ''' <summary>
    ''' Saves the given rows through the SharedDocuments table adapter's DataAdapter.
    ''' </summary>
    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        DBSaveHandler(GlobalSettings.Database.TableAdapters.SharedDocuments.DataAdapter, rows)
    End Sub

    ''' <summary>
    ''' Stored numerically in the FileType column; PhotoFolder, the first member, is the default set
    ''' by NewData.
    ''' </summary>
    Enum FileTypes
        PhotoFolder
        DebtLetter
        GenericTemplate
        Signature
        TransactionPicture
        PDFExport
        PendingExport
    End Enum

    ''' <summary>
    ''' Document name keys for debt letter parts. Each value equals its property name, and the
    ''' properties are shared and settable, so changing one affects every later use in the process.
    ''' </summary>
    Class DebtLetterFileNames
        Public Shared Property DebtLetterHeader As String = "DebtLetterHeader"
        Public Shared Property DebtLetterFooter As String = "DebtLetterFooter"
        Public Shared Property TRIPDebtLetter As String = "TRIPDebtLetter"

        Public Shared Property DebtLetter2Header As String = "DebtLetter2Header"
        Public Shared Property DebtLetter2Footer As String = "DebtLetter2Footer"
        Public Shared Property DebtLetter3Header As String = "DebtLetter3Header"
        Public Shared Property DebtLetter3Footer As String = "DebtLetter3Footer"

        Public Shared Property DebtLetterMissedPaymentHeader As String = "DebtLetterMissedPaymentHeader"
        Public Shared Property DebtLetterMissedPaymentFooter As String = "DebtLetterMissedPaymentFooter"

        Public Shared Property DebtLetterAdditionalDebtHeader As String = "DebtLetterAdditionalDebtHeader"
        Public Shared Property DebtLetterAdditionalDebtFooter As String = "DebtLetterAdditionalDebtFooter"

        Public Shared Property DebtLetterEMHeader As String = "DebtLetterEMHeader"
        Public Shared Property DebtLetterEMFooter As String = "DebtLetterEMFooter"

        Public Shared Property DebtLetterSupervisionHeader As String = "DebtLetterSupervisionHeader"
        Public Shared Property DebtLetterSupervisionFooter As String = "DebtLetterSupervisionFooter"

    End Class
    ''' <summary>
    ''' Document name keys for templates and images, in the same form as DebtLetterFileNames.
    ''' </summary>
    Class GenericTemplateFileNames
        Public Shared Property PaymentPlanHeader As String = "PaymentPlanHeader"
        Public Shared Property UnclaimedFundsLetter As String = "UnclaimedFundsLetter"

        Public Shared Property BondTemplate As String = "BondTemplate"
        Public Shared Property CustomHeaderImage As String = "CustomHeaderImage"
        Public Shared Property MainStatusImage As String = "MainStatusImage"
        Public Shared Property CheckSignatureImage As String = "CheckSignatureImage"
        Public Shared Property CheckLogoImage As String = "CheckLogoImage"
        Public Shared Property InvoiceLogoImage As String = "InvoiceLogoImage"
    End Class

End Class

''' <summary>
''' Update for the TFBackup program, which sits in a sibling folder of the running executable rather
''' than being hosted as this process.
''' </summary>
Public Class TFBackupUpdate
    Inherits Update
    ''' <summary>
    ''' Fixed identity; GetUpdateSubDirectory returns Name, so "TFBackup" is both the folder name
    ''' and the executable name.
    ''' </summary>
    Public Sub New()
        Name = "TFBackup"
        ProcessType = ProcessTypes.TFBackup
    End Sub

    Protected Overrides Function GetUpdateSubDirectory() As String
        Return Name
    End Function

    ''' <summary>
    ''' Reads the file version of the sibling TFBackup executable. For example, running from
    ''' C:\App\LockdownService gives C:\App\TFBackup\TFBackup.exe; if that file is missing, the
    ''' result is an empty Version.
    ''' </summary>
    Public Overrides Function GetCurrentVersion() As Version

        Dim currentDirectoryInfo As New FileInfo(Process.GetCurrentProcess.MainModule.FileName)
        Dim filesDirectoryInfo As New FileInfo(Path.Combine(Path.Combine(New DirectoryInfo(currentDirectoryInfo.DirectoryName).Parent.FullName, GetUpdateSubDirectory()), GetUpdateSubDirectory() & ".exe"))

        If filesDirectoryInfo.Exists Then
            Return New Version(FileVersionInfo.GetVersionInfo(filesDirectoryInfo.FullName).FileVersion)
        Else
            Return New Version
        End If

    End Function

    Public Overrides Sub DoUpdate()
        Try
            ' The base update runs first; if it throws, no files are copied.
            MyBase.DoUpdate()
            Dim currentDirectoryInfo As New FileInfo(Process.GetCurrentProcess.MainModule.FileName)
            Dim newFilesDirectoryInfo As New DirectoryInfo(Path.Combine(GlobalSettings.StationConfig.SharedUpdateFolder, GetUpdateSubDirectory()))
            Dim filesDestination As String = Path.Combine(New DirectoryInfo(currentDirectoryInfo.DirectoryName).Parent.FullName, GetUpdateSubDirectory()) & RequestedVersion.ToString()
            ' Files go into the unversioned sibling folder, the same place GetCurrentVersion reads
            ' from, so no service needs repointing.
            filesDestination = Path.Combine(New DirectoryInfo(currentDirectoryInfo.DirectoryName).Parent.FullName, GetUpdateSubDirectory())
            Try
                DirectoryCopy(newFilesDirectoryInfo, filesDestination, True, True)
            Catch ex As Exception
                GlobalSettings.Station.LogUpdateError(Me.ProcessType, "Failed copying TFBackup Files.  " & ex.ToString())
                Throw
            End Try
            Try
                ' Checks the copied folder; a failure is logged here and again by the outer
                ' handler.
                MD5Check(filesDestination)
            Catch ex As Exception
                GlobalSettings.Station.LogUpdateError(Me.ProcessType, "Update Failed MD5 checksum.  " & ex.ToString())
                Throw
            End Try
        Catch ex As Exception
            ' Logs every failure in this method, including ones already logged above, then
            ' rethrows.
            GlobalSettings.Station.LogUpdateError(Me.ProcessType, "There was a problem updating..  " & ex.ToString())
            Throw
        End Try
    End Sub
End Class
