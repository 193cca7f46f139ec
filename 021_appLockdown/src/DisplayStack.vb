''' <summary>
''' Shows the program's screens (UserControls) one above the other in a host panel of the main
''' window or of a kiosk window. The screen on top is the one visible; closing it shows the one
''' below, and with no screen open the panel's own content (the status center on Form1) shows.
''' A screen already open is brought back to the top rather than opened twice.
''' </summary>
Public Class DisplayStack

    ''' <summary>
    ''' ShowScreen uses each value as the key of an open screen, and CreateScreen maps the value to
    ''' a control type. A value added here needs a matching Case in CreateScreen, or opening it
    ''' throws.
    ''' </summary>
    Public Enum DisplayScreenEnum
        AllFundsSummary
        AllRepeatBillsSummary
        AuditPrinting
        BankInterestDistributionList
        BillGroup
        BondListing
        BondPrinting
        BondSweep
        BondSweepAdvanced
        CashDrawer
        CashDrawerPrint
        CheckDesigner
        CheckReconcile
        CheckRegister
        CustomerInvoices
        CustomerOrders
        CustomerPrices
        Customers
        DebitCardReports
        DebtWriteoff
        Deposit
        ElectronicMonitoringReports
        FixTransaction
        FixVisits
        FundPrinting
        FundSweep
        GroupPay
        GroupReceipt
        HelpCenter
        InmateVisitReports
        InventoryAdjustmentEdit
        InventoryAdjustments
        InventoryCustomerPeriodPrinting
        InventoryLocations
        InventoryPrinting
        InventoryReorderPoints
        InventorySalesPrinting
        InventoryTransactionReports
        InvoicePrinting
        ISBAReporting
        JobAssignmentKiosk
        JobAssignments
        JobEdit
        JobPayment
        ' KioskOrders and KioskPickInmate: the order kiosk's screens (frmKioskMain).
        KioskOrders
        KioskOrderVerify
        KioskPickInmate
        MenuPrint
        OrderCredit
        Orders
        OrderTrackingAssignOrders
        OrderTrackingReports
        OrderVerify
        PayrollHistory
        PayrollReports
        PerDiemReports
        PeriodClose
        PRITANIXReporting
        Products
        PropertyGroups
        PropertyReports
        PurchaseOrder
        PurchaseOrderEdit
        PurchaseOrderReceive
        ReleaseGroupList
        ReportViewer
        ResidentBalancePrinting
        ResidentDebtCollection
        ResidentDebtCollectionList
        ResidentEdit
        ResidentForfeiture
        ResidentForfeitureDisbursement
        ResidentHousing
        ResidentOrders
        ResidentProperty
        ResidentWorkerJobs
        RestrictGroup
        Restrictions
        Settlement
        SettlementHistory
        SettlementReceipt
        SimpleWorkerPay
        SQLBrowser
        SweepHistory
        TagRemittance
        TagReports
        TransactionTagging
        UnclearedChecks
        UserReports
        VendingLocationReports
        VendorProducts
        Vendors
        VisitorEdit
        VisitorReports
        VoidTransaction
        WorkReleaseEmployers
        WorkReleasePayments
        WorkReleaseReports
        WorkReleaseSchedule
        WRDebitCardLoad
    End Enum

    ''' <summary>
    ''' Pairs the key with its live control. Keys find an open screen by kind, and the control
    ''' reference lets CloseScreen find the screen a caller holds.
    ''' </summary>
    Private Class ScreenEntry
        Public Screen As DisplayScreenEnum
        Public Control As Control
    End Class

    ''' <summary>
    ''' Open screens, the top one last.
    ''' </summary>
    Private _Screens As New List(Of ScreenEntry)
    ''' <summary>
    ''' (1, 1) means no scaling. SetScale changes this value, and only screens created after that
    ''' call are scaled by it.
    ''' </summary>
    Private _Scale As New SizeF(1, 1)

    ''' <summary>
    ''' Hosts the screens that are wider than the small panel.
    ''' </summary>
    Public Property LargePanel As Panel

    ''' <summary>
    ''' Hosts the screens that fit it. A kiosk window points both panels at one panel.
    ''' </summary>
    Public Property SmallPanel As Panel

    ''' <summary>
    ''' True while any screen is open over the panel's own content.
    ''' </summary>
    Public ReadOnly Property IsDisplayActive As Boolean
        Get
            Return _Screens.Count > 0
        End Get
    End Property

    ''' <summary>
    ''' Takes the scaling of the given form (its current font dimensions against its design ones)
    ''' and applies it to every screen opened afterwards.
    ''' </summary>
    Public Sub SetScale(ByVal ScaleForm As Form)
        ' A form with no design dimensions reports zero here, and dividing by zero would give
        ' infinite factors. For example, a design size of (6, 13) against a current size of (7,
        ' 15) gives a scale of about (1.167, 1.154).
        If ScaleForm.AutoScaleDimensions.Width > 0 AndAlso ScaleForm.AutoScaleDimensions.Height > 0 Then
            _Scale = New SizeF(ScaleForm.CurrentAutoScaleDimensions.Width / ScaleForm.AutoScaleDimensions.Width, _
                               ScaleForm.CurrentAutoScaleDimensions.Height / ScaleForm.AutoScaleDimensions.Height)
        Else
            _Scale = New SizeF(1, 1)
        End If
    End Sub

    ''' <summary>
    ''' Shows the screen on top and returns its control. With AutoStart the screen's Start is run
    ''' when it is opened; callers that set properties first pass False and call Start themselves.
    ''' </summary>
    Public Function ShowScreen(ByVal Screen As DisplayScreenEnum) As Control
        ' AutoStart True means the new screen's Start runs as soon as the screen is on top.
        Return ShowScreen(Screen, True)
    End Function

    Public Function ShowScreen(ByVal Screen As DisplayScreenEnum, ByVal AutoStart As Boolean) As Control
        ' An open screen is reused: it moves to the end of the list, which is the top, and keeps
        ' its state. Start is not run again here even when AutoStart is True.
        Dim entry As ScreenEntry = FindEntry(Screen)
        If entry IsNot Nothing Then
            _Screens.Remove(entry)
            _Screens.Add(entry)
            ShowTop()
            Return entry.Control
        End If

        Dim ctl As Control = CreateScreen(Screen)
        ' Scaling happens before the host is chosen, so the width test below compares the scaled
        ' width with the small panel.
        If _Scale.Width <> 1 OrElse _Scale.Height <> 1 Then ctl.Scale(_Scale)

        Dim host As Panel = LargePanel
        ' The small panel wins when the scaled control fits its width or when no large panel is
        ' set. For example, with a small panel 800 wide, a 780-wide control goes there and a
        ' 900-wide one goes to the large panel.
        If SmallPanel IsNot Nothing AndAlso (host Is Nothing OrElse ctl.Width <= SmallPanel.Width) Then host = SmallPanel
        ' Docking is set after the width test because a Fill-docked control takes its panel's
        ' size. Testing afterwards would compare the panel with itself.
        ctl.Dock = DockStyle.Fill

        entry = New ScreenEntry
        entry.Screen = Screen
        entry.Control = ctl
        ' The entry is added before ShowTop so that it is the last item and is shown. Every other
        ' screen, in either panel, is hidden.
        _Screens.Add(entry)
        host.Controls.Add(ctl)
        ShowTop()

        ' Start runs only after the control is parented, visible and focused, so it works on a
        ' screen that is already on display.
        If AutoStart Then StartScreen(ctl)
        Return ctl
    End Function

    ''' <summary>
    ''' Closes the top screen.
    ''' </summary>
    Public Sub CloseScreen()
        ' The top screen is the last list item. With nothing open, the call does nothing.
        If _Screens.Count > 0 Then CloseScreen(_Screens(_Screens.Count - 1).Control, False)
    End Sub

    Public Sub CloseScreen(ByVal Screen As Control)
        CloseScreen(Screen, False)
    End Sub

    ''' <summary>
    ''' Closes the given screen. With StartPrevious the screen that comes back on top is started
    ''' again, so it shows fresh data.
    ''' </summary>
    Public Sub CloseScreen(ByVal Screen As Control, ByVal StartPrevious As Boolean)
        ' The match is by reference. A control this stack did not create finds no entry and is
        ' left untouched.
        Dim entry As ScreenEntry = _Screens.Find(Function(s) s.Control Is Screen)
        If entry Is Nothing Then Exit Sub
        _Screens.Remove(entry)
        ' The control is detached from its panel and then disposed, so the caller's reference to
        ' it must not be used again.
        If entry.Control.Parent IsNot Nothing Then entry.Control.Parent.Controls.Remove(entry.Control)
        entry.Control.Dispose()
        ShowTop()
        ' Only the new top screen is restarted, and only when it has a Start method. With the list
        ' now empty, the panel's own content shows.
        If StartPrevious AndAlso _Screens.Count > 0 Then StartScreen(_Screens(_Screens.Count - 1).Control)
    End Sub

    ''' <summary>
    ''' Closes the screen if it is open; does nothing otherwise.
    ''' </summary>
    Public Sub CloseScreen(ByVal Screen As DisplayScreenEnum, ByVal StartPrevious As Boolean)
        Dim entry As ScreenEntry = FindEntry(Screen)
        ' A key that is not open finds no entry, so nothing closes and nothing is restarted.
        If entry IsNot Nothing Then CloseScreen(entry.Control, StartPrevious)
    End Sub

    ''' <summary>
    ''' Closes the screens that only make sense on top: views of figures that a transaction made
    ''' over them would leave out of date (report viewer, fund and repeat-bill summaries).
    ''' </summary>
    Public Sub CloseTopOnlyScreens()
        ' ToArray iterates a copy, because CloseScreen removes entries from _Screens and changing
        ' the list being enumerated would throw. StartPrevious is False, so whichever screen ends
        ' up on top is not restarted.
        For Each entry As ScreenEntry In _Screens.ToArray
            Select Case entry.Screen
                Case DisplayScreenEnum.ReportViewer, DisplayScreenEnum.AllFundsSummary, DisplayScreenEnum.AllRepeatBillsSummary
                    CloseScreen(entry.Control, False)
            End Select
        Next
    End Sub

    Private Function FindEntry(ByVal Screen As DisplayScreenEnum) As ScreenEntry
        ' ShowScreen never opens a key twice, so at most one entry matches. FindLast returns it,
        ' or Nothing when the screen is closed.
        Return _Screens.FindLast(Function(s) s.Screen = Screen)
    End Function

    ''' <summary>
    ''' Only the top screen is visible.
    ''' </summary>
    Private Sub ShowTop()
        ' Every screen is walked because screens may sit in two different panels. Hiding all but
        ' the last keeps a lower screen in the other panel from staying visible beside the top
        ' one.
        For i As Integer = 0 To _Screens.Count - 1
            Dim ctl As Control = _Screens(i).Control
            If i = _Screens.Count - 1 Then
                ctl.Visible = True
                ctl.BringToFront()
                ctl.Focus()
            Else
                ctl.Visible = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs the screen's Start(), for the screens that have one.
    ''' </summary>
    Private Sub StartScreen(ByVal ctl As Control)
        ' GetMethod with EmptyTypes finds only a public, parameterless Start. A control without
        ' one, or with only Start overloads that take arguments, is shown without starting.
        Dim start As Reflection.MethodInfo = ctl.GetType.GetMethod("Start", Type.EmptyTypes)
        If start IsNot Nothing Then
            Try
                start.Invoke(ctl, Nothing)
            Catch ex As Reflection.TargetInvocationException
                ' Reflection wraps whatever Start throws. Rethrowing the inner exception gives
                ' callers the original exception type to catch.
                Throw ex.InnerException
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Builds a new control on each call. ShowScreen calls it only for keys that are not already
    ''' open.
    ''' </summary>
    Private Function CreateScreen(ByVal Screen As DisplayScreenEnum) As Control
        Select Case Screen
            Case DisplayScreenEnum.AllFundsSummary : Return New ucAllFundsSummary
            Case DisplayScreenEnum.AllRepeatBillsSummary : Return New ucAllRepeatBillsSummary
            Case DisplayScreenEnum.AuditPrinting : Return New ucAuditPrinting
            Case DisplayScreenEnum.BankInterestDistributionList : Return New ucBankInterestDistributionList
            Case DisplayScreenEnum.BillGroup : Return New ucBillGroup
            Case DisplayScreenEnum.BondListing : Return New ucBondListing
            Case DisplayScreenEnum.BondPrinting : Return New ucBondPrinting
            Case DisplayScreenEnum.BondSweep : Return New ucBondSweep
            Case DisplayScreenEnum.BondSweepAdvanced : Return New ucBondSweepAdvanced
            Case DisplayScreenEnum.CashDrawer : Return New ucCashDrawer
            Case DisplayScreenEnum.CashDrawerPrint : Return New ucCashDrawerPrint
            Case DisplayScreenEnum.CheckDesigner : Return New ucCheckDesigner
            Case DisplayScreenEnum.CheckReconcile : Return New ucCheckReconcile
            Case DisplayScreenEnum.CheckRegister : Return New ucCheckRegister
            Case DisplayScreenEnum.CustomerInvoices : Return New ucINVInvoicePrinting
            Case DisplayScreenEnum.CustomerOrders : Return New ucINVCustomerOrders
            Case DisplayScreenEnum.CustomerPrices : Return New ucINVPriceLists
            Case DisplayScreenEnum.Customers : Return New ucINVCustomers
            Case DisplayScreenEnum.DebitCardReports : Return New ucDebitCardReports
            Case DisplayScreenEnum.DebtWriteoff : Return New ucDebtWriteoff
            Case DisplayScreenEnum.Deposit : Return New ucDeposit
            Case DisplayScreenEnum.ElectronicMonitoringReports : Return New ucElectronicMonitoringReports
            Case DisplayScreenEnum.FixTransaction : Return New ucFixTransaction
            Case DisplayScreenEnum.FixVisits : Return New ucFixVisits
            Case DisplayScreenEnum.FundPrinting : Return New ucFundPrinting
            Case DisplayScreenEnum.FundSweep : Return New ucFundSweep
            Case DisplayScreenEnum.GroupPay : Return New ucGroupPay
            Case DisplayScreenEnum.GroupReceipt : Return New ucGroupReceipt
            Case DisplayScreenEnum.HelpCenter : Return New ucHelpCenter
            Case DisplayScreenEnum.InmateVisitReports : Return New ucInmateVisitLog
            Case DisplayScreenEnum.InventoryAdjustmentEdit : Return New ucINVAdjustmentEdit
            Case DisplayScreenEnum.InventoryAdjustments : Return New ucINVAdjustments
            Case DisplayScreenEnum.InventoryCustomerPeriodPrinting : Return New ucINVCustomerPeriodPrinting
            Case DisplayScreenEnum.InventoryLocations : Return New ucINVInventories
            Case DisplayScreenEnum.InventoryPrinting : Return New ucINVPrinting
            Case DisplayScreenEnum.InventoryReorderPoints : Return New ucINVReorderPoints
            Case DisplayScreenEnum.InventorySalesPrinting : Return New ucINVSalesPrinting
            Case DisplayScreenEnum.InventoryTransactionReports : Return New ucINVTransactionReports
            Case DisplayScreenEnum.InvoicePrinting : Return New ucInvoicePrinting
            Case DisplayScreenEnum.ISBAReporting : Return New ucISBAPrinting
            Case DisplayScreenEnum.JobAssignmentKiosk : Return New ucJobAssignmentKiosk
            Case DisplayScreenEnum.JobAssignments : Return New ucJobAssignments
            Case DisplayScreenEnum.JobEdit : Return New ucResidentJobEdit
            Case DisplayScreenEnum.JobPayment : Return New ucResidentWorkerPayment
            Case DisplayScreenEnum.KioskOrders : Return New ucKioskOrders
            ' KioskOrderVerify and OrderVerify create the same control type but are separate keys.
            ' Both can therefore be open at once, each as its own instance.
            Case DisplayScreenEnum.KioskOrderVerify : Return New ucOrderVerify
            Case DisplayScreenEnum.KioskPickInmate : Return New ucKioskPickInmate
            Case DisplayScreenEnum.MenuPrint : Return New ucMenuPrint
            Case DisplayScreenEnum.OrderCredit : Return New ucOrderCredit
            Case DisplayScreenEnum.Orders : Return New ucOrders
            Case DisplayScreenEnum.OrderTrackingAssignOrders : Return New ucOrderTracking
            Case DisplayScreenEnum.OrderTrackingReports : Return New ucOrderTrackingReporting
            Case DisplayScreenEnum.OrderVerify : Return New ucOrderVerify
            Case DisplayScreenEnum.PayrollHistory : Return New ucPayrollHistory
            Case DisplayScreenEnum.PayrollReports : Return New ucPayrollReports
            Case DisplayScreenEnum.PerDiemReports : Return New ucPerDiemReports
            Case DisplayScreenEnum.PeriodClose : Return New ucPeriodClose
            Case DisplayScreenEnum.PRITANIXReporting : Return New ucPRITANIXReporting
            Case DisplayScreenEnum.Products : Return New ucINVProducts
            Case DisplayScreenEnum.PropertyGroups : Return New ucPropertyGroups
            Case DisplayScreenEnum.PropertyReports : Return New ucPropertyReports
            Case DisplayScreenEnum.PurchaseOrder : Return New ucPurchaseOrder
            Case DisplayScreenEnum.PurchaseOrderEdit : Return New ucPurchaseOrderEdit
            Case DisplayScreenEnum.PurchaseOrderReceive : Return New ucPurchaseOrderRcv
            Case DisplayScreenEnum.ReleaseGroupList : Return New ucReleaseGroup2
            Case DisplayScreenEnum.ReportViewer : Return New ucReportViewer
            Case DisplayScreenEnum.ResidentBalancePrinting : Return New ucResBalancePrinting
            Case DisplayScreenEnum.ResidentDebtCollection : Return New ucResidentDebtCollection
            Case DisplayScreenEnum.ResidentDebtCollectionList : Return New ucResidentDebtCollectionList
            Case DisplayScreenEnum.ResidentEdit : Return New ucInmate
            Case DisplayScreenEnum.ResidentForfeiture : Return New ucResidentForfeiture
            Case DisplayScreenEnum.ResidentForfeitureDisbursement : Return New ucAccountForfeitureDisbursement
            Case DisplayScreenEnum.ResidentHousing : Return New ucResHousing
            Case DisplayScreenEnum.ResidentOrders : Return New ucResidentOrders
            Case DisplayScreenEnum.ResidentProperty : Return New ucResidentProperty
            Case DisplayScreenEnum.ResidentWorkerJobs : Return New ucResidentJobs
            Case DisplayScreenEnum.RestrictGroup : Return New ucRestrictGroup
            Case DisplayScreenEnum.Restrictions : Return New ucRestriction
            Case DisplayScreenEnum.Settlement : Return New ucSettlementCheck
            Case DisplayScreenEnum.SettlementHistory : Return New ucSettlementHistory
            Case DisplayScreenEnum.SettlementReceipt : Return New ucSettlementReceipt
            Case DisplayScreenEnum.SimpleWorkerPay : Return New ucSimpleWorkerPayment
            Case DisplayScreenEnum.SQLBrowser : Return New ucSQLBrowser
            Case DisplayScreenEnum.SweepHistory : Return New ucSweepHistory
            Case DisplayScreenEnum.TagRemittance : Return New ucTagSweep
            Case DisplayScreenEnum.TagReports : Return New ucTagPrinting
            Case DisplayScreenEnum.TransactionTagging : Return New ucTransactionTagging
            Case DisplayScreenEnum.UnclearedChecks : Return New ucUnclearedChecks
            Case DisplayScreenEnum.UserReports : Return New ucUserReports
            Case DisplayScreenEnum.VendingLocationReports : Return New ucVendingLocationReports
            Case DisplayScreenEnum.VendorProducts : Return New ucINVVendorProducts
            Case DisplayScreenEnum.Vendors : Return New ucINVVendorList
            Case DisplayScreenEnum.VisitorEdit : Return New ucVisitor
            Case DisplayScreenEnum.VisitorReports : Return New ucVisitorReports
            Case DisplayScreenEnum.VoidTransaction : Return New ucVoidTransaction
            Case DisplayScreenEnum.WorkReleaseEmployers : Return New ucEmployers
            Case DisplayScreenEnum.WorkReleasePayments : Return New ucWorkReleasePayment
            Case DisplayScreenEnum.WorkReleaseReports : Return New ucWorkReleaseReports
            Case DisplayScreenEnum.WorkReleaseSchedule : Return New ucWorkReleaseSchedule
            Case DisplayScreenEnum.WRDebitCardLoad : Return New ucWRDebitCardLoad
            Case Else
                ' This is reached for a value with no Case, such as an Integer cast into the enum
                ' outside its members.
                Throw New ArgumentOutOfRangeException("Screen", Screen, "Unknown screen.")
        End Select
    End Function

End Class
