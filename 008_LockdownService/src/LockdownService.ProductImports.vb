' Runs the service's scheduled import and export jobs. Outbound jobs send residents to a roster
' sync and to web and XML exports, each gated by user options; a failure is written to the event
' log rather than thrown. Download handlers for FileTransfer record the site code and raise an
' update flag. The import routines later clear the current facility's entries and that flag once
' they have consumed the downloaded file. Each file import waits until the file is old enough,
' then imports it and copies it into an Archive folder, or into a Failures folder on error,
' deleting the original either way.
Imports libLockdown
Imports Xceed.Ftp
Imports System.Timers
Imports libLockdown.Reports.FiledReports
Imports NetworkCommsDotNet.Connections.UDP
Imports NetworkCommsDotNet.DPSBase
Imports Microsoft.Win32
Imports System.IO

Partial Public Class LockdownService
    Inherits System.ServiceProcess.ServiceBase

    ''' <summary>
    ''' Runs only when both TALSALIA options are on. It loads the financial entities in the Resident
    ''' group and passes them, with the export site code, to the roster sync in one call. Any
    ''' exception, including one from the database lookup, is logged as an error and goes no
    ''' further.
    ''' </summary>
    Private Sub PhoneTimeRosterSync()
        If Globals.GlobalSettings.UserOptions.TALSALIADebitInterfaceEnabled Then
            If Globals.GlobalSettings.UserOptions.TALSALIADebitInterfaceInmateAPIEnabled Then
                Try
                    Dim Exporter As New libLockdown.ImportExport.TALSALIARestService
                    Dim EF As New FinancialEntityList
                    EF.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident)
                    Exporter.RosterSync(Globals.GlobalSettings.UserOptions.ExportSiteCode, EF.ToList)
                Catch ex As Exception
                    EventLogEntry("TALSALIA Interface failure: " & ex.Message, EventLogType.Error)
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs only when ResidentXMLExportEnabled is on, and does not check WebExportsEnabled.
    ''' UploadType, the differential flag and _InmatesWithRestrictions go straight to the exporter,
    ''' and the counts and time it reports afterwards are logged.
    ''' </summary>
    Private Sub RunResidentWebExport(UploadType As LockdownTransfer.ILockdownTransferResidentUploadTypes, IsDifferential As Boolean)
        If Globals.GlobalSettings.UserOptions.ResidentXMLExportEnabled Then
            Try
                Dim ResidentWebExportMgr As New libLockdown.ResidentWebExport()
                ResidentWebExportMgr.Export(UploadType, IsDifferential, _InmatesWithRestrictions)
                ' A count of 0 logs "No residents to upload." instead of a number. The time uses
                ' format "F0", so 1234.6 ms is logged as "1235ms".
                EventLogEntry("Resident " & IIf(IsDifferential, "differential", "full").ToString() & " web export" & Environment.NewLine & IIf(ResidentWebExportMgr.ExportedResidentCount > 0, "Number of Residents uploaded: " & ResidentWebExportMgr.ExportedResidentCount.ToString(), "No residents to upload.") & Environment.NewLine & "Time taken: " & ResidentWebExportMgr.ExportLengthInMilliseconds.ToString("F0") & "ms", EventLogType.Information)
            Catch ex As Exception
                EventLogEntry("Resident " & IIf(IsDifferential, "differential", "full").ToString() & " web export failure: " & Environment.NewLine & ex.Message, EventLogType.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Runs only when ResidentXMLExportEnabled is on and WebExportsEnabled is off. With web exports
    ''' on, this XML path is skipped, even though RunResidentWebExport may still run.
    ''' </summary>
    Private Sub RunResidentXMLExport()
        If Globals.GlobalSettings.UserOptions.ResidentXMLExportEnabled AndAlso Not Globals.GlobalSettings.UserOptions.WebExportsEnabled Then
            Try
                libLockdown.XMLResidentExport.RunResidentXMLExport()
            Catch ex As Exception
                EventLogEntry("Resident XML Export failure: " & ex.Message, EventLogType.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' A site code is added once for each download, so repeated downloads can leave duplicates.
    ''' ProductImport and CashlessProductImport remove every copy for the current facility and clear
    ''' _ProductUpdate afterwards.
    ''' </summary>
    Private Sub ProductsDownloaded(SiteCode As String, LastTransferDate As Date) Handles FileTransfer.ProductsDownloaded
        _ProductUpdates.Add(SiteCode)
        Debug.WriteLine("Downloaded products for """ & SiteCode & """")
        _ProductUpdate = True
    End Sub


    ''' <summary>
    ''' Only the flag is raised here. VendorProductImport clears it after a successful import and
    ''' also after a failed one.
    ''' </summary>
    Private Sub VendorProductsDownloaded(LastTransferDate As Date) Handles FileTransfer.VendorProductsDownloaded
        _VendorProductUpdate = True
    End Sub

    ''' <summary>
    ''' Follows the same pattern as product downloads. CreditReasonsImport removes the current
    ''' facility's entries and clears _CreditReasonUpdate.
    ''' </summary>
    Private Sub CreditReasonsDownloaded(SiteCode As String, LastTransferDate As Date) Handles FileTransfer.CreditReasonsDownloaded
        _CreditReasonUpdates.Add(SiteCode)
        _CreditReasonUpdate = True
        Debug.WriteLine("Downloaded credit reason for """ & SiteCode & """")
    End Sub

    ''' <summary>
    ''' The site code list and flag set here are consumed by VendingMachineImport when it imports
    ''' the current facility's file.
    ''' </summary>
    Private Sub VendingMachinesDownloaded(SiteCode As String, LastTransferDate As Date) Handles FileTransfer.VendingMachinesDownloaded
        _VendingMachineUpdates.Add(SiteCode)
        Debug.WriteLine("Downloaded vending machines for """ & SiteCode & """")
        _VendingMachineUpdate = True
    End Sub

    ''' <summary>
    ''' The imports below report the size of their file to the debug log, and the vendor product and
    ''' price imports log their completion.
    ''' </summary>
    Private Sub Import_MaximumChanged(Max As Long) Handles _ProductImport.MaximumChanged, _TFProductImport.MaximumChanged, _TFVendImport.MaximumChanged, _VendorProductImport.MaximumChanged
        LogToLog4Net("Importing " & Max & " lines", EventLogType.Debug, Log4NetLog)
    End Sub

    ''' <summary>
    ''' Counts products created during the current vendor import. It is raised by NewProductCreated,
    ''' reported at ImportComplete and then set back to 0, so each completed import reports only its
    ''' own new products.
    ''' </summary>
    Private _NewVendorProducts As Integer

    Private Sub _VendorProductImport_NewProductCreated() Handles _VendorProductImport.NewProductCreated
        _NewVendorProducts += 1
    End Sub

    ''' <summary>
    ''' VendorProductImport assigns a new instance to _VendorProductImport, and the Handles clauses
    ''' attach to whichever instance that WithEvents field holds. Events from the new import
    ''' therefore reach this handler and the counter.
    ''' </summary>
    Private Sub _VendorProductImport_ImportComplete() Handles _VendorProductImport.ImportComplete
        EventLogEntry("Vendor product import complete: " & _NewVendorProducts & " new products.", EventLogType.Information)
        _NewVendorProducts = 0
    End Sub

    Private Sub _PriceListImport_ImportComplete() Handles _PriceListImport.ImportComplete
        EventLogEntry("Vendor pricing import complete.", EventLogType.Information)
    End Sub

    Private Sub FileTransfer_TransferComplete(Success As Boolean, Message As String, LastTransferDate As Date) Handles FileTransfer.TransferComplete
        If Success Then
            LastTransferDate = Now
        End If
    End Sub

    ''' <summary>
    ''' The import class and file name depend on DefaultExportFormat. The file is imported only if
    ''' it exists and was last written more than ProductFileImportDelay minutes ago. Because of that
    ''' wait, a file still being written by a transfer is left for a later run.
    ''' </summary>
    Private Sub ProductImport()
        Try
            Debug.WriteLine("Importing Products for """ & Globals.GlobalSettings.CurrentFacility.LoftsCustomerCode & """")
            ' CASHLESS gets the cashless importer. Every other format, including ones not listed
            ' below, gets TFProductIO.
            If Globals.GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.CASHLESS Then
                _TFProductImport = New CashlessProductImport
            Else
                _TFProductImport = New TFProductIO
            End If

            ' The formats listed here read "products.CSV". CASHLESS is not in the list, so it
            ' falls through to "CustomerItems.txt", and any other format reads "menu.txt".
            If Globals.GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.TAB _
                    Or Globals.GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.BMS _
                    Or Globals.GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.AIM14 _
                    Or Globals.GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.AIM14SingleFile _
                    Or Globals.GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.HMS _
                    Or Globals.GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.KSS50 _
                    Or Globals.GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.KSS51 _
                    Or Globals.GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.KSS52 _
                    Or Globals.GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.KSS53 _
                    Or Globals.GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.KSS50n2 _
                    Or Globals.GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.GETTLE3 _
                    Or Globals.GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.GETTLE4 _
                    Or Globals.GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.GETTLE4SELVONIACOUNTY _
                    Or Globals.GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.BelvolinCorrectionalCenter Then
                ' With zero or one facility, the file comes from the station's site folder. With
                ' two or more, it comes from the shared ACHImportFolder.
                If Globals.GlobalSettings.Facilities.Count < 2 Then
                    _TFProductImport.FileName = IO.Path.Combine(Globals.GlobalSettings.StationConfig.SiteFolder, "products.CSV")
                Else
                    _TFProductImport.FileName = IO.Path.Combine(Globals.GlobalSettings.UserOptions.ACHImportFolder, "products.CSV")
                End If
            Else
                If Globals.GlobalSettings.UserOptions.DefaultExportFormat = TFOrderIO.OrderFormatEnum.CASHLESS Then
                    _TFProductImport.FileName = IO.Path.Combine(Globals.GlobalSettings.StationConfig.SiteFolder, "CustomerItems.txt")
                Else
                    _TFProductImport.FileName = IO.Path.Combine(Globals.GlobalSettings.StationConfig.SiteFolder, "menu.txt")
                End If
            End If
            ' Products always go into the first inventory location, whatever the facility count.
            _TFProductImport.Inventory = Globals.GlobalSettings.InventoryLocations(0)
            Dim Info As New IO.FileInfo(_TFProductImport.FileName)
            If Info.Exists Then
                ' For example, with a delay of 5, a file written at 10:02 is skipped at 10:05 and
                ' imported on the first run after 10:07. A delay of 0 imports any file whose write
                ' time is before now.
                If Info.LastWriteTime < Now.AddMinutes(-Globals.GlobalSettings.UserOptions.ProductFileImportDelay) Then
                    _TFProductImport.Import()
                    If _ProductUpdates IsNot Nothing Then
                        ' Loops until no entry for the current facility code remains, so duplicate
                        ' entries from repeated downloads are all cleared. Entries for other site
                        ' codes are left in place.
                        While _ProductUpdates.Contains(Globals.GlobalSettings.CurrentFacility.LoftsCustomerCode)
                            Debug.WriteLine("Removing pending product update entry for """ & Globals.GlobalSettings.CurrentFacility.LoftsCustomerCode & """")
                            _ProductUpdates.Remove(Globals.GlobalSettings.CurrentFacility.LoftsCustomerCode)
                        End While
                    End If
                    _ProductUpdate = False
                    ' Clears the transfer object's product flag as well as this class's flag, so
                    ' both report no pending product update.
                    Me.FileTransfer.ProductUpdate = False
                    Dim FInfo As New IO.FileInfo(_TFProductImport.FileName)
                    If FInfo.Exists Then
                        If Not IO.Directory.Exists(IO.Path.Combine(_TFProductImport.FileName, "Archive")) Then
                            IO.Directory.CreateDirectory(IO.Path.Combine(FInfo.Directory.FullName, "Archive"))
                        End If
                        ' The file is copied and then deleted rather than moved. Overwrite is
                        ' True, so a copy with the same name replaces the earlier one. The suffix
                        ' uses "HH", the 24-hour clock, so copies twelve hours apart get different
                        ' names.
                        FInfo.CopyTo(IO.Path.Combine(FInfo.Directory.FullName, "Archive/" & FInfo.Name & Now.ToString("MMddyyyyHHmmss")), True)
                        ' Deleting the source after archiving means the next run finds no file and
                        ' imports nothing until a new download arrives.
                        FInfo.Delete()
                    End If
                End If
            End If
        Catch ex As Exception
            ' The failed file goes to a Failures folder beside it and is removed, so the same file
            ' is not retried on the next run. The pending update entries and flags are not cleared
            ' on this path.
            Dim FInfo As New IO.FileInfo(_TFProductImport.FileName)
            If FInfo.Exists Then
                If Not IO.Directory.Exists(IO.Path.Combine(_TFProductImport.FileName, "Failures")) Then
                    IO.Directory.CreateDirectory(IO.Path.Combine(FInfo.Directory.FullName, "Failures"))
                End If
                ' The suffix is the 14-digit month, day, year, 24-hour time and seconds, appended
                ' straight after the extension with no separator.
                FInfo.CopyTo(IO.Path.Combine(FInfo.Directory.FullName, "Failures/" & FInfo.Name & Now.ToString("MMddyyyyHHmmss")), True)
                FInfo.Delete()
            End If
            EventLog.WriteEntry("Automatic Product Import Failed:  " & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same age check, pending-entry clearing and archive or failure handling as
    ''' ProductImport. The difference is the single "VendingMachines.CSV" file and a customer entity
    ''' that must be set before importing.
    ''' </summary>
    Private Sub VendingMachineImport()
        Try
            Debug.WriteLine("Importing Vending Machines for """ & Globals.GlobalSettings.CurrentFacility.LoftsCustomerCode & """")
            _TFVendImport = New TFVendingMachineIO
            If Globals.GlobalSettings.Facilities.Count < 2 Then
                _TFVendImport.FileName = IO.Path.Combine(Globals.GlobalSettings.StationConfig.SiteFolder, "VendingMachines.CSV")
            Else
                _TFVendImport.FileName = IO.Path.Combine(Globals.GlobalSettings.UserOptions.ACHImportFolder, "VendingMachines.CSV")
            End If
            Dim Info As New IO.FileInfo(_TFVendImport.FileName)
            If Info.Exists Then
                If Info.LastWriteTime < Now.AddMinutes(-Globals.GlobalSettings.UserOptions.ProductFileImportDelay) Then
                    Dim FEL As New FinancialEntityList
                    FEL.DBFind(True, FinancialEntityList.DBFindEnum.All, FinancialEntity.EntityGroupEnum.CustomerSite)
                    ' The first entity returned by the customer site lookup becomes the import's
                    ' customer. If the lookup returns nothing, the error is handled by the Catch
                    ' below, which moves the file to Failures.
                    _TFVendImport.Customer = FEL(0)
                    _TFVendImport.Import()
                    If _VendingMachineUpdates IsNot Nothing Then
                        While _VendingMachineUpdates.Contains(Globals.GlobalSettings.CurrentFacility.LoftsCustomerCode)
                            Debug.WriteLine("Removing pending vending machine update entry for """ & Globals.GlobalSettings.CurrentFacility.LoftsCustomerCode & """")
                            _VendingMachineUpdates.Remove(Globals.GlobalSettings.CurrentFacility.LoftsCustomerCode)
                        End While
                    End If
                    _VendingMachineUpdate = False
                    ' Clears the transfer object's vending machine flag together with
                    ' _VendingMachineUpdate.
                    Me.FileTransfer.VendMachineUpdate = False
                    Dim FInfo As New IO.FileInfo(_TFVendImport.FileName)
                    If FInfo.Exists Then
                        If Not IO.Directory.Exists(IO.Path.Combine(_TFVendImport.FileName, "Archive")) Then
                            IO.Directory.CreateDirectory(IO.Path.Combine(FInfo.Directory.FullName, "Archive"))
                        End If
                        FInfo.CopyTo(IO.Path.Combine(FInfo.Directory.FullName, "Archive/" & FInfo.Name & Now.ToString("MMddyyyyHHmmss")), True)
                        FInfo.Delete()
                    End If
                End If
            End If
        Catch ex As Exception
            Dim FInfo As New IO.FileInfo(_TFVendImport.FileName)
            If FInfo.Exists Then
                If Not IO.Directory.Exists(IO.Path.Combine(_TFVendImport.FileName, "Failures")) Then
                    IO.Directory.CreateDirectory(IO.Path.Combine(FInfo.Directory.FullName, "Failures"))
                End If
                FInfo.CopyTo(IO.Path.Combine(FInfo.Directory.FullName, "Failures/" & FInfo.Name & Now.ToString("MMddyyyyHHmmss")), True)
                FInfo.Delete()
            End If
            EventLog.WriteEntry("Automatic Vending Machine Import Failed:  " & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Works like the CASHLESS branch of ProductImport, but always uses the cashless importer and
    ''' "CustomerItems.txt" from the site folder, whatever DefaultExportFormat says. Facility count
    ''' plays no part here.
    ''' </summary>
    Private Sub CashlessProductImport()
        Try
            Debug.WriteLine("Importing Products for """ & Globals.GlobalSettings.CurrentFacility.LoftsCustomerCode & """")
            _TFProductImport = New CashlessProductImport
            _TFProductImport.FileName = IO.Path.Combine(Globals.GlobalSettings.StationConfig.SiteFolder, "CustomerItems.txt")
            _TFProductImport.Inventory = Globals.GlobalSettings.InventoryLocations(0)
            Dim Info As New IO.FileInfo(_TFProductImport.FileName)
            If Info.Exists Then
                If Info.LastWriteTime < Now.AddMinutes(-Globals.GlobalSettings.UserOptions.ProductFileImportDelay) Then
                    _TFProductImport.Import()
                    If _ProductUpdates IsNot Nothing Then
                        While _ProductUpdates.Contains(Globals.GlobalSettings.CurrentFacility.LoftsCustomerCode)
                            Debug.WriteLine("Removing pending product update entry for """ & Globals.GlobalSettings.CurrentFacility.LoftsCustomerCode & """")
                            _ProductUpdates.Remove(Globals.GlobalSettings.CurrentFacility.LoftsCustomerCode)
                        End While
                    End If
                    _ProductUpdate = False
                    Me.FileTransfer.ProductUpdate = False
                    Dim FInfo As New IO.FileInfo(_TFProductImport.FileName)
                    If FInfo.Exists Then
                        If Not IO.Directory.Exists(IO.Path.Combine(_TFProductImport.FileName, "Archive")) Then
                            IO.Directory.CreateDirectory(IO.Path.Combine(FInfo.Directory.FullName, "Archive"))
                        End If
                        FInfo.CopyTo(IO.Path.Combine(FInfo.Directory.FullName, "Archive/" & FInfo.Name & Now.ToString("MMddyyyyHHmmss")), True)
                        FInfo.Delete()
                    End If
                End If
            End If
        Catch ex As Exception
            Dim FInfo As New IO.FileInfo(_TFProductImport.FileName)
            If FInfo.Exists Then
                If Not IO.Directory.Exists(IO.Path.Combine(_TFProductImport.FileName, "Failures")) Then
                    IO.Directory.CreateDirectory(IO.Path.Combine(FInfo.Directory.FullName, "Failures"))
                End If
                FInfo.CopyTo(IO.Path.Combine(FInfo.Directory.FullName, "Failures/" & FInfo.Name & Now.ToString("MMddyyyyHHmmss")), True)
                FInfo.Delete()
            End If
            EventLog.WriteEntry("Automatic Product Import Failed:  " & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the other imports, this one checks neither whether the file exists nor how old it is,
    ''' and neither archives nor deletes it. The folder choice is the only file handling here, and a
    ''' failure is only logged.
    ''' </summary>
    Private Sub CreditReasonsImport()
        Try
            Debug.WriteLine("Importing CreditReasons for """ & Globals.GlobalSettings.CurrentFacility.LoftsCustomerCode & """")
            Dim CreditReasonImport As New TFCreditReasonIO
            If Globals.GlobalSettings.Facilities.Count < 2 Then
                CreditReasonImport.FileName = IO.Path.Combine(Globals.GlobalSettings.StationConfig.SiteFolder, "CreditReasons.CSV")
            Else
                CreditReasonImport.FileName = IO.Path.Combine(Globals.GlobalSettings.UserOptions.ACHImportFolder, "CreditReasons.CSV")
            End If
            ' Pending credit reason entries and the flag are cleared only if Import returns
            ' without throwing. On failure they stay set.
            CreditReasonImport.Import()
            If _CreditReasonUpdates IsNot Nothing Then
                While _CreditReasonUpdates.Contains(Globals.GlobalSettings.CurrentFacility.LoftsCustomerCode)
                    Debug.WriteLine("Removing pending credit reason update entry for """ & Globals.GlobalSettings.CurrentFacility.LoftsCustomerCode & """")
                    _CreditReasonUpdates.Remove(Globals.GlobalSettings.CurrentFacility.LoftsCustomerCode)
                End While
            End If
            _CreditReasonUpdate = False
        Catch ex As Exception
            EventLog.WriteEntry("Automatic Credit Reasons Import Failed:  " & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The vendor comes from the ImportVendor option. The inventory location is chosen before the
    ''' file name, and the file name comes from the CustomerVendorProductExportFileName option
    ''' rather than a fixed name.
    ''' </summary>
    Private Sub VendorProductImport()
        Try
            _VendorProductImport = New VendorProductImport
            Dim FEL As New FinancialEntityList
            _VendorProductImport.VendorEntityID = Globals.GlobalSettings.UserOptions.ImportVendor
            ' With exactly one inventory location, that location is used. Otherwise the location
            ' comes from the fund of the default sale entity.
            If Globals.GlobalSettings.InventoryLocations.Count = 1 Then
                _VendorProductImport.Inventory = Globals.GlobalSettings.InventoryLocations(0)
            Else
                ' The fund looked up by DefaultSaleEntityID supplies an InventoryID. An ID of 0
                ' falls back to the first location, and a value such as 7 selects the location
                ' found by ID 7.
                Dim InvID As Long = Globals.GlobalSettings.SiteFunds.Find(Globals.GlobalSettings.UserOptions.DefaultSaleEntityID).InventoryID
                If InvID = 0 Then
                    _VendorProductImport.Inventory = Globals.GlobalSettings.InventoryLocations(0)
                Else
                    _VendorProductImport.Inventory = Globals.GlobalSettings.InventoryLocations.Find(InvID)
                End If
            End If
            ' Uses the same folder rule as the other imports: the site folder for fewer than two
            ' facilities, the ACH import folder otherwise.
            If Globals.GlobalSettings.Facilities.Count < 2 Then
                _VendorProductImport.FileName = IO.Path.Combine(Globals.GlobalSettings.StationConfig.SiteFolder, Globals.GlobalSettings.UserOptions.CustomerVendorProductExportFileName)
            Else
                _VendorProductImport.FileName = IO.Path.Combine(Globals.GlobalSettings.UserOptions.ACHImportFolder, Globals.GlobalSettings.UserOptions.CustomerVendorProductExportFileName)
            End If
            Dim Info As New IO.FileInfo(_VendorProductImport.FileName)
            If Info.Exists Then
                If Info.LastWriteTime < Now.AddMinutes(-Globals.GlobalSettings.UserOptions.ProductFileImportDelay) Then
                    _VendorProductImport.Import()
                    ' Only the vendor product flag is cleared. This import keeps no per-site list.
                    _VendorProductUpdate = False
                    Dim FInfo As New IO.FileInfo(_VendorProductImport.FileName)
                    If FInfo.Exists Then
                        If Not IO.Directory.Exists(IO.Path.Combine(_VendorProductImport.FileName, "Archive")) Then
                            IO.Directory.CreateDirectory(IO.Path.Combine(FInfo.Directory.FullName, "Archive"))
                        End If
                        FInfo.CopyTo(IO.Path.Combine(FInfo.Directory.FullName, "Archive/" & FInfo.Name & Now.ToString("MMddyyyyHHmmss")), True)
                        FInfo.Delete()
                    End If
                End If
            End If
        Catch ex As Exception
            Dim FInfo As New IO.FileInfo(_VendorProductImport.FileName)
            If FInfo.Exists Then
                If Not IO.Directory.Exists(IO.Path.Combine(_VendorProductImport.FileName, "Failures")) Then
                    IO.Directory.CreateDirectory(IO.Path.Combine(FInfo.Directory.FullName, "Failures"))
                End If
                FInfo.CopyTo(IO.Path.Combine(FInfo.Directory.FullName, "Failures/" & FInfo.Name & Now.ToString("MMddyyyyHHmmss")), True)
                FInfo.Delete()
            End If
            ' Unlike the product and vending machine imports, a failure here also clears the
            ' pending flag. The failed file has already been moved to Failures, so the import is
            ' not retried until a new download sets the flag again.
            _VendorProductUpdate = False
            ' Logs only ex.Message through EventLogEntry as an error, while the other import
            ' failures write the full exception text straight to EventLog.
            EventLogEntry("Automatic vendor product import failed: " & ex.Message, EventLogType.Error)
        End Try
    End Sub

End Class
