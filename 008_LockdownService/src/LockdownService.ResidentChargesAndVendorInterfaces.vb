' Runs the service's file-based interfaces for resident charges, Telmate orders, inventory
' adjustments, deposit imports, resident exports and product imports, each switched on by settings
' in GlobalSettings.UserOptions. Most methods follow one pattern: list files in a configured
' folder, hand each to an IO object, then move or copy the file into an Archive subfolder on
' success or a Failures subfolder on error, creating those subfolders when missing. Exceptions are
' caught per file or per interface and written with EventLogEntry, so an error is logged rather
' than leaving the method. The Telmate and deposit interfaces throttle themselves with last-run
' timestamps kept in UserOptions, so they can be called on every pass and only do work once their
' interval has passed.
Imports System.ServiceProcess
Imports System.Configuration.Install
Imports System.IO
Imports libLockdown
Imports libLockdown.Globals
Imports Xceed.Ftp
Imports log4net
Imports System.Data.SqlClient


Partial Public Class LockdownService
    Inherits System.ServiceProcess.ServiceBase

    ''' <summary>
    ''' Imports charges for the interface named by CurrentChargeInterface; each block tests that
    ''' same setting against a different interface. For the file-based interfaces, only the newest
    ''' file in the folder is imported, and every other file found is deleted without being
    ''' imported.
    ''' </summary>
    Private Sub ProcessResidentCharges()
        If GlobalSettings.UserOptions.CurrentChargeInterface = TFFileIOBase.ChargeInterfaces.StMarys Then
            Try
                ' The import folder must already exist; if it does not, this interface does
                ' nothing and logs nothing.
                Dim importDirectory As New DirectoryInfo(GlobalSettings.UserOptions.ChargeImportFolder)
                If importDirectory.Exists Then
                    ' Archive and Failures are subfolders of the import folder; GetFiles below
                    ' lists only top-level files, so files moved into them are not picked up
                    ' again.
                    If Not Directory.Exists(Path.Combine(importDirectory.FullName, "Archive")) Then
                        Directory.CreateDirectory(Path.Combine(importDirectory.FullName, "Archive"))
                    End If
                    If Not Directory.Exists(Path.Combine(importDirectory.FullName, "Failures")) Then
                        Directory.CreateDirectory(Path.Combine(importDirectory.FullName, "Failures"))
                    End If
                    Dim fileArray As FileInfo() = importDirectory.GetFiles()
                    Dim fiInterface As FileInfo = Nothing
                    ' Keeps the file with the latest CreationTime and deletes all the others.
                    ' Example: files created at 9:00, 9:05 and 9:02, in that order, leave only the
                    ' 9:05 file.
                    For Each fi As FileInfo In fileArray
                        If fiInterface Is Nothing Then
                            fiInterface = fi
                        Else
                            ' The comparison is strict, so of two files with equal creation times
                            ' the one enumerated first is kept and the later one deleted. A failed
                            ' delete jumps to the outer catch and skips the import for this call.
                            If (fi.CreationTime > fiInterface.CreationTime) Then
                                fiInterface.Delete()
                                fiInterface = fi
                            Else
                                fi.Delete()
                            End If
                        End If
                    Next

                    If Not fiInterface Is Nothing Then
                        Try
                            Dim io As New MelviVioChargeIO
                            io.FileName = fiInterface.FullName
                            ' An exception from Import or from the archive move below lands in the
                            ' catch, so a file that imported but could not be archived is moved to
                            ' Failures instead.
                            io.Import()
                            ' The archived name is the original name, a dot and a 14-digit stamp
                            ' ordered month, day, four-digit year, 24-hour hour, minute, second; a
                            ' move at 14:05:09 gives a name ending in 140509.
                            fiInterface.MoveTo(Path.Combine(Path.Combine(importDirectory.FullName, "Archive"), fiInterface.Name & "." & DateTime.Now.ToString("MMddyyyyHHmmss")))
                        Catch ex As Exception
                            ' If this move itself throws, the outer catch logs the error and the
                            ' file stays in the import folder, where it may be picked up again on
                            ' the next call.
                            fiInterface.MoveTo(Path.Combine(Path.Combine(importDirectory.FullName, "Failures"), fiInterface.Name & "." & DateTime.Now.ToString("MMddyyyyHHmmss")))
                            EventLogEntry("Lockdown St. Belvonia's Charge Interface Error: " & vbNewLine & ex.Message, EventLogType.Error)
                        End Try
                    End If
                End If
            Catch ex As Exception
                EventLogEntry("Lockdown St. Belvonia's Charge Interface Error: " & vbNewLine & ex.Message, EventLogType.Error)
            End Try
        End If

        ' Same steps as the block above, with ZalnoriaChargeIO doing the import.
        If GlobalSettings.UserOptions.CurrentChargeInterface = TFFileIOBase.ChargeInterfaces.Zalnoria Then
            Try
                Dim importDirectory As New DirectoryInfo(GlobalSettings.UserOptions.ChargeImportFolder)
                If importDirectory.Exists Then
                    If Not Directory.Exists(Path.Combine(importDirectory.FullName, "Archive")) Then
                        Directory.CreateDirectory(Path.Combine(importDirectory.FullName, "Archive"))
                    End If
                    If Not Directory.Exists(Path.Combine(importDirectory.FullName, "Failures")) Then
                        Directory.CreateDirectory(Path.Combine(importDirectory.FullName, "Failures"))
                    End If
                    Dim fileArray As FileInfo() = importDirectory.GetFiles()
                    Dim fiInterface As FileInfo = Nothing
                    For Each fi As FileInfo In fileArray
                        If fiInterface Is Nothing Then
                            fiInterface = fi
                        Else
                            If (fi.CreationTime > fiInterface.CreationTime) Then
                                fiInterface.Delete()
                                fiInterface = fi
                            Else
                                fi.Delete()
                            End If
                        End If
                    Next

                    If Not fiInterface Is Nothing Then
                        Try
                            Dim io As New ZalnoriaChargeIO
                            io.FileName = fiInterface.FullName
                            io.Import()
                            fiInterface.MoveTo(Path.Combine(Path.Combine(importDirectory.FullName, "Archive"), fiInterface.Name & "." & DateTime.Now.ToString("MMddyyyyHHmmss")))
                        Catch ex As Exception
                            fiInterface.MoveTo(Path.Combine(Path.Combine(importDirectory.FullName, "Failures"), fiInterface.Name & "." & DateTime.Now.ToString("MMddyyyyHHmmss")))
                            EventLogEntry("Lockdown Zalnoria Charge Interface Error: " & vbNewLine & ex.Message, EventLogType.Error)
                        End Try
                    End If
                End If
            Catch ex As Exception
                EventLogEntry("Lockdown Zalnoria Charge Interface Error: " & vbNewLine & ex.Message, EventLogType.Error)
            End Try
        End If

        ' No folder handling here: SelvinixChargeIO.ImportCharges is called without a file name,
        ' so finding and archiving its input is left to that class.
        If GlobalSettings.UserOptions.CurrentChargeInterface = TFFileIOBase.ChargeInterfaces.Selvinix Then
            Try
                Try
                    Dim io As New SelvinixChargeIO
                    io.ImportCharges()
                Catch ex As Exception
                    EventLogEntry("Lockdown Selvinix Charge Interface Error: " & vbNewLine & ex.Message, EventLogType.Error)
                End Try
            Catch ex As Exception
                EventLogEntry("Lockdown Selvinix Charge Interface Error: " & vbNewLine & ex.Message, EventLogType.Error)
            End Try
        End If

        If GlobalSettings.UserOptions.CurrentChargeInterface = TFFileIOBase.ChargeInterfaces.Norrofen Then
            Try
                ' Unlike the other charge interfaces, files are read from a Charges subfolder of
                ' ChargeImportFolder. That subfolder is created when missing, so Archive and
                ' Failures end up beneath Charges.
                Dim importDirectoryName As String = System.IO.Path.Combine(GlobalSettings.UserOptions.ChargeImportFolder, "Charges/")
                If (Not Directory.Exists(importDirectoryName)) Then
                    Directory.CreateDirectory(importDirectoryName)
                End If
                Dim importDirectory As New DirectoryInfo(importDirectoryName)
                If importDirectory.Exists Then
                    If Not Directory.Exists(Path.Combine(importDirectory.FullName, "Archive")) Then
                        Directory.CreateDirectory(Path.Combine(importDirectory.FullName, "Archive"))
                    End If
                    If Not Directory.Exists(Path.Combine(importDirectory.FullName, "Failures")) Then
                        Directory.CreateDirectory(Path.Combine(importDirectory.FullName, "Failures"))
                    End If
                    Dim fileArray As FileInfo() = importDirectory.GetFiles()
                    Dim fiInterface As FileInfo = Nothing
                    For Each fi As FileInfo In fileArray
                        If fiInterface Is Nothing Then
                            fiInterface = fi
                        Else
                            If (fi.CreationTime > fiInterface.CreationTime) Then
                                fiInterface.Delete()
                                fiInterface = fi
                            Else
                                fi.Delete()
                            End If
                        End If
                    Next

                    If Not fiInterface Is Nothing Then
                        Try
                            Dim io As New NorrofenBondingChargeInterface
                            io.FileName = fiInterface.FullName
                            ' The same interface class handles bonds and charges;
                            ' ImportBondOrCharge must be set to CHARGE before Import is called.
                            io.ImportBondOrCharge = NorrofenBondingChargeInterface.BondOrCharge.CHARGE
                            io.Import()
                            fiInterface.MoveTo(Path.Combine(Path.Combine(importDirectory.FullName, "Archive"), fiInterface.Name & "." & DateTime.Now.ToString("MMddyyyyHHmmss")))
                        Catch ex As Exception
                            fiInterface.MoveTo(Path.Combine(Path.Combine(importDirectory.FullName, "Failures"), fiInterface.Name & "." & DateTime.Now.ToString("MMddyyyyHHmmss")))
                            EventLogEntry("Lockdown Norrofen Charge Interface Error: " & vbNewLine & ex.Message, EventLogType.Error)
                        End Try
                    End If
                End If
            Catch ex As Exception
                EventLogEntry("Lockdown Norrofen Charge Interface Error: " & vbNewLine & ex.Message, EventLogType.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Imports Telmate orders at most once per TelmateOrderCheckFrequency minutes while the
    ''' interface is enabled.
    ''' </summary>
    Private Sub TelmateOrderImport()
        If GlobalSettings.UserOptions.TelmateOrderInterfaceEnabled Then
            Try
                ' Example: with a frequency of 15 and a last import at 10:00, the test first
                ' passes on a call after 10:15, since the comparison is strict.
                If GlobalSettings.UserOptions.LastTelmateOrderImport < DateTime.Now.AddMinutes(-GlobalSettings.UserOptions.TelmateOrderCheckFrequency) Then
                    Dim telmatePodOrders As TelmatePodOrderIntegration = New TelmatePodOrderIntegration()
                    telmatePodOrders.GetOrders()
                    ' The timestamp is set only after GetOrders returns, so a failed import is
                    ' retried on the next call instead of waiting a full interval.
                    GlobalSettings.UserOptions.LastTelmateOrderImport = DateTime.Now
                End If
            Catch ex As Exception
                EventLogEntry("Telmate order import failure: " & ex.Message, EventLogType.Error)
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Runs only when both onsite inventory and the adjustment interface are enabled. Each matching
    ''' file is imported, then copied to Archive and deleted; on error the failure is reported in
    ''' several places and the file is moved to Failures.
    ''' </summary>
    Private Sub PerformInventoryAdjustmentInterface()
        If GlobalSettings.UserOptions.EnableOnsiteInventory AndAlso GlobalSettings.UserOptions.InventoryAdjustmentInterfaceEnabled Then

            Try
                Dim importDirectory As New DirectoryInfo(GlobalSettings.UserOptions.InventoryAdjustmentInterfaceFolder)
                If importDirectory.Exists Then
                    ' Only top-level files named InventoryAdjust_*.txt are considered; the Archive
                    ' and Failures subfolders are not searched.
                    Dim fileArray As FileInfo() = importDirectory.GetFiles("InventoryAdjust_*.txt")
                    For Each fi As FileInfo In fileArray
                        Dim fileToArchive As String
                        Dim archivedFile As String = String.Empty
                        Try
                            ' Skips files created less than a minute ago; a file created at
                            ' 10:00:30 UTC is first imported on a call at or after 10:01:30 UTC.
                            ' Skipped files stay in place for a later call.
                            If fi.CreationTimeUtc.AddMinutes(1) <= DateTime.UtcNow Then
                                Dim [interFace] As New InventoryAdjustmentInterface()
                                [interFace].FileName = fi.FullName
                                [interFace].Import(TFFileIOBase.FileLockParameters.Lock)
                                If fi.Exists Then
                                    If Not Directory.Exists(Path.Combine(importDirectory.FullName, "Archive")) Then
                                        Directory.CreateDirectory(Path.Combine(importDirectory.FullName, "Archive"))
                                    End If
                                    ' The stamp is appended with no separator, unlike the charge
                                    ' archives. Overwrite is allowed, so a name clash within one
                                    ' second replaces the earlier copy, and the original is
                                    ' deleted only after the copy succeeds.
                                    fi.CopyTo(Path.Combine(importDirectory.FullName, "Archive\" & fi.Name & DateTime.Now.ToString("MMddyyyyHHmmss")), True)
                                    fi.Delete()
                                End If
                            End If
                        Catch ex As Exception
                            ' Each reporting step below has its own Try, so a failure in one does
                            ' not stop the later steps or the move to Failures.
                            Try
                                SetInterfaceError(DateTime.Now.ToString() & ":Error with Inventory Adjustment Interface: " & ex.Message)
                            Catch innerEx As Exception
                                EventLogEntry("Inventory Adjust Interface Error notifying Lockdown of error.", EventLogType.Error)
                            End Try

                            Try
                                If fi IsNot Nothing Then
                                    ' Messages are appended rather than replaced, so errors from
                                    ' several files, in this call or earlier ones, build up in
                                    ' this setting.
                                    GlobalSettings.UserOptions.AutomaticInventoryAdjustImportError &=
                                        "Error with Inventory Adjustment Interface: " & fi.FullName & ":" & vbCrLf & ex.Message & vbCrLf
                                Else
                                    GlobalSettings.UserOptions.AutomaticInventoryAdjustImportError &=
                                        "Error with Inventory Adjustment Interface: " & vbCrLf & ex.Message & vbCrLf
                                End If
                            Catch newEx As Exception
                                EventLogEntry("Inventory Adjust Interface Error setting AutomaticInventoryAdjustImportError.", EventLogType.Error)
                            End Try

                            Try
                                ' An email is sent only when an error address is configured.
                                ' archivedFile is still empty here because the Failures name is
                                ' assigned further down.
                                If _AutomaticAdjustErrorEmailer.ErrorEmailAddress <> String.Empty Then
                                    _AutomaticAdjustErrorEmailer.LogError("Auto Adjust failed for file " & fi.Name & " - " & archivedFile &
                                                                          vbCrLf & ex.Message)
                                End If
                            Catch innerEx As Exception
                                EventLogEntry("Inventory Adjust Interface Error trying to Email error report to " & _AutomaticAdjustErrorEmailer.ErrorEmailAddress & vbCrLf & innerEx.Message,
                                              EventLogType.Error)
                            End Try

                            Try
                                If fi.Exists Then
                                    If Not Directory.Exists(Path.Combine(importDirectory.FullName, "Failures")) Then
                                        Directory.CreateDirectory(Path.Combine(importDirectory.FullName, "Failures"))
                                    End If
                                    ' The failure name has the same form as the archive name: the
                                    ' original name followed directly by the 14-digit stamp.
                                    archivedFile = fi.Name & DateTime.Now.ToString("MMddyyyyHHmmss")
                                    fileToArchive = Path.Combine(importDirectory.FullName, "Failures\" & archivedFile)
                                    fi.CopyTo(fileToArchive, True)
                                    fi.Delete()
                                End If
                            Catch innerEx As Exception

                            End Try

                            ' Logged last, so this entry carries the Failures file name when the
                            ' move went through and an empty name when it did not.
                            EventLogEntry("Inventory Adjust Interface Error in file " & fi.Name & " - " & archivedFile & vbCrLf & ex.Message, EventLogType.Error)
                        End Try
                    Next
                Else
                    ' A missing folder only produces a warning; nothing is imported and no
                    ' settings change.
                    EventLogEntry("Perform Inventory Adjustment Interface :Inventory Adjustment Interface Folder not found - " & GlobalSettings.UserOptions.InventoryAdjustmentInterfaceFolder, EventLogType.Warning)
                End If
            Catch ex As Exception
                EventLogEntry("Perform Inventory Adjustment Interface Error: " & vbNewLine & ex.Message, EventLogType.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Exports active residents and imports deposit files for JPay, at most once every ten minutes.
    ''' </summary>
    Private Sub PerformJPayIO()
        ' TotalMinutes must be strictly greater than 10, so after a run at 10:00:00 the next one
        ' happens on the first call after 10:10:00.
        If GlobalSettings.UserOptions.JPayInterfaceEnabled AndAlso DateTime.Now.Subtract(GlobalSettings.UserOptions.JPayLastImportExport).TotalMinutes > 10 Then
            Dim io As New JPayIO
            Try
                ' Each export writes a new semicolon-delimited file named ActiveResidents plus the
                ' 14-digit stamp and .txt, so two exports clash only if they happen in the same
                ' second.
                Dim fileName As String = "ActiveResidents" & DateTime.Now.ToString("MMddyyyyHHmmss") & ".txt"
                io.FileName = Path.Combine(GlobalSettings.UserOptions.JPayExportFolder, fileName)
                io.Delimiter = ";"
                io.Export()
            Catch ex As Exception
                EventLogEntry("JPay Resident Export Error: " & ex.ToString & vbNewLine & ex.StackTrace(), EventLogType.Error)
            End Try

            ' The import still runs when the export failed, because the export's exception is
            ' caught and logged above.
            Dim importFolder As New System.IO.DirectoryInfo(GlobalSettings.UserOptions.JPayImportFolder)
            If importFolder.Exists Then
                ' Only Deposits_*.TXT files are imported, and a new JPayIO is created for each
                ' file rather than reusing the export instance.
                For Each fi As FileInfo In importFolder.GetFiles("Deposits_*.TXT")
                    Try
                        io = New JPayIO()
                        io.FileName = fi.FullName
                        io.Import(TFFileIOBase.FileLockParameters.Lock)
                        If fi.Exists Then
                            If Not Directory.Exists(Path.Combine(importFolder.FullName, "Archive")) Then
                                Directory.CreateDirectory(Path.Combine(importFolder.FullName, "Archive"))
                            End If
                            fi.CopyTo(Path.Combine(importFolder.FullName, "Archive/" & fi.Name & DateTime.Now.ToString("MMddyyyyHHmmss")), True)
                            fi.Delete()
                        End If
                    Catch ex As Exception
                        ' Errors while moving to Failures are ignored; the file then stays in the
                        ' import folder and is tried again on the next run.
                        Try
                            If fi.Exists Then
                                If Not Directory.Exists(Path.Combine(importFolder.FullName, "Failures")) Then
                                    Directory.CreateDirectory(Path.Combine(importFolder.FullName, "Failures"))
                                End If
                                fi.CopyTo(Path.Combine(importFolder.FullName, "Failures/" & fi.Name & DateTime.Now.ToString("MMddyyyyHHmmss")), True)
                                fi.Delete()
                            End If
                        Catch innerEx As Exception
                        End Try
                        EventLogEntry("JPay Deposit Import Error: " & ex.ToString() & vbNewLine & ex.StackTrace(), EventLogType.Error)
                    End Try
                Next
            End If

            ' Updated after every run that passes the gate, whatever the export or imports did, so
            ' a failure waits the full ten minutes before a retry.
            GlobalSettings.UserOptions.JPayLastImportExport = DateTime.Now
        End If
    End Sub

    ''' <summary>
    ''' Imports JPay V2 deposit files on the same ten-minute schedule, with its own timestamp and no
    ''' export.
    ''' </summary>
    Private Sub PerformJPayV2IO()
        If GlobalSettings.UserOptions.JPayV2InterfaceEnabled AndAlso DateTime.Now.Subtract(GlobalSettings.UserOptions.JPayV2LastImportExport).TotalMinutes > 10 Then
            Dim io As New JPayV2IO
            ' Reads the same JPayImportFolder setting as PerformJPayIO but takes every top-level
            ' file, with no name pattern.
            Dim importFolder As New System.IO.DirectoryInfo(GlobalSettings.UserOptions.JPayImportFolder)
            If importFolder.Exists Then
                For Each fi As FileInfo In importFolder.GetFiles()
                    Try
                        io = New JPayV2IO()
                        io.FileName = fi.FullName
                        io.Import(TFFileIOBase.FileLockParameters.Lock)
                        If fi.Exists Then
                            If Not Directory.Exists(Path.Combine(importFolder.FullName, "Archive")) Then
                                Directory.CreateDirectory(Path.Combine(importFolder.FullName, "Archive"))
                            End If
                            ' The source's last-write time is set to now just before copying, so
                            ' the copy in Archive shows when it was archived rather than when it
                            ' arrived.
                            fi.LastWriteTime = DateTime.Now
                            fi.CopyTo(Path.Combine(importFolder.FullName, "Archive/" & fi.Name & DateTime.Now.ToString("MMddyyyyHHmmss")), True)
                            fi.Delete()
                        End If
                    Catch ex As Exception
                        Try
                            If fi.Exists Then
                                If Not Directory.Exists(Path.Combine(importFolder.FullName, "Failures")) Then
                                    Directory.CreateDirectory(Path.Combine(importFolder.FullName, "Failures"))
                                End If
                                fi.LastWriteTime = DateTime.Now
                                fi.CopyTo(Path.Combine(importFolder.FullName, "Failures/" & fi.Name & DateTime.Now.ToString("MMddyyyyHHmmss")), True)
                                fi.Delete()
                            End If
                        Catch innerEx As Exception

                        End Try
                        EventLogEntry("JPayV2 Deposit Import Error: " & ex.ToString() & vbNewLine & ex.StackTrace(), EventLogType.Error)
                    End Try
                Next
            End If

            ' Updated even when the folder is missing or an import fails.
            GlobalSettings.UserOptions.JPayV2LastImportExport = DateTime.Now
        End If
    End Sub


    ''' <summary>
    ''' Exports residents and imports deposits for the interface configured by the DRABEVO settings;
    ''' only the export is throttled.
    ''' </summary>
    Private Sub PerformGTLIO()
        If GlobalSettings.UserOptions.DRABEVODepositImportEnabled Then
            Dim io As New GTLIO
            ' The export interval is DRABEVOResidentExportFrequency in minutes; with 30 and a last
            ' export at 10:00, the next export happens on the first call after 10:30.
            If DateTime.Now.Subtract(GlobalSettings.UserOptions.DRABEVOLastImportExport).TotalMinutes > GlobalSettings.UserOptions.DRABEVOResidentExportFrequency Then
                Try
                    ' For facility code ABC, the name is FENVOLIN_ABC_ followed by a year-first
                    ' 14-digit stamp and .csv.
                    Dim fileName As String = "FENVOLIN_" & GlobalSettings.UserOptions.DRABEVOFacilityCode & "_" &
                        DateTime.Now.ToString("yyyyMMddHHmmss") & ".csv"
                    io.FileName = Path.Combine(GlobalSettings.UserOptions.DRABEVOResidentExportFolderLocation, fileName)
                    io.Delimiter = ";"
                    io.Export()
                Catch ex As Exception
                    EventLogEntry("DRABEVO Resident Export Error: " & ex.ToString & vbNewLine & ex.StackTrace(), EventLogType.Error)
                End Try
                ' Set after the export attempt whether or not it succeeded, so a failed export is
                ' not retried until the next interval.
                GlobalSettings.UserOptions.DRABEVOLastImportExport = DateTime.Now
            End If

            ' The import runs on every call while enabled, independent of the export interval.
            Dim importFolder As New System.IO.DirectoryInfo(GlobalSettings.UserOptions.DRABEVODepositImportLocation)
            If importFolder.Exists Then
                ' Only files starting with FENVOLIN_ and ending in .TXT are imported, so the
                ' exported .csv files are not read back if the two folders are the same.
                For Each fi As FileInfo In importFolder.GetFiles("FENVOLIN_*.TXT")
                    Try
                        ' A new GTLIO is created for each file, separate from the instance used
                        ' for the export.
                        io = New GTLIO()
                        io.FileName = fi.FullName
                        io.Import(TFFileIOBase.FileLockParameters.Lock)
                        If fi.Exists Then
                            If Not Directory.Exists(Path.Combine(importFolder.FullName, "Archive")) Then
                                Directory.CreateDirectory(Path.Combine(importFolder.FullName, "Archive"))
                            End If
                            fi.CopyTo(Path.Combine(importFolder.FullName, "Archive/" & fi.Name & DateTime.Now.ToString("MMddyyyyHHmmss")), True)
                            fi.Delete()
                        End If
                    Catch ex As Exception
                        ' Moving to Failures is best effort; if it throws, the file stays and is
                        ' retried on the next call, and the import error is still logged.
                        Try
                            If fi.Exists Then
                                If Not Directory.Exists(Path.Combine(importFolder.FullName, "Failures")) Then
                                    Directory.CreateDirectory(Path.Combine(importFolder.FullName, "Failures"))
                                End If
                                fi.CopyTo(Path.Combine(importFolder.FullName, "Failures/" & fi.Name & DateTime.Now.ToString("MMddyyyyHHmmss")), True)
                                fi.Delete()
                            End If
                        Catch innerEx As Exception
                        End Try
                        EventLogEntry("DRABEVO Deposit Import Error: " & ex.ToString() & vbNewLine & ex.StackTrace(), EventLogType.Error)
                    End Try
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Chooses the product import path from VendorProductImport. Without vendor import,
    ''' DefaultExportFormat picks the cashless or standard product import, and the vending machine
    ''' import follows either way; with vendor import, vendor products are imported before vendor
    ''' pricing.
    ''' </summary>
    Private Sub PerformProductImport()
        If Not GlobalSettings.UserOptions.VendorProductImport Then
            If GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.CashlessDrIS_DEF Then
                CashlessProductImport()
            Else
                ProductImport()
            End If
            VendingMachineImport()
        Else
            VendorProductImport()
            VendorPricingImport()
        End If
    End Sub

End Class
