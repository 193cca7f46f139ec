#Region "Header"
' ****************************************************************************************
' Lockdown Windows Service
'
'   Notes: This is the main class of the Lockdown Windows Service.
' ****************************************************************************************
#End Region ' Header

Imports libLockdown
Imports libLockdown.Data
Imports System.Data.SqlClient
Imports System.Threading
Imports System.ServiceModel

''' ----------------------------------------------------------------------------------------
''' <summary>
''' Main class for the Lockdown Windows Service.
''' </summary>
''' ----------------------------------------------------------------------------------------
Partial Public Class LockdownService
    Inherits System.ServiceProcess.ServiceBase


#Region " == Private mehtods == "

    ''' <summary>
    ''' Runs the Windows service's periodic upkeep: daily work-release card top-ups, a pending
    ''' database-failure notice, daily vending invoice finalization, status flags for the main
    ''' screen, a WCF proxy host, UDP packet handlers, and the installer that registers the service.
    ''' GlobalSettings.UserOptions is the shared store that links these routines: last-run dates
    ''' gate the once-a-day work, and the results are written back as status values for other code
    ''' to read. The proxy host stays open until _proxyHostCancellationToken is cancelled.
    ''' GetServerList registers its packet handlers only from its second call onward, so the calling
    ''' order matters.
    ''' </summary>
    Private Sub WRDebitCardAutoTopOff()
        Dim DoAutoTopOff = (GlobalSettings.UserOptions.WorkReleaseDebitCardAutoTopOff("") _
                            AndAlso (GlobalSettings.UserOptions.WorkReleaseDebitCardLastAutoTopOff("").Date < DateNow.Date) _
                            AndAlso (Not GlobalSettings.UserOptions.DebitDemoMode("")))

        If DoAutoTopOff Then
            Dim WRProperties As New ResidentPropertyList
            ' Loads the resident property rows of the configured work-release card group. In the
            ' loop, each row's ItemNumber is the card looked up for its balance and its EntityID
            ' selects the resident's fund.
            WRProperties.DBFind(True, ResidentPropertyList.DBFindEnum.ByGroupID, GlobalSettings.UserOptions.WorkReleaseDebitCardPropertyGroupID(""), Nothing, 0)

            Dim sb As New Text.StringBuilder
            Dim topOffIssues As String = String.Empty

            If WRProperties.Count > 0 Then
                ' All entity IDs are gathered so that one query fetches every resident fund; the
                ' loop then finds funds in memory instead of querying once per resident.
                Dim residents = WRProperties.BuildIDList(ResidentPropertyList.IDListTypeEnum.EntityID)

                Dim wrFundsList As New FinancialEntityList
                wrFundsList.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, residents)
                Dim wrFund As FinancialEntity = Nothing

                For Each p In WRProperties
                    ' Cleared on every pass so a failure is reported against this row's resident,
                    ' not the previous one's. If the balance lookup throws before the fund is
                    ' found, the resident appears only in the event log, not in the issue text.
                    wrFund = Nothing
                    'first check if resident has to be considered:
                    Try
                        Dim cardBalance As Long = DebitCardsTokenized.GetCardBalanceLong(p.ItemNumber)
                        ' Only cards below the target are topped up, and cards at or above it are
                        ' left alone. Example: target 5000 and balance 3200 give amountToFill
                        ' 1800.
                        If cardBalance < GlobalSettings.UserOptions.WRPhysicalCardAmount("") Then 'amount on card is less than what we want it to be
                            wrFund = wrFundsList.Find(p.EntityID)
                            Dim amountToFill = GlobalSettings.UserOptions.WRPhysicalCardAmount("") - cardBalance
                            ' Requests the same difference as amountToFill, and the return value
                            ' is taken as the amount actually moved. If no fund matched and wrFund
                            ' is Nothing, this call raises an exception that lands in the catch,
                            ' so nothing is added to the issue text.
                            Dim moved = wrFund.MoveMoneyToWorkReleaseCardCaldenex(0, GlobalSettings.UserOptions.WRPhysicalCardAmount("") - cardBalance, cardBalance)
                            ' Partial loads are reported. Asking for 1800 and moving 1000 adds a
                            ' line with both amounts in money format.
                            If amountToFill > moved Then
                                sb.Append($"Card not fully loaded for resident {wrFund.ResidentIDString}: Amount to fill - {MoneyFormat(amountToFill)}, Amount actually moved - {MoneyFormat(moved)}{vbNewLine}")
                            End If
                        End If
                    Catch ex As Exception
                        ' The catch is inside the loop, so one failing card does not stop the
                        ' remaining residents from being processed.
                        EventLogEntry("Error during Caldenex WR Auto Top-off: ", EventLogType.[Error], ex)
                        If wrFund IsNot Nothing Then
                            sb.Append($"Card load failed for {wrFund.ResidentIDString}{vbNewLine}")
                        End If
                    End Try
                Next
                topOffIssues = sb.ToString
            End If

            If Not String.IsNullOrWhiteSpace(topOffIssues) Then
                ' Each batch gets a blank line and a timestamp header and is appended to the
                ' stored option, so earlier reports build up instead of being replaced.
                topOffIssues = vbNewLine & DateNow.ToString("G") & vbNewLine & topOffIssues
                GlobalSettings.UserOptions.CaldenexWRAutoTopOffIssues("") &= topOffIssues
            End If

            GlobalSettings.UserOptions.WorkReleaseDebitCardLastAutoTopOff("") = DateNow
        End If
    End Sub

    Private Sub ProcessFailedDBUpdateNotifications()
        ' Sends only when both the stored failure message and the transfer endpoint are set. The
        ' message is cleared only after the notification call returns, so an exception leaves it
        ' in place for a later attempt.
        If (Not String.IsNullOrEmpty(GlobalSettings.UserOptions.FailedToAddUniqueIndexToAccounts(""))) AndAlso (Not String.IsNullOrEmpty(GlobalSettings.UserOptions.LockdownTransferEndpoint(""))) Then
            Dim transSvc As ILockdownTransferSvc = ServiceWrappers.GetLockdownTransfer()
            ' The notification text is the stored message, a space, and the site code.
            transSvc.CreateAdminNotificationFromLockdown(GlobalSettings.UserOptions.FailedToAddUniqueIndexToAccounts("") & " " & GlobalSettings.UserOptions.EmailSiteCode("").ToString)
            GlobalSettings.UserOptions.FailedToAddUniqueIndexToAccounts("") = ""
        End If
    End Sub

    ''' <summary>
    ''' Finalizes the vending fund's invoices once per day at the configured post time, then moves
    ''' that time forward by one day.
    ''' </summary>
    Private Sub FinalizeVendingMachineInvoices()
        Try
            ' Once a day, finalize vending machine invoices
            If GlobalSettings.UserOptions.LastVendingPostTime("") < DateNow Then
                ' The current user needs either of the two rights. Without them, or without a
                ' vending fund, the post time is not moved, so the check repeats on every call.
                If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.OnsiteOrderPost) OrElse GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.EditVendingMachines) Then
                    Dim vendingFund = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.DefaultSaleEntityID(""))
                    If vendingFund IsNot Nothing Then
                        Dim postedInvoices As New InvoiceList
                        Dim iExportGEPage As Boolean = False
                        postedInvoices.DBFind(InvoiceList.DBFindEnum.AllByCustomerSiteID, vendingFund.CustomerID, False)
                        If postedInvoices.Count > 0 Then
                            For Each postedInvoice In postedInvoices
                                ' Collect invoices are skipped. Every other invoice is finalized
                                ' against its first invoice transaction and then exported. If an
                                ' invoice has no transactions, Item(0) throws and the outer catch
                                ' ends the method before the post time is moved, so the next call
                                ' tries again.
                                If Not postedInvoice.IsCollect Then
                                    Dim SellerTransactionList As New TransactionList()
                                    SellerTransactionList.DBFind(True, TransactionList.DBFindEnum.InvoiceTransByInvoiceID, postedInvoice.InvoiceID)
                                    postedInvoice.FinalizeInvoice(SellerTransactionList.Item(0))
                                    postedInvoice.ExportOrderToWarehouse()
                                End If
                            Next

                            ' The export gets the whole list as fetched, including collect
                            ' invoices, not only the ones finalized above.
                            If GlobalSettings.UserOptions.GoldenEagleInterfaceEnabled("") AndAlso Not GlobalSettings.UserOptions.GoldenEagleResidentsOnly("") Then
                                Dim EagleInterface As New EagleIO
                                EagleInterface.ExportLANDAVELFile(postedInvoices, Nothing)
                            End If

                            If GlobalSettings.UserOptions.PrinebexInterfaceEnabled("") Then
                                Dim PrinebexInterface As New PrinebexIO
                                PrinebexInterface.ExportLANDAVELFile(postedInvoices, Nothing)
                            End If

                        End If

                        'BATA-93,BATA-72: If vending machine posting time is set for today at 11:00pm, then the lastvendingposttime  should be 11:00pm of tomorrow.
                        'Using Datenow function may set the post time to same day, which {for 11:00 PM settings } will trigger vending machine posting to happen again on the same day which is not correct. Corrected this issue by 
                        'incrementing current date by 1 day.
                        Dim nextPostTime = GlobalSettings.UserOptions.LastVendingPostTime("")
                        ' DateTime.Today is used here rather than DateNow, so the new date is
                        ' always the day after the machine's local date.
                        Dim nextDate = System.DateTime.Today.AddDays(1)

                        ' Keeps the hour, minute and second of the old post time on tomorrow's
                        ' date. Example: a stored time of 23:00 today, handled at 23:00:05,
                        ' becomes 23:00:00 tomorrow. This happens even when no invoices were
                        ' found.
                        GlobalSettings.UserOptions.LastVendingPostTime("") = New DateTime(nextDate.Year, nextDate.Month, nextDate.Day, nextPostTime.Hour, nextPostTime.Minute, nextPostTime.Second)
                    End If
                End If
            End If
        Catch ex As Exception
            EventLogEntry(String.Format("FinalizeVendingMachineInvoices: {0}", ex.Message), EventLogType.[Error])
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes the status values that other code reads: the balance of each cash drawer, the
    ''' unposted handheld flag, the unfinalized invoice flag, and the list of bond funds awaiting
    ''' bond-out.
    ''' </summary>
    Private Sub ProcessMainStatusQueries()

        Try

            'Refresh the CashDrawer balance status statuses...
            Dim cashdrawers As New CashDrawerList()
            cashdrawers.DBFind(CashDrawerList.DBFindEnum.All, 0)

            For Each cashdrawer As CashDrawer In cashdrawers
                ' Each drawer's balance is recomputed, and a new value is written only when it
                ' differs from the stored one, which avoids needless writes.
                Dim cdBalance As Long = GlobalSettings.CashDrawerAmountByCashdrawer(cashdrawer, True)
                Dim currentNotifiedBalance = GlobalSettings.UserOptions.GetCashDrawerBalanceStatus(cashdrawer.CashDrawerID)
                If cdBalance <> currentNotifiedBalance Then
                    'Below setting will be used if we need to display a warning or send an email,etc
                    'about an unattended high balance in the cashdrawer(resident autowithdraw from ld is causing this).
                    'currently setting UserOptionsControl checks this flag and display warning when needed.
                    GlobalSettings.UserOptions.SetCashDrawerBalanceStatus(cashdrawer.CashDrawerID, cdBalance)
                End If
            Next

            ' Here to make sure that in case of some kind of error Lockdown didn't end up in infinite loop of saving.
            ' In this case _CashdrawerUpdateInProgress set to 0 and changes will never be written to DB.                                    
            cashdrawers.DBUpdate()

            'Refresh the system statuses

            If GlobalSettings.UserOptions.HandheldEnable("") Then
                ' The flag is true when at least one unposted handheld transaction exists. When
                ' handhelds are disabled, the flag is not touched and keeps its last value.
                Dim tCount As Integer = HandheldTransactionList.DBCount(HandheldTransactionList.DBCountEnum.AllUnposted, Nothing)
                If tCount > 0 Then
                    GlobalSettings.UserOptions.HandheldUnpostedCountStatus("") = True
                Else
                    GlobalSettings.UserOptions.HandheldUnpostedCountStatus("") = False
                End If
            End If

            'Check for Unfinalized Invoices in Vend Fund
            Dim SiteFund = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.DefaultSaleEntityID(""))
            If SiteFund IsNot Nothing Then
                Dim postedInvoices As New InvoiceList
                postedInvoices.DBFind(InvoiceList.DBFindEnum.AllNotFinalizedWithCustomerSiteID, SiteFund.CustomerID, False)
                ' True when the site fund has any invoice that is not finalized. If the site fund
                ' is not found, the flag keeps its previous value.
                GlobalSettings.UserOptions.OpenUnfinalizedInvoiceStatus("") = (postedInvoices.Count > 0)
            End If

            If GlobalSettings.UserOptions.BondOptionsEnabled("") Then
                Dim actualBondFundItems As New FinancialEntityList
                Dim actualTransactions As New TransactionList

                If GlobalSettings.UserOptions.ShowCancelledBondsOnBondOutScreen("") Then
                    actualBondFundItems.DBFind(True, FinancialEntityList.DBFindEnum.BondFunds, 0)
                Else
                    actualBondFundItems.DBFind(True, FinancialEntityList.DBFindEnum.BondFunds, 0)
                End If

                If actualBondFundItems.Count > 0 Then
                    Dim array As String = String.Empty

                    For Each financialentity As FinancialEntity In actualBondFundItems
                        actualTransactions.DBFind(True, TransactionList.DBFindEnum.GetTransactionForFinEntityFromBondReleaseDate, financialentity.EntityID)
                        ' A bond fund with no transaction since its bond release date is added to
                        ' the comma-separated ID list.
                        If actualTransactions.Count <= 0 Then
                            If array.Length > 0 Then
                                ' The list stays under 1000 characters. For example, at length 995
                                ' the next ",12345" would reach 1001, so the loop stops and the
                                ' remaining funds are left out.
                                If array.Length + $",{financialentity.EntityID}".Length < 1000 Then
                                    array += $",{financialentity.EntityID}"
                                Else
                                    Exit For
                                End If
                            Else
                                array += $"{financialentity.EntityID}"
                            End If
                        End If
                    Next
                    ' Replaces the stored list each time, so funds that now have transactions drop
                    ' out of it.
                    GlobalSettings.UserOptions.BondOutNotificationStatus("") = array
                Else
                    ' With no bond funds at all, the stored list is cleared.
                    GlobalSettings.UserOptions.BondOutNotificationStatus("") = String.Empty
                End If
            End If

        Catch ex As Exception
            ' An error stops the remaining refreshes, but values already written stay as they are.
            EventLogEntry("Error during ProcessMainStatusQueries.", EventLogType.Error, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Hosts the proxy on a background task at http(s)://host:port/proxy. For HTTPS it adds an
    ''' explicit basic binding with transport security and no client credential. For HTTP it adds no
    ''' endpoint, so the host relies on WCF's default endpoints.
    ''' </summary>
    Private Sub StartProxyHost(serviceHostName As String, servicePort As Integer, isHttps As Boolean)
        Task.Factory.StartNew(Sub()

                                  Try
                                      Dim proxyUri As New Uri($"http{If(isHttps, "s", "")}://{serviceHostName}:{servicePort}/proxy")
                                      Using svcHost = New ServiceHost(GetType(LockdownProxyService), proxyUri)
                                          If isHttps Then
                                              Dim endpoint = New ServiceModel.BasicHttpBinding
                                              endpoint.Security.Mode = BasicHttpSecurityMode.Transport
                                              endpoint.Security.Transport.ClientCredentialType = HttpClientCredentialType.None
                                              svcHost.AddServiceEndpoint(GetType(ILockdownProxyService), endpoint, "")
                                          End If
                                          Dim metadataBehavior As New ServiceModel.Description.ServiceMetadataBehavior
                                          ' Metadata is published by GET on exactly one scheme,
                                          ' the one that matches the base address.
                                          metadataBehavior.HttpsGetEnabled = isHttps
                                          metadataBehavior.HttpGetEnabled = Not isHttps
                                          metadataBehavior.MetadataExporter.PolicyVersion = ServiceModel.Description.PolicyVersion.Policy15
                                          svcHost.Description.Behaviors.Add(metadataBehavior)
                                          svcHost.Open()
                                          ' Polls the shared token once a second. Cancelling
                                          ' _proxyHostCancellationToken is the only way this code
                                          ' closes the host. Because the same token is passed to
                                          ' StartNew, a token cancelled before the task starts
                                          ' keeps the task from running.
                                          While Not _proxyHostCancellationToken.Token.IsCancellationRequested
                                              Thread.Sleep(1000)
                                          End While
                                          svcHost.Close()
                                      End Using

                                  Catch ex As Exception
                                      ' A failure to start or open the host is only logged, and
                                      ' nothing here retries it.
                                      EventLogEntry("Could not start lockdown proxy: " & ex.Message, EventLogType.[Error])
                                  End Try
                              End Sub, _proxyHostCancellationToken.Token)
    End Sub

    ''' <summary>
    ''' Answers a station's LDSRVPROBE broadcast with this server's shared-folder and SQL settings.
    ''' </summary>
    Private Sub HandleIncomingLdsrvProbePackets(packetHeader As NetworkCommsDotNet.PacketHeader, connection As NetworkCommsDotNet.Connections.Connection, incomingString As String)
        ' The station settings are read fresh from the database for every packet, so each reply
        ' carries the current values.
        Dim sc As New libLockdown.StationConfig()
        sc.DBFind()
        EventLogEntry("Received Message  ", EventLogType.Information)
        Try
            ' parts(0) is echoed back as the first reply field. parts(1) is read only in the
            ' logging, after the reply is sent, so a packet without a '|' still gets a reply and
            ' then logs an index error.
            Dim parts() As String = incomingString.Split({"|"c})

            ' The reply has eight '|'-separated fields in the order listed. It is sent as a UDP
            ' broadcast to port 24544, not back to the sender's endpoint.
            NetworkCommsDotNet.Connections.UDP.UDPConnection.SendObject(Of String)("LDSRVRESP",
             (parts(0) & "|" & ' Arg - 0
             sc.ServerSharedFolder & "|" & ' Arg - 1
             sc.SharedFolderLocal & "|" & ' Arg - 2
             sc.ServerName & "|" & ' Arg - 3
             sc.EncryptedSQLPassword & "|" & ' Arg - 4
             sc.SQLInstanceName & "|" & ' Arg - 5
             sc.SharedFolder & "|" & ' Arg - 6
             sc.AllowSharedFolders), ' Arg - 7
             New Net.IPEndPoint(Net.IPAddress.Broadcast, 24544))

            EventLogEntry(
                "Incoming Message from " & connection.ToString & " saying " & parts(1) & " " &
                connection.ConnectionInfo.LocalEndPoint.ToString & " " &
                connection.ConnectionInfo.RemoteEndPoint.ToString, EventLogType.Information)
            Debug.WriteLine("Incoming Message from " & connection.ToString & " saying " & parts(1) & " " &
                    connection.ConnectionInfo.LocalEndPoint.ToString & " " &
                    connection.ConnectionInfo.RemoteEndPoint.ToString)
        Catch ex As Exception
            EventLogEntry(ex.ToString, EventLogType.[Error])
        End Try
    End Sub

    ''' <summary>
    ''' Starts False, and the first call to GetServerList only sets it.
    ''' </summary>
    Private calledonce As Boolean

    ''' <summary>
    ''' Remote OLA-AC request (packet LDSRVROLAAC, "|unlock all|from web host|user ID"). Nothing in
    ''' the code base tells what the override changes, so the request is only logged.
    ''' </summary>
    Private Sub LDOnlyOverrideAfterClosedCheck(UnlockAll As Boolean, UserID As Integer, FromWebHost As Boolean)
        EventLogEntry("Remote OLA-AC request for user " & UserID & " (unlock all: " & UnlockAll & ", from web host: " & FromWebHost & ") was not carried out.", EventLogType.Warning)
    End Sub

    ''' <summary>
    ''' Registers the NetworkComms packet handlers for reply, stop and override requests. The first
    ''' call returns without registering anything, so handlers exist only from the second call on.
    ''' </summary>
    Private Sub GetServerList()
        If Not calledonce Then
            calledonce = True
            Exit Sub
        End If

        EventLogEntry("Looking up servers.....", EventLogType.Information)
        Try
            NetworkCommsDotNet.NetworkComms.AppendGlobalIncomingPacketHandler(Of String)("LDSRVRESP", AddressOf HandleIncomingLdsrvProbePackets)
            NetworkCommsDotNet.NetworkComms.AppendGlobalIncomingPacketHandler(Of String)("LDSRVSTTSTOP", Sub(packetHeader, connection, incomingString)
                                                                                                             EventLogEntry("Receiving STOP Request", EventLogType.Information)
                                                                                                             Try
                                                                                                                 ' Stops this service from inside the packet handler.
                                                                                                                 ' Errors are logged, and the finish message is
                                                                                                                 ' logged whether or not the stop succeeded.
                                                                                                                 Me.Stop()
                                                                                                             Catch ex As Exception
                                                                                                                 EventLogEntry(ex.ToString, EventLogType.[Error])
                                                                                                             End Try
                                                                                                             EventLogEntry("STOP Request Finished", EventLogType.Information)
                                                                                                         End Sub)
            NetworkCommsDotNet.NetworkComms.AppendGlobalIncomingPacketHandler(Of String)("LDSRVROLAAC", Sub(packetHeader, connection, incomingString)
                                                                                                            EventLogEntry("Receiving Remote OLA-AC Request", EventLogType.Information)
                                                                                                            Try
                                                                                                                ' Expected layout: field 0 is ignored, field 1 is
                                                                                                                ' the unlock-all flag, field 2 is the web-host flag,
                                                                                                                ' and field 3 is the user ID.
                                                                                                                Dim parts() As String = incomingString.Split({"|"c})
                                                                                                                ' CInt throws when field 3 is missing or not
                                                                                                                ' numeric. The catch logs the error and the override
                                                                                                                ' handler is not called.
                                                                                                                Dim tUserId As Integer = CInt(parts(3))
                                                                                                                ' Only the exact text "1" means true, and any other
                                                                                                                ' value reads as false.
                                                                                                                Dim UnlockAll As Boolean = (parts(1) = "1")
                                                                                                                Dim FromWebHost As Boolean = (parts(2) = "1")
                                                                                                                LDOnlyOverrideAfterClosedCheck(UnlockAll, tUserId, FromWebHost)
                                                                                                            Catch ex As Exception
                                                                                                                EventLogEntry(ex.ToString(), EventLogType.[Error])
                                                                                                            End Try
                                                                                                            EventLogEntry("Remote OLA-AC Request Finished", EventLogType.Information)
                                                                                                        End Sub)

            EventLogEntry("Server ")
        Catch ex As Exception
            EventLogEntry("Server error.", EventLogType.[Error], ex)

        End Try

        Thread.EndCriticalRegion()
    End Sub


#End Region 'Private members

End Class

#Region "Installer"

''' <summary>
''' Installs the service as LockdownService, running under LocalSystem with automatic start.
''' RunInstaller(True) lets the install tools find this installer in the assembly.
''' </summary>
<System.ComponentModel.RunInstaller(True)> Public Class ProjectInstaller
    Inherits System.Configuration.Install.Installer

    Public Sub New()
        InitializeComponent()
    End Sub

    'This method is overridden to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The designer components are disposed only on an explicit Dispose, not when called from a
        ' finalizer.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LockdownProcessInstaller As System.ServiceProcess.ServiceProcessInstaller

    Friend WithEvents LockdownServiceInstaller As System.ServiceProcess.ServiceInstaller
    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.LockdownProcessInstaller = New System.ServiceProcess.ServiceProcessInstaller()
        Me.LockdownServiceInstaller = New System.ServiceProcess.ServiceInstaller()
        '
        'LockdownProcessInstaller
        '
        Me.LockdownProcessInstaller.Account = System.ServiceProcess.ServiceAccount.LocalSystem
        Me.LockdownProcessInstaller.Password = Nothing
        Me.LockdownProcessInstaller.Username = Nothing
        '
        'LockdownServiceInstaller
        '
        Me.LockdownServiceInstaller.ServiceName = "LockdownService"
        Me.LockdownServiceInstaller.StartType = System.ServiceProcess.ServiceStartMode.Automatic

        '
        'ProjectInstaller
        '
        Me.Installers.AddRange(New System.Configuration.Install.Installer() {Me.LockdownProcessInstaller, Me.LockdownServiceInstaller})

    End Sub
End Class
#End Region
