' Two periodic service tasks: importing a vendor product price list from a CSV file, and starting
' background file transfers. VendorPricingImport picks Products.csv from a folder chosen by
' facility count. It imports the file into the onsite customer's price list once the file has gone
' unwritten for the configured delay. It then moves the file into an Archive folder, or into a
' Failures folder on an exception. AttemptFileTransfer builds a TransferThreadWrapper in the
' shared FileTransfer field, queues its work on the thread pool, then stamps the facility's
' last-transfer time.
Imports System.IO
Imports System.Net
Imports System.ServiceProcess
Imports System.Threading
Imports libLockdown
Imports libLockdown.Globals

Partial Public Class LockdownService
  Inherits ServiceBase

#Region "Cycle Methods"

#Region "Update Methods"

  ''' <summary>
  ''' Exceptions are caught and logged rather than rethrown, so a failed import does not end the
  ''' service cycle that called it.
  ''' </summary>
  Private Sub VendorPricingImport()
    Try
      _PriceListImport = New TFPriceListIO
      ' With fewer than two facilities, including zero, the file is read from the station's site
      ' folder; with two or more, from the ACH import folder.
      If (GlobalSettings.Facilities.Count < 2) Then
        _PriceListImport.FileName = Path.Combine(GlobalSettings.StationConfig.SiteFolder, "Products.csv")
      Else
        _PriceListImport.FileName = Path.Combine(GlobalSettings.UserOptions.ACHImportFolder(), "Products.csv")
      End If
      ' Nothing is imported unless an onsite customer is set and its price list ID is found in the
      ' database; the first match is used.
      If (GlobalSettings.OnsiteCustomerDetail IsNot Nothing) Then
        Dim PLL As New PriceListList
        PLL.DBFind(PriceListList.DBFindEnum.ByID, GlobalSettings.OnsiteCustomerDetail.PriceListID)
        If (PLL.Count > 0) Then
          Dim PL = PLL.Item(0)
          _PriceListImport.PriceList = PL
          Dim FI As New FileInfo(_PriceListImport.FileName)
          ' With a 10-minute delay, a file last written at 09:55 is skipped at 10:00 and imported
          ' only once the clock passes 10:05.
          If (FI.Exists AndAlso FI.LastWriteTime < DateTime.Now.AddMinutes(-GlobalSettings.UserOptions.ProductFileImportDelay())) Then
            _PriceListImport.Import()
            ' The Catch block clears this flag too, so after an import attempt it ends false
            ' whether the import succeeded or threw.
            _ProductUpdate = False
            ' A fresh FileInfo is read after the import, and the Exists check skips archiving if
            ' the file is no longer there.
            Dim FInfo As New IO.FileInfo(_PriceListImport.FileName)
            If (FInfo.Exists) Then
              If (Not Directory.Exists(Path.Combine(_PriceListImport.FileName, "Archive"))) Then
                IO.Directory.CreateDirectory(Path.Combine(FInfo.Directory.FullName, "Archive"))
              End If
              ' The archive name is the full file name plus a MMddyyyyHHmmss stamp, giving
              ' Products.csv03152024021530. Deleting the original stops the next cycle from
              ' importing it again.
              FInfo.CopyTo(Path.Combine(FInfo.Directory.FullName, $"Archive/{FInfo.Name}{DateTime.Now.ToString("MMddyyyyHHmmss")}"), True)
              FInfo.Delete()
            End If
          End If
        End If
      End If
    Catch ex As Exception
      ' On an exception, the file, if still present, is moved into a Failures folder beside it
      ' with the same timestamp naming, so the next cycle does not pick it up again.
      Dim FInfo As New IO.FileInfo(_PriceListImport.FileName)
      If (FInfo.Exists) Then
        If (Not Directory.Exists(Path.Combine(_PriceListImport.FileName, "Failures"))) Then
          IO.Directory.CreateDirectory(Path.Combine(FInfo.Directory.FullName, "Failures"))
        End If
        FInfo.CopyTo(Path.Combine(FInfo.Directory.FullName, $"Failures/{FInfo.Name}{DateTime.Now.ToString("MMddyyyyHHmmss")}"), True)
        FInfo.Delete()
      End If
      _ProductUpdate = False
      EventLogEntry($"Automatic vendor product pricing import failed: {ex.Message}", EventLogType.Error)
    End Try
  End Sub


