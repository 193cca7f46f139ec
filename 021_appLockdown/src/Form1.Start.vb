Imports System.Runtime.InteropServices
Imports System.Threading
Imports libLockdown
Imports libLockdown.Globals
Imports libLockdown.User

''' <summary>
''' Form1's start (the screen frame, the fade window, closing the splash) and the members its
''' menus, timers and status center call.
''' </summary>
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The start-up window handed over by modStartup.Main; it is closed once this window shows.
    ''' </summary>
    Public Property SplashForm() As frmSplash
        Get
            Return _SplashForm
        End Get
        Set(ByVal Value As frmSplash)
            _SplashForm = Value
        End Set
    End Property

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Screens open over the status center in the main panel, as on the kiosk windows.
        DisplayStack = New DisplayStack
        DisplayStack.LargePanel = MainPanel
        DisplayStack.SmallPanel = MainPanel
        DisplayStack.SetScale(Me)

        _frmFade = New frmFade

        UltraStatusBar1.Panels("UserLogin").Text = GlobalSettings.CurrentUser.UserName & " LOGGED IN SINCE " & Now.ToString
        UltraStatusBar1.Panels("Progress").Visible = False
        UltraStatusBar1.Panels("InterfaceError").Visible = False
        UltraStatusBar1.Panels("LOFTSMessage").Visible = False
        ShowPrintingToggle()
        ShowAllowedTools()
    End Sub

    ''' <summary>
    ''' The right (as the user security dialog saves it) that each menu tool, explorer-bar group
    ''' and item needs, by key; the administrator tools need the administrator right, as F11 and
    ''' F12 do. Tools and items not named here are offered to every user.
    ''' </summary>
    Private Shared ReadOnly ToolRights As New Dictionary(Of String, UserAccessFlag) From {
        {"Password", UserAccessFlag.ChangeOwnPassword}, {"Options", UserAccessFlag.IsAdmin}, {"DatabaseOptions", UserAccessFlag.IsAdmin},
        {"Users", UserAccessFlag.IsAdmin}, {"UserReports", UserAccessFlag.ViewUserAccessReports}, {"Import", UserAccessFlag.ImportExport},
        {"Import Price List", UserAccessFlag.PriceListImport},
        {"Resident Accounts", UserAccessFlag.ViewResidents}, {"EditInmate", UserAccessFlag.ViewResidents}, {"Residents", UserAccessFlag.ViewResidents},
        {"PropertyMenu", UserAccessFlag.ResidentProperty}, {"Property Kits", UserAccessFlag.ManagePropertyKits}, {"Restrictions", UserAccessFlag.Restrictions},
        {"Per Diem", UserAccessFlag.PerDiemManagement}, {"Work Release", UserAccessFlag.WorkRelease}, {"EditWRDeductions", UserAccessFlag.EditWRDeductionRules},
        {"Resident Jobs", UserAccessFlag.PayrollJobEdit}, {"Worker Pay", UserAccessFlag.PayrollPay},
        {"ResidentReports", UserAccessFlag.ResidentReports}, {"Resident Reports", UserAccessFlag.ResidentReports},
        {"Electronic Monitoring Reports", UserAccessFlag.ViewElectronicMonitoring}, {"PreBooking", UserAccessFlag.PreBooking},
        {"Receive Money", UserAccessFlag.ReceiveMoney}, {"Billing", UserAccessFlag.Billing}, {"Write Checks", UserAccessFlag.Checks},
        {"Fix Mistakes", UserAccessFlag.FixMyTrans}, {"Debt Write-off", UserAccessFlag.DebtWriteOffs},
        {"Abandoned Account Forfeitures", UserAccessFlag.AbandonedAccountForfeitures}, {"Debt Collection", UserAccessFlag.CollectionAgencyDebtTransfer},
        {"Collection Agency Batch Export", UserAccessFlag.CollectionAgencyDebtTransfer}, {"Mass Credit", UserAccessFlag.MassCommissaryCredit},
        {"Bonds", UserAccessFlag.BondView}, {"Bond Funds", UserAccessFlag.BondAgencyEdit}, {"Bond Sweep", UserAccessFlag.BondPayments},
        {"Edit Tags", UserAccessFlag.TagEditing}, {"Tag Transactions", UserAccessFlag.TagTransactions},
        {"Make Deposit", UserAccessFlag.Deposit}, {"Checkbook", UserAccessFlag.CheckbookViewing}, {"Settlement", UserAccessFlag.Settlements},
        {"Receive Settlement", UserAccessFlag.Settlements}, {"Settlement History", UserAccessFlag.Settlements},
        {"DebitCards", UserAccessFlag.DebitCards}, {"WR Load", UserAccessFlag.WRDebitCards},
        {"Edit Funds", UserAccessFlag.SiteFundEdit}, {"Sweep", UserAccessFlag.FundSweep}, {"Sweep History", UserAccessFlag.FundSweep},
        {"Fund Reports", UserAccessFlag.FinancialReports}, {"Audit", UserAccessFlag.FinancialReports}, {"PRITANIX Reports", UserAccessFlag.FinancialReports},
        {"Edit Orders", UserAccessFlag.OnsiteOrderEntry}, {"Credit Orders", UserAccessFlag.OnsiteCreditEntry}, {"Invoice Reports", UserAccessFlag.OrderReports},
        {"Inventory", UserAccessFlag.Inventory}, {"Products", UserAccessFlag.ProductEditing},
        {"PurchaseOrder", UserAccessFlag.PurchaseOrders}, {"INVPurchase", UserAccessFlag.PurchaseOrders},
        {"PurchaseOrderReceive", UserAccessFlag.PurchaseOrders}, {"INVReceive", UserAccessFlag.PurchaseOrders},
        {"InventoryAdjust", UserAccessFlag.InventoryAdjustments}, {"Reorder Points", UserAccessFlag.InventoryReorderPoints},
        {"InventoryReports", UserAccessFlag.InventoryReports}, {"InventoryTransReports", UserAccessFlag.InvTransactionReports},
        {"INVSalesReports", UserAccessFlag.InvSalesReports}, {"Verify Orders", UserAccessFlag.VerifyOrders}, {"Verify Orders-Officer", UserAccessFlag.VerifyOrders},
        {"Picker Tracking", UserAccessFlag.PickerTracking}, {"EditVendLocations", UserAccessFlag.EditVendingLocations},
        {"Customers", UserAccessFlag.CustomerSiteEditing}, {"INVSites", UserAccessFlag.CustomerSiteEditing},
        {"CustomerOrders", UserAccessFlag.CustomerOrders}, {"INVSiteOrders", UserAccessFlag.CustomerOrders},
        {"Customer Prices", UserAccessFlag.CustomerPrices}, {"INVSitePrices", UserAccessFlag.CustomerPrices},
        {"CustomerOrderReports", UserAccessFlag.CustomerInvoiceReports}, {"INVSiteReports", UserAccessFlag.CustomerInvoiceReports},
        {"Vendors", UserAccessFlag.InventoryVendors}, {"EditVisitors", UserAccessFlag.ViewVisitors},
        {"VisitationReports", UserAccessFlag.ViewVisitorReports}, {"InmateVisitReports", UserAccessFlag.ViewVisitReports},
        {"HelpMenu", UserAccessFlag.EnableHelpMenu}}

    ''' <summary>
    ''' Hides the menu tools and explorer-bar groups and items whose right the logged-in user lacks.
    ''' </summary>
    Private Sub ShowAllowedTools()
        For Each Right As KeyValuePair(Of String, UserAccessFlag) In ToolRights
            If GlobalSettings.CurrentUser.IsAllowed(Right.Value) Then Continue For
            If UltraToolbarsManager1.Tools.Exists(Right.Key) Then UltraToolbarsManager1.Tools(Right.Key).SharedProps.Visible = False
            For Each Group As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup In UltraExplorerBar1.Groups
                If Group.Key = Right.Key Then Group.Visible = False
                For Each Item As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem In Group.Items
                    If Item.Key = Right.Key Then Item.Visible = False
                Next
            Next
        Next
    End Sub

    ''' <summary>
    ''' Where the site allows it, the status bar offers to switch automatic receipt printing off
    ''' (while it is on) or back on.
    ''' </summary>
    Private Sub ShowPrintingToggle()
        Dim AllowToggle As Boolean = GlobalSettings.UserOptions.AllowTogglePrinting()
        Dim PrintingOn As Boolean = GlobalSettings.UserOptions.AllowSystemPrinting()
        UltraStatusBar1.Panels("TogglePrintingOff").Visible = AllowToggle AndAlso PrintingOn
        UltraStatusBar1.Panels("TogglePrintingOn").Visible = AllowToggle AndAlso Not PrintingOn
    End Sub

    Private Sub UltraStatusBar1_PanelClick(ByVal sender As Object, ByVal e As Object) Handles UltraStatusBar1.PanelClick
        Select Case CStr(e.Panel.Key)
            Case "TogglePrintingOff"
                GlobalSettings.UserOptions.AllowSystemPrinting() = False
                ShowPrintingToggle()
            Case "TogglePrintingOn"
                GlobalSettings.UserOptions.AllowSystemPrinting() = True
                ShowPrintingToggle()
            Case "InterfaceError"
                MsgBox(_InterfaceErrorMessage, MsgBoxStyle.Exclamation, "Interface Error")
            Case "LOFTSMessage"
                MsgBox(UltraStatusBar1.Panels("LOFTSMessage").Text, MsgBoxStyle.Exclamation, "LOFTS Error")
        End Select
    End Sub

    Private Sub Form1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        If _SplashForm IsNot Nothing Then
            _SplashForm.Close()
            _SplashForm.Dispose()
            _SplashForm = Nothing
        End If
    End Sub

    Private Sub NotifyIcon1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon1.DoubleClick
        If Me.WindowState = FormWindowState.Minimized Then Me.WindowState = FormWindowState.Maximized
        Me.Activate()
    End Sub

    ''' <summary>
    ''' The status center's "process orders" link: the orders are posted from the resident orders
    ''' screen.
    ''' </summary>
    Private Sub UcMainStatus1_Post() Handles UcMainStatus1.Post
        ShowOrderEditScreen()
    End Sub

    ''' <summary>
    ''' Every ten minutes (and from the "Maintenance Timer" tool, with a Nothing sender): the daily
    ''' maintenance, which runs once a day from 3 AM.
    ''' </summary>
    Private Sub timMaintenance_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timMaintenance.Tick
        Try
            Dim DM As New DailyMaintence
            Dim Results As String = DM.Start(False, True)
            If Results IsNot Nothing AndAlso Results.Length > 0 Then
                EventLogEntry(Me.GetType, "Daily maintenance: " & Results, EventLogType.Information)
            End If
        Catch SqlEx As SqlClient.SqlException
            If GlobalSettings.UserOptions.HideTimerExceptions() Then
                EventLogEntry(Me.GetType(), "Generic Sql Exception: " & SqlEx.ToString, EventLogType.Error)
            Else
                Throw
            End If
        End Try
    End Sub

#Region " Options "

    ''' <summary>
    ''' Opens the user or the admin options dialog. The user options show a wait notice until
    ''' their controls are filled (the admin options show their own).
    ''' </summary>
    Public Sub ShowUserOptionsForm(ByVal OptionsType As IOptionsForm.UserOptionsTypeEnum)
        Try
            Cursor = Cursors.WaitCursor
            _OptionsLoaded = False
            If OptionsType = IOptionsForm.UserOptionsTypeEnum.AdminOptions Then
                _OptionsForm = New frmAdminOptions
            Else
                _OptionsWaitForm = New frmWait With {.Message = "Loading Options"}
                _OptionsWaitForm.Show()
                _OptionsWaitForm.Refresh()
                _OptionsForm = New frmUserOptions
            End If
            Cursor = Cursors.Default
            CType(_OptionsForm, Form).ShowDialog(Me)
        Finally
            CloseOptionsWait()
            Cursor = Cursors.Default
            If _OptionsForm IsNot Nothing Then CType(_OptionsForm, Form).Dispose()
            _OptionsForm = Nothing
        End Try
    End Sub

    Private Sub _OptionsForm_OptionsLoaded() Handles _OptionsForm.OptionsLoaded
        _OptionsLoaded = True
        CloseOptionsWait()
    End Sub

    ''' <summary>
    ''' Disposes the notice: the options' ShowDialog disabled it, and a disabled form (or one behind
    ''' a modal dialog) is not closed by Close under Mono.
    ''' </summary>
    Private Sub CloseOptionsWait()
        If _OptionsWaitForm IsNot Nothing Then
            _OptionsWaitForm.Dispose()
            _OptionsWaitForm = Nothing
        End If
    End Sub

#End Region

#Region " Orders and invoices "

    ''' <summary>
    ''' Closes the open invoices of the default sale fund (the status center's "Close now?" link):
    ''' each is finalized against its invoice transaction and exported to the warehouse. With Force
    ''' False this waits until the daily vending post time has come.
    ''' </summary>
    Public Sub AttemptFinalizeInvoices(ByVal Force As Boolean)
        Try
            If Not Force AndAlso GlobalSettings.UserOptions.LastVendingPostTime("") >= DateNow Then Exit Sub
            Dim SaleFund As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.DefaultSaleEntityID(""))
            If SaleFund Is Nothing Then Exit Sub

            Cursor = Cursors.WaitCursor
            Dim OpenInvoices As New InvoiceList
            OpenInvoices.DBFind(InvoiceList.DBFindEnum.AllNotFinalized, SaleFund.CustomerID, False)
            For Each OpenInvoice As Invoice In OpenInvoices
                If Not OpenInvoice.IsCollect Then
                    Dim InvoiceTransactions As New TransactionList
                    InvoiceTransactions.DBFind(True, TransactionList.DBFindEnum.InvoiceTransByInvoiceID, OpenInvoice.InvoiceID)
                    If InvoiceTransactions.Count > 0 Then
                        OpenInvoice.FinalizeInvoice(InvoiceTransactions.Item(0))
                        OpenInvoice.ExportOrderToWarehouse()
                    End If
                End If
            Next
            GlobalSettings.UserOptions.OpenUnfinalizedInvoiceStatus("") = False
        Catch ex As Exception
            EventLogEntry(Me.GetType, "Error closing open invoices.", EventLogType.Error, ex)
            If Not _TestInProgress Then MsgBox("The open invoices could not be closed." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Posts the orders taken on the handhelds into an onsite invoice of the default sale fund.
    ''' One run at a time.
    ''' </summary>
    Public Sub ProcessHandheldOrders()
        If _ProcessHHOrders Then Exit Sub
        _ProcessHHOrders = True
        Try
            Cursor = Cursors.WaitCursor
            Dim SaleFund As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.DefaultSaleEntityID(""))
            If SaleFund Is Nothing Then Throw New Exception("No default sale fund is set.")
            If GlobalSettings.OnsiteCustomer Is Nothing Then Throw New Exception("Could not find onsite customer")
            Try
                SaleFund.InvoiceHandheldOrders(GlobalSettings.Database, True, SaleFund.PrimaryBankAccountID, GlobalSettings.OnsiteCustomer.EntityID)
            Catch ex As EmptyOrderPostingException
                'nothing was posted, and thats ok.
            End Try
        Catch ex As Exception
            EventLogEntry(Me.GetType, "Error processing handheld orders.", EventLogType.Error, ex)
            If Not _TestInProgress Then MsgBox("The handheld orders could not be processed." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
        Finally
            Cursor = Cursors.Default
            _ProcessHHOrders = False
        End Try
    End Sub

#End Region

#Region " File transfer and status bar "

    ''' <summary>
    ''' Starts a file transfer with the warehouse on a pool thread when one is due (five minutes
    ''' after the last) or forced ("Check for Products", "Check For Orders"). Its outcome shows in
    ''' the LOFTS panel of the status bar.
    ''' </summary>
    Public Sub AttemptFileTransfer(ByVal ForceTransfer As Boolean)
        Try
            If GlobalSettings.UserOptions.FileTransferDisable100Continue() Then
                Net.ServicePointManager.Expect100Continue = False
            End If
            If GlobalSettings.UserOptions.FileTransferEnabled Then
                Dim LastFileTransfer As Date = GlobalSettings.CurrentFacility.UserOptions.FileTransferLast()
                If DateTime.Now.Subtract(LastFileTransfer) > TimeSpan.FromMinutes(5) Or ForceTransfer Then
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
                    GlobalSettings.CurrentFacility.UserOptions.FileTransferLast = DateTime.Now
                End If
            End If
        Catch ex As Exception
            EventLogEntry(Me.GetType, "Problem performing file transfers.", EventLogType.Error, ex)
            SetLoftsMessage(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Raised on the transfer's pool thread; handled on this window's thread.
    ''' </summary>
    Private Sub FileTransfer_TransferComplete(ByVal Success As Boolean, ByVal Message As String, ByVal LastTransferDate As String) Handles FileTransfer.TransferComplete
        If Me.InvokeRequired Then
            Me.BeginInvoke(New TransferThreadWrapper.TransferCompleteEventHandler(AddressOf FileTransfer_TransferComplete), Success, Message, LastTransferDate)
            Exit Sub
        End If
        _FileTransferMessage = Message
        If Success Then
            ClearLoftsMessage()
        Else
            SetLoftsMessage("File transfer failed: " & Message)
        End If
    End Sub

    Private Sub SetLoftsMessage(ByVal Message As String)
        UltraStatusBar1.Panels("LOFTSMessage").Text = Message
        UltraStatusBar1.Panels("LOFTSMessage").ToolTipText = Message
        UltraStatusBar1.Panels("LOFTSMessage").Visible = True
    End Sub

    ''' <summary>
    ''' Hides the file-transfer (LOFTS) message of the status bar.
    ''' </summary>
    Public Sub ClearLoftsMessage()
        _FileTransferMessage = ""
        UltraStatusBar1.Panels("LOFTSMessage").Text = ""
        UltraStatusBar1.Panels("LOFTSMessage").ToolTipText = "LOFTS Error"
        UltraStatusBar1.Panels("LOFTSMessage").Visible = False
    End Sub

    ''' <summary>
    ''' Shows an interface error in the status bar, or with ErrorEncountered False clears it;
    ''' ShowMessage also puts it in a message box.
    ''' </summary>
    Public Sub SetInterfaceError(ByVal Message As String, ByVal ErrorEncountered As Boolean, ByVal ShowMessage As Boolean)
        _InterfaceErrorMessage = Message
        _ErrorEncountered = ErrorEncountered
        UltraStatusBar1.Panels("InterfaceError").Text = Message
        UltraStatusBar1.Panels("InterfaceError").ToolTipText = If(ErrorEncountered, Message, "Interface Error")
        UltraStatusBar1.Panels("InterfaceError").Visible = ErrorEncountered
        If ShowMessage AndAlso Message.Length > 0 Then MsgBox(Message, MsgBoxStyle.Exclamation, "Interface Error")
    End Sub

    ''' <summary>
    ''' Flags on the status center a resident interface that has not imported today.
    ''' </summary>
    Private Sub CheckForResidentImport()
        UcMainStatus1.lblImportResidents.Visible = GlobalSettings.UserOptions.CurrentLANDAVELInterface() <> TFFileIOBase.Interfaces.None _
            AndAlso GlobalSettings.UserOptions.LastResidentImport() < Date.Today
    End Sub

    Private Sub UpgradeMessage_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles UpgradeMessage.FormClosed
        _UpgradeInProgress = False
    End Sub

#End Region

    ''' <summary>
    ''' Seconds since the last keyboard or mouse input on this machine (user32 GetLastInputInfo).
    ''' </summary>
    Private Function GetIdleSeconds() As Integer
        Dim lii As New LASTINPUTINFO
        lii.cbSize = CUInt(Marshal.SizeOf(lii))
        If Not GetLastInputInfo(lii) Then Return 0
        ' Both tick counts wrap after 49.7 days; the difference is taken modulo 2^32.
        Dim IdleTicks As Long = ((Environment.TickCount And &HFFFFFFFFL) - lii.dwTime + &H100000000L) Mod &H100000000L
        Return CInt(IdleTicks \ 1000)
    End Function

    ''' <summary>
    ''' Opens the Lockdown Help Portal in the default browser.
    ''' </summary>
    Public Sub OpenHelpBrowser()
        modGeneral.OpenWebPage("http://help.example/", "default")
    End Sub

End Class
