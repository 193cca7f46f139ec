Imports libLockdown
Imports libLockdown.Globals

''' <summary>
''' The purchasing, price list, order picking, fund sweep, bank interest, settlement, tag sweep
''' and receipt reports that the screens run: each loads what its report reads, sets its title
''' and shows it.
''' </summary>
Partial Module modReports

#Region "Purchasing and price lists"

    Public Sub RunPurchaseOrderReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal PurchaseOrder As Transaction)
        ShowTitled(Destination, New rptINVPurchaseOrder With {.PurchaseOrder = PurchaseOrder}, "Purchase Order", "PO " & PurchaseOrder.CheckNumber & "  " & PurchaseOrder.DatePosted.ToShortDateString)
    End Sub

    Public Sub RunPurchaseOrderReceivedReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal PurchaseOrder As Transaction)
        ShowTitled(Destination, New rptINVPurchaseOrderReceived With {.PurchaseOrder = PurchaseOrder, .DisplayVendorPrice = True}, "Purchase Order Received", "PO " & PurchaseOrder.CheckNumber & "  " & PurchaseOrder.DatePosted.ToShortDateString)
    End Sub

    Public Sub RunInventoryAdjustmentReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Adjustment As Transaction)
        ShowTitled(Destination, New rptINVInventoryAdjust With {.Adjustment = Adjustment}, "Inventory Adjustment", Adjustment.DatePosted.ToShortDateString)
    End Sub

    ''' <summary>The products sold on a price list with the prices and columns chosen, at the inventory locations given.</summary>
    Public Sub RunPriceListReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal List As PriceList, ByVal ShowAvgCost As Boolean, ByVal ShowSitePrice As Boolean, ByVal ShowResPrice As Boolean, ByVal ShowProfit As Boolean, ByVal ShowBulk As Boolean, ByVal TaxableOnly As Boolean, ByVal Locations As FinancialEntityList, ByVal ShowAvgProfit As Boolean)
        Dim Products As New ProductList
        Products.DBFind(True, ProductList.DBFindEnum.ActiveProductsSoldByPriceListID, List.PriceListID)
        Dim Report As New rptINVPriceList With {.PriceList = List, .ShowAvgCost = ShowAvgCost, .ShowSitePrice = ShowSitePrice, .ShowResPrice = ShowResPrice, .ShowProfit = ShowProfit, .ShowBulk = ShowBulk, .TaxableOnly = TaxableOnly, .InventoryLocations = Locations, .ShowAvgProfit = ShowAvgProfit}
        Report.Products = Products
        ShowTitled(Destination, Report, "Price List: " & List.Name, "Printed: " & Date.Today.ToLongDateString)
    End Sub

    ''' <summary>
    ''' The prices changed since StartDate on every price list, sent as a PDF to the pricing change
    ''' addresses (the timer of the main window runs it once a day).
    ''' </summary>
    Public Sub RunPriceListChangesReport(ByVal StartDate As Date)
        Dim Report As New rptINVPriceListChanges With {.StartDate = StartDate}
        Dim Lists As New PriceListList
        Lists.DBFind(True, PriceListList.DBFindEnum.All)
        Dim Products As New ProductList
        Products.DBFind(True, ProductList.DBFindEnum.All)
        Dim Users As New UserList
        Users.DBFind(UserList.DBFindEnum.AllPlusInternal, 0)
        Dim Prices As New ProductPriceList
        For Each List As PriceList In Lists
            Prices.DBFind(False, ProductPriceList.DBFindEnum.ListID, List.PriceListID)
        Next
        Report.Products = Products
        Report.Prices = Prices
        Report.Users = Users
        Report.PriceLists = Lists
        Report.Title = "Price List Changes"
        Report.SubTitle = "Changes since " & StartDate.ToShortDateString
        EmailReport(Report, GlobalSettings.UserOptions.ProductPricingChangeSendTo, "Price List Changes", "Price list changes since " & StartDate.ToShortDateString & " are attached.")
    End Sub

    ''' <summary>Runs a report into a PDF in the temp folder and mails it to the addresses (comma or semicolon separated).</summary>
    Private Sub EmailReport(ByVal Report As GrapeCity.ActiveReports.SectionReport, ByVal SendTo As String, ByVal Subject As String, ByVal Body As String)
        If SendTo Is Nothing OrElse SendTo.Trim.Length = 0 Then Exit Sub
        Dim FileName As String = System.IO.Path.Combine(System.IO.Path.GetTempPath, Subject.Replace(" ", "") & "_" & Date.Now.ToString("yyyyMMddHHmmss") & ".pdf")
        Report.Run()
        Dim Export As New GrapeCity.ActiveReports.Export.Pdf.Section.PdfExport
        Export.Export(Report.Document, FileName)
        EMail.SendMailTFAttachments(SendTo, Subject, Body, {FileName})
    End Sub

#End Region

#Region "Orders picked"

    Private Function PickedOrders(ByVal StartDate As Date, ByVal EndDate As Date) As CustomerEntityList
        Dim Orders As New CustomerEntityList
        Orders.DBFind(True, CustomerEntityList.DBFindEnum.Picked, Nothing, StartDate, EndDate)
        Return Orders
    End Function

    Public Sub RunPickedOrdersReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date)
        ShowTitled(Destination, New rptOrdersPicked With {.CustomerEntities = PickedOrders(StartDate, EndDate)}, "Orders Picked", TransactionSubtitle(StartDate, EndDate))
    End Sub

    Public Sub RunPickedOrdersByPickerReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date)
        ShowTitled(Destination, New rptNumOrdersPicked With {.CustomerEntities = PickedOrders(StartDate, EndDate)}, "Orders Picked By Picker", TransactionSubtitle(StartDate, EndDate))
    End Sub

#End Region

#Region "Fund sweeps, bank interest and settlements"

    ''' <summary>The transactions of one fund sweep: those posted under the sweep.</summary>
    Public Sub RunFundSweepReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal SweepTransactionID As Long)
        Dim Sweeps As TransactionList = TransactionParts(SweepTransactionID, True)
        ShowTitled(Destination, New rptFundSweep With {.Transactions = Sweeps}, "Fund Sweep", If(Sweeps.Count > 0, "Swept on " & Sweeps(0).DateWritten.ToShortDateString, "Sweep " & SweepTransactionID))
    End Sub

    ''' <summary>
    ''' One detail report per fund of a sweep: FundTransactions maps each fund's EntityID to the
    ''' transactions swept from it. Collections name each line's fund by its second entity.
    ''' </summary>
    Public Sub RunFundSweepDetailReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal FundTransactions As Hashtable, ByVal DateText As String, ByVal AccountText As String, ByVal FundGroupText As String, ByVal Collections As Boolean)
        For Each FundID As Object In FundTransactions.Keys
            Dim Fund As FinancialEntity = GlobalSettings.SiteFunds.Find(CInt(FundID))
            Dim Report As New rptFundSweep With {.TargetFund = Fund, .UseSecEntityName = Collections}
            Report.Transactions = CType(FundTransactions(FundID), TransactionList)
            ShowTitled(Destination, Report, If(Fund Is Nothing, "", Fund.DisplayName & " ") & If(Collections, "Collections Sweep Details", "Fund Sweep Details"), DateText & AccountText & vbCrLf & FundGroupText)
        Next
    End Sub

    ''' <summary>The interest one bank interest distribution gave each resident.</summary>
    Public Sub RunBankinterestDistributionReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal DistributionTransactionID As Long)
        Dim Distribution As Transaction = OneTransaction(DistributionTransactionID)
        ShowTitled(Destination, New rptBankInterestDistribution With {.Transactions = TransactionParts(DistributionTransactionID, True)}, "Bank Interest Distribution", If(Distribution Is Nothing, "", "Distributed " & Distribution.DatePosted.ToShortDateString))
    End Sub

    ''' <summary>The receipt of every transaction under a parent posting (a distribution, a group bill, a release ...).</summary>
    Private Sub PrintChildReceipts(ByVal Destination As modPrinting.ViewPrintEnum, ByVal ParentTransactionID As Long)
        For Each Child As Transaction In TransactionParts(ParentTransactionID, True)
            PrintReceipt(Destination, Child.TransactionID)
        Next
    End Sub

    Public Sub PrintBankInterestDistributionReceipts(ByVal Destination As modPrinting.ViewPrintEnum, ByVal DistributionTransactionID As Long)
        PrintChildReceipts(Destination, DistributionTransactionID)
    End Sub

    Public Sub PrintGroupBillReceipts(ByVal Destination As modPrinting.ViewPrintEnum, ByVal GroupBillTransactionID As Long)
        PrintChildReceipts(Destination, GroupBillTransactionID)
    End Sub

    Public Sub PrintReleaseGroupReceipts(ByVal Destination As modPrinting.ViewPrintEnum, ByVal ReleaseTransactionID As Long)
        PrintChildReceipts(Destination, ReleaseTransactionID)
    End Sub

    Public Sub PrintDebtTransferComboReceipts(ByVal Destination As modPrinting.ViewPrintEnum, ByVal ComboTransactionID As Long)
        PrintChildReceipts(Destination, ComboTransactionID)
    End Sub

    ''' <summary>A settlement and the credit accounts it paid off.</summary>
    Public Sub RunSettlementReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal SettlementTransactionID As Long)
        Dim Settlement As Transaction = OneTransaction(SettlementTransactionID)
        If Settlement Is Nothing Then Exit Sub
        ShowTitled(Destination, New rptSettlement With {.SweepTransaction = Settlement}, "Settlement", Settlement.DatePosted.ToShortDateString)
    End Sub

#End Region

#Region "Debt letters, TRIP and payment plans"

    ''' <summary>
    ''' Loads a letter template into a letter report: from the file the option names where the
    ''' station uses shared folders, else from the shared documents under its name.
    ''' </summary>
    Private Sub LoadLetterTemplate(ByVal Report As Object, ByVal IsHeader As Boolean, ByVal FilePath As String, ByVal DocumentName As String, ByVal Type As SharedDocument.FileTypes, ByVal Priority As clDatabase.Registry.Priority)
        If GlobalSettings.StationConfig.AllowSharedFolders Then
            If FilePath Is Nothing OrElse Not IO.File.Exists(FilePath) Then Exit Sub
            If IsHeader Then Report.HeaderFile = FilePath Else Report.FooterFile = FilePath
        ElseIf SharedDocument.Exists(DocumentName, Type, Priority) Then
            If IsHeader Then Report.SetHeaderFile(DocumentName, Type, Priority) Else Report.SetFooterFile(DocumentName, Type, Priority)
        End If
    End Sub

    ''' <summary>The debt letter of a letter type with the header and footer its options set.</summary>
    Private Function NewDebtLetter(ByVal LetterType As FinancialEntity.DebtLetterTypes) As rptMailMerge
        Dim Report As New rptMailMerge
        Dim UO As UserOptions = GlobalSettings.UserOptions
        Select Case LetterType
            Case FinancialEntity.DebtLetterTypes.Second
                LoadLetterTemplate(Report, True, UO.DebtLetter2HeaderFile, SharedDocument.DebtLetterFileNames.DebtLetter2Header, SharedDocument.FileTypes.DebtLetter, UO.DebtLetter2HeaderPriority)
                LoadLetterTemplate(Report, False, UO.DebtLetter2FooterFile, SharedDocument.DebtLetterFileNames.DebtLetter2Footer, SharedDocument.FileTypes.DebtLetter, UO.DebtLetter2FooterPriority)
            Case FinancialEntity.DebtLetterTypes.Third
                LoadLetterTemplate(Report, True, UO.DebtLetter3HeaderFile, SharedDocument.DebtLetterFileNames.DebtLetter3Header, SharedDocument.FileTypes.DebtLetter, UO.DebtLetter3HeaderPriority)
                LoadLetterTemplate(Report, False, UO.DebtLetter3FooterFile, SharedDocument.DebtLetterFileNames.DebtLetter3Footer, SharedDocument.FileTypes.DebtLetter, UO.DebtLetter3FooterPriority)
            Case FinancialEntity.DebtLetterTypes.MissedPayment
                LoadLetterTemplate(Report, True, UO.DebtLetterMissedPaymentHeaderFile, SharedDocument.DebtLetterFileNames.DebtLetterMissedPaymentHeader, SharedDocument.FileTypes.DebtLetter, UO.DebtLetterMissedPaymentHeaderPriority)
                LoadLetterTemplate(Report, False, UO.DebtLetterMissedPaymentFooterFile, SharedDocument.DebtLetterFileNames.DebtLetterMissedPaymentFooter, SharedDocument.FileTypes.DebtLetter, UO.DebtLetterMissedPaymentFooterPriority)
            Case FinancialEntity.DebtLetterTypes.ElectronicMonitoring, FinancialEntity.DebtLetterTypes.ElectronicMonitoringMass
                LoadLetterTemplate(Report, True, UO.DebtLetterEMHeaderFile, SharedDocument.DebtLetterFileNames.DebtLetterEMHeader, SharedDocument.FileTypes.DebtLetter, UO.DebtLetterEMHeaderPriority)
                LoadLetterTemplate(Report, False, UO.DebtLetterEMFooterFile, SharedDocument.DebtLetterFileNames.DebtLetterEMFooter, SharedDocument.FileTypes.DebtLetter, UO.DebtLetterEMFooterPriority)
            Case FinancialEntity.DebtLetterTypes.Supervision, FinancialEntity.DebtLetterTypes.SupervisionMass
                LoadLetterTemplate(Report, True, UO.DebtLetterSupervisionHeaderFile, SharedDocument.DebtLetterFileNames.DebtLetterSupervisionHeader, SharedDocument.FileTypes.DebtLetter, UO.DebtLetterSupervisionHeaderPriority)
                LoadLetterTemplate(Report, False, UO.DebtLetterSupervisionFooterFile, SharedDocument.DebtLetterFileNames.DebtLetterSupervisionFooter, SharedDocument.FileTypes.DebtLetter, UO.DebtLetterSupervisionFooterPriority)
            Case Else
                LoadLetterTemplate(Report, True, UO.DebtLetterHeader, SharedDocument.DebtLetterFileNames.DebtLetterHeader, SharedDocument.FileTypes.DebtLetter, UO.DebtLetterHeaderPriority)
                LoadLetterTemplate(Report, False, UO.DebtLetterFooter, SharedDocument.DebtLetterFileNames.DebtLetterFooter, SharedDocument.FileTypes.DebtLetter, UO.DebtLetterFooterPriority)
        End Select
        Report.ShowTransactions = UO.DebtLetterShowTrans
        Report.DebtResidentsOnly = True
        Report.NewPageOnResident = True
        Return Report
    End Function

    ''' <summary>
    ''' One debt letter per resident with debt, for the whole stay or (ByPeriod) the debt of the
    ''' period. A printed letter is kept as a PDF in the shared documents under the Guid returned,
    ''' which the resident's letter event records; a viewed one returns Guid.Empty.
    ''' </summary>
    Public Function RunDebtLetterReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Residents As FinancialEntityList, Optional ByVal ByPeriod As Boolean = False, Optional ByVal StartDate As Date = #1/1/1900#, Optional ByVal EndDate As Date = Nothing, Optional ByVal LetterType As FinancialEntity.DebtLetterTypes = FinancialEntity.DebtLetterTypes.First, Optional ByVal ShowPrintDialog As Boolean = False, Optional ByVal PrinterName As String = "") As Guid
        Dim Report As rptMailMerge = NewDebtLetter(LetterType)
        If EndDate = Nothing Then EndDate = Date.Now
        Report._StartDate = StartDate
        Report._EndDate = EndDate
        Report.IsPeriodDebtLetter = ByPeriod
        Dim Plans As New PaymentPlanList
        Plans.DBFind(True, PaymentPlanList.DBFindEnum.ConfirmedByEntityIDList, Residents.BuildEntityIDListString)
        Report.PaymentPlans = Plans
        Report.Residents = Residents
        Report.Title = "Debt Letters"
        If Destination = modPrinting.ViewPrintEnum.View Then
            ShowReport(Destination, Report)
            Return Guid.Empty
        End If
        ShowReport(Destination, Report, ShowPrintDialog, False, PrinterName, 1)
        Return ArchiveReport(Report)
    End Function

    ''' <summary>Keeps a run report as a PDF in the shared documents; its name is the Guid returned.</summary>
    Private Function ArchiveReport(ByVal Report As GrapeCity.ActiveReports.SectionReport) As Guid
        Dim DocGuid As Guid = Guid.NewGuid
        Dim FileName As String = IO.Path.Combine(IO.Path.GetTempPath, DocGuid.ToString & ".pdf")
        Dim Export As New GrapeCity.ActiveReports.Export.Pdf.Section.PdfExport
        Export.Export(Report.Document, FileName)
        SharedDocument.Upload(FileName, DocGuid.ToString, SharedDocument.FileTypes.PDFExport)
        IO.File.Delete(FileName)
        Return DocGuid
    End Function

    ''' <summary>Prints again the debt letters of the residents whose letters are marked for reprinting.</summary>
    Public Sub ReprintPaymentPlanDebtLetter(ByVal LetterType As FinancialEntity.DebtLetterTypes)
        Dim Events As New ResidentEventList
        Events.DBFind(True, ResidentEventList.DBFindEnum.DebtLetterReprinting, Nothing)
        If Events.Count = 0 Then
            MsgBox("There are no debt letters to reprint.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim Residents As New FinancialEntityList
        For Each Ev As ResidentEvent In Events
            Residents.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, Ev.EntityID)
        Next
        RunDebtLetterReport(modPrinting.ViewPrintEnum.Print, Residents, False, #1/1/1900#, Date.Now, LetterType)
    End Sub

    ''' <summary>The debt letters of every resident with debt.</summary>
    Public Sub RunResidentDebtLetters(ByVal Destination As modPrinting.ViewPrintEnum)
        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.AllResidentsWithDebt, 0)
        RunDebtLetterReport(Destination, Residents)
    End Sub

    ''' <summary>The letter telling the residents given of the funds left on their released accounts.</summary>
    Public Sub RunUnclaimedFundsLetterReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Residents As FinancialEntityList)
        Dim Report As New rptMailMerge With {.UnclaimedFundLetters = True, .NewPageOnResident = True}
        LoadLetterTemplate(Report, True, GlobalSettings.UserOptions.UnclaimedFundsLetterTemplate, SharedDocument.GenericTemplateFileNames.UnclaimedFundsLetter, SharedDocument.FileTypes.GenericTemplate, GlobalSettings.UserOptions.UnclaimedFundsLetterTemplatePriority)
        Report.Residents = Residents
        ShowTitled(Destination, Report, "Unclaimed Funds Letters", "Printed: " & Date.Today.ToLongDateString)
    End Sub

    ''' <summary>The letter of a debt sent to TRIP, for one resident or the residents given.</summary>
    Public Sub RunTRIPDebtLetter(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Amount As Long, ByVal Resident As FinancialEntity, ByVal Residents As FinancialEntityList)
        Dim Report As New rptMailMerge With {.TRIPSetup = True, .DebtAmount = CInt(Amount)}
        LoadLetterTemplate(Report, True, GlobalSettings.UserOptions.TRIPDebtLetter, SharedDocument.DebtLetterFileNames.TRIPDebtLetter, SharedDocument.FileTypes.DebtLetter, GlobalSettings.UserOptions.TRIPDebtLetterPriority)
        Report.Residents = ResidentsOf(Resident, Residents)
        ShowTitled(Destination, Report, "TRIP Debt Letter", "")
    End Sub

    ''' <summary>The debts a TRIP letter covers, attached to it.</summary>
    Public Sub RunTRIPDebtLetterAttachment(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Debts As TransactionList, ByVal Resident As FinancialEntity, ByVal Residents As FinancialEntityList)
        ShowTitled(Destination, New rptTRIPDebtAttach With {.Residents = ResidentsOf(Resident, Residents), .Transactions = Debts}, "TRIP Debt Breakdown", "")
    End Sub

    Private Function ResidentsOf(ByVal Resident As FinancialEntity, ByVal Residents As FinancialEntityList) As FinancialEntityList
        If Residents IsNot Nothing Then Return Residents
        Dim One As New FinancialEntityList
        One.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Resident.EntityID)
        Return One
    End Function

    ''' <summary>A resident's bills in the period with what went to TRIP for each: the debt transfers from them and the TRIP transactions under those.</summary>
    Public Sub RunTripDebtReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim Bills As New TransactionList
        Bills.DBFind(True, TransactionList.DBFindEnum.ActiveBillsByEntity, Resident.EntityID)
        Bills.ActivateFilter("DatePosted >= '" & StartDate & "' AND DatePosted <= '" & EndDate & "'", "DatePosted ASC", DataViewRowState.CurrentRows)
        Dim Bridges As New TransactionList
        Bridges.DBFind(True, TransactionList.DBFindEnum.DebtTransfersByEntityID, Resident.EntityID)
        Dim Trips As New TransactionList
        Dim Details As New TransactionDetailList
        If Bridges.Count > 0 Then
            Trips.DBFind(True, TransactionList.DBFindEnum.TransactionsByParentTransactionIDList, Bridges.BuildTransactionIDList)
            Details.DBFind(Bridges, TransactionDetailList.DBFindListEnum.FindByTransactionID)
        End If
        Dim Report As New rptResDebtTrip With {.Resident = Resident, .TripTransactions = Trips, .BridgeTransactions = Bridges, .TransDetails = Details}
        Report.Transactions = Bills
        ShowTitled(Destination, Report, "TRIP Debt", Resident.DisplayName & "  " & TransactionSubtitle(StartDate, EndDate))
    End Sub

    ''' <summary>Every debt of the resident sent to TRIP, by debt number.</summary>
    Public Sub RunAllTRIPDebtsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity)
        Dim Transfers As New TransactionList
        Transfers.DBFind(True, TransactionList.DBFindEnum.DebtTransfersByEntityID, Resident.EntityID)
        ShowTitled(Destination, New rptAllTRIPDebts With {.Residents = ResidentsOf(Resident, Nothing), .Transactions = Transfers}, "All TRIP Debts", Resident.DisplayName)
    End Sub

    ''' <summary>
    ''' The payment plan agreement of a resident, with the resident's and employer's contacts.
    ''' Given an agreement contact, the agreement letter is merged for that contact too.
    ''' </summary>
    Public Sub RunPaymentAgreementReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, ByVal ResidentContact As Contact, ByVal EmployerContact As Contact, ByVal Plan As PaymentPlan, Optional ByVal AgreementContact As Contact = Nothing, Optional ByVal NoAgreementContact As Boolean = False)
        Dim Report As New rptAgreementForm With {.Resident = Resident, .ResidentContact = ResidentContact, .EmployerContact = EmployerContact, .PaymentPlan = Plan}
        LoadLetterTemplate(Report, True, GlobalSettings.UserOptions.PaymentPlanHeaderFile, SharedDocument.GenericTemplateFileNames.PaymentPlanHeader, SharedDocument.FileTypes.GenericTemplate, GlobalSettings.UserOptions.PaymentPlanHeaderPriority)
        Report.Title = "Payment Plan Agreement"
        ShowReport(Destination, Report)
        If AgreementContact Is Nothing OrElse NoAgreementContact Then Exit Sub
        Dim Plans As New PaymentPlanList
        Plans.DBFind(True, PaymentPlanList.DBFindEnum.ByID, Plan.PaymentPlanID)
        Dim Letter As rptMailMerge = NewDebtLetter(FinancialEntity.DebtLetterTypes.First)
        Letter.PaymentAgreementForm = True
        Letter.ResContact = AgreementContact
        Letter.PaymentPlans = Plans
        Letter.Residents = ResidentsOf(Resident, Nothing)
        ShowTitled(Destination, Letter, "Payment Plan Agreement", "")
    End Sub

    ''' <summary>The installments of a resident's scheduled payment.</summary>
    Public Sub RunPaymentScheduleReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, ByVal AutoTransactionID As Long)
        Dim Scheduled As New AutoTransactionList
        Scheduled.DBFind(AutoTransactionList.DBFindEnum.ByID, AutoTransactionID)
        If Scheduled.Count = 0 Then Exit Sub
        ShowTitled(Destination, New rptResPaymentSched With {.Resident = Resident, .Installments = Scheduled(0).GetInstallmentSchedule}, "Payment Schedule", Resident.DisplayName)
    End Sub

    ''' <summary>The letter for debt that a new bill adds to a resident's payment plan.</summary>
    Public Sub RunAdditionalDebtAddedReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, ByVal BillTransactionID As Integer, ByVal Plan As PaymentPlan)
        Dim Report As New rptMailMerge With {.NewPageOnResident = True}
        Dim UO As UserOptions = GlobalSettings.UserOptions
        LoadLetterTemplate(Report, True, UO.DebtLetterAdditionalDebtHeaderFile, SharedDocument.DebtLetterFileNames.DebtLetterAdditionalDebtHeader, SharedDocument.FileTypes.DebtLetter, UO.DebtLetterAdditionalDebtHeaderPriority)
        LoadLetterTemplate(Report, False, UO.DebtLetterAdditionalDebtFooterFile, SharedDocument.DebtLetterFileNames.DebtLetterAdditionalDebtFooter, SharedDocument.FileTypes.DebtLetter, UO.DebtLetterAdditionalDebtFooterPriority)
        Dim Plans As New PaymentPlanList
        Plans.DBFind(True, PaymentPlanList.DBFindEnum.ByID, Plan.PaymentPlanID)
        Report.PaymentPlans = Plans
        Report.DebtTransactions = TransactionParts(BillTransactionID, False)
        Report.Residents = ResidentsOf(Resident, Nothing)
        ShowTitled(Destination, Report, "Additional Debt", "")
    End Sub

#End Region

#Region "Electronic monitoring and supervision"

    ''' <summary>
    ''' The residents on electronic monitoring, of one officer (UserID above 0) and of the
    ''' jurisdiction, type and district given ("" for all), in the order chosen.
    ''' </summary>
    Private Function MonitoredResidents(ByVal Sort As ElectronicMonitoringSortOrder, ByVal UserID As Integer, ByVal Jurisdiction As String, ByVal EMType As String, ByVal District As String) As FinancialEntityList
        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident)
        Dim Filter As String = "EMType <> ''"
        If UserID > 0 Then Filter &= " AND AssignedUserID = " & UserID
        If Jurisdiction <> "" Then Filter &= " AND Jurisdiction = '" & Jurisdiction.Replace("'", "''") & "'"
        If EMType <> "" Then Filter &= " AND EMType = '" & EMType.Replace("'", "''") & "'"
        If District <> "" Then Filter &= " AND District = '" & District.Replace("'", "''") & "'"
        Dim Order As String
        Select Case Sort
            Case ElectronicMonitoringSortOrder.Name : Order = "LastName ASC, FirstName ASC"
            Case ElectronicMonitoringSortOrder.Jurisdiction : Order = "Jurisdiction ASC, LastName ASC"
            Case ElectronicMonitoringSortOrder.District : Order = "District ASC, LastName ASC"
            Case ElectronicMonitoringSortOrder.Type : Order = "EMType ASC, LastName ASC"
            Case ElectronicMonitoringSortOrder.Officer : Order = "AssignedUserID ASC, LastName ASC"
            Case Else : Order = "SSNPrefix ASC, SSN ASC"
        End Select
        Residents.ActivateFilter(Filter, Order, DataViewRowState.CurrentRows)
        Return Residents
    End Function

    ''' <summary>The bills of the residents in the period: those of the supervision fund (Supervision) or the others.</summary>
    Private Function MonitoringFees(ByVal Residents As FinancialEntityList, ByVal Supervision As Boolean, ByVal StartDate As Date, ByVal EndDate As Date) As TransactionList
        Dim Bills As New TransactionList
        If Residents.Count = 0 Then Return Bills
        Bills.DBFind(True, TransactionList.DBFindEnum.ActiveBills_Debt_PrimaryEntityIDInList, Residents.BuildEntityIDListString)
        Bills.ActivateFilter("DatePosted >= '" & StartDate & "' AND DatePosted <= '" & EndDate & "' AND SecEntityID " & If(Supervision, "=", "<>") & " " & GlobalSettings.UserOptions.SupervisionFundID, "DatePosted ASC", DataViewRowState.CurrentRows)
        Return Bills
    End Function

    Private Sub RunMonitoringFees(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Supervision As Boolean, ByVal Sort As ElectronicMonitoringSortOrder, ByVal UserID As Integer, ByVal Jurisdiction As String, ByVal EMType As String, ByVal District As String, ByVal SortText As String, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim Residents As FinancialEntityList = MonitoredResidents(Sort, UserID, Jurisdiction, EMType, District)
        Dim Users As New UserList
        Users.DBFind(UserList.DBFindEnum.AllUsers, 0)
        Dim Report As New rptEMFees With {.Users = Users, .Transactions = MonitoringFees(Residents, Supervision, StartDate, EndDate)}
        Report.Residents = Residents
        ShowTitled(Destination, Report, If(Supervision, "Supervision Fees", "Electronic Monitoring Fees"), TransactionSubtitle(StartDate, EndDate) & vbCrLf & "Sorted By " & SortText)
    End Sub

    Public Sub RunElectronicMonitoringFeesReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Sort As ElectronicMonitoringSortOrder, ByVal UserID As Integer, ByVal Jurisdiction As String, ByVal EMType As String, ByVal District As String, ByVal SortText As String, ByVal StartDate As Date, ByVal EndDate As Date)
        RunMonitoringFees(Destination, False, Sort, UserID, Jurisdiction, EMType, District, SortText, StartDate, EndDate)
    End Sub

    Public Sub RunSupervisionFeesReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Sort As ElectronicMonitoringSortOrder, ByVal UserID As Integer, ByVal Jurisdiction As String, ByVal EMType As String, ByVal District As String, ByVal SortText As String, ByVal StartDate As Date, ByVal EndDate As Date)
        RunMonitoringFees(Destination, True, Sort, UserID, Jurisdiction, EMType, District, SortText, StartDate, EndDate)
    End Sub

    ''' <summary>The monitored residents with their balances and what they owe for monitoring and supervision.</summary>
    Public Sub RunElectronicMonitoringAndSupervisionListReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Sort As ElectronicMonitoringSortOrder, ByVal UserID As Integer, ByVal Jurisdiction As String, ByVal EMType As String, ByVal District As String, ByVal SortText As String, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim Residents As FinancialEntityList = MonitoredResidents(Sort, UserID, Jurisdiction, EMType, District)
        Dim Users As New UserList
        Users.DBFind(UserList.DBFindEnum.AllUsers, 0)
        Dim Accounts As New AccountList
        Accounts.DBFind(True, AccountList.DBFindEnum.FindByAccountType, AccountList.AccountType.Liability)
        Dim Report As New rptEMSResidentList With {.Users = Users, .Accounts = Accounts, .EMTransactions = MonitoringFees(Residents, False, StartDate, EndDate), .SupervisionTransactions = MonitoringFees(Residents, True, StartDate, EndDate)}
        Report.Residents = Residents
        ShowTitled(Destination, Report, "Electronic Monitoring and Supervision Residents", TransactionSubtitle(StartDate, EndDate) & vbCrLf & "Sorted By " & SortText)
    End Sub

    Private Sub RunMassMonitoringLetters(ByVal Destination As modPrinting.ViewPrintEnum, ByVal LetterType As FinancialEntity.DebtLetterTypes, ByVal Sort As ElectronicMonitoringSortOrder, ByVal UserID As Integer, ByVal Jurisdiction As String, ByVal EMType As String, ByVal District As String, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim Report As rptMailMerge = NewDebtLetter(LetterType)
        Dim Residents As FinancialEntityList = MonitoredResidents(Sort, UserID, Jurisdiction, EMType, District)
        Report._StartDate = StartDate
        Report._EndDate = EndDate
        Report.DebtTransactions = MonitoringFees(Residents, LetterType = FinancialEntity.DebtLetterTypes.SupervisionMass, StartDate, EndDate)
        Report.Residents = Residents
        ShowTitled(Destination, Report, "Debt Letters", "")
    End Sub

    Public Sub RunMassElectronicMonitoringDebtLetters(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Sort As ElectronicMonitoringSortOrder, ByVal UserID As Integer, ByVal Jurisdiction As String, ByVal EMType As String, ByVal District As String, ByVal SortText As String, ByVal StartDate As Date, ByVal EndDate As Date)
        RunMassMonitoringLetters(Destination, FinancialEntity.DebtLetterTypes.ElectronicMonitoringMass, Sort, UserID, Jurisdiction, EMType, District, StartDate, EndDate)
    End Sub

    Public Sub RunMassSupervisionDebtLetters(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Sort As ElectronicMonitoringSortOrder, ByVal UserID As Integer, ByVal Jurisdiction As String, ByVal EMType As String, ByVal District As String, ByVal SortText As String, ByVal StartDate As Date, ByVal EndDate As Date)
        RunMassMonitoringLetters(Destination, FinancialEntity.DebtLetterTypes.SupervisionMass, Sort, UserID, Jurisdiction, EMType, District, StartDate, EndDate)
    End Sub

#End Region

#Region "Bonds"

    ''' <summary>The bonds of one agency paid in the period, the checks that swept them.</summary>
    Public Sub RunAllBondsSweptReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Agency As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim Bonds As New TransactionList
        Bonds.DBFind(True, TransactionList.DBFindEnum.BondsPaidByAgencyID, Agency.EntityID, 0, StartDate, EndDate, -1, -1, Nothing)
        Dim Report As New rptBondSweep With {.CommentOrig = ""}
        Report.Transactions = Bonds
        ShowTitled(Destination, Report, Agency.DisplayName & " Bonds Paid", TransactionSubtitle(StartDate, EndDate))
    End Sub

    ''' <summary>The checks written to bond agencies in the period, with the bonds each one paid.</summary>
    Public Sub RunAllBondAgencyPaymentsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim Checks As TransactionList = FindTransactions(TransactionList.DBFindEnum.BondSweepChecks, StartDate, EndDate, 0)
        Dim Numbers As New ArrayList
        For Each Check As Transaction In Checks
            Numbers.Add(Check.CheckNumber)
        Next
        Dim Report As New rptAllBondAgencyPayments With {._StartDate = StartDate, ._EndDate = EndDate, .TotalNumberOfChecks = Numbers.Count}
        Report.ChecksArray = Numbers
        ShowTitled(Destination, Report, "All Bond Agency Payments", TransactionSubtitle(StartDate, EndDate))
    End Sub

    ''' <summary>The bonds paid to one agency in the period with how each was paid, with or without each payment.</summary>
    Public Sub RunBondPaymentDetailsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal ShowDetails As Boolean, ByVal AgencyID As Integer)
        Dim Bonds As New TransactionList
        Bonds.DBFind(True, TransactionList.DBFindEnum.BondsPaidByAgencyID, AgencyID, 0, StartDate, EndDate, -1, -1, Nothing)
        Dim Report As New rptBondPaymentDetails With {.AgencyID = AgencyID, .ShowDetails = ShowDetails, .StartDate = StartDate, .EndDate = EndDate}
        Report.BondTransactions = Bonds
        ShowTitled(Destination, Report, "Bond Payment Details", TransactionSubtitle(StartDate, EndDate))
    End Sub

    ''' <summary>One bond and its payments.</summary>
    Public Sub RunBondReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal BondTransactionID As Long)
        Dim Bond As TransactionList = TransactionParts(BondTransactionID, False)
        Bond.DBFind(False, TransactionList.DBFindEnum.BondPaymentsForBondID, BondTransactionID)
        ShowTitled(Destination, New rptBondSheet With {.Transactions = Bond}, "Bond", "Bond " & BondTransactionID)
    End Sub

#End Region

#Region "Gift cards, receipts and voids"

    ''' <summary>The transactions of the gift card account in the period.</summary>
    Public Sub RunGiftCardTrans(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer)
        Dim Transactions As New TransactionList
        Transactions.DBFind(True, TransactionList.DBFindEnum.ByEntityID_ALL, GlobalSettings.UserOptions.GiftCardEntityID, 0, StartDate, EndDate, -1, -1, BankAccountsFor(BankAccountID))
        ShowTitled(Destination, New rptGiftCardSettlement With {.Transactions = Transactions}, "Gift Card Transactions", PeriodSubTitle(StartDate, EndDate, BankAccountID))
    End Sub

    ''' <summary>The money receipts of the period with the gift card deposits among them.</summary>
    Public Sub RunAllMoneyReceiptsWithGiftCards(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer, ByVal CashDrawers As Long())
        Dim Receipts As TransactionList = FindTransactions(TransactionList.DBFindEnum.AllMoneyReceipts, StartDate, EndDate, BankAccountID, CashDrawers)
        Receipts.DBFind(False, TransactionList.DBFindEnum.BillsByBillType, Transaction.BillTypeEnum.GiftCardDeposit)
        Receipts.ActivateFilter("DatePosted >= '" & StartDate & "' AND DatePosted <= '" & EndDate & "'", "DatePosted ASC", DataViewRowState.CurrentRows)
        Dim Report As New rptCashDrawer With {.MoneyRecepts = True}
        Report.Transactions = Receipts
        ShowTitled(Destination, Report, "All Money Receipts With Gift Cards", PeriodSubTitle(StartDate, EndDate, BankAccountID))
    End Sub

    ''' <summary>The receipt of every gift card deposit.</summary>
    Public Sub RunAllGiftCardReceipts(ByVal Destination As modPrinting.ViewPrintEnum)
        Dim Deposits As New TransactionList
        Deposits.DBFind(True, TransactionList.DBFindEnum.BillsByBillType, Transaction.BillTypeEnum.GiftCardDeposit)
        For Each Deposit As Transaction In Deposits
            PrintReceipt(Destination, Deposit.TransactionID)
        Next
    End Sub

    ''' <summary>Each voided check of the period whose void has not cleared, with what its void collected back.</summary>
    Public Sub RunUnclearedCheckVoidReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer)
        Dim Voids As TransactionList = FindTransactions(TransactionList.DBFindEnum.VoidedChecksByVoidDate, StartDate, EndDate, BankAccountID)
        Voids.ActivateFilter("IsCleared = 0", "DatePosted ASC", DataViewRowState.CurrentRows)
        For Each Void As Transaction In Voids
            ShowTitled(Destination, New rptUnclearedCheckVoidCollections With {.UnclearedCheckVoid = Void}, "Uncleared Check Void", "Check " & Void.CheckNumber & "  " & PeriodSubTitle(StartDate, EndDate, BankAccountID))
        Next
    End Sub

    ''' <summary>The residents whose receipts in the period reach the amount given, with or without the funds' credits.</summary>
    Public Sub RunResidentReceiptTotalsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal IncludeFunds As enumIncludeFunds, ByVal ReportAmount As Integer)
        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.WithTransactionsBetweenDates, StartDate, EndDate)
        Dim Report As New rptResidentReceiptTotals With {.StartDate = StartDate, .EndDate = EndDate, .ReportAmount = ReportAmount, .IncludeFunds = (IncludeFunds = enumIncludeFunds.Include_Funds)}
        Report.TransactionsInRange = FindTransactions(TransactionList.DBFindEnum.AllTransactions, StartDate, EndDate, 0)
        Report.Adds = FindTransactions(TransactionList.DBFindEnum.AllActiveAddsToResidents, StartDate, EndDate, 0)
        Report.HoldReleases = FindTransactions(TransactionList.DBFindEnum.AllActiveHoldReleases, StartDate, EndDate, 0)
        Report.FundCredits = FindTransactions(TransactionList.DBFindEnum.AllActiveFundCredits, StartDate, EndDate, 0)
        Report.Residents = Residents
        ShowTitled(Destination, Report, "Resident Receipt Totals", TransactionSubtitle(StartDate, EndDate) & vbCrLf & "Receipts of " & MoneyFormat(ReportAmount) & " or more")
    End Sub

    ''' <summary>Any text, such as a list of warnings, as a report.</summary>
    Public Sub PrintGenericReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Title As String, ByVal SubTitle As String, ByVal Text As String)
        ShowTitled(Destination, New rptGeneric With {.Text = Text}, Title, SubTitle)
    End Sub

    ''' <summary>Transactions the caller has gathered, such as those a void touches.</summary>
    Public Sub RunGenericTransactionsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Transactions As TransactionList)
        Dim Report As New rptTransactions
        Report.Transactions = Transactions
        ShowTitled(Destination, Report, "Transactions", "Printed: " & Date.Today.ToLongDateString)
    End Sub