#End Region

#Region "FileTransfer Methods"

  ''' <summary>
  ''' When ForceTransfer is True the time check is skipped; otherwise a transfer starts only when
  ''' more than five minutes have passed since the facility's last recorded transfer.
  ''' </summary>
  Private Sub AttemptFileTransfer(ForceTransfer As Boolean)
    Try
      ' Expect100Continue is a process-wide ServicePointManager setting, so this affects every
      ' later HTTP request in the service; this method never turns it back on.
      If GlobalSettings.UserOptions.FileTransferDisable100Continue() Then
        ServicePointManager.Expect100Continue = False
      End If
      If GlobalSettings.UserOptions.FileTransferEnabled Then
        Dim LastFileTransfer = GlobalSettings.CurrentFacility.UserOptions.FileTransferLast()
        If DateTime.Now.Subtract(LastFileTransfer) > TimeSpan.FromMinutes(5) _
          Or DateTime.Now.Subtract(LastFileTransfer) > TimeSpan.FromDays(1) _
          Or ForceTransfer Then
          ' Warehouse stations pass the full customer list and the customer import path and run
          ' OrderDownload. Other stations pass the facility's download folder and run
          ' SiteFileTransfer.
          If GlobalSettings.UserOptions.IsWarehouse() Then
            Dim CL As New CustomerDetailList
            CL.DBFind(CustomerDetailList.DBFindEnum.All, 0)
            FileTransfer = New TransferThreadWrapper(GlobalSettings.CurrentFacility.UserOptions.EmailSiteCode(),
                                                     GlobalSettings.UserOptions.LockdownTransferEndpoint(),
                                                     GlobalSettings.CurrentFacility.UserOptions.LockdownTransferAccessToken(),
                                                     GlobalSettings.CurrentFacility.UserOptions.EmailSiteCode(),
                                                     GlobalSettings.CurrentFacility.UserOptions.WebserviceFileTransferEnabled(),
                                                     CL,
                                                     GlobalSettings.CurrentFacility.LoftsCustomerCode,
                                                     GlobalSettings.UserOptions.CustomerSitePassword,
                                                     GlobalSettings.UserOptions.WarehouseCode(),
                                                     GlobalSettings.UserOptions.WarehousePassword(),
                                                     GlobalSettings.UserOptions.WebServiceEndpoint(), GlobalSettings.UserOptions.CustomerImportPath())
            ' The work runs on a thread-pool thread, so this method returns at once, and
            ' exceptions raised inside the transfer are not caught by this Try.
            ThreadPool.QueueUserWorkItem(AddressOf FileTransfer.OrderDownload)
          Else
            FileTransfer = New TransferThreadWrapper(GlobalSettings.CurrentFacility.UserOptions.EmailSiteCode(),
                                                     GlobalSettings.UserOptions.LockdownTransferEndpoint(),
                                                     GlobalSettings.CurrentFacility.UserOptions.LockdownTransferAccessToken(),
                                                     GlobalSettings.CurrentFacility.UserOptions.EmailSiteCode(),
                                                     GlobalSettings.CurrentFacility.UserOptions.WebserviceFileTransferEnabled(),
                                                     GlobalSettings.CurrentFacility.LoftsCustomerCode,
                                                     GlobalSettings.UserOptions.CustomerSitePassword,
                                                     GlobalSettings.UserOptions.WarehouseCode(),
                                                     GlobalSettings.UserOptions.WarehousePassword(),
                                                     GlobalSettings.UserOptions.WebServiceEndpoint(), GlobalSettings.CurrentFacility.LoftsDownloadFolder)
            ThreadPool.QueueUserWorkItem(AddressOf FileTransfer.SiteFileTransfer)
          End If
          ' The time is stamped when the work is queued, not when it finishes, so a failed
          ' transfer still waits the full interval unless forced.
          GlobalSettings.CurrentFacility.UserOptions.FileTransferLast = DateTime.Now
        End If
      End If
    Catch ex As Exception
      ' The full exception text, including the stack trace, is written to the service's event log.
      EventLog.WriteEntry($"Problem performing file transfers: {ex.ToString}")
    End Try
  End Sub


#End Region

#End Region

End Class
