' Runs the service's ten-minute batch of site jobs in one long method: closing stale sessions,
' writing export files for outside interfaces, importing files dropped into watched folders,
' uploading and downloading through web services, and syncing accounts with phone and debit
' interfaces. Almost every job is gated by a flag in Globals.GlobalSettings.UserOptions. Many jobs
' are also gated by a Last* timestamp in the same options object, and that timestamp is usually
' written back only after the job returns, so the options carry the schedule from one pass to the
' next. Most jobs sit in their own Try, so a failure is logged and the next job still runs. Folder
' imports share one pattern: list the files, import each one, then move it to an Archive or
' Failures subfolder so it is not read again.
Imports System.Data.SqlClient
Imports System.IO
Imports Xceed.Ftp
Imports libLockdown
Imports System.Threading
Imports clDatabase
Imports NetworkCommsDotNet
Imports System.Xml
Imports System.Globalization
Imports System.IO.Compression

Partial Public Class LockdownService
    Inherits ServiceProcess.ServiceBase

    ''' <summary>
    ''' Jobs run one after another, top to bottom, within a single call. Order matters in a few
    ''' places. The duration log near the middle times only the jobs above it. The Bratevio resident
    ''' export runs before the twice-daily account sync at the end. Some blocks have no Try of their
    ''' own: positive-pay encryption, the MoneyGram V2 folder setup, the Cysaria web-service sync,
    ''' Rapid ACH and several helper calls. An exception that reaches this method from those blocks
    ''' ends it and skips every later job for that pass.
    ''' </summary>
    Private Sub TenMinuteTasks()
        Dim ThisUserAuth As UserAuth
        Dim ThisPreBooking As PreBooking
        Dim UserAuths As UserAuthList

        ' Start time of the pass. The log entry part way down subtracts it to report how long the
        ' jobs above that point took.
        _TenMinTimer = DateTime.Now
        Debug.WriteLine("Processing ten minute for user: " & _User & "Start Tick: TenSec Iterations " & _TenSecTimerIterations & " Minute: " & Me.MinuteCounter)

        'Check for users logged into lockdown that are not active anymore and close them out in the DB

        Try
            ' Sessions returned by the NeedingCleanup query, with a cutoff five minutes back, are
            ' closed by copying the last heartbeat into AccessEnd. The recorded end is therefore
            ' the last moment the user was seen, not the time this cleanup ran. Each record is
            ' saved on its own, so a failure part way through leaves the earlier ones closed and
            ' the rest open until the next pass.
            UserAuths = New UserAuthList
            UserAuths.DBFind(True, UserAuthList.DBFindEnum.NeedingCleanup, modMisc.DateNow().AddMinutes(-5))

            For Each ThisUserAuth In UserAuths
                ThisUserAuth.AccessEnd = ThisUserAuth.AccessHeartbeat
                ThisUserAuth.DBUpdate()
            Next
        Catch ex As Exception
            EventLogEntry("Error during user auth cleanup", EventLogType.Error, ex)
        End Try

        ' No timestamp guards this export, so while it is enabled it runs on every ten-minute
        ' pass.
        If Globals.GlobalSettings.UserOptions.CanteenResidentExportEnabled() Then
            'Do Canteen Resident Export
            Try
                Call CanteenResidentExport.Export()
            Catch ex As Exception
                EventLogEntry("Canteen Resident export error: " & ex.ToString(), EventLogType.Error)
            End Try
        End If

        ' Full Calbemex resident list at most once per 24 hours. The timestamp is set only
        ' after Export returns, so a failure is retried on the next pass.
        If Globals.GlobalSettings.UserOptions.LastCalbemexExport() < DateTime.Now.AddHours(-24) AndAlso Globals.GlobalSettings.UserOptions.CalbemexInterfaceEnabled Then
            'Do Calbemex Export
            Try
                ' Loads all active residents and writes one complete export file named by an
                ' MMddyyHHmmss stamp, so each daily run gets a new file name.
                Dim CalbemexResidentExport As New clCalbemexExport
                Dim AllResidents As New FinancialEntityList

                AllResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)

                CalbemexResidentExport.Export(AllResidents, Nothing, clCalbemexExport.ExportType.Complete, DateTime.Now.ToString("MMddyyHHmmss") & ".csv")
                Globals.GlobalSettings.UserOptions.LastCalbemexExport() = DateTime.Now
            Catch ex As Exception
                EventLogEntry("Calbemex export error: " & ex.ToString(), EventLogType.Error)
            End Try
        End If

        ' Runs at most every 10 minutes, and only when the Calrevel media sales option is on.
        If Globals.GlobalSettings.UserOptions.LastCalrevelResidentExport() < DateTime.Now.AddMinutes(-10) AndAlso Globals.GlobalSettings.UserOptions.CalrevelMediaSalesPurchaseExportEnabled() Then
            'Do Calrevel Resident Export
            Try
                Dim ResidentExport As New CalrevelMediaSalesResExport
                ResidentExport.Export()
                ' As with the other gated exports, the stamp is written only after Export returns,
                ' so an export that throws is tried again on the very next pass.
                Globals.GlobalSettings.UserOptions.LastCalrevelResidentExport() = DateTime.Now
            Catch ex As Exception
                EventLogEntry("Calrevel Resident export error: " & ex.ToString(), EventLogType.Error)
            End Try
        End If

        'Telmate CSV Balance Export
        If Globals.GlobalSettings.UserOptions.LastTelmateBalanceExport() < DateTime.Now.AddHours(-1) AndAlso Globals.GlobalSettings.UserOptions.TelmateCSVBalanceExportEnabled Then
            ' Hourly gate. With a last export at 09:05, a pass at 10:00 skips it because 10:00
            ' minus one hour is 09:00, which is not earlier than 09:05. A pass at 10:10 runs it.
            ' The stamp moves only after Export returns.
            Try
                Dim ResidentExport As New TelmateResidentBalanceCSVExport
                ResidentExport.Export
                Globals.GlobalSettings.UserOptions.LastTelmateBalanceExport() = DateTime.Now
            Catch ex As Exception
                EventLogEntry("Telmate Balance Export Error: " & ex.ToString, EventLogType.Error)
            End Try
        End If

        'Telmate CSV Products Export
        If Globals.GlobalSettings.UserOptions.TelmateCSVProductsExportEnabled AndAlso Globals.GlobalSettings.UserOptions.LastTelmateProductExport() < DateTime.Now.AddHours(-24) Then
            ' Same pattern on a 24-hour gate. Here the enable flag is tested first, so the
            ' timestamp is read only when the product export is on.
            Try
                Dim ResidentExport As New TelmateProductCSVExport
                ResidentExport.Export
                Globals.GlobalSettings.UserOptions.LastTelmateProductExport() = DateTime.Now
            Catch ex As Exception
                EventLogEntry("Telmate Product Export Error: " & ex.ToString, EventLogType.Error)
            End Try
        End If


        ' No timestamp gate, so this runs on every pass while the interface is enabled.
        If Globals.GlobalSettings.UserOptions.EnableACECashlessInterface Then
            ' The export folder is created before the export runs. The inner and outer catches log
            ' the same text, so the log entry alone does not show whether creating the folder or
            ' running the export failed.
            Try
                ' create the export folder if necessary
                Dim dirInboundDirectory As New DirectoryInfo(Globals.GlobalSettings.UserOptions.ACEExportPath)

                If Not dirInboundDirectory.Exists Then
                    dirInboundDirectory.Create()
                End If

                Try
                    Dim IO As ACECashlessIO = New ACECashlessIO
                    IO.Export()
                Catch ex As Exception
                    EventLogEntry("ACE Interface Error." & vbCrLf & ex.Message, EventLogType.Error)
                End Try
            Catch ex As Exception

                EventLogEntry("ACE Interface Error." & vbCrLf & ex.Message, EventLogType.Error)
            End Try
        End If

        ' Roster export on a ten-minute gate. It writes into a "complete" subfolder of the roster
        ' folder. The file name is "complete" plus an MMddyyyyHHmmss stamp, so names differ
        ' between passes down to the second.
        If Globals.GlobalSettings.UserOptions.CalbemexRosterExportEnabled AndAlso Globals.GlobalSettings.UserOptions.CalbemexRosterLastExport < DateTime.Now.AddMinutes(-10) Then
            'Do Calbemex Roster Export
            Try
                Dim CalbemexRosterExport As New CalbemexDebitSCPInterface
                Dim AllResidents As New FinancialEntityList

                If Not IO.Directory.Exists(Path.Combine(Globals.GlobalSettings.UserOptions.CalbemexRosterExportFolder, "complete")) Then
                    IO.Directory.CreateDirectory(Path.Combine(Globals.GlobalSettings.UserOptions.CalbemexRosterExportFolder, "complete"))
                End If

                Dim Directory As String = Path.Combine(Globals.GlobalSettings.UserOptions.CalbemexRosterExportFolder, "complete")

                If Not System.IO.Directory.Exists(Directory) Then
                    System.IO.Directory.CreateDirectory(Directory)
                End If

                AllResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
                ' The first-call-free flag comes from the roster-specific option. The Roster
                ' export type is passed explicitly. Together these separate this run from the
                ' debit export below, which uses the same class.
                CalbemexRosterExport.FirstCallFreeFieldPresent = Globals.GlobalSettings.UserOptions.CalbemexRosterExportFirstCallFree
                CalbemexRosterExport._NameOfFile = Path.Combine(Directory, "complete" & DateTime.Now.ToString("MMddyyyyHHmmss") & ".txt")
                CalbemexRosterExport.Export(Nothing, AllResidents, CalbemexDebitSCPInterface.ExportTypes.Roster)

                Globals.GlobalSettings.UserOptions.CalbemexRosterLastExport = DateTime.Now
            Catch ex As Exception
                EventLogEntry("Calbemex roster export error: " & ex.ToString(), EventLogType.Error)
            End Try
        End If

        'calbemex cost per call SCP ======
        If Globals.GlobalSettings.UserOptions.LastCalbemexDebitExport < DateTime.Now.AddMinutes(-10) AndAlso Globals.GlobalSettings.UserOptions.CalbemexDebitInterfaceEnabled Then
            'Do Calbemex Debit File Export
            Try
                ' Uses the same CalbemexDebitSCPInterface class as the roster export, but writes
                ' under ICSEnforcerExportPath, takes its first-call-free flag from the SCP option
                ' and calls Export with two arguments only. The debit timestamp is written only
                ' after Export returns.
                Dim CalbemexResidentExport As New CalbemexDebitSCPInterface
                Dim AllResidents As New FinancialEntityList

                If Not System.IO.Directory.Exists(Path.Combine(Globals.GlobalSettings.UserOptions.ICSEnforcerExportPath, "complete")) Then
                    System.IO.Directory.CreateDirectory(Path.Combine(Globals.GlobalSettings.UserOptions.ICSEnforcerExportPath, "complete"))
                End If

                Dim Directory As String = Path.Combine(Globals.GlobalSettings.UserOptions.ICSEnforcerExportPath, "complete")

                If Not System.IO.Directory.Exists(Directory) Then
                    System.IO.Directory.CreateDirectory(Directory)
                End If

                AllResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
                CalbemexResidentExport.FirstCallFreeFieldPresent = Globals.GlobalSettings.UserOptions.CalbemexSCPFirstCallFree
                CalbemexResidentExport._NameOfFile = Path.Combine(Directory, "complete" & DateTime.Now.ToString("MMddyyyyHHmmss") & ".txt")
                CalbemexResidentExport.Export(Nothing, AllResidents)
                Globals.GlobalSettings.UserOptions.LastCalbemexDebitExport() = DateTime.Now
            Catch ex As Exception
                EventLogEntry("Calbemex Debit export error: " & ex.ToString(), EventLogType.Error)
            End Try
        End If

        'Lattice Resident Export ==================================================
        ' ============================================================================
        If Globals.GlobalSettings.UserOptions.LastLatticeResidentExport < DateTime.Now.AddMinutes(-10) Then
            ' The ten-minute gate is tested outside and the stamp is set inside. While the feature
            ' is off, or the realtime debit service is selected, the stamp never moves and the
            ' outer test stays true. The yyyyMMdd_HHmm file name has minute resolution, which is
            ' enough because runs are at least ten minutes apart.
            If Globals.GlobalSettings.UserOptions.PhoneLatticeDebitTimeEnabled AndAlso Globals.GlobalSettings.UserOptions.LatticeUseRealtimeDebitService = False Then
                Try
                    Dim Export As New clLatticeResidentExport
                    Export.FileName = Path.Combine(Globals.GlobalSettings.UserOptions.ICSEnforcerExportPath, "Residents_" & DateTime.Now.ToString("yyyyMMdd_HHmm") & ".csv")
                    Export.Type = clLatticeResidentExport.ResidentListTypes.ActiveOnly
                    Export.Export()
                    Globals.GlobalSettings.UserOptions.LastLatticeResidentExport = DateTime.Now
                Catch ex As Exception
                    EventLogEntry("Lattice Resident Export failure: " & ex.Message, EventLogType.Error)
                End Try
            End If
        End If


        'Telmate Lobby Kiosk ==================================================
        ' ============================================================================
        If Globals.GlobalSettings.UserOptions.TelmateKioskInterfaceEnabled Then
            Try
                ' TelmateKioskInterfaceFreq is a count of minutes; a value of zero or less
                ' disables the import even when the interface is on. Example: with 30 and a last
                ' import at 08:00, a pass at 08:30 fails the strict test because 08:30 minus 30
                ' minutes is not earlier than 08:00. A later pass runs it.
                If Globals.GlobalSettings.UserOptions.TelmateKioskInterfaceFreq > 0 Then
                    If Globals.GlobalSettings.UserOptions.LastTelmateKioskImport < DateTime.Now.AddMinutes(-Globals.GlobalSettings.UserOptions.TelmateKioskInterfaceFreq) Then
                        Dim Import As New TelmateLobbyKioskIntegration
                        Import.Import()
                        Globals.GlobalSettings.UserOptions.LastTelmateKioskImport = DateTime.Now
                    End If
                End If
            Catch ex As Exception
                EventLogEntry("Telmate Lobby Kiosk failure: " & ex.Message, EventLogType.Error)
            End Try
        End If

        'TelMate Resident export =====================================================
        If Globals.GlobalSettings.UserOptions.TelmateResidentExportEnabled() Then
            Try
                'We will export to the site folder with the exact naming convention that we need on top of it.
                'Also we are going to keep as timestamp on the files and let the external group manage it as they push it out via FTP but I suggested the following format:
                'PrespectiveFileNameLine=nameofthefile_{yyyyMMddHHmmssfff}.csv
                '
                'We will export every 10 minutes the active residents
                'we will not export the old ones.
                'we will export to the site folder with the exact naming convention that we need on top of it.
                'also we are going to keep as timestamp on the files. and let the external group manage it as they push it out via FTP.   I suggested the following format
                '-- PrespectiveFileNameLine=nameofthefile_{yyyyMMddHHmmssfff}.csv

                If Globals.GlobalSettings.UserOptions.LastTelmateResidentExport < DateTime.Now.AddMinutes(-10) AndAlso Globals.GlobalSettings.UserOptions.TelmateResidentExportFolderLocation() <> String.Empty Then
                    ' Runs only when a target folder is configured and ten minutes have passed.
                    ' The file is semicolon-delimited and named ActiveResidents plus an
                    ' MMddyyyyHHmmss stamp, so each run writes a new file rather than reusing one
                    ' name.
                    Dim Export As New TelmateResidentExport

                    Export.FileName = Path.Combine(Globals.GlobalSettings.UserOptions.TelmateResidentExportFolderLocation(), "ActiveResidents" & DateTime.Now.ToString("MMddyyyyHHmmss") & ".csv")
                    Export.Delimiter = ";"
                    Export.Export()
                    Globals.GlobalSettings.UserOptions.LastTelmateResidentExport = DateTime.Now
                End If
            Catch ex As Exception
                EventLogEntry("Telmate Resident Export failure: " & ex.Message, EventLogType.Error)
            End Try
        End If
        ' Runs only for the AssuredPmtSysInc positive-pay format. This block has no Try, so a
        ' failure creating the folders, encrypting or moving the file ends TenMinuteTasks for this
        ' pass.
        If Globals.GlobalSettings.UserOptions.PGPEncryptPositivePay AndAlso (Globals.GlobalSettings.UserOptions.PositivePayFormat = TFFileIOBase.PositivePayFormats.AssuredPmtSysInc) Then
            'we need to encrypt the positive pay.  At this point we need to have a PGP key that is pre-registered at the bank.  This key is uploaded using file zilla.  This cannot be
            'automated because we need the FTP username and password there is a seperate ftp username and password and you need to add the ftp user for your key and that cannot be automated.

            'Basically the key does not expire, when you export a positive pay file, encrypt it, place it in a directory called PositivePay in the site folder.

            Dim SiteFolder As String = Globals.GlobalSettings.StationConfig.SiteFolder

            If Not System.IO.Directory.Exists(Path.Combine(SiteFolder, "PositivePay")) Then
                System.IO.Directory.CreateDirectory(Path.Combine(SiteFolder, "PositivePay"))
            End If

            If Not System.IO.Directory.Exists(Path.Combine(SiteFolder, "Archive")) Then
                System.IO.Directory.CreateDirectory(Path.Combine(SiteFolder, "Archive"))
            End If

            ' Source files are searched for in the site folder itself, not in the PositivePay
            ' subfolder that receives the encrypted output.
            Dim dirPositivePay As New DirectoryInfo(Globals.GlobalSettings.StationConfig.SiteFolder)
            Dim FilePositivePay As FileInfo
            Dim EncryptedFileName As String

            If dirPositivePay.Exists Then
                ' The Exit For below means only the first matching file is encrypted and archived
                ' per pass; any others wait for later passes, ten minutes apart. The plain file is
                ' moved to Archive only after Encrypt returns, so it is not found again.
                ' FileInfo.MoveTo throws if Archive already holds a file of that name.
                For Each FilePositivePay In dirPositivePay.GetFiles("PositivePay*.txt")
                    EncryptedFileName = Path.Combine(SiteFolder, "PositivePay\PGP ARN INBNDD NVFRARN")
                    Dim PGP As PGP = New PGP
                    ' The key text from the options is trimmed of surrounding whitespace before it
                    ' is used.
                    PGP.Encrypt(Globals.GlobalSettings.UserOptions.PGPEncryptionKey.Trim(), FilePositivePay.FullName, Path.Combine(SiteFolder, "PGP ARN INBNDD NVFRARN"), EncryptedFileName)
                    FilePositivePay.MoveTo(Path.Combine(Path.Combine(SiteFolder, "Archive"), FilePositivePay.Name))
                    Exit For
                Next
            End If
        End If

        ' No timestamp gate, so this deposit export runs every pass while it is enabled.
        If Globals.GlobalSettings.UserOptions.CalrevelDepositsEnabled Then
            'Do Calrevel Deposit Export
            Try
                Dim CalrevelExport As New clDepositInterface

                CalrevelExport.Export(Nothing, "F"c)
            Catch ex As Exception
                EventLogEntry("Calrevel deposit export error: " & ex.ToString(), EventLogType.Error)
            End Try
        End If

        'Export resident XML.  14 day 16 day, depositinfo, contacttransactions, call log
        RunResidentXMLExport()

        ' The output is named after the site code only, so every pass writes to the same path in
        ' WesternUnionResidentExportPath.
        If Globals.GlobalSettings.UserOptions.WesternUnionResidentExportEnabled Then
            Try
                Dim ResidentExport As New MoneyGramResidentExport

                ResidentExport.FileName = Path.Combine(Globals.GlobalSettings.UserOptions.WesternUnionResidentExportPath, Globals.GlobalSettings.Site.Code & ".csv")
                ResidentExport.Export()
            Catch ex As Exception
                EventLogEntry("Resident Export for MoneyGram failure: " & ex.Message, EventLogType.Error)
            End Try
        End If

        ' Both formats read from a Deposits subfolder of WesternUnionResidentIOPath, created if
        ' missing. Standard takes *.txt and WADS takes *.csv. GetFiles with a pattern lists only
        ' the top folder, so files already moved into Archive or Failures beneath it are not
        ' listed again.
        If Globals.GlobalSettings.UserOptions.WesternUnionResidentIOEnabled Then
            Try
                Select Case Globals.GlobalSettings.UserOptions.WesternUnionResidentIOFileFormat
                    Case UserOptions.WesternUnionFileFormatEnum.Standard
                        Dim WesternUniondirDeposits As New DirectoryInfo(System.IO.Path.Combine(Globals.GlobalSettings.UserOptions.WesternUnionResidentIOPath, "Deposits"))

                        If Not System.IO.Directory.Exists(WesternUniondirDeposits.FullName) Then
                            System.IO.Directory.CreateDirectory(WesternUniondirDeposits.FullName)
                        End If

                        ' The file list is taken once before the loop, so files that arrive while
                        ' the loop runs wait for the next pass.
                        Dim files As FileInfo() = WesternUniondirDeposits.GetFiles("*.txt")
                        Dim DepositsFile As FileInfo
                        Dim ThisImport As WesternUnionDepositImport

                        ' Each file gets a fresh importer and is imported with the Lock parameter.
                        ' On success the file goes to Archive with an MMddyyyyHHmmss stamp
                        ' appended after the extension, so a.txt becomes a.txt followed by
                        ' fourteen digits. On failure it goes to Failures under its own name.
                        ' MoveTo throws if that name is already there, and that throw reaches the
                        ' outer catch and ends the loop.
                        For Each DepositsFile In files
                            Try
                                ThisImport = New WesternUnionDepositImport
                                ThisImport.FileName = DepositsFile.FullName
                                ThisImport.Import(TFFileIOBase.FileLockParameters.Lock)

                                If DepositsFile.Exists Then
                                    If Not IO.Directory.Exists(Path.Combine(WesternUniondirDeposits.FullName, "Archive")) Then
                                        IO.Directory.CreateDirectory(Path.Combine(WesternUniondirDeposits.FullName, "Archive"))
                                    End If

                                    DepositsFile.MoveTo(Path.Combine(WesternUniondirDeposits.FullName, "Archive/" & DepositsFile.Name & Date.Now.ToString("MMddyyyyHHmmss")))
                                End If
                            Catch ex As Exception
                                If DepositsFile.Exists Then
                                    If Not IO.Directory.Exists(Path.Combine(WesternUniondirDeposits.FullName, "Failures")) Then
                                        IO.Directory.CreateDirectory(Path.Combine(WesternUniondirDeposits.FullName, "Failures"))
                                    End If

                                    DepositsFile.MoveTo(Path.Combine(WesternUniondirDeposits.FullName, "Failures/" & DepositsFile.Name))
                                End If

                                EventLogEntry("Western Union Deposit Import Error in file " & DepositsFile.FullName & vbCrLf & ex.Message, EventLogType.Error)
                            End Try
                        Next
                    ' Same archive and failure handling as the Standard case, using
                    ' WesternUnionWADSDepositImport on *.csv files.
                    Case UserOptions.WesternUnionFileFormatEnum.WesternUnionWADS
                        Dim WesternUniondirDeposits As New DirectoryInfo(System.IO.Path.Combine(Globals.GlobalSettings.UserOptions.WesternUnionResidentIOPath, "Deposits"))

                        If Not System.IO.Directory.Exists(WesternUniondirDeposits.FullName) Then
                            System.IO.Directory.CreateDirectory(WesternUniondirDeposits.FullName)
                        End If

                        Dim files As FileInfo() = WesternUniondirDeposits.GetFiles("*.csv")
                        Dim DepositsFile As FileInfo
                        Dim ThisImport As WesternUnionWADSDepositImport

                        For Each DepositsFile In files
                            Try
                                ThisImport = New WesternUnionWADSDepositImport
                                ThisImport.FileName = DepositsFile.FullName
                                ThisImport.Import(TFFileIOBase.FileLockParameters.Lock)

                                If DepositsFile.Exists Then
                                    If Not IO.Directory.Exists(Path.Combine(WesternUniondirDeposits.FullName, "Archive")) Then
                                        IO.Directory.CreateDirectory(Path.Combine(WesternUniondirDeposits.FullName, "Archive"))
                                    End If

                                    DepositsFile.MoveTo(Path.Combine(WesternUniondirDeposits.FullName, "Archive/" & DepositsFile.Name & Date.Now.ToString("MMddyyyyHHmmss")))
                                End If
                            Catch ex As Exception
                                If DepositsFile.Exists Then
                                    If Not IO.Directory.Exists(Path.Combine(WesternUniondirDeposits.FullName, "Failures")) Then
                                        IO.Directory.CreateDirectory(Path.Combine(WesternUniondirDeposits.FullName, "Failures"))
                                    End If

                                    DepositsFile.MoveTo(Path.Combine(WesternUniondirDeposits.FullName, "Failures/" & DepositsFile.Name))
                                End If

                                EventLogEntry("Western Union Deposit WADS Import Error in file " & DepositsFile.FullName & vbCrLf & ex.Message, EventLogType.Error)
                            End Try
                        Next
                End Select
            Catch ex As Exception
                EventLogEntry("Western Union Deposit Import Error: " & ex.ToString(), EventLogType.Error)
            End Try
        End If


        ' This block has no outer Try. If creating the Deposits folder, unzipping or listing the
        ' files throws, the exception leaves TenMinuteTasks. UnzipFiles is called on the folder
        ' before *.csv is listed, so anything it leaves there as .csv is imported in this same
        ' pass.
        If Globals.GlobalSettings.UserOptions.MoneyGramDepositV2Enabled Then
            Dim Depositsdir As New DirectoryInfo(System.IO.Path.Combine(Globals.GlobalSettings.UserOptions.MoneyGramDepositV2Path, "Deposits"))
            Dim Import As MoneyGramV2DepositImport
            Dim files As FileInfo()
            Dim Deposits As FileInfo
            Dim ThisImport As MoneyGramV2DepositImport

            ' This first instance is used only for UnzipFiles; each listed file below gets its own
            ' importer.
            Import = New MoneyGramV2DepositImport()

            If Not Directory.Exists(Depositsdir.FullName) Then
                Directory.CreateDirectory(Depositsdir.FullName)
            End If

            Import.UnzipFiles(Depositsdir)
            files = Depositsdir.GetFiles("*.csv")

            For Each Deposits In files
                Try
                    ThisImport = New MoneyGramV2DepositImport()
                    ThisImport.FileName = Deposits.FullName
                    ThisImport.Import(libLockdown.TFFileIOBase.FileLockParameters.Lock)

                    If Deposits.Exists Then
                        If Not Directory.Exists(Path.Combine(Depositsdir.FullName, "Archive")) Then
                            Directory.CreateDirectory(Path.Combine(Depositsdir.FullName, "Archive"))
                        End If

                        Deposits.MoveTo(Path.Combine(Depositsdir.FullName, "Archive/" & Deposits.Name & Date.Now.ToString("MMddyyyyHHmmss")))
                    End If
                Catch ex As Exception
                    If Deposits.Exists Then
                        If Not Directory.Exists(Path.Combine(Depositsdir.FullName, "Failures")) Then
                            Directory.CreateDirectory(Path.Combine(Depositsdir.FullName, "Failures"))
                        End If

                        Deposits.MoveTo(Path.Combine(Depositsdir.FullName, "Failures/" & Deposits.Name))
                    End If

                    ' Logs through the overload that takes the exception object itself rather than
                    ' only its message text.
                    EventLogEntry("MoneyGram V2 Deposit Import Error in file " & Deposits.FullName, EventLogType.Error, ex)
                End Try
            Next
        End If


        ' This ACH activity import runs only with the Caldenex (old) debit card library, a non-blank
        ' import folder and a fund ID above zero. Only files named WRT_*.csv are taken.
        If Globals.GlobalSettings.UserOptions.DebitCardLibrary = libDebitCards.ModGeneral.DebitLibrary.Caldenex AndAlso Not String.IsNullOrWhiteSpace(Globals.GlobalSettings.UserOptions.ACHImportFolder) AndAlso Globals.GlobalSettings.UserOptions.WorkReleaseDirectDepositDebitCardFundID > 0 Then
            Dim dirACH As New DirectoryInfo(Globals.GlobalSettings.UserOptions.ACHImportFolder)
            Dim file As FileInfo

            If Not dirACH.Exists Then
                dirACH.Create()
            End If

            ' The files are listed once. Each one is imported inside a database transaction that
            ' is joined before the importer runs. The move to Archive happens before
            ' CommitTransaction, so if that move throws, the catch rolls back the import's
            ' database work and the file goes to Failures instead.
            For Each file In dirACH.GetFiles("WRT_*.csv")
                If file.Exists Then
                    Dim Import As CaldenexActivityImport
                    Try
                        ' Every path pairs this join with exactly one end: success commits once,
                        ' and the catch rolls back once.
                        Globals.GlobalSettings.Database.JoinTransaction()
                        Import = New CaldenexActivityImport()
                        Import.FileName = file.FullName
                        Import.Import()
                        If Not Directory.Exists(Path.Combine(dirACH.FullName, "Archive")) Then
                            Directory.CreateDirectory(Path.Combine(dirACH.FullName, "Archive"))
                        End If
                        If file.Exists Then file.MoveTo(Path.Combine(dirACH.FullName, "Archive/" & file.Name & DateNow.ToString("MMddyyyyHHmmss")))
                        Globals.GlobalSettings.Database.CommitTransaction()
                    Catch ex As Exception
                        Globals.GlobalSettings.Database.RollbackTransaction()
                        If Not Directory.Exists(Path.Combine(dirACH.FullName, "Failures")) Then
                            Directory.CreateDirectory(Path.Combine(dirACH.FullName, "Failures"))
                        End If
                        If file.Exists Then file.MoveTo(Path.Combine(dirACH.FullName, "Failures/" & file.Name))
                        EventLogEntry("Caldenex Activity Import Error in file " & file.FullName, EventLogType.Error, ex)
                    End Try
                End If
            Next
        End If


        ' Loads all active residents and exports them on every pass while the interface is
        ' enabled; no timestamp gate.
        If Globals.GlobalSettings.UserOptions.CysaRiaInterfaceEnabled Then
            Try
                Dim AllResidents As New FinancialEntityList
                Dim Export As New CysaRiaExport

                AllResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
                Export.Export(AllResidents)
            Catch ex As Exception
                EventLogEntry("Cysaria Export failure: " & ex.Message, EventLogType.Error)
            End Try
        End If

        'Send Infinity Debit Time specific export
        If Globals.GlobalSettings.UserOptions.InfinityDebitResidentEnabled Then
            ' The stamp is written outside the Try, so a failed export still waits a full hour
            ' before the next attempt. The <= test lets a pass exactly one hour later run.
            If Globals.GlobalSettings.UserOptions.LastInfinityResidentExport <= DateTime.Now.AddHours(-1) Then
                Try
                    Dim Export As New InfinityDebitTimeResidentExport
                    Export.Export()
                Catch ex As Exception
                    EventLogEntry("Infinity Export failure: " & ex.Message, EventLogType.Error)
                End Try

                Globals.GlobalSettings.UserOptions.LastInfinityResidentExport = DateTime.Now
            End If
        End If

        ' This sync and the Syvedex and CTI syncs below run on every pass while enabled, each in
        ' its own Try, with no timestamp gate.
        If Globals.GlobalSettings.UserOptions.RALSAVIADebitInterfaceEnabled Then
            Try
                Dim IO As New RALSAVIADebitTime

                IO.SynchronizeAccounts()
            Catch ex As Exception
                EventLogEntry("RALSAVIA Interface failure: " & ex.Message, EventLogType.Error)
            End Try
        End If

        If Globals.GlobalSettings.UserOptions.SyvedexDebitInterfaceEnabled Then
            Try
                Dim IO As New SyvedexDebitService

                IO.SynchronizeAccounts()
            Catch ex As Exception
                EventLogEntry("Syvedex Interface failure: " & ex.Message, EventLogType.Error)
            End Try
        End If

        ' Both the interface flag and the resident-sync flag must be on. SynchronizeAccounts
        ' returns its errors as text. A non-empty string is turned into an exception so it reaches
        ' the same log entry as a thrown error.
        If Globals.GlobalSettings.UserOptions.CSGDebitInterfaceEnabled AndAlso Globals.GlobalSettings.UserOptions.CSGDebitInterfaceSyncResidentsEnabled Then
            Try
                Dim IO As New CSGPhoneInterface
                Dim ErrorMessage As String

                ErrorMessage = IO.SynchronizeAccounts()
                If ErrorMessage.Length > 0 Then Throw New Exception(ErrorMessage)
            Catch ex As Exception
                EventLogEntry("CSG Interface failure: " & ex.Message, EventLogType.Error)
            End Try
        End If

        If Globals.GlobalSettings.UserOptions.CTIDebitInterfaceEnabled Then
            Try
                Dim IO As New CTIPhoneInterface()
                IO.SynchronizeAccounts()
            Catch ex As Exception
                EventLogEntry("CTI Phone Interface failure: " & ex.Message, EventLogType.Error)
            End Try
        End If

        ' This block has no Try of its own. _AllResidents is filled by two DBFind calls: the
        ' active-resident query, then the ResidentReleaseDateAfter query with DateToday and False
        ' as its first argument. The list is then copied into wsIO's dataset. _EmptyInmateVersions
        ' tells the sync whether CysaRiaWSInterface.InmateVersions is empty at the moment of the
        ' call.
        If Globals.GlobalSettings.UserOptions.CysaRiaWSInterfaceEnabled Then
            LogToLog4Net("Starting Cysaria WS Sync: " & DateTime.Now.ToString("MM/dd/yyyy hh:mm:ss.fff tt"), EventLogType.Information, Log4NetLog)
            _AllResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
            _AllResidents.DBFind(False, FinancialEntityList.DBFindEnum.ResidentReleaseDateAfter, FinancialEntity.EntityGroupEnum.Resident, DateToday)
            ' _PinExportType is a class field set from the same option that is also handed to
            ' wsIO._ExportType below.
            _PinExportType = Globals.GlobalSettings.UserOptions.CysariaWSExportPINType
            'Create the IO
            Dim wsIO As New CysariaSync

            _AllResidents.CopyInto(wsIO._Residents.BaseDataset)
            wsIO._ExportType = Globals.GlobalSettings.UserOptions.CysariaWSExportPINType
            wsIO._AppendPIN = Globals.GlobalSettings.UserOptions.CysariaWSAppendPINToPhoneOrderID
            wsIO._Endpoint = Globals.GlobalSettings.UserOptions.CysariaWSEndpoint
            wsIO._PhotosEnabled = Globals.GlobalSettings.UserOptions.CysaRiaPhotosEnabled
            wsIO._UserID = Globals.GlobalSettings.UserOptions.CysariaWSUserID
            wsIO._UserKey = Globals.GlobalSettings.UserOptions.CysariaWSUserKey

            If CysaRiaWSInterface.InmateVersions.Count = 0 Then
                wsIO._EmptyInmateVersions = True
            Else
                wsIO._EmptyInmateVersions = False
            End If

            wsIO.CysariaWSSync()
            LogToLog4Net("Ending Cysaria WS Sync: " & DateTime.Now.ToString("MM/dd/yyyy hh:mm:ss.fff tt"), EventLogType.Information, Log4NetLog)
        End If

        ' The export and the optional send share one Try, so a failed send is logged with the same
        ' message as a failed export. Restrictions.csv is written to the site folder on every
        ' pass. When the LOFTS option is set, that same FileName is passed to
        ' FileTransfer.SendFile.
        Try
            'now we look for if we enable export and run the export.
            If Globals.GlobalSettings.UserOptions.BasicRestrictionExportEnabled Then
                Dim BasicRestrictExport As New BasicRestrictionIO
                Dim AllResidents As New FinancialEntityList
                Dim AllRestriction As New RestrictionList

                AllResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
                AllRestriction.dbfind(RestrictionList.DBFindEnum.All, 0)

                BasicRestrictExport.Residents = AllResidents
                BasicRestrictExport.Restrictions = AllRestriction

                BasicRestrictExport.FileName = Path.Combine(Globals.GlobalSettings.StationConfig.SiteFolder, "Restrictions.csv")
                BasicRestrictExport.Export()

                If Globals.GlobalSettings.UserOptions.BasicRestrictionExportLOFTS Then libLockdown.FileTransfer.SendFile(BasicRestrictExport.FileName, Globals.GlobalSettings.Site.Code, Globals.GlobalSettings.UserOptions.WebserviceFileTransferEnabled, CStr(Globals.GlobalSettings.UserOptions.EmailSiteCode))
            End If
        Catch ex As Exception
            EventLogEntry("Problem exporting basic restriction information: " & ex.ToString, EventLogType.Error)
        End Try

        ' Reads *.txt from the configured billing folder, creating it if missing. Success and
        ' failure handling match the deposit imports: a stamp after the extension in Archive, or
        ' the bare name in Failures.
        If Globals.GlobalSettings.UserOptions.GenericInterfaceBillingEnabled Then
            Try
                Dim Billingdir As New DirectoryInfo(Globals.GlobalSettings.UserOptions.GenericInterfaceBillingPath)
                Dim files As FileInfo()
                Dim Billing As FileInfo
                Dim ThisImport As GenericInterfaceBilling

                If Not Directory.Exists(Billingdir.FullName) Then
                    Directory.CreateDirectory(Billingdir.FullName)
                End If

                files = Billingdir.GetFiles("*.txt")

                For Each Billing In files
                    Try
                        ThisImport = New GenericInterfaceBilling()
                        ThisImport.FileName = Billing.FullName
                        ThisImport.Import(libLockdown.TFFileIOBase.FileLockParameters.Lock)

                        If Billing.Exists Then
                            If Not Directory.Exists(Path.Combine(Billingdir.FullName, "Archive")) Then
                                Directory.CreateDirectory(Path.Combine(Billingdir.FullName, "Archive"))
                            End If

                            Billing.MoveTo(Path.Combine(Billingdir.FullName, "Archive/" & Billing.Name & Date.Now.ToString("MMddyyyyHHmmss")))
                        End If
                    Catch ex As Exception
                        If Billing.Exists Then
                            If Not Directory.Exists(Path.Combine(Billingdir.FullName, "Failures")) Then
                                Directory.CreateDirectory(Path.Combine(Billingdir.FullName, "Failures"))
                            End If

                            Billing.MoveTo(Path.Combine(Billingdir.FullName, "Failures/" & Billing.Name))
                        End If

                        EventLogEntry("Generic Interface Billing error in file " & Billing.FullName & vbCrLf & ex.Message, EventLogType.Error)
                    End Try
                Next
            Catch ex As Exception
                EventLogEntry("Generic Interface Billing error: " & ex.ToString(), EventLogType.Error)
            End Try
        End If

        'Process Bellanex Billing Files
        If Globals.GlobalSettings.UserOptions.BellanexBillImportEnabled Then
            Try
                Dim BillingdirTest As New DirectoryInfo(Globals.GlobalSettings.UserOptions.BellanexBillImportFolder)
                ' Unlike the other import folders, this one is not created when missing; listing a
                ' missing folder throws to the outer catch.
                Dim BillingFilesTest As FileInfo() = BillingdirTest.GetFiles("*.txt")
                Dim BillingFileTest As FileInfo

                For Each BillingFileTest In BillingFilesTest
                    Try
                        Dim ImportSuccess As Boolean = False
                        Dim ThisImport As New BellanexBillImport
                        ' The billing fund is looked up again for every file. When the fund is
                        ' missing, or it collects sales tax, an error is logged but the file is
                        ' left in the import folder. It is then retried, and logged again, on
                        ' every pass until the setting changes.
                        Dim BillingFund As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(Globals.GlobalSettings.UserOptions.BellanexBillImportFundID)

                        ThisImport.FileName = BillingFileTest.FullName
                        If BillingFund IsNot Nothing Then
                            If Not BillingFund.CollectSalesTax Then
                                ThisImport.BillingFund = BillingFund
                                ThisImport.Import(TFFileIOBase.FileLockParameters.Lock)
                                ImportSuccess = True
                            Else
                                EventLogEntry("Sales tax not supported with this billing interface.", EventLogType.Error)
                            End If
                        Else
                            EventLogEntry("Missing Bellanex Billing Fund.", EventLogType.Error)
                        End If
                        ' Only a successful import is archived. If the archive move fails, that is
                        ' logged and the file stays in the import folder, where the next pass will
                        ' import it again.
                        If BillingFileTest.Exists AndAlso ImportSuccess Then
                            Try
                                Dim archiveDir As DirectoryInfo = New DirectoryInfo(Path.Combine(Globals.GlobalSettings.UserOptions.BellanexBillImportFolder, "Archive"))
                                If Not archiveDir.Exists Then archiveDir.Create()
                                ' Archive and failure names here put the stamp before the
                                ' extension, so bill.txt becomes bill_ plus a yyyyMMdd_HHmmss
                                ' stamp plus .txt. The deposit imports above append the stamp
                                ' after the extension instead.
                                BillingFileTest.MoveTo(Path.Combine(archiveDir.FullName, Path.GetFileNameWithoutExtension(BillingFileTest.FullName) & "_" & DateTime.Now.ToString("yyyyMMdd_HHmmss") & BillingFileTest.Extension))
                            Catch ex As Exception
                                EventLogEntry("Could Not Archive File: " & BillingFileTest.FullName & " because: " & ex.ToString, EventLogType.Error)
                            End Try
                        End If
                    Catch ex As Exception
                        EventLogEntry("Bellanex Billing Import Error: " & ex.Message, EventLogType.Error)
                        ' Each failure appends the file path and the error message to
                        ' BellanexBillingImportError, so that option collects text across files
                        ' and across passes. The file is then moved to Failures.
                        Globals.GlobalSettings.UserOptions.BellanexBillingImportError() &= BillingFileTest.FullName & ":" & vbCrLf & ex.Message & vbCrLf
                        Try
                            Dim failureDir As DirectoryInfo = New DirectoryInfo(Path.Combine(Globals.GlobalSettings.UserOptions.BellanexBillImportFolder, "Failures"))
                            If Not failureDir.Exists Then failureDir.Create()
                            BillingFileTest.MoveTo(Path.Combine(failureDir.FullName, Path.GetFileNameWithoutExtension(BillingFileTest.FullName) & "_" & DateTime.Now.ToString("yyyyMMdd_HHmmss") & BillingFileTest.Extension))

                        Catch ex2 As Exception
                            EventLogEntry("Bellanex Billing Import could not move failed file to failure folder: " & ex2.Message, EventLogType.Error)
                        End Try
                    End Try
                Next
            Catch ex As Exception

            End Try
        End If

        Try

            ' The stored text "1/1/1900 12:00:00 AM" acts as the no-failure value. Any other text
            ' is parsed as the time failures began, and a retry is attempted.
            If Globals.GlobalSettings.UserOptions.AutoTransactionDateTimeFailed <> "1/1/1900 12:00:00 AM" Then
                Dim objDaily As DailyMaintence = New DailyMaintence()
                Dim strWarningMessage As String = ""

                strWarningMessage = objDaily.ProcessAutoTransactionsRetry()
                If Not IsNothing(strWarningMessage) AndAlso strWarningMessage.Length > 0 Then EventLogEntry("Errors during AutoTransaction Processing: " & strWarningMessage, EventLogType.Error)
                ' The option is read again after the retry, so a value changed during the retry is
                ' seen. Only a failure start more than three hours old resets and logs the emailer
                ' message. Example: failures since 08:00 and a pass at 11:10 give about 3.17
                ' hours, so the message is sent to the emailer. A pass at 10:50 gives about 2.83
                ' hours and nothing happens.
                If Globals.GlobalSettings.UserOptions.AutoTransactionDateTimeFailed <> "1/1/1900 12:00:00 AM" Then
                    If (DateTime.Now.Subtract(Convert.ToDateTime(Globals.GlobalSettings.UserOptions.AutoTransactionDateTimeFailed)).TotalHours > 3) Then
                        _AutoTransactionFailureEmailer.ResetMessage()
                        _AutoTransactionFailureEmailer.LogError("AutoTransaction(s) failing since " & Globals.GlobalSettings.UserOptions.AutoTransactionDateTimeFailed & vbCrLf & "Error Message : " & strWarningMessage)
                        Debug.WriteLine("AutoTransaction Failure email")
                    End If
                End If
            End If
        Catch ex As Exception
            EventLogEntry("Auto Transaction Processing Retry Error: " + ex.ToString(), EventLogType.Error)
        End Try
        'SD DOC Interface Updates
        Try
            ' The account-update window reaches back ten minutes from now, the same spacing as
            ' these passes.
            If Globals.GlobalSettings.UserOptions.SELROLORInterfaceEnabled AndAlso Not Globals.GlobalSettings.UserOptions.SDDOCATMMode Then
                Dim IO As New BratevioBiDirectionalIO

                IO.SynchronizeAccountUpdates(DateNow.AddMinutes(-10))
            End If
        Catch ex As Exception
            EventLogEntry("Problem updating residents: " & ex.ToString, EventLogType.Error)
        End Try

        ' Logged here, part way through the method, so the reported seconds cover only the jobs
        ' above this line and none of those below.
        LogToLog4Net("Ten minute timer took " & DateTime.Now.Subtract(_TenMinTimer).TotalSeconds & " seconds to process", EventLogType.Information, Log4NetLog)
        ' -------Residence Fee------- '
        ProcessResidentCharges()

        Try
            ProcessCallingRestrictionChanges()

        Catch ex As Exception
            EventLogEntry("Process Calling Restriction Error: " & ex.ToString(), EventLogType.Error)
        End Try

        'SD DOC Resident Export File
        If Globals.GlobalSettings.UserOptions.SELROLORInterfaceEnabled AndAlso Not Globals.GlobalSettings.UserOptions.SDDOCATMMode Then
            Try
                Dim IO As New BratevioBiDirectionalIO
                Dim ExportSucess As Boolean

                ' The resident-export timestamp moves only when ExportResidentFile reports
                ' success.
                ExportSucess = IO.ExportResidentFile()
                If ExportSucess Then
                    Globals.GlobalSettings.UserOptions.SELROLORLastResidentExport = DateNow()
                End If
            Catch ex As Exception
                EventLogEntry("Problem exporting resident file: " & vbCrLf & ex.Message, EventLogType.Error)
            End Try
        End If

        Try
            ' The endpoint and site ID are taken from the options on every pass while enabled,
            ' then SynchronizeAccounts runs.
            If Globals.GlobalSettings.UserOptions.PhoneRenmerenDebitTimeEnabled Then
                Dim BealsTimeRealTimeIO As New RenmerenDebitTimeRealTimeIO
                BealsTimeRealTimeIO.RenmerenServiceEndpoint = Globals.GlobalSettings.UserOptions.PhoneInterfaceServiceEndpoint
                BealsTimeRealTimeIO.SiteID = Globals.GlobalSettings.UserOptions.ExportSiteCode
                BealsTimeRealTimeIO.SynchronizeAccounts()
            End If
        Catch ex As Exception
            EventLogEntry("Problem with Renmeren Account Sync:  " & vbCrLf & ex.Message, EventLogType.Error)
        End Try

        Try
            Dim AnyUpdates As Boolean = False
            Dim PreBookings As New PreBookingList

            ' Each pre-booking found by the older-than-seven-days query is described on a line
            ' appended to OldPreBookings and marked Finalized. The list is saved once, and only
            ' when at least one entry changed. If that save throws, the text already appended to
            ' OldPreBookings is not undone.
            PreBookings.DBFind(True, PreBookingList.DBFindEnum.DBFind_PreBookingsOlderThanSevenDays)
            For Each ThisPreBooking In PreBookings
                Globals.GlobalSettings.UserOptions.OldPreBookings() &= "Name: " & ThisPreBooking.Name & " - ID: " & ThisPreBooking.ID & " - DOB: " & ThisPreBooking.DateOfBirth & vbCrLf
                ThisPreBooking.Status = PreBooking.Statuses.Finalized
                AnyUpdates = True
            Next
            If AnyUpdates Then PreBookings.DBUpdate()

        Catch ex As Exception
            EventLogEntry("Problem with pre-booking dates check:  " & vbCrLf & ex.Message, EventLogType.Error)
        End Try


        ' Called without a Try here, so an exception that reaches this method from it ends the
        ' pass.
        CleanUpDuplicateProtections()

        If Globals.GlobalSettings.UserOptions.WebExportsEnabled AndAlso Globals.GlobalSettings.UserOptions.CalendarEventExportEnabled AndAlso Globals.GlobalSettings.UserOptions.CalendarEventUploadFormat <> TFFileIOBase.CalendarEventFormats.None Then
            'Process all of the files in the import folder. 
            Try

                Dim dirLockdownImports As New DirectoryInfo(Globals.GlobalSettings.UserOptions.CalendarEventImportPath)

                If Not dirLockdownImports.Exists Then
                    dirLockdownImports.Create()
                End If

                ' Files are uploaded oldest CreationTime first, with a new service wrapper for
                ' each file. A response whose Success is False is turned into an exception, so it
                ' takes the same route to Failures as a thrown error. Archive and failure names
                ' get a _yyyyMMdd_HHmmss stamp before the extension.
                For Each Filename As FileInfo In (From F In dirLockdownImports.GetFiles("*.txt") Order By F.CreationTime).ToList

                    Try
                        Dim WSLockdown As ILockdownTransferSvc = ServiceWrappers.GetLockdownTransfer()

                        Dim CalendarEventImportResponse As LockdownTransfer.ILockdownTransferwsAuthenticatedResponse = WSLockdown.UploadCalendarEvents(New MemoryStream(File.ReadAllBytes(Filename.FullName)))
                        If CalendarEventImportResponse.Success = False Then
                            Throw New Exception(CalendarEventImportResponse.Message)
                        Else
                            If Filename.Exists Then
                                Try
                                    Dim ArchiveDir As DirectoryInfo = New DirectoryInfo(Path.Combine(Globals.GlobalSettings.UserOptions.CalendarEventImportPath, "Archive"))

                                    If Not ArchiveDir.Exists Then
                                        ArchiveDir.Create()
                                    End If

                                    Filename.MoveTo(Path.Combine(ArchiveDir.FullName, Path.GetFileNameWithoutExtension(Filename.FullName) & "_" & DateTime.Now.ToString("yyyyMMdd_HHmmss") & Filename.Extension))
                                Catch ex As Exception
                                    EventLogEntry("Could Not Archive File: " & Filename.FullName & " because: " & ex.ToString, EventLogType.Error)
                                End Try
                            End If
                        End If
                    Catch ex As Exception
                        EventLogEntry("Calendar Events Import Error: " & vbCrLf & ex.ToString, EventLogType.Error)

                        If Filename.Exists Then
                            Try
                                Dim FailureDir As DirectoryInfo = New DirectoryInfo(Path.Combine(Globals.GlobalSettings.UserOptions.CalendarEventImportPath, "Failures"))
                                If Not FailureDir.Exists Then FailureDir.Create()
                                Filename.MoveTo(Path.Combine(FailureDir.FullName, Path.GetFileNameWithoutExtension(Filename.FullName) & "_" & DateTime.Now.ToString("yyyyMMdd_HHmmss") & Filename.Extension))
                            Catch ex2 As Exception
                                EventLogEntry("Could not move file to failures: " & Filename.FullName & " because: " & ex2.ToString, EventLogType.Error)
                            End Try
                        End If
                    End Try    ' done with this file.
                Next Filename
            Catch ex As Exception
                EventLogEntry("Calendar Events Import Error: " & vbCrLf & ex.ToString, EventLogType.Error)
            End Try
        End If

        If Globals.GlobalSettings.UserOptions.WebExportsEnabled AndAlso Globals.GlobalSettings.UserOptions.VisitationScheduleUploadEnabled AndAlso Globals.GlobalSettings.UserOptions.VisitationScheduleUploadFormat <> TFFileIOBase.VisitationScheduleFormats.None Then
            'Process all of the files in the import folder. 
            Try
                Dim dirLockdownImports As New DirectoryInfo(Globals.GlobalSettings.UserOptions.VisitationScheduleImportPath)

                If Not dirLockdownImports.Exists Then
                    dirLockdownImports.Create()
                End If

                ' Same flow as the calendar-event upload above, for *.xml visitation schedule
                ' files sent through UploadVisitationSchedules.
                For Each Filename As FileInfo In (From F In dirLockdownImports.GetFiles("*.xml") Order By F.CreationTime).ToList

                    Try
                        Dim WSLockdown As ILockdownTransferSvc = ServiceWrappers.GetLockdownTransfer()
                        Dim VisScheduleImportResponse As LockdownTransfer.ILockdownTransferwsAuthenticatedResponse = WSLockdown.UploadVisitationSchedules(New MemoryStream(File.ReadAllBytes(Filename.FullName)))

                        If VisScheduleImportResponse.Success = False Then
                            Throw New Exception(VisScheduleImportResponse.Message)
                        Else
                            If Filename.Exists Then
                                Try
                                    Dim ArchiveDir As DirectoryInfo = New DirectoryInfo(Path.Combine(Globals.GlobalSettings.UserOptions.VisitationScheduleImportPath, "Archive"))

                                    If Not ArchiveDir.Exists Then
                                        ArchiveDir.Create()
                                    End If

                                    Filename.MoveTo(Path.Combine(ArchiveDir.FullName, Path.GetFileNameWithoutExtension(Filename.FullName) & "_" & DateTime.Now.ToString("yyyyMMdd_HHmmss") & Filename.Extension))
                                Catch ex As Exception
                                    EventLogEntry("Could Not Archive File: " & Filename.FullName & " because: " & ex.ToString, EventLogType.Error)
                                End Try
                            End If
                        End If
                    Catch ex As Exception
                        EventLogEntry("Visitation Schedules Import Error: " & vbCrLf & ex.ToString, EventLogType.Error)


                        If Filename.Exists Then
                            Try
                                Dim FailureDir As DirectoryInfo = New DirectoryInfo(Path.Combine(Globals.GlobalSettings.UserOptions.VisitationScheduleImportPath, "Failures"))
                                If Not FailureDir.Exists Then FailureDir.Create()
                                Filename.MoveTo(Path.Combine(FailureDir.FullName, Path.GetFileNameWithoutExtension(Filename.FullName) & "_" & DateTime.Now.ToString("yyyyMMdd_HHmmss") & Filename.Extension))
                            Catch ex2 As Exception
                                EventLogEntry("Could not move file to failures: " & Filename.FullName & " because: " & ex2.ToString, EventLogType.Error)
                            End Try
                        End If
                    End Try    ' done with this file.
                Next Filename
            Catch ex As Exception
                EventLogEntry("Visitation Schedules Import Error: " & vbCrLf & ex.ToString, EventLogType.Error)
            End Try
        End If

        If Globals.GlobalSettings.UserOptions.WebExportsEnabled AndAlso Globals.GlobalSettings.UserOptions.ResidentXMLExportEnabled Then
            'Run close residents for the site.
            Try
                Dim CloseResidentList As FinancialEntityList
                Dim ResidentsGUIDList As List(Of Guid)
                Dim ThisEntity As FinancialEntity

                CloseResidentList = New FinancialEntityList
                ResidentsGUIDList = New List(Of Guid)
                ' Collects the GUIDRef of every resident the ActiveGroup query returns and sends
                ' the whole list in one call. An unsuccessful response is logged, not thrown.
                CloseResidentList.DBFind(False, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
                'Add all of our resident Guid ID's to a list.
                For Each ThisEntity In CloseResidentList
                    ResidentsGUIDList.Add(ThisEntity.GUIDRef)
                Next


                'execute the WS call.
                Dim LockdownSvc As ILockdownTransferSvc = ServiceWrappers.GetLockdownTransfer()
                Dim LockdownTransferResponse As LockdownTransfer.ILockdownTransferwsAuthenticatedResponse

                LockdownTransferResponse = LockdownSvc.CloseResidentsNotInGUIDList(ResidentsGUIDList)
                If LockdownTransferResponse.Success = False Then
                    EventLogEntry("Error closing inactive residents at 10 minute interval: " & LockdownTransferResponse.Message, EventLogType.Error)
                End If
            Catch ex As Exception
                EventLogEntry("Resident auto close failure: " & Environment.NewLine & ex.ToString, EventLogType.Error)
            End Try
        End If

        'Deposit uploads from site to website
        Try
            ' All four conditions must hold, including a non-empty ACHImportFolder. The folder is
            ' created if missing before anything is downloaded.
            If Globals.GlobalSettings.UserOptions.WebExportsEnabled AndAlso Globals.GlobalSettings.UserOptions.WebServiceImportACHDeposits AndAlso Globals.GlobalSettings.UserOptions.ImportACHDeposits AndAlso
               Globals.GlobalSettings.UserOptions.ACHImportFolder <> String.Empty Then
                Dim ACHdirectory As New DirectoryInfo(Globals.GlobalSettings.UserOptions.ACHImportFolder)

                If Not ACHdirectory.Exists Then
                    ACHdirectory.Create()
                End If

                ' Open a connection to the web service method.
                Dim WSLockdown As ILockdownTransferSvc = ServiceWrappers.GetLockdownTransfer()
                Dim ACHDepositResponse As LockdownTransfer.ILockdownTransferwsFileResponse
                Dim TotalRecordCount As Integer = 0
                Dim TotalFile As New MemoryStream

                Do
                    ' Pages are requested by offset: TotalRecordCount starts at 0 and grows by
                    ' 63000 after each call, so calls pass 0, 63000, 126000 and so on. Each page's
                    ' content is appended to one memory stream; Content?.Length gives Nothing for
                    ' missing content, which the If treats as false. The loop stops at the first
                    ' failed or empty response, so the Success and FileName tested below come from
                    ' that final call.
                    ACHDepositResponse = WSLockdown.GetACHs(TotalRecordCount)
                    TotalRecordCount += 63000

                    'Add the file that is returned.
                    If ACHDepositResponse.Content?.Length > 0 Then ACHDepositResponse.Content.CopyTo(TotalFile)
                Loop While ACHDepositResponse.Success AndAlso Not ACHDepositResponse.Content Is Nothing AndAlso ACHDepositResponse.Content.Length > 0

                If ACHDepositResponse.Success AndAlso Not ACHDepositResponse.FileName Is Nothing Then
                    'Download the report from the web service or create an error if we are not successful.
                    Dim ACHBasePath As String = ACHdirectory.FullName.TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) & Path.DirectorySeparatorChar
                    ' The returned name is resolved against the import folder and must stay inside
                    ' it. Example: a folder of C:\ACH and a returned name of ..\x.csv resolve to
                    ' C:\x.csv, which does not start with C:\ACH\ and is refused. The added
                    ' trailing separator also stops C:\ACH2\x.csv from passing.
                    Dim ACHFilePath As String = Path.GetFullPath(Path.Combine(ACHdirectory.FullName, ACHDepositResponse.FileName))

                    If Not ACHFilePath.StartsWith(ACHBasePath, StringComparison.OrdinalIgnoreCase) Then
                        ' The refused path closes the memory stream and writes nothing to disk.
                        TotalFile.Close()
                        EventLogEntry("Failure checking for ACHs to download:" & Environment.NewLine & "Filename received from website is outside the ACH import folder. Saving not possible.", EventLogType.Error)
                    Else
                        ' FileMode.Create replaces any existing file of that name with the whole
                        ' assembled stream.
                        Dim fsLoadFile = New FileStream(ACHFilePath, FileMode.Create, FileAccess.Write)
                        TotalFile.WriteTo(fsLoadFile)

                        'Closing the file stream
                        TotalFile.Close()
                        fsLoadFile.Close()
                    End If
                ElseIf Not ACHDepositResponse.Success Then
                    EventLogEntry("Failure checking for ACHs to download:" & Environment.NewLine & ACHDepositResponse.Message, EventLogType.Error)
                Else
                    ' Reached when the last response succeeded but carried no FileName, so the
                    ' downloaded pages are discarded.
                    EventLogEntry("Failure checking for ACHs to download:" & Environment.NewLine & "No filename received from website. Saving not possible.", EventLogType.Error)
                End If
            End If
        Catch ex As Exception
            EventLogEntry("Failure checking for ACHs to download:" & Environment.NewLine & ex.ToString, EventLogType.Error)
        End Try

        'Deposit Info Download
        Try
            If Globals.GlobalSettings.UserOptions.LockdownTransferDepositInfoEnabled Then
                ' The values are compared as Object, so late binding decides how they compare. The
                ' interval is in hours. With 4 and a last download at 09:00, a pass at 13:30
                ' computes 09:30, which is later, so the download runs; a pass at 12:50 computes
                ' 08:50 and skips it.
                If CObj(DateTime.Now.AddHours(-CObj(Globals.GlobalSettings.UserOptions.LockdownTransferDepositInfoDownloadInterval))) > CObj(Globals.GlobalSettings.UserOptions.LockdownTransferLastDepositInfoDownload) Then
                    CheckForDepositInfoToDownload()
                End If
            End If
        Catch ex As Exception
            EventLogEntry("Failure checking for Deposit Info to download:" & Environment.NewLine & ex.ToString, EventLogType.Error)
        End Try

        'Message Download
        Try
            If Globals.GlobalSettings.UserOptions.LockdownTransferMessageDownloadEnabled Then
                ' Same interval test as the deposit-info download, using the message interval and
                ' the last message download time.
                If CObj(DateTime.Now.AddHours(-CObj(Globals.GlobalSettings.UserOptions.LockdownTransferMessagesDownloadInterval))) > CObj(Globals.GlobalSettings.UserOptions.LockdownTransferLastMessagesDownload) Then
                    CheckForMessagesToDownload()
                End If
            End If
        Catch ex As Exception
            EventLogEntry("Failure checking for Messages to download:" & Environment.NewLine & ex.ToString, EventLogType.Error)
        End Try

        'Check for feature changes once every 10 minutes.
        Try
            ' Called every pass for its effect; its return value is not used here.
            FeatureSetting.GetSettingsForFeature(LockdownTransactionsWeb.Features.CreditCardOnline)
        Catch ex As Exception
            EventLogEntry("Failed retrieving settings from website: " & ex.Message, EventLogType.Error)
        End Try

        'Start Tokenized Debit Card Altirix Rapid ACH 
        'For Sites Only
        If Globals.GlobalSettings.UserOptions.DebitCardBarcodeScanner AndAlso Globals.GlobalSettings.UserOptions.DebitCardLibrary = libDebitCards.ModGeneral.DebitLibrary.Rapid AndAlso DateUtcNow().Subtract(Globals.GlobalSettings.UserOptions.LastRapidACHImport).Days > 0 Then
            DebitCardsTokenized.ProcessRapidACH()
        End If

        Try
            ' Option values are added under fixed keys and sent in one SaveATMSettings call on
            ' every pass. Dictionary.Add throws on a repeated key, so each key may appear only
            ' once. Values are converted to String implicitly when added.
            Dim CurrentSiteSetting As Dictionary(Of String, String) = New Dictionary(Of String, String)

            CurrentSiteSetting.Add("ResPhotosEnabled", Globals.GlobalSettings.UserOptions.ResidentPhotosEnabled)
            CurrentSiteSetting.Add("WeltarexInterfaceEnabled", Globals.GlobalSettings.UserOptions.WeltarexInterfaceEnabled)
            CurrentSiteSetting.Add("LanrerelInterfaceEnabled", Globals.GlobalSettings.UserOptions.LanrerelInterfaceEnabled)
            CurrentSiteSetting.Add("WeltarexPhotoAddress", Globals.GlobalSettings.UserOptions.WeltarexPhotoAddress)
            CurrentSiteSetting.Add("LanrerelPhotoAddress", Globals.GlobalSettings.UserOptions.LanrerelPhotoAddress)
            CurrentSiteSetting.Add("KioskPhoneDepositFee", Globals.GlobalSettings.UserOptions.KioskPhoneDepositFee)
            CurrentSiteSetting.Add("KioskPhoneDepositProviderFee", Globals.GlobalSettings.UserOptions.KioskPhoneDepositProviderFee)
            CurrentSiteSetting.Add("CreditCardMinimum", Globals.GlobalSettings.UserOptions.CreditCardMinimum)
            CurrentSiteSetting.Add("CreditCardPercent", Globals.GlobalSettings.UserOptions.CreditCardPercent)
            CurrentSiteSetting.Add("EnableCashDrawerStashing", Globals.GlobalSettings.UserOptions.EnableCashDrawerStashing)

            Dim lsService As IAlvoZaKioskSVC = ServiceWrappers.GetAlvoZaKioskSVC

            'Call the service to upload the settings to the website
            lsService.SaveATMSettings(CurrentSiteSetting)
        Catch ex As Exception
            EventLogEntry(ex.ToString, EventLogType.Error)
        End Try

        ' This call and the three below each have their own Try, so a failure in one is logged and
        ' the next still runs.
        Try
            EventLogEntry("Starting Resident Photo Import", EventLogType.Information)
            ImportResidentPhotos()
        Catch ex As Exception
            EventLogEntry("Error Importing Resident Photos: " & ex.Message, EventLogType.Error)
        End Try

        Try
            CleanupLockdownSharedFolderFiles()
        Catch ex As Exception
            EventLogEntry("Error Cleaning up Lockdown Shared Folder Files: " & ex.Message, EventLogType.Error)
        End Try


        Try
            UploadProducts()
        Catch ex As Exception
            EventLogEntry("Error during UploadProducts: ", EventLogType.Error, ex)
        End Try

        Try
            WRDebitCardAutoTopOff()
        Catch ex As Exception
            EventLogEntry("Error during WRDebitCardAutoTopOff: ", EventLogType.Error, ex)
        End Try

        If (Globals.GlobalSettings.UserOptions.SELROLORInterfaceEnabled AndAlso Globals.GlobalSettings.UserOptions.SELROLOREnableAutomaticSync AndAlso Not Globals.GlobalSettings.UserOptions.SDDOCATMMode) Then
            ' One instance serves whichever of the sync calls below run in this pass.
            Dim bratevioBiDirectional As New BratevioBiDirectionalIO
            ' When neither sync has run today and both configured times have passed, one
            ' FirstSync call handles both, and only the second-sync date is stamped here. This
            ' combined branch does not consult SELROLORTestingSkipSync. Otherwise each sync runs
            ' on its own once its time of day has passed. For example, with times 06:00 and
            ' 18:00, a pass at 07:00 runs only the first.
            Try
                'Do BratevioBiDirectional processing here instead of every minute to reduce load

                If Globals.GlobalSettings.UserOptions.SELROLORLastBalanceImport.Date < DateNow.Date AndAlso Globals.GlobalSettings.UserOptions.SELROLORAccountSyncTime().TimeOfDay < DateNow.TimeOfDay AndAlso (Globals.GlobalSettings.UserOptions.SELROLORSecondLastBalanceImport.Date < DateNow.Date AndAlso Globals.GlobalSettings.UserOptions.SELROLORSecondAccountSyncTime.TimeOfDay < DateNow.TimeOfDay) Then
                    ' In this combined branch only the second-sync date is stamped here; nothing
                    ' in this method stamps SELROLORLastBalanceImport.
                    bratevioBiDirectional.SynchronizeAccounts(BratevioBiDirectionalIO.BratevioSync.FirstSync)
                    EventLogEntry("Account Sync 1 And Account Sync 2 Finished......", EventLogType.Information)
                    Globals.GlobalSettings.UserOptions.SELROLORSecondLastBalanceImport = DateNow()
                Else
                    ' In the separate path, SELROLORTestingSkipSync blocks each sync, and each one
                    ' runs only once its own time of day has passed on a day it has not yet run.
                    If Globals.GlobalSettings.UserOptions.SELROLORLastBalanceImport.Date < DateNow.Date AndAlso Globals.GlobalSettings.UserOptions.SELROLORAccountSyncTime().TimeOfDay < DateNow.TimeOfDay AndAlso Not Globals.GlobalSettings.UserOptions.SELROLORTestingSkipSync Then
                        bratevioBiDirectional.SynchronizeAccounts(BratevioBiDirectionalIO.BratevioSync.FirstSync)
                        EventLogEntry("Account Sync 1 Finished......", EventLogType.Information)
                    End If
                    If Globals.GlobalSettings.UserOptions.SELROLORSecondLastBalanceImport.Date < DateNow.Date AndAlso Globals.GlobalSettings.UserOptions.SELROLORSecondAccountSyncTime.TimeOfDay < DateNow.TimeOfDay AndAlso Not Globals.GlobalSettings.UserOptions.SELROLORTestingSkipSync Then
                        bratevioBiDirectional.SynchronizeAccounts(BratevioBiDirectionalIO.BratevioSync.SecondSync)
                        EventLogEntry("Account Sync 2 Finished......", EventLogType.Information)
                    End If
                End If


            Catch ex As Exception
                EventLogEntry("SD DOC Account Sync Error: " & vbCrLf & ex.Message, EventLogType.Error)
            End Try
        End If
    End Sub

End Class