#End Region

#Region "ACHs, ATM fees and the timed reports"

    ''' <summary>A debit card ACH and (IncludeChildren) the card loads under it.</summary>
    Public Sub ACHDebitCardReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal ACHTransactionID As Long, ByVal IncludeChildren As Boolean)
        Dim Report As New rptDirectDepositCardTransactions With {.ACHs = TransactionParts(ACHTransactionID, False)}
        Report.Transactions = TransactionParts(ACHTransactionID, IncludeChildren)
        ShowTitled(Destination, Report, "Debit Card ACH Details", "ACH " & ACHTransactionID)
    End Sub

    Public Sub RunEmailAchReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal ACHTransactionID As Long)
        ShowTitled(Destination, New rptPhoneACHDetails With {.PhoneACHTransaction = OneTransaction(ACHTransactionID), .Transactions = TransactionParts(ACHTransactionID, True)}, "Email ACH Details", "ACH " & ACHTransactionID)
    End Sub

    ''' <summary>The ATM fees that a banking fee fund's disbursement paid out.</summary>
    Public Sub RunATMDisbursementReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Fund As FinancialEntity, ByVal DisbursementTransactionID As Long)
        Dim Disbursement As Transaction = OneTransaction(DisbursementTransactionID)
        Dim Report As New rptCollectionsByFund With {.Entity = Fund}
        Report.Transactions = TransactionParts(DisbursementTransactionID, True)
        ShowTitled(Destination, Report, "ATM Fee Disbursement", If(Disbursement Is Nothing, "", Fund.DisplayName & "  " & Disbursement.DatePosted.ToShortDateString))
    End Sub

    ''' <summary>The ATM deposits since the last ATM fee report, mailed to the ATM fee addresses.</summary>
    Public Sub RunAtmCollectionsReport()
        RunAtmCollections(GlobalSettings.UserOptions.LastAtmFeeReport, Date.Now, Date.Now)
    End Sub

    ''' <summary>The ATM deposits of the last whole month, mailed to the ATM fee addresses.</summary>
    Public Sub RunMonthlyAtmCollectionsReport()
        Dim ThisMonth As Date = New Date(Date.Today.Year, Date.Today.Month, 1)
        RunAtmCollections(ThisMonth.AddMonths(-1), ThisMonth.AddSeconds(-1), ThisMonth)
    End Sub

    ''' <summary>Mails the ATM deposits of the period; the next report starts from NextStart.</summary>
    Private Sub RunAtmCollections(ByVal StartDate As Date, ByVal EndDate As Date, ByVal NextStart As Date)
        Dim Adds As New TransactionList
        Adds.DBFind(True, TransactionList.DBFindEnum.ATMAddsSinceDate, StartDate)
        Adds.ActivateFilter("DatePosted <= '" & EndDate & "'", "DatePosted ASC", DataViewRowState.CurrentRows)
        Dim Report As New rptCashDrawer With {.MoneyRecepts = True}
        Report.Transactions = Adds
        Report.Title = "ATM Collections"
        Report.SubTitle = TransactionSubtitle(StartDate, EndDate)
        EmailReport(Report, GlobalSettings.UserOptions.AtmFeeReportSendTo, "ATM Collections", "The ATM collections from " & StartDate.ToShortDateString & " to " & EndDate.ToShortDateString & " are attached.")
        GlobalSettings.UserOptions.LastAtmFeeReport = NextStart
    End Sub

    ''' <summary>The commissary totals and daily sales of the week after the last ones, mailed to the commissary report addresses.</summary>
    Public Sub RunWeeklyCommissaryReports()
        Dim StartDate As Date = GlobalSettings.UserOptions.LastCommissaryReports.Date
        Dim EndDate As Date = MaxDayDate(StartDate.AddDays(6))
        Dim Customers As New FinancialEntityList
        Customers.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Customer)
        Dim Totals As New rptCommissaryTotals With {.Entities = Customers}
        Totals.Title = "Commissary Totals"
        Totals.SubTitle = TransactionSubtitle(StartDate, EndDate)
        Dim Sales As New rptCommissaryDailySales With {.StartDate = StartDate, .EndDate = EndDate, .IncludeDailySubtotals = True}
        Sales.Title = "Commissary Daily Sales"
        Sales.SubTitle = TransactionSubtitle(StartDate, EndDate)
        EmailReport(Totals, GlobalSettings.UserOptions.CommissaryReportsSendTo, "Commissary Totals", "The commissary totals of the week are attached.")
        EmailReport(Sales, GlobalSettings.UserOptions.CommissaryReportsSendTo, "Commissary Daily Sales", "The commissary daily sales of the week are attached.")
        GlobalSettings.UserOptions.LastCommissaryReports = StartDate.AddDays(7)
    End Sub

#End Region

End Module
