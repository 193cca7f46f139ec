' Builds report objects from database lists and hands each to the module's shared display helpers
' (ShowTitled or ShowReport) or, for the timed reports, to EmailReport. Most methods follow one
' path: load lists with DBFind, narrow or reorder them with ActivateFilter, set the report's
' properties, then show the report under a title and subtitle. GlobalSettings.UserOptions is the
' shared state: it supplies letter template paths, mail addresses and fund IDs, and the timed
' reports write their next start marks back into it. The debt letters share NewDebtLetter and
' LoadLetterTemplate, and the tag sweeps share LoadTagSweep. Every PDF or spreadsheet export runs
' its report first, because the export reads the report's already generated Document.
Imports libLockdown
Imports libLockdown.Globals

''' <summary>
''' The reports the screens run that the other parts of modReports leave out: purchasing, price
''' lists, picked orders, fund sweeps, bank interest, settlements, debt letters and TRIP, payment
''' plans, electronic monitoring, bonds, gift cards, ACHs, the timed e-mailed reports, tag sweeps,
''' invoice receipts, visits, payroll and property. Each loads what its report reads, sets its
''' title and shows it.
''' </summary>
Partial Module modReports

#Region "Purchasing and price lists"

    ''' <summary>
    ''' The subtitle is "PO ", then the transaction's CheckNumber, two spaces and its short posted
    ''' date, so a transaction with CheckNumber 1045 gives "PO 1045  " followed by that date.
    ''' </summary>
    Public Sub RunPurchaseOrderReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal PurchaseOrder As Transaction)
        ShowTitled(Destination, New rptINVPurchaseOrder With {.PurchaseOrder = PurchaseOrder}, "Purchase Order", "PO " & PurchaseOrder.CheckNumber & "  " & PurchaseOrder.DatePosted.ToShortDateString)
    End Sub

    ''' <summary>
    ''' Differs from RunPurchaseOrderReport only in the report class and in setting
    ''' DisplayVendorPrice to True, so this copy shows vendor prices; the subtitle is built the same
    ''' way.
    ''' </summary>
    Public Sub RunPurchaseOrderReceivedReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal PurchaseOrder As Transaction)
        ShowTitled(Destination, New rptINVPurchaseOrderReceived With {.PurchaseOrder = PurchaseOrder, .DisplayVendorPrice = True}, "Purchase Order Received", "PO " & PurchaseOrder.CheckNumber & "  " & PurchaseOrder.DatePosted.ToShortDateString)
    End Sub

    ''' <summary>
    ''' The subtitle carries only the adjustment's short posted date, with no number, so two
    ''' adjustments posted on the same day get the same heading.
    ''' </summary>
    Public Sub RunInventoryAdjustmentReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Adjustment As Transaction)
        ShowTitled(Destination, New rptINVInventoryAdjust With {.Adjustment = Adjustment}, "Inventory Adjustment", Adjustment.DatePosted.ToShortDateString)
    End Sub

    ''' <summary>The products sold on a price list with the prices and columns chosen, at the inventory locations given.</summary>
    Public Sub RunPriceListReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal List As PriceList, ByVal ShowAvgCost As Boolean, ByVal ShowSitePrice As Boolean, ByVal ShowResPrice As Boolean, ByVal ShowProfit As Boolean, ByVal ShowBulk As Boolean, ByVal TaxableOnly As Boolean, ByVal Locations As FinancialEntityList, ByVal ShowAvgProfit As Boolean)
        ' Only the active products sold under this list's PriceListID are loaded. The Show flags
        ' and TaxableOnly are passed through unchanged, so the report decides which columns and
        ' rows appear.
        Dim Products As New ProductList
        Products.DBFind(True, ProductList.DBFindEnum.ActiveProductsSoldByPriceListID, List.PriceListID)
        Dim Report As New rptINVPriceList With {.PriceList = List, .ShowAvgCost = ShowAvgCost, .ShowSitePrice = ShowSitePrice, .ShowResPrice = ShowResPrice, .ShowProfit = ShowProfit, .ShowBulk = ShowBulk, .TaxableOnly = TaxableOnly, .InventoryLocations = Locations, .ShowAvgProfit = ShowAvgProfit}
        Report.Products = Products
        ' The subtitle is the date the report is run, not a date taken from the price list.
        ShowTitled(Destination, Report, "Price List: " & List.Name, "Printed: " & Date.Today.ToLongDateString)
    End Sub

    ''' <summary>
    ''' The prices changed since StartDate on every price list, sent as a PDF to the pricing change
    ''' addresses (the timer of the main window runs it once a day).
    ''' </summary>
    Public Sub RunPriceListChangesReport(ByVal StartDate As Date)
        ' StartDate goes to the report as a property. The lists below are loaded whole and are not
        ' cut by date here, so it is the report that picks out the changes since StartDate.
        Dim Report As New rptINVPriceListChanges With {.StartDate = StartDate}
        Dim Lists As New PriceListList
        Lists.DBFind(True, PriceListList.DBFindEnum.All)
        Dim Products As New ProductList
        Products.DBFind(True, ProductList.DBFindEnum.All)
        Dim Users As New UserList
        ' AllPlusInternal loads the internal users together with the others, so a change made by
        ' an internal account can still be matched to a user in the report.
        Users.DBFind(UserList.DBFindEnum.AllPlusInternal, 0)
        Dim Prices As New ProductPriceList
        ' One query runs per price list. The False first argument lets each pass add its rows to
        ' Prices, so Prices ends up holding the prices of every list, not just the last one.
        For Each List As PriceList In Lists
            Prices.DBFind(False, ProductPriceList.DBFindEnum.ByPriceListID, List.PriceListID)
        Next
        Report.Products = Products
        Report.Prices = Prices
        Report.Users = Users
        Report.PriceLists = Lists
        Report.Title = "Price List Changes"
        Report.SubTitle = "Changes since " & StartDate.ToShortDateString
        ' With ProductPricingChangeSendTo blank, EmailReport returns at once, so the report is
        ' built but never run or sent.
        EmailReport(Report, GlobalSettings.UserOptions.ProductPricingChangeSendTo, "Price List Changes", "Price list changes since " & StartDate.ToShortDateString & " are attached.")
    End Sub

    ''' <summary>Runs a report into a PDF in the temp folder and mails it to the addresses; nothing is sent while none is set.</summary>
    Private Sub EmailReport(ByVal Report As GrapeCity.ActiveReports.SectionReport, ByVal SendTo As String, ByVal Subject As String, ByVal Body As String)
        ' A blank or whitespace-only address list ends the call before the report is run, so no
        ' PDF is made and nothing is mailed.
        If SendTo Is Nothing OrElse SendTo.Trim.Length = 0 Then Exit Sub
        ' The subject has its spaces removed and a second-resolution timestamp added; for example
        ' "ATM Collections" gives "ATMCollections_" plus yyyyMMddHHmmss plus ".pdf" in the temp
        ' folder. Two sends with the same subject in the same second would map to the same name.
        Dim FileName As String = System.IO.Path.Combine(System.IO.Path.GetTempPath, Subject.Replace(" ", "") & "_" & Date.Now.ToString("yyyyMMddHHmmss") & ".pdf")
        ' The report must run before the export, because PdfExport reads the pages Run puts into
        ' Report.Document.
        Report.Run()
        Dim Export As New GrapeCity.ActiveReports.Export.Pdf.Section.PdfExport
        Export.Export(Report.Document, FileName)
        ' The Finally block removes the temp PDF whether or not sending throws; an exception from
        ' SendMailTFAttachments still reaches the caller after the delete.
        Try
            EMail.SendMailTFAttachments(SendTo, Subject, Body, {FileName})
        Finally
            IO.File.Delete(FileName)
        End Try
    End Sub

#End Region

#Region "Orders picked"

    ''' <summary>
    ''' Shared by both picked-order reports, so each of them gets the same set: the orders found as
    ''' picked between StartDate and EndDate.
    ''' </summary>
    Private Function PickedOrders(ByVal StartDate As Date, ByVal EndDate As Date) As CustomerEntityList
        Dim Orders As New CustomerEntityList
        Orders.DBFind(True, CustomerEntityList.DBFindEnum.Picked, Nothing, StartDate, EndDate)
        Return Orders
    End Function

    Public Sub RunPickedOrdersReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date)
        ' Lists the picked orders themselves. The by-picker variant below passes the same list to
        ' a report that groups it by picker.
        ShowTitled(Destination, New rptOrdersPicked With {.CustomerEntities = PickedOrders(StartDate, EndDate)}, "Orders Picked", TransactionSubtitle(StartDate, EndDate))
    End Sub

    Public Sub RunPickedOrdersByPickerReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date)
        ' Same data and subtitle as RunPickedOrdersReport; only the report class and the title
        ' differ.
        ShowTitled(Destination, New rptNumOrdersPicked With {.CustomerEntities = PickedOrders(StartDate, EndDate)}, "Orders Picked By Picker", TransactionSubtitle(StartDate, EndDate))
    End Sub

#End Region

#Region "Fund sweeps, bank interest and settlements"

    ''' <summary>The transactions of one fund sweep: those posted under the sweep.</summary>
    Public Sub RunFundSweepReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal SweepTransactionID As Long)
        ' TransactionParts with True returns the transactions posted under the sweep, which is the
        ' list this report prints.
        Dim Sweeps As TransactionList = TransactionParts(SweepTransactionID, True)
        ' The subtitle uses the DateWritten of the first part. When the sweep has no parts it
        ' falls back to the ID, for example "Sweep 5521", so the report still opens with an empty
        ' body.
        ShowTitled(Destination, New rptFundSweep With {.Transactions = Sweeps}, "Fund Sweep", If(Sweeps.Count > 0, "Swept on " & Sweeps(0).DateWritten.ToShortDateString, "Sweep " & SweepTransactionID))
    End Sub

    ''' <summary>
    ''' One detail report per fund of a sweep: FundTransactions maps each fund's EntityID to the
    ''' transactions swept from it. Collections name each line's fund by its second entity.
    ''' </summary>
    Public Sub RunFundSweepDetailReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal FundTransactions As Hashtable, ByVal DateText As String, ByVal AccountText As String, ByVal FundGroupText As String, ByVal Collections As Boolean)
        ' Each key produces its own ShowTitled call, so a sweep touching three funds opens or
        ' prints three reports. Hashtable keys come out in no set order, so the order of the
        ' reports is not fixed.
        For Each FundID As Object In FundTransactions.Keys
            ' Keys are passed through CInt, so each must hold a value CInt can convert. A fund
            ' missing from SiteFunds yields Nothing, and the title then drops the name prefix.
            Dim Fund As FinancialEntity = GlobalSettings.SiteFunds.Find(CInt(FundID))
            Dim Report As New rptFundSweep With {.TargetFund = Fund, .UseSecEntityName = Collections}
            ' Each value must be a TransactionList; CType throws InvalidCastException for any
            ' other type.
            Report.Transactions = CType(FundTransactions(FundID), TransactionList)
            ' The title is the fund name plus "Collections Sweep Details" or "Fund Sweep Details";
            ' DateText and AccountText are joined with no separator, and FundGroupText follows on
            ' a second line.
            ShowTitled(Destination, Report, If(Fund Is Nothing, "", Fund.DisplayName & " ") & If(Collections, "Collections Sweep Details", "Fund Sweep Details"), DateText & AccountText & vbCrLf & FundGroupText)
        Next
    End Sub

    ''' <summary>The interest one bank interest distribution gave each resident.</summary>
    Public Sub RunBankinterestDistributionReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal DistributionTransactionID As Long)
        ' The parent transaction is read only to date the subtitle; the report body comes from the
        ' parts beneath it.
        Dim Distribution As Transaction = OneTransaction(DistributionTransactionID)
        ' When the distribution transaction is not found, the report still shows its parts, but
        ' with an empty subtitle.
        ShowTitled(Destination, New rptBankInterestDistribution With {.Transactions = TransactionParts(DistributionTransactionID, True)}, "Bank Interest Distribution", If(Distribution Is Nothing, "", "Distributed " & Distribution.DatePosted.ToShortDateString))
    End Sub

    ''' <summary>The receipt of every transaction under a parent posting (a distribution, a group bill, a release ...).</summary>
    Private Sub PrintChildReceipts(ByVal Destination As modPrinting.ViewPrintEnum, ByVal ParentTransactionID As Long)
        ' Prints one receipt per child transaction, in the order TransactionParts returns them,
        ' each through its own PrintReceipt call. A parent with no children prints nothing and
        ' shows no message.
        For Each Child As Transaction In TransactionParts(ParentTransactionID, True)
            PrintReceipt(Destination, Child.TransactionID)
        Next
    End Sub

    ''' <summary>
    ''' The four public receipt printers below all run the same PrintChildReceipts. They differ only
    ''' in the kind of parent ID their callers pass.
    ''' </summary>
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
        ' Unlike the bank interest report, a missing transaction stops the report completely,
        ' because both the report body and the subtitle need the settlement.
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
        ' With shared folders allowed, only the local file path in the options is used and the
        ' shared document store is not consulted. A missing or Nothing path leaves the report
        ' without that header or footer.
        If GlobalSettings.StationConfig.AllowSharedFolders Then
            If FilePath Is Nothing OrElse Not IO.File.Exists(FilePath) Then Exit Sub
            ' Report is late-bound (Object), so whatever is passed in must expose HeaderFile and
            ' FooterFile, plus SetHeaderFile and SetFooterFile for the other branch. A report
            ' lacking them fails only at run time, with a missing-member error.
            If IsHeader Then Report.HeaderFile = FilePath Else Report.FooterFile = FilePath
        ElseIf SharedDocument.Exists(DocumentName, Type, Priority) Then
            If IsHeader Then Report.SetHeaderFile(DocumentName, Type, Priority) Else Report.SetFooterFile(DocumentName, Type, Priority)
        End If
    End Sub

    ''' <summary>The debt letter of a letter type with the header and footer its options set.</summary>
    Private Function NewDebtLetter(ByVal LetterType As FinancialEntity.DebtLetterTypes) As rptMailMerge
        ' Every branch loads one header and one footer template. Only the option fields and
        ' document names change with the letter type.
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
            ' The mass and single electronic monitoring letters use the same templates, and so do
            ' the mass and single supervision letters below; the mass types differ only in how
            ' RunMassMonitoringLetters fills the report.
            Case FinancialEntity.DebtLetterTypes.ElectronicMonitoring, FinancialEntity.DebtLetterTypes.ElectronicMonitoringMass
                LoadLetterTemplate(Report, True, UO.DebtLetterEMHeaderFile, SharedDocument.DebtLetterFileNames.DebtLetterEMHeader, SharedDocument.FileTypes.DebtLetter, UO.DebtLetterEMHeaderPriority)
                LoadLetterTemplate(Report, False, UO.DebtLetterEMFooterFile, SharedDocument.DebtLetterFileNames.DebtLetterEMFooter, SharedDocument.FileTypes.DebtLetter, UO.DebtLetterEMFooterPriority)
            Case FinancialEntity.DebtLetterTypes.Supervision, FinancialEntity.DebtLetterTypes.SupervisionMass
                LoadLetterTemplate(Report, True, UO.DebtLetterSupervisionHeaderFile, SharedDocument.DebtLetterFileNames.DebtLetterSupervisionHeader, SharedDocument.FileTypes.DebtLetter, UO.DebtLetterSupervisionHeaderPriority)
                LoadLetterTemplate(Report, False, UO.DebtLetterSupervisionFooterFile, SharedDocument.DebtLetterFileNames.DebtLetterSupervisionFooter, SharedDocument.FileTypes.DebtLetter, UO.DebtLetterSupervisionFooterPriority)
            ' Case Else covers First and any type not listed above, so a type added to the enum
            ' without its own case gets the first letter's templates.
            Case Else
                LoadLetterTemplate(Report, True, UO.DebtLetterHeader, SharedDocument.DebtLetterFileNames.DebtLetterHeader, SharedDocument.FileTypes.DebtLetter, UO.DebtLetterHeaderPriority)
                LoadLetterTemplate(Report, False, UO.DebtLetterFooter, SharedDocument.DebtLetterFileNames.DebtLetterFooter, SharedDocument.FileTypes.DebtLetter, UO.DebtLetterFooterPriority)
        End Select
        ' Every letter from this function keeps only residents with debt and starts each resident
        ' on a new page; callers then add the residents, dates and plans.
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
        ' The letter type decides only the templates, through NewDebtLetter; the dates, plans and
        ' residents are set below for every type.
        Dim Report As rptMailMerge = NewDebtLetter(LetterType)
        ' An EndDate left at its default (Nothing, which is Date.MinValue) is replaced with the
        ' current date and time, so an omitted end date covers everything up to now.
        If EndDate = Nothing Then EndDate = Date.Now
        Report._StartDate = StartDate
        Report._EndDate = EndDate
        ' ByPeriod only sets IsPeriodDebtLetter. StartDate and EndDate are always handed to the
        ' report, which decides how to use them.
        Report.IsPeriodDebtLetter = ByPeriod
        Dim Plans As New PaymentPlanList
        ' Only confirmed payment plans are loaded, and only those of the residents passed in,
        ' matched through the ID list string the residents build.
        Plans.DBFind(True, PaymentPlanList.DBFindEnum.ConfirmedByEntityIDList, Residents.BuildEntityIDListString)
        Report.PaymentPlans = Plans
        Report.Residents = Residents
        Report.Title = "Debt Letters"
        ' Viewed letters are not archived and return Guid.Empty, so a caller that logs a letter
        ' event must treat Guid.Empty as nothing to record.
        If Destination = modPrinting.ViewPrintEnum.View Then
            ShowReport(Destination, Report)
            Return Guid.Empty
        End If
        ' ShowReport runs first because ArchiveReport does not run the report; it exports
        ' Report.Document as it stands, so the order of these two calls must be kept.
        ShowReport(Destination, Report, ShowPrintDialog, False, PrinterName, 1)
        Return ArchiveReport(Report)
    End Function

    ''' <summary>Keeps a run report as a PDF in the shared documents; its name is the Guid returned.</summary>
    Private Function ArchiveReport(ByVal Report As GrapeCity.ActiveReports.SectionReport) As Guid
        ' A new Guid names both the temp file and the shared document, so each call stores a
        ' separate copy even if the same letters are printed twice.
        Dim DocGuid As Guid = Guid.NewGuid
        Dim FileName As String = IO.Path.Combine(IO.Path.GetTempPath, DocGuid.ToString & ".pdf")
        Dim Export As New GrapeCity.ActiveReports.Export.Pdf.Section.PdfExport
        ' Exports the pages already in Report.Document; the caller must have run or shown the
        ' report first, or the PDF has no pages.
        Export.Export(Report.Document, FileName)
        ' The Guid string is the document's name in the shared store, which is how a caller
        ' holding the returned Guid finds the PDF again.
        SharedDocument.Upload(FileName, DocGuid.ToString, SharedDocument.FileTypes.PDFExport)
        ' The temp file is only a staging copy; once Upload returns, the shared document is the
        ' one kept.
        IO.File.Delete(FileName)
        Return DocGuid
    End Function

    ''' <summary>
    ''' Prints again the letter of a type for the residents on active payment plans who were sent
    ''' it since they last came in (their letter-sent events after the account last closed).
    ''' </summary>
    Public Sub ReprintPaymentPlanDebtLetter(ByVal LetterType As FinancialEntity.DebtLetterTypes)
        ' Maps the letter type to the resident event that records its sending. Every other type,
        ' electronic monitoring and supervision included, falls back to FirstLetterSent.
        Dim Sent As ResidentEvent.Actions
        Select Case LetterType
            Case FinancialEntity.DebtLetterTypes.Second : Sent = ResidentEvent.Actions.SecondLetterSent
            Case FinancialEntity.DebtLetterTypes.Third : Sent = ResidentEvent.Actions.ThirdLetterSent
            Case FinancialEntity.DebtLetterTypes.MissedPayment : Sent = ResidentEvent.Actions.MissedPaymentLetterSent
            Case Else : Sent = ResidentEvent.Actions.FirstLetterSent
        End Select
        Dim Plans As New PaymentPlanList
        ' The candidates are residents on plans that are both active and confirmed; the event
        ' query below then keeps those who were sent this letter.
        Plans.DBFind(True, PaymentPlanList.DBFindEnum.AllActiveAndConfirmed)
        Dim Events As New ResidentEventList
        ' With no plans, the event query is skipped and Events stays empty, so the user gets the
        ' "no debt letters" message instead of an empty ID list being sent to the database.
        If Plans.Count > 0 Then Events.DBFind(True, ResidentEventList.DBFindEnum.DebtLetterReprinting, Sent, Plans.BuildEntityIDList)
        If Events.Count = 0 Then
            MsgBox("There are no debt letters to reprint.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim Residents As New FinancialEntityList
        ' Residents are found again through the entity IDs on the matching events, so a resident
        ' with several matching events is listed once only if that ID list query returns each
        ' entity once.
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, Events.BuildEntityIDList)
        ' Always printed, never viewed, so RunDebtLetterReport archives the letters; the Guid it
        ' returns is not kept here. The dates cover everything up to now.
        RunDebtLetterReport(modPrinting.ViewPrintEnum.Print, Residents, False, #1/1/1900#, Date.Now, LetterType)
    End Sub

    ''' <summary>The debt letters of every resident with debt.</summary>
    Public Sub RunResidentDebtLetters(ByVal Destination As modPrinting.ViewPrintEnum)
        Dim Residents As New FinancialEntityList
        ' The 0 is passed as the query's extra argument; every resident with debt is loaded, with
        ' no period.
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.AllResidentsWithDebt, 0)
        ' Uses the defaults, so these are first letters over the whole stay, with EndDate set to
        ' now. The archive Guid returned when printing is dropped.
        RunDebtLetterReport(Destination, Residents)
    End Sub

    ''' <summary>The letter telling the residents given of the funds left on their released accounts.</summary>
    Public Sub RunUnclaimedFundsLetterReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Residents As FinancialEntityList)
        ' Flags the merge report for unclaimed funds. It loads only a header template, taken from
        ' the generic templates rather than the debt letter ones.
        Dim Report As New rptMailMerge With {.UnclaimedFundLetters = True, .NewPageOnResident = True}
        LoadLetterTemplate(Report, True, GlobalSettings.UserOptions.UnclaimedFundsLetterTemplate, SharedDocument.GenericTemplateFileNames.UnclaimedFundsLetter, SharedDocument.FileTypes.GenericTemplate, GlobalSettings.UserOptions.UnclaimedFundsLetterTemplatePriority)
        Report.Residents = Residents
        ShowTitled(Destination, Report, "Unclaimed Funds Letters", "Printed: " & Date.Today.ToLongDateString)
    End Sub

    ''' <summary>The letter of a debt sent to TRIP, for one resident or the residents given.</summary>
    Public Sub RunTRIPDebtLetter(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Amount As Long, ByVal Resident As FinancialEntity, ByVal Residents As FinancialEntityList)
        ' Amount arrives as a Long but the report takes an Integer; CInt throws OverflowException
        ' for a value outside the Integer range.
        Dim Report As New rptMailMerge With {.TRIPSetup = True, .DebtAmount = CInt(Amount)}
        LoadLetterTemplate(Report, True, GlobalSettings.UserOptions.TRIPDebtLetter, SharedDocument.DebtLetterFileNames.TRIPDebtLetter, SharedDocument.FileTypes.DebtLetter, GlobalSettings.UserOptions.TRIPDebtLetterPriority)
        ' A list passed in wins over the single resident; see ResidentsOf.
        Report.Residents = ResidentsOf(Resident, Residents)
        ShowTitled(Destination, Report, "TRIP Debt Letter", "")
    End Sub

    ''' <summary>The debts a TRIP letter covers, attached to it.</summary>
    Public Sub RunTRIPDebtLetterAttachment(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Debts As TransactionList, ByVal Resident As FinancialEntity, ByVal Residents As FinancialEntityList)
        ' Takes the debts as given and loads nothing more; the residents are resolved the same way
        ' as for the TRIP letter.
        ShowTitled(Destination, New rptTRIPDebtAttach With {.Residents = ResidentsOf(Resident, Residents), .Transactions = Debts}, "TRIP Debt Breakdown", "")
    End Sub

    Private Function ResidentsOf(ByVal Resident As FinancialEntity, ByVal Residents As FinancialEntityList) As FinancialEntityList
        ' When both are given, the list is used and Resident is ignored. When only Resident is
        ' given it must not be Nothing, because its EntityID is read below.
        If Residents IsNot Nothing Then Return Residents
        Dim One As New FinancialEntityList
        ' Loads the resident again by EntityID so the report gets a FinancialEntityList that holds
        ' just that one resident.
        One.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Resident.EntityID)
        Return One
    End Function

    ''' <summary>A resident's bills in the period with what went to TRIP for each: the debt transfers from them and the TRIP transactions under those.</summary>
    Public Sub RunTripDebtReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim Bills As New TransactionList
        ' All the resident's active bills are loaded and then cut to the period by the filter
        ' below, which includes both end points and sorts oldest first.
        Bills.DBFind(True, TransactionList.DBFindEnum.ActiveBillsByEntity, Resident.EntityID)
        Bills.ActivateFilter("DatePosted >= '" & StartDate & "' AND DatePosted <= '" & EndDate & "'", "DatePosted ASC", DataViewRowState.CurrentRows)
        Dim Bridges As New TransactionList
        ' The debt transfers are loaded for the resident with no date limit, so transfers from
        ' bills outside the period are still passed to the report.
        Bridges.DBFind(True, TransactionList.DBFindEnum.DebtTransfersByEntityID, Resident.EntityID)
        Dim Trips As New TransactionList
        Dim Details As New TransactionDetailList
        ' With no transfers, Trips and Details stay empty rather than querying with an empty ID
        ' list; the report then shows the bills with nothing sent to TRIP.
        If Bridges.Count > 0 Then
            ' The TRIP transactions are the ones whose parent is one of the transfers, looked up
            ' through the transfers' ID list.
            Trips.DBFind(True, TransactionList.DBFindEnum.TransactionsByParentTransactionIDList, Bridges.BuildTransactionIDList)
            Details.DBFind(Bridges, TransactionDetailList.DBFindListEnum.ByTransactionID)
        End If
        Dim Report As New rptResDebtTrip With {.Resident = Resident, .TripTransactions = Trips, .BridgeTransactions = Bridges, .TransDetails = Details}
        Report.Transactions = Bills
        ShowTitled(Destination, Report, "TRIP Debt", Resident.DisplayName & "  " & TransactionSubtitle(StartDate, EndDate))
    End Sub

    ''' <summary>Every debt of the resident sent to TRIP, by debt number.</summary>
    Public Sub RunAllTRIPDebtsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity)
        Dim Transfers As New TransactionList
        ' Every debt transfer of the resident, with no period limit; the report receives them in
        ' the order the query returns them.
        Transfers.DBFind(True, TransactionList.DBFindEnum.DebtTransfersByEntityID, Resident.EntityID)
        ShowTitled(Destination, New rptAllTRIPDebts With {.Residents = ResidentsOf(Resident, Nothing), .Transactions = Transfers}, "All TRIP Debts", Resident.DisplayName)
    End Sub

    ''' <summary>
    ''' The payment plan agreement of a resident, with the resident's and employer's contacts.
    ''' Given an agreement contact, the agreement letter is merged for that contact too.
    ''' </summary>
    Public Sub RunPaymentAgreementReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, ByVal ResidentContact As Contact, ByVal EmployerContact As Contact, ByVal Plan As PaymentPlan, Optional ByVal AgreementContact As Contact = Nothing, Optional ByVal NoAgreementContact As Boolean = False)
        ' The agreement form gets only a header template, taken from the payment plan options, and
        ' never a footer.
        Dim Report As New rptAgreementForm With {.Resident = Resident, .ResidentContact = ResidentContact, .EmployerContact = EmployerContact, .PaymentPlan = Plan}
        LoadLetterTemplate(Report, True, GlobalSettings.UserOptions.PaymentPlanHeaderFile, SharedDocument.GenericTemplateFileNames.PaymentPlanHeader, SharedDocument.FileTypes.GenericTemplate, GlobalSettings.UserOptions.PaymentPlanHeaderPriority)
        Report.Title = "Payment Plan Agreement"
        ' The agreement form is always shown. The merged letter below is a second report, shown
        ' only when an agreement contact is given and NoAgreementContact is False.
        ShowReport(Destination, Report)
        If AgreementContact Is Nothing OrElse NoAgreementContact Then Exit Sub
        Dim Plans As New PaymentPlanList
        ' The plan is read again by its ID because the merge report takes a PaymentPlanList, not a
        ' single PaymentPlan.
        Plans.DBFind(True, PaymentPlanList.DBFindEnum.ByID, Plan.PaymentPlanID)
        ' Built as a first debt letter, so it uses the first letter's header and footer and the
        ' debt-only, new-page settings. PaymentAgreementForm and ResContact then adapt it to the
        ' agreement contact.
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
        ' An unknown AutoTransactionID shows nothing. Otherwise the installments come from the
        ' first scheduled payment found, through GetInstallmentSchedule.
        If Scheduled.Count = 0 Then Exit Sub
        ShowTitled(Destination, New rptResPaymentSched With {.Resident = Resident, .Installments = Scheduled(0).GetInstallmentSchedule}, "Payment Schedule", Resident.DisplayName)
    End Sub

    ''' <summary>The letter for debt that a new bill adds to a resident's payment plan.</summary>
    Public Sub RunAdditionalDebtAddedReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, ByVal BillTransactionID As Integer, ByVal Plan As PaymentPlan)
        ' Built by hand rather than through NewDebtLetter, so DebtResidentsOnly and
        ' ShowTransactions are not set here; only the page break per resident is.
        Dim Report As New rptMailMerge With {.NewPageOnResident = True}
        Dim UO As UserOptions = GlobalSettings.UserOptions
        LoadLetterTemplate(Report, True, UO.DebtLetterAdditionalDebtHeaderFile, SharedDocument.DebtLetterFileNames.DebtLetterAdditionalDebtHeader, SharedDocument.FileTypes.DebtLetter, UO.DebtLetterAdditionalDebtHeaderPriority)
        LoadLetterTemplate(Report, False, UO.DebtLetterAdditionalDebtFooterFile, SharedDocument.DebtLetterFileNames.DebtLetterAdditionalDebtFooter, SharedDocument.FileTypes.DebtLetter, UO.DebtLetterAdditionalDebtFooterPriority)
        Dim Plans As New PaymentPlanList
        ' The plan is reloaded by ID so the report receives a list holding that one plan.
        Plans.DBFind(True, PaymentPlanList.DBFindEnum.ByID, Plan.PaymentPlanID)
        Report.PaymentPlans = Plans
        ' With False, as in RunBondReport, the list holds the bill itself rather than the
        ' transactions posted under it; that bill is the new debt the letter describes.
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
        ' Every resident is loaded, then cut down by the DataView filter below, so the officer,
        ' jurisdiction, type and district tests run in memory, not in the query.
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident)
        ' The base condition keeps only residents whose EMType is not empty, so residents with no
        ' monitoring type never appear. Each criterion given adds one AND clause.
        Dim Filter As String = "EMType <> ''"
        If UserID > 0 Then Filter &= " AND AssignedUserID = " & UserID
        ' Single quotes are doubled so the value stays one string literal in the filter: a
        ' jurisdiction of O'Neil becomes 'O''Neil'. UserID 7 with district North gives "EMType <>
        ' '' AND AssignedUserID = 7 AND District = 'North'".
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
            ' Any sort not listed, including an ID sort, orders by SSNPrefix and then SSN. Every
            ' other sort breaks ties by LastName.
            Case Else : Order = "SSNPrefix ASC, SSN ASC"
        End Select
        Residents.ActivateFilter(Filter, Order, DataViewRowState.CurrentRows)
        Return Residents
    End Function

    ''' <summary>The bills of the residents in the period: those of the supervision fund (Supervision) or the others.</summary>
    Private Function MonitoringFees(ByVal Residents As FinancialEntityList, ByVal Supervision As Boolean, ByVal StartDate As Date, ByVal EndDate As Date) As TransactionList
        Dim Bills As New TransactionList
        ' An empty resident list returns at once, so no query is built from an empty ID list.
        If Residents.Count = 0 Then Return Bills
        Bills.DBFind(True, TransactionList.DBFindEnum.ActiveBills_Debt_PrimaryEntityIDInList, Residents.BuildEntityIDListString)
        ' Bills are split by their second entity: with Supervision, SecEntityID must equal the
        ' supervision fund ID from the options; otherwise it must differ. With a fund ID of 12 the
        ' non-supervision filter ends "AND SecEntityID <> 12", so every other bill of the period
        ' counts as a monitoring fee.
        Bills.ActivateFilter("DatePosted >= '" & StartDate & "' AND DatePosted <= '" & EndDate & "' AND SecEntityID " & If(Supervision, "=", "<>") & " " & GlobalSettings.UserOptions.SupervisionFundID, "DatePosted ASC", DataViewRowState.CurrentRows)
        Return Bills
    End Function

    Private Sub RunMonitoringFees(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Supervision As Boolean, ByVal Sort As ElectronicMonitoringSortOrder, ByVal UserID As Integer, ByVal Jurisdiction As String, ByVal EMType As String, ByVal District As String, ByVal SortText As String, ByVal StartDate As Date, ByVal EndDate As Date)
        ' The same resident selection feeds both the fees report and its subtitle, and only the
        ' fees of these residents are loaded.
        Dim Residents As FinancialEntityList = MonitoredResidents(Sort, UserID, Jurisdiction, EMType, District)
        Dim Users As New UserList
        Users.DBFind(UserList.DBFindEnum.AllUsers, 0)
        Dim Report As New rptEMFees With {.Users = Users, .Transactions = MonitoringFees(Residents, Supervision, StartDate, EndDate)}
        Report.Residents = Residents
        ' SortText is only used in the subtitle; the real order comes from Sort.
        ShowTitled(Destination, Report, If(Supervision, "Supervision Fees", "Electronic Monitoring Fees"), TransactionSubtitle(StartDate, EndDate) & vbCrLf & "Sorted By " & SortText)
    End Sub

    Public Sub RunElectronicMonitoringFeesReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Sort As ElectronicMonitoringSortOrder, ByVal UserID As Integer, ByVal Jurisdiction As String, ByVal EMType As String, ByVal District As String, ByVal SortText As String, ByVal StartDate As Date, ByVal EndDate As Date)
        ' The electronic monitoring and supervision fee reports differ only in the Supervision
        ' flag passed to RunMonitoringFees.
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
        ' Only the resident balance liability accounts are loaded, giving the report the balances
        ' to show beside each resident.
        Accounts.DBFind(True, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.LIAB_RESIDENT_BALANCES)
        ' MonitoringFees is called twice, once per fund side, so each bill of the period lands in
        ' exactly one of the two lists.
        Dim Report As New rptEMSResidentList With {.Users = Users, .Accounts = Accounts, .EMTransactions = MonitoringFees(Residents, False, StartDate, EndDate), .SupervisionTransactions = MonitoringFees(Residents, True, StartDate, EndDate)}
        Report.Residents = Residents
        ShowTitled(Destination, Report, "Electronic Monitoring and Supervision Residents", TransactionSubtitle(StartDate, EndDate) & vbCrLf & "Sorted By " & SortText)
    End Sub

    Private Sub RunMassMonitoringLetters(ByVal Destination As modPrinting.ViewPrintEnum, ByVal LetterType As FinancialEntity.DebtLetterTypes, ByVal Sort As ElectronicMonitoringSortOrder, ByVal UserID As Integer, ByVal Jurisdiction As String, ByVal EMType As String, ByVal District As String, ByVal StartDate As Date, ByVal EndDate As Date)
        ' The templates come from the letter type; the electronic monitoring and supervision mass
        ' letters share theirs with the single-letter types.
        Dim Report As rptMailMerge = NewDebtLetter(LetterType)
        Dim Residents As FinancialEntityList = MonitoredResidents(Sort, UserID, Jurisdiction, EMType, District)
        Report._StartDate = StartDate
        Report._EndDate = EndDate
        ' Only SupervisionMass takes the supervision fund's bills; any other type,
        ' ElectronicMonitoringMass included, takes all the other bills of the period.
        ' IsPeriodDebtLetter and PaymentPlans are not set, unlike in RunDebtLetterReport.
        Report.DebtTransactions = MonitoringFees(Residents, LetterType = FinancialEntity.DebtLetterTypes.SupervisionMass, StartDate, EndDate)
        Report.Residents = Residents
        ShowTitled(Destination, Report, "Debt Letters", "")
    End Sub

    Public Sub RunMassElectronicMonitoringDebtLetters(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Sort As ElectronicMonitoringSortOrder, ByVal UserID As Integer, ByVal Jurisdiction As String, ByVal EMType As String, ByVal District As String, ByVal SortText As String, ByVal StartDate As Date, ByVal EndDate As Date)
        ' Mass electronic monitoring and mass supervision letters differ only in the letter type
        ' passed, which picks both the templates and the fund side of the bills.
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
        ' Bonds paid to the agency within the dates are loaded by the query itself, so no DataView
        ' filter is applied afterward.
        Bonds.DBFind(True, TransactionList.DBFindEnum.BondsPaidByAgencyID, Agency.EntityID, 0, StartDate, EndDate, -1, -1, Nothing)
        ' CommentOrig is set to an empty string before the transactions are handed over.
        Dim Report As New rptBondSweep With {.CommentOrig = ""}
        Report.Transactions = Bonds
        ShowTitled(Destination, Report, Agency.DisplayName & " Bonds Paid", TransactionSubtitle(StartDate, EndDate))
    End Sub

    ''' <summary>The checks written to bond agencies in the period, with the bonds each one paid.</summary>
    Public Sub RunAllBondAgencyPaymentsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date)
        ' The check numbers are copied into an ArrayList in query order. TotalNumberOfChecks is
        ' that list's count, so a number that appears twice is counted twice.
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
        ' The same query as RunAllBondsSweptReport, but with the agency given by ID.
        ' LoadBondPaymentSources then adds to the report what it needs to show how each bond was
        ' paid.
        Bonds.DBFind(True, TransactionList.DBFindEnum.BondsPaidByAgencyID, AgencyID, 0, StartDate, EndDate, -1, -1, Nothing)
        Dim Report As New rptBondPaymentDetails With {.AgencyID = AgencyID, .ShowDetails = ShowDetails, .StartDate = StartDate, .EndDate = EndDate}
        Report.BondTransactions = Bonds
        LoadBondPaymentSources(Report)
        ShowTitled(Destination, Report, "Bond Payment Details", TransactionSubtitle(StartDate, EndDate))
    End Sub

    ''' <summary>One bond and its payments.</summary>
    Public Sub RunBondReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal BondTransactionID As Long)
        ' Starts with the bond transaction itself (False); the DBFind with False below then adds
        ' its payments to the same list, so the report gets the bond followed by its payments.
        Dim Bond As TransactionList = TransactionParts(BondTransactionID, False)
        Bond.DBFind(False, TransactionList.DBFindEnum.BondPaymentsForBondID, BondTransactionID)
        ShowTitled(Destination, New rptBondSheet With {.Transactions = Bond}, "Bond", "Bond " & BondTransactionID)
    End Sub

#End Region

#Region "Gift cards, receipts and voids"

    ''' <summary>The transactions of the gift card account in the period.</summary>
    Public Sub RunGiftCardTrans(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer)
        Dim Transactions As New TransactionList
        ' The gift card account is the entity set in GiftCardEntityID, and the bank accounts come
        ' from BankAccountsFor with the ID given.
        Transactions.DBFind(True, TransactionList.DBFindEnum.ByEntityID_ALL, GlobalSettings.UserOptions.GiftCardEntityID, 0, StartDate, EndDate, -1, -1, BankAccountsFor(BankAccountID))
        ShowTitled(Destination, New rptGiftCardSettlement With {.Transactions = Transactions}, "Gift Card Transactions", PeriodSubTitle(StartDate, EndDate, BankAccountID))
    End Sub

    ''' <summary>The money receipts of the period with the gift card deposits among them.</summary>
    Public Sub RunAllMoneyReceiptsWithGiftCards(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer, ByVal CashDrawers As Long())
        ' Receipts of the period are limited by bank account and cash drawers; the gift card
        ' deposits added next are not.
        Dim Receipts As TransactionList = FindTransactions(TransactionList.DBFindEnum.AllMoneyReceipts, StartDate, EndDate, BankAccountID, CashDrawers)
        ' BillsByBillType takes no dates, so every gift card deposit ever made is added here. Only
        ' the DataView filter on the next line cuts them, and the receipts too, down to the
        ' period.
        Receipts.DBFind(False, TransactionList.DBFindEnum.BillsByBillType, Transaction.BillTypeEnum.GiftCardDeposit)
        ' Both ends of the range are included, and the merged rows are put in posting order, so
        ' deposits and receipts are interleaved by date.
        Receipts.ActivateFilter("DatePosted >= '" & StartDate & "' AND DatePosted <= '" & EndDate & "'", "DatePosted ASC", DataViewRowState.CurrentRows)
        Dim Report As New rptCashDrawer With {.MoneyRecepts = True}
        Report.Transactions = Receipts
        ShowTitled(Destination, Report, "All Money Receipts With Gift Cards", PeriodSubTitle(StartDate, EndDate, BankAccountID))
    End Sub

    ''' <summary>The receipt of every gift card deposit.</summary>
    Public Sub RunAllGiftCardReceipts(ByVal Destination As modPrinting.ViewPrintEnum)
        Dim Deposits As New TransactionList
        ' Loads every gift card deposit with no date limit and prints one receipt per deposit, so
        ' the number of receipts grows with the store's whole history.
        Deposits.DBFind(True, TransactionList.DBFindEnum.BillsByBillType, Transaction.BillTypeEnum.GiftCardDeposit)
        For Each Deposit As Transaction In Deposits
            PrintReceipt(Destination, Deposit.TransactionID)
        Next
    End Sub

    ''' <summary>Each voided check of the period whose void has not cleared, with what its void collected back.</summary>
    Public Sub RunUnclearedCheckVoidReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer)
        Dim Voids As TransactionList = FindTransactions(TransactionList.DBFindEnum.VoidedChecksByVoidDate, StartDate, EndDate, BankAccountID)
        ' Only voids whose IsCleared flag is 0 are kept, in posting order.
        Voids.ActivateFilter("IsCleared = 0", "DatePosted ASC", DataViewRowState.CurrentRows)
        For Each Void As Transaction In Voids
            ' One report is shown or printed per uncleared void rather than a single combined
            ' list; a period with none shows nothing and gives no message.
            ShowTitled(Destination, New rptUnclearedCheckVoidCollections With {.UnclearedCheckVoid = Void}, "Uncleared Check Void", "Check " & Void.CheckNumber & "  " & PeriodSubTitle(StartDate, EndDate, BankAccountID))
        Next
    End Sub

    ''' <summary>The residents whose receipts in the period reach the amount given, with or without the funds' credits.</summary>
    Public Sub RunResidentReceiptTotalsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal IncludeFunds As enumIncludeFunds, ByVal ReportAmount As Integer)
        Dim Residents As New FinancialEntityList
        ' Only residents with transactions in the period are loaded; the amount threshold itself
        ' is applied by the report, through ReportAmount.
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.WithTransactionsBetweenDates, StartDate, EndDate)
        ' IncludeFunds is turned into a Boolean that is True only for Include_Funds, so any other
        ' value leaves the funds' credits out.
        Dim Report As New rptResidentReceiptTotals With {.StartDate = StartDate, .EndDate = EndDate, .ReportAmount = ReportAmount, .IncludeFunds = (IncludeFunds = enumIncludeFunds.Include_Funds)}
        ' Four sets of the period's transactions are handed over side by side (all, adds, hold
        ' releases and fund credits), and the report combines them into each resident's receipt
        ' total.
        Report.TransactionsInRange = FindTransactions(TransactionList.DBFindEnum.AllTransactions, StartDate, EndDate, 0)
        Report.Adds = FindTransactions(TransactionList.DBFindEnum.AllActiveAddsToResidents, StartDate, EndDate, 0)
        Report.HoldReleases = FindTransactions(TransactionList.DBFindEnum.AllActiveHoldReleases, StartDate, EndDate, 0)
        Report.FundCredits = FindTransactions(TransactionList.DBFindEnum.AllActiveFundCredits, StartDate, EndDate, 0)
        Report.Residents = Residents
        ' The third subtitle line formats ReportAmount with MoneyFormat, for example "Receipts of
        ' " followed by the formatted amount and " or more".
        ShowTitled(Destination, Report, "Resident Receipt Totals", TransactionSubtitle(StartDate, EndDate) & vbCrLf & "Receipts of " & MoneyFormat(ReportAmount) & " or more")
    End Sub

    ''' <summary>Any text, such as a list of warnings, as a report.</summary>
    Public Sub PrintGenericReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Title As String, ByVal SubTitle As String, ByVal Text As String)
        ' The caller supplies the text, title and subtitle; nothing is loaded from the database.
        ShowTitled(Destination, New rptGeneric With {.Text = Text}, Title, SubTitle)
    End Sub

    ''' <summary>Transactions the caller has gathered, such as those a void touches.</summary>
    Public Sub RunGenericTransactionsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Transactions As TransactionList)
        Dim Report As New rptTransactions
        Report.Transactions = Transactions
        ' The subtitle is the print date, because the caller's transactions can span any period.
        ShowTitled(Destination, Report, "Transactions", "Printed: " & Date.Today.ToLongDateString)
    End Sub

#End Region

#Region "ACHs, ATM fees and the timed reports"

    ''' <summary>A debit card ACH and (IncludeChildren) the card loads under it.</summary>
    Public Sub ACHDebitCardReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal ACHTransactionID As Long, ByVal IncludeChildren As Boolean)
        ' ACHs always holds just the ACH itself (False). Transactions gets the card loads under it
        ' only when IncludeChildren is True.
        Dim Report As New rptDirectDepositCardTransactions With {.ACHs = TransactionParts(ACHTransactionID, False)}
        Report.Transactions = TransactionParts(ACHTransactionID, IncludeChildren)
        ShowTitled(Destination, Report, "Debit Card ACH Details", "ACH " & ACHTransactionID)
    End Sub

    Public Sub RunEmailAchReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal ACHTransactionID As Long)
        ' The ACH transaction and its children are looked up separately; if the ACH is not found,
        ' PhoneACHTransaction is Nothing while the children are still listed.
        ShowTitled(Destination, New rptPhoneACHDetails With {.PhoneACHTransaction = OneTransaction(ACHTransactionID), .Transactions = TransactionParts(ACHTransactionID, True)}, "Email ACH Details", "ACH " & ACHTransactionID)
    End Sub

    ''' <summary>The ATM fees that a banking fee fund's disbursement paid out.</summary>
    Public Sub RunATMDisbursementReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Fund As FinancialEntity, ByVal DisbursementTransactionID As Long)
        ' The disbursement is read only for the subtitle date. When it is missing the subtitle is
        ' blank, but the parts under the ID are still listed.
        Dim Disbursement As Transaction = OneTransaction(DisbursementTransactionID)
        Dim Report As New rptCollectionsByFund With {.Entity = Fund}
        Report.Transactions = TransactionParts(DisbursementTransactionID, True)
        ShowTitled(Destination, Report, "ATM Fee Disbursement", If(Disbursement Is Nothing, "", Fund.DisplayName & "  " & Disbursement.DatePosted.ToShortDateString))
    End Sub

    ''' <summary>The ATM deposits since the last ATM fee report, mailed to the ATM fee addresses.</summary>
    Public Sub RunAtmCollectionsReport()
        ' The period runs from the stored mark to now, and the new mark is also now, so
        ' consecutive runs cover back-to-back periods.
        RunAtmCollections(GlobalSettings.UserOptions.LastAtmFeeReport, Date.Now, Date.Now)
    End Sub

    ''' <summary>The ATM deposits of the last whole month, mailed to the ATM fee addresses.</summary>
    Public Sub RunMonthlyAtmCollectionsReport()
        ' ThisMonth is midnight on the 1st of the current month. The period runs from the 1st of
        ' the previous month to one second before ThisMonth, which is the last second of the
        ' previous month's final day.
        Dim ThisMonth As Date = New Date(Date.Today.Year, Date.Today.Month, 1)
        ' NextStart is ThisMonth, so a monthly run also resets LastAtmFeeReport; the next
        ' since-last report then starts at the beginning of the current month.
        RunAtmCollections(ThisMonth.AddMonths(-1), ThisMonth.AddSeconds(-1), ThisMonth)
    End Sub

    ''' <summary>Mails the ATM deposits of the period; the next report starts from NextStart.</summary>
    Private Sub RunAtmCollections(ByVal StartDate As Date, ByVal EndDate As Date, ByVal NextStart As Date)
        Dim Adds As New TransactionList
        ' The query takes only a start; the filter below supplies the end bound, inclusive, and
        ' the posting order.
        Adds.DBFind(True, TransactionList.DBFindEnum.ATMAddsSinceDate, StartDate)
        Adds.ActivateFilter("DatePosted <= '" & EndDate & "'", "DatePosted ASC", DataViewRowState.CurrentRows)
        Dim Report As New rptCashDrawer With {.MoneyRecepts = True}
        Report.Transactions = Adds
        Report.Title = "ATM Collections"
        Report.SubTitle = TransactionSubtitle(StartDate, EndDate)
        ' The mail goes to AtmFeeReportSendTo. With no addresses, EmailReport sends nothing and
        ' returns normally.
        EmailReport(Report, GlobalSettings.UserOptions.AtmFeeReportSendTo, "ATM Collections", "The ATM collections from " & StartDate.ToShortDateString & " to " & EndDate.ToShortDateString & " are attached.")
        ' Set only after EmailReport returns, so a send that throws leaves the mark unchanged and
        ' the same period is covered again next time. A blank address list still moves the mark
        ' forward.
        GlobalSettings.UserOptions.LastAtmFeeReport = NextStart
    End Sub

    ''' <summary>The commissary totals and daily sales of the week after the last ones, mailed to the commissary report addresses.</summary>
    Public Sub RunWeeklyCommissaryReports()
        ' Only the date part of the stored mark is used, so the week always starts at midnight.
        Dim StartDate As Date = GlobalSettings.UserOptions.LastCommissaryReports.Date
        ' The week is StartDate through the sixth day after it: a mark on a Monday covers Monday
        ' to Sunday, with MaxDayDate giving the end value on that seventh day.
        Dim EndDate As Date = MaxDayDate(StartDate.AddDays(6))
        Dim Customers As New FinancialEntityList
        Customers.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Customer)
        ' Every customer entity is passed to the totals report; the period reaches it only through
        ' the subtitle.
        Dim Totals As New rptCommissaryTotals With {.Entities = Customers}
        Totals.Title = "Commissary Totals"
        Totals.SubTitle = TransactionSubtitle(StartDate, EndDate)
        Dim Sales As New rptCommissaryDailySales With {.StartDate = StartDate, .EndDate = EndDate, .IncludeDailySubtotals = True}
        Sales.Title = "Commissary Daily Sales"
        Sales.SubTitle = TransactionSubtitle(StartDate, EndDate)
        ' The two reports go as two separate mails with their own PDFs. If the first send throws,
        ' the second is not sent and the mark is not advanced.
        EmailReport(Totals, GlobalSettings.UserOptions.CommissaryReportsSendTo, "Commissary Totals", "The commissary totals of the week are attached.")
        EmailReport(Sales, GlobalSettings.UserOptions.CommissaryReportsSendTo, "Commissary Daily Sales", "The commissary daily sales of the week are attached.")
        ' The mark moves forward exactly seven days from the start, not to today, so after missed
        ' weeks each run catches up one week at a time.
        GlobalSettings.UserOptions.LastCommissaryReports = StartDate.AddDays(7)
    End Sub

#End Region

#Region "Transactions by category, web orders and check listings"

    Private Function CategorySubTitle(ByVal StartDate As Date, ByVal EndDate As Date, ByVal TypeNames As String, ByVal ShowZeroDollarOpensAndReleases As Boolean) As String
        ' Three lines: the period, the type names, and an extra line only when zero-dollar opens
        ' and releases are included.
        Return TransactionSubtitle(StartDate, EndDate) & vbCrLf & TypeNames & If(ShowZeroDollarOpensAndReleases, vbCrLf & "Including $0.00 opens and releases", "")
    End Function

    Public Sub RunTransactionsByCategoryReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal UseBookingID As Boolean, ByVal Data As List(Of TransactionsByCategoryReportData), ByVal TypeNames As String, ByVal ShowZeroDollarOpensAndReleases As Boolean)
        ' The three category reports take the caller's prepared data unchanged and differ only in
        ' report class and title. The merge variant comes from the appRalranex namespace.
        ShowTitled(Destination, New rptTransactionsByCategory With {.Data = Data, .UseBookingID = UseBookingID}, "Transactions By Category", CategorySubTitle(StartDate, EndDate, TypeNames, ShowZeroDollarOpensAndReleases))
    End Sub

    Public Sub RunTransactionsByCategoryMergeReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal UseBookingID As Boolean, ByVal Data As List(Of TransactionsByCategoryReportData), ByVal TypeNames As String, ByVal ShowZeroDollarOpensAndReleases As Boolean)
        ShowTitled(Destination, New appRalranex.rptTransactionsByCategoryMerge With {.Data = Data, .UseBookingID = UseBookingID}, "Transactions By Category", CategorySubTitle(StartDate, EndDate, TypeNames, ShowZeroDollarOpensAndReleases))
    End Sub

    Public Sub RunTransactionsByCategorySummaryReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal UseBookingID As Boolean, ByVal Data As List(Of TransactionsByCategoryReportData), ByVal TypeNames As String, ByVal ShowZeroDollarOpensAndReleases As Boolean)
        ShowTitled(Destination, New rptTransactionsByCategorySummary With {.Data = Data, .UseBookingID = UseBookingID}, "Transactions By Category Summary", CategorySubTitle(StartDate, EndDate, TypeNames, ShowZeroDollarOpensAndReleases))
    End Sub

    ''' <summary>
    ''' The web order batches of the customers in the period, the residents of one batch (by its
    ''' reference) or one resident's orders in it, as the order web service returns them.
    ''' </summary>
    Public Sub RunWebOrderBatchesReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Customers As FinancialEntityList, ByVal StartDate As Date, ByVal EndDate As Date, ByVal LockdownRef As String, ByVal ResidentID As String, ByVal ReportType As WebOrderBatchReportsEnum)
        Dim SiteCodes As New List(Of String)
        ' Each customer adds the Code of its customer detail to the site codes the web call takes,
        ' so the result covers every customer passed in.
        For Each Customer As FinancialEntity In Customers
            SiteCodes.Add(Customer.GetCustomerDetail().Code)
        Next
        Dim Web As LockdownTransactionsWeb.LockdownWeb = GlobalSettings.GetLockdownTransactionWebService()
        ' Sends the kiosk token from the options, the site codes, the dates, the reference, the
        ' resident, the site name and the answer components built from GetCreds.
        Dim Batches As LockdownTransactionsWeb.wsOrder() = Web.GetCollectOrdersAllCustomers(GlobalSettings.UserOptions.AlvoZaKioskServiceToken, SiteCodes.ToArray, StartDate, EndDate, LockdownRef, ResidentID, GlobalSettings.Site.Name, WSTokenManager.GetServiceAnswerComponents(Of LockdownTransactionsWeb.AnswerComponents)(GetCreds()))
        ' A Nothing result from the service is turned into an empty array, so the report opens
        ' empty instead of failing on Nothing.
        If Batches Is Nothing Then Batches = {}
        ' The title is picked by the ReportType value used as an index, so the enum must run 0, 1,
        ' 2 in this order; any other value throws IndexOutOfRangeException.
        Dim Titles As String() = {"Web Order Batches", "Web Order Batch Residents", "Web Order Details"}
        Dim Report As New rptWeborderDetails With {.ReportType = ReportType}
        Report.Batches = Batches
        ' The batches report gets the customers and the period as its subtitle. The other two get
        ' the reference, and " Resident " with the ID only when ResidentID is not empty.
        ShowTitled(Destination, Report, Titles(ReportType), If(ReportType = WebOrderBatchReportsEnum.WebOrderBatches, CustomersTitle(Customers) & "  " & TransactionSubtitle(StartDate, EndDate), "Reference " & LockdownRef & If(ResidentID <> "", "  Resident " & ResidentID, "")))
    End Sub

    ''' <summary>The checks written in the period from one bank account (0: all), with their payees, by date.</summary>
    Public Function getCheckListingReportData(ByVal BankAccountID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal UseBookingID As Boolean, ByVal ForExport As Boolean) As List(Of CheckListingData)
        Dim Checks As TransactionList = FindTransactions(TransactionList.DBFindEnum.AllChecks, StartDate, EndDate, BankAccountID)
        ' An empty filter keeps every row and only sets the order: by posting date, then check
        ' number.
        Checks.ActivateFilter("", "DatePosted ASC, CheckNumber ASC", DataViewRowState.CurrentRows)
        Dim Payees As Dictionary(Of Integer, FinancialEntity) = AllPayees()
        Dim Rows As New List(Of CheckListingData)
        For Each Check As Transaction In Checks
            ' A check whose payee is not among the accounts gets a new empty FinancialEntity, so
            ' its name and ID columns come out with whatever defaults that object has instead of
            ' failing.
            Dim Payee As FinancialEntity = If(Payees.ContainsKey(Check.PrimaryEntityID), Payees(Check.PrimaryEntityID), New FinancialEntity)
            ' The Void column is the text "VOID" for a voided check and an empty string otherwise.
            ' ResidentID takes the BookingID or the ResidentIDString, depending on UseBookingID.
            Rows.Add(New CheckListingData With {.DateTime = Check.DatePosted, .CheckNumber = Check.CheckNumber, .PayTo = Check.PayableTo, .Comment = Check.CommentOrig, .Amount = Check.WriteAmount, .Void = If(Check.IsVoided, "VOID", ""),
                     .ResidentID = If(UseBookingID, Payee.BookingID, Payee.ResidentIDString), .ResidentLastName = Payee.LastName, .ResidentFirstName = Payee.FirstName, .ResidentMiddleName = Payee.MiddleName})
        Next
        Return Rows
    End Function

    ''' <summary>The checks voided in the period from one bank account (0: all), with who voided them and why.</summary>
    Public Function getVoidCheckListingReportData(ByVal BankAccountID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal UseBookingID As Boolean, ByVal ForExport As Boolean) As List(Of VoidCheckListingData)
        Dim Checks As TransactionList = FindTransactions(TransactionList.DBFindEnum.VoidedChecksByVoidDate, StartDate, EndDate, BankAccountID)
        Dim Users As New UserList
        ' Internal users are loaded as well, so a void entered under an internal account can still
        ' be named.
        Users.DBFind(UserList.DBFindEnum.AllPlusInternal, 0)
        ' Voided checks are ordered by the date they were voided, then by check number.
        Checks.ActivateFilter("", "DateVoided ASC, CheckNumber ASC", DataViewRowState.CurrentRows)
        Dim Payees As Dictionary(Of Integer, FinancialEntity) = AllPayees()
        Dim Rows As New List(Of VoidCheckListingData)
        For Each Check As Transaction In Checks
            Dim Payee As FinancialEntity = If(Payees.ContainsKey(Check.PrimaryEntityID), Payees(Check.PrimaryEntityID), New FinancialEntity)
            Dim Voids As New TransactionList
            ' Runs one query per voided check to find its void transactions, so the time taken
            ' grows with the number of checks.
            Voids.DBFind(True, TransactionList.DBFindEnum.VoidsForTransaction, Check.TransactionID)
            ' Only the first void found is used for VoidedBy and VoidComment. With none found,
            ' both columns are empty strings.
            Dim VoidedBy As User = If(Voids.Count > 0, Users.Find(Voids(0).UserID), Nothing)
            Rows.Add(New VoidCheckListingData With {.DateTime = Check.DatePosted, .CheckNumber = Check.CheckNumber, .PayTo = Check.PayableTo, .Comment = Check.CommentOrig, .Amount = Check.WriteAmount,
                     .ResidentID = If(UseBookingID, Payee.BookingID, Payee.ResidentIDString), .VoidedDateTime = Check.DateVoided,
                     .VoidedBy = If(VoidedBy Is Nothing, "", VoidedBy.UserName), .VoidComment = If(Voids.Count > 0, Voids(0).CommentOrig, "")})
        Next
        Return Rows
    End Function

    ''' <summary>Every account by ID, to name the payees of checks.</summary>
    Private Function AllPayees() As Dictionary(Of Integer, FinancialEntity)
        Dim Payees As New FinancialEntityList
        ' Loads every account, of any group, once per call; callers then look payees up in memory
        ' rather than querying per check.
        Payees.DBFind(True, FinancialEntityList.DBFindEnum.All, 0)
        Dim ByID As New Dictionary(Of Integer, FinancialEntity)
        For Each Payee As FinancialEntity In Payees
            ' Assigning through the indexer instead of calling Add means a repeated EntityID
            ' overwrites the earlier entry instead of throwing.
            ByID(Payee.EntityID) = Payee
        Next
        Return ByID
    End Function

#End Region

#Region "Tag sweeps and invoice receipts"

    ''' <summary>
    ''' A tag remittance check with what it paid: each resident's tagged debts (scheduled ones and
    ''' their bills) and the payments the check remitted on them.
    ''' </summary>
    Public Sub RunTagSweepReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal CheckTransactionID As Long)
        Dim Check As Transaction = OneTransaction(CheckTransactionID)
        ' An unknown check ID shows nothing, because the report heading and CheckTrans both depend
        ' on the check.
        If Check Is Nothing Then Exit Sub
        Dim Payments As New TransactionList
        ' Scheduled payments (AutoTrans) and other payments (NonAutoTrans) that this check
        ' remitted are loaded separately, since LoadTagSweep treats the two differently.
        Payments.DBFind(True, TransactionList.DBFindEnum.AutoTransByRemittedID, CheckTransactionID)
        Dim ExtraPayments As New TransactionList
        ExtraPayments.DBFind(True, TransactionList.DBFindEnum.NonAutoTransByRemittedID, CheckTransactionID)
        Dim Report As New rptTagSweep With {.CheckTrans = Check}
        LoadTagSweep(Report, Payments, ExtraPayments)
        ShowTitled(Destination, Report, "Tag Sweep", "Check " & Check.CheckNumber & "  " & Check.DatePosted.ToShortDateString)
    End Sub

    ''' <summary>
    ''' The bills the payments paid, the scheduled debts of those bills and the residents that owe
    ''' them, into a tag sweep report (remitted or not).
    ''' </summary>
    Private Sub LoadTagSweep(ByVal Report As Object, ByVal Payments As TransactionList, ByVal ExtraPayments As TransactionList)
        ' Report is late-bound, so both rptTagSweep and rptUnRemittedTagSweep must expose Bills,
        ' BillPayments, ExtraBills, ExtraBillPayments, AutoTransactions and Residents.
        Dim Bills As New TransactionList
        Dim ExtraBills As New TransactionList
        ' The bills are found through the payments' original transaction IDs. Each list is queried
        ' only when its payments are not empty, so no query gets an empty ID list.
        If Payments.Count > 0 Then Bills.DBFind(True, TransactionList.DBFindEnum.TransactionIDInList, Payments.BuildOrigTransactionIDList)
        If ExtraPayments.Count > 0 Then ExtraBills.DBFind(True, TransactionList.DBFindEnum.TransactionIDInList, ExtraPayments.BuildOrigTransactionIDList)
        Dim Scheduled As New AutoTransactionList
        Dim IDs As New List(Of String)
        For Each Bill As Transaction In Bills
            ' Collects each distinct AutoTransactionID of the scheduled bills as a string.
            ' ExtraBills are not scanned, so only the scheduled side gets its schedules loaded.
            If Not IDs.Contains(CStr(Bill.AutoTransactionID)) Then IDs.Add(CStr(Bill.AutoTransactionID))
        Next
        ' This query takes the IDs wrapped in parentheses: bills with AutoTransactionIDs 5, 5 and
        ' 9 give "(5,9)". The resident query below takes a bare comma list instead.
        If IDs.Count > 0 Then Scheduled.DBFind(AutoTransactionList.DBFindEnum.ByIDList, "(" & String.Join(",", IDs) & ")")
        Dim EntityIDs As New List(Of String)
        For Each Item As Transaction In Bills
            If Not EntityIDs.Contains(CStr(Item.PrimaryEntityID)) Then EntityIDs.Add(CStr(Item.PrimaryEntityID))
        Next
        ' Residents are gathered from both bill lists, each PrimaryEntityID once, so a resident
        ' owing both kinds of debt appears once.
        For Each Item As Transaction In ExtraBills
            If Not EntityIDs.Contains(CStr(Item.PrimaryEntityID)) Then EntityIDs.Add(CStr(Item.PrimaryEntityID))
        Next
        Dim Residents As New FinancialEntityList
        If EntityIDs.Count > 0 Then Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, String.Join(",", EntityIDs))
        Report.Bills = Bills
        Report.BillPayments = Payments
        Report.ExtraBills = ExtraBills
        Report.ExtraBillPayments = ExtraPayments
        Report.AutoTransactions = Scheduled
        Report.Residents = Residents
    End Sub

    ''' <summary>
    ''' The tagged payments of a fund not yet remitted, of the tags in TagFilter ("(-1,12,40)"),
    ''' as of the date: Payments holds the tagged transactions the tag sweep screen shows.
    ''' </summary>
    Public Sub RunUnRemittedTagSweepReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Fund As FinancialEntity, ByVal TagFilter As String, ByVal Payments As TransactionList, ByVal AsOf As Date)
        Dim Tags As New TagList
        ' TagFilter is passed to the tag query as given and must already be in the parenthesised
        ' list form.
        Tags.DBFind(TagList.DBFindEnum.InList, TagFilter)
        Dim Scheduled As New TransactionList
        Dim Extra As New TransactionList
        ' Payments are split on AutoTransactionID: above 0 counts as scheduled, exactly 0 as
        ' extra. A row with a negative value lands in neither list.
        Payments.CopyInto(Scheduled.BaseDataset, "AutoTransactionID > 0", DataViewRowState.CurrentRows)
        Payments.CopyInto(Extra.BaseDataset, "AutoTransactionID = 0", DataViewRowState.CurrentRows)
        Dim Report As New rptUnRemittedTagSweep
        LoadTagSweep(Report, Scheduled, Extra)
        Dim ResidentsByTag As New Dictionary(Of Integer, List(Of String))
        For Each Payment As Transaction In Payments
            ' Groups the payers by tag, each resident once per tag, in the order the payments
            ' arrive.
            If Not ResidentsByTag.ContainsKey(Payment.Tag) Then ResidentsByTag(Payment.Tag) = New List(Of String)
            If Not ResidentsByTag(Payment.Tag).Contains(CStr(Payment.PrimaryEntityID)) Then ResidentsByTag(Payment.Tag).Add(CStr(Payment.PrimaryEntityID))
        Next
        Dim TagsToResidents As New Hashtable
        For Each TagID As Integer In ResidentsByTag.Keys
            ' Each tag maps to its residents as a parenthesised list: tag 12 paid by residents 3,
            ' 8 and 3 again gives "(3,8)".
            TagsToResidents(TagID) = "(" & String.Join(",", ResidentsByTag(TagID)) & ")"
        Next
        Report.TagsToResidents = TagsToResidents
        Report.Tags = Tags
        ' The title starts with the fund's name, so Fund must not be Nothing; AsOf reaches only
        ' the subtitle.
        ShowTitled(Destination, Report, Fund.DisplayName & " Unremitted Tag Collections", "As of " & AsOf.ToShortDateString)
    End Sub

    ''' <summary>
    ''' The receipts of an invoice's residents in the receipt format the options choose, sorted by
    ''' ID, name or housing.
    ''' </summary>
    Public Sub RunPrintInvoiceReceipts(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Sort As SortOrder, ByVal Invoice As Invoice, ByVal Residents As FinancialEntityList, ByVal Details As InvoiceDetailList, Optional ByVal ShowPrintDialog As Boolean = False)
        ' The sort text is picked by using Sort as an index: 0 for ID, 1 for name, 2 for housing.
        ' The SortOrder values must match those positions, or the index throws.
        Residents.ActivateFilter("", {"SSNPrefix ASC, SSN ASC", "LastName ASC, FirstName ASC", "Location1 ASC, Location2 ASC, Location3 ASC, Location4 ASC, LastName ASC"}(Sort), DataViewRowState.CurrentRows)
        Dim Report As Object
        ' The receipt format in the options decides the report class. Only the 55 mm and default
        ' receipts get Sort; the 80 mm thermal receipt relies on the order of Residents alone.
        Select Case GlobalSettings.UserOptions.INVResidentReceiptFormat
            Case InventoryReceiptFormats.InventoryReceiptTypes.Thermal80MM : Report = New rptINVResReceiptTherm
            Case InventoryReceiptFormats.InventoryReceiptTypes.Mobile55MM : Report = New rptINVResReceipt55MM With {.Sort = Sort}
            Case Else : Report = New rptINVResidentReceipt With {.Sort = Sort}
        End Select
        ' These members are set late-bound, so every report class picked above must have Invoice,
        ' InvoiceDetails, Residents and Document.
        Report.Invoice = Invoice
        Report.InvoiceDetails = Details
        Report.Residents = Residents
        ' The document name carries the invoice ID, e.g. "Invoice Receipts 3120", which is the
        ' name the printed document is given.
        Report.Document.Name = "Invoice Receipts " & Invoice.InvoiceID
        ShowReport(Destination, CType(Report, GrapeCity.ActiveReports.SectionReport), ShowPrintDialog, False)
    End Sub

    ''' <summary>The receipts of the latest offsite order.</summary>
    Public Sub RunPrintOffsiteInvoiceReceipts(ByVal Destination As modPrinting.ViewPrintEnum)
        Dim Invoices As New InvoiceList
        ' Only the latest order is used; when there is none, nothing is printed and no message is
        ' given.
        Invoices.DBFind(InvoiceList.DBFindEnum.LatestOrder)
        If Invoices.Count = 0 Then Exit Sub
        Dim Details As New InvoiceDetailList
        Details.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, Invoices(0).InvoiceID)
        Dim Residents As New FinancialEntityList
        ' Residents are loaded only when the invoice has detail lines, so an invoice without lines
        ' passes an empty resident list on.
        If Details.Count > 0 Then Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, Details.BuildInvoiceOrderEntityIDList)
        ' Offsite receipts always come out in housing order and never show the print dialog.
        RunPrintInvoiceReceipts(Destination, SortOrder.ByHousing, Invoices(0), Residents, Details)
    End Sub

#End Region

#Region "Visits, payroll, work release and property"

    ''' <summary>The removed visits of one inmate, or (Inmate Nothing) of the whole facility, in the period.</summary>
    Private Sub RunRemovedInmateVisits(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Inmate As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date)
        ' A Nothing Inmate asks the service for the whole facility; otherwise the inmate is
        ' matched by GUIDRef.
        Dim Service = GlobalSettings.GetVisitationLogService
        Dim Credentials = WSTokenManager.GetServiceAnswerComponents(Of libLockdown.VisitationLogService.AnswerComponents)(GetCreds)
        Dim Visits As VisitationLogService.RemoteEntityVisit()
        If Inmate Is Nothing Then
            Visits = Service.GetRemovedInmateVisitsByFacility(GlobalSettings.UserOptions.VisitationLogToken(""), GlobalSettings.UserOptions.CreditCardSiteCode(""), StartDate, EndDate, Credentials)
        Else
            Visits = Service.GetRemovedInmateVisitsByInmateGUID(GlobalSettings.UserOptions.VisitationLogToken(""), GlobalSettings.UserOptions.CreditCardSiteCode(""), Inmate.GUIDRef, StartDate, EndDate, Credentials)
        End If
        ' A Nothing reply is taken as a failed call and an empty array as no visits; both end with
        ' a message box and no report.
        If Visits Is Nothing Then
            MsgBox("Error contacting the remote server. Check your Internet connection and try again. If the problem persists, contact technical support", MsgBoxStyle.Exclamation)
        ElseIf Visits.Length = 0 Then
            MsgBox("Could not find any removed visits for the selected date range.", MsgBoxStyle.OkOnly, "No Visits")
        Else
            Dim Users As New UserList
            Users.DBFind(UserList.DBFindEnum.AllUsers, 0)
            Dim Residents As New FinancialEntityList
            If Inmate Is Nothing Then
                ' For the facility, every resident is loaded so the report can name anyone in the
                ' visits; for one inmate, only that resident.
                Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident)
            Else
                Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Inmate.EntityID)
            End If
            ' Visits gets an empty array because this report shows only the removed visits, which
            ' go to InmateVisits.
            Dim Report As New rptAllInmateVisits With {.Visits = New VisitationLogService.RemoteVisits() {}, .InmateVisits = Visits, .Users = Users, .Residents = Residents}
            ' The dates are joined with their default string form, which includes the time, after
            ' the inmate's name and ID line when an inmate was given.
            ShowTitled(Destination, Report, "Removed Inmate Visits", If(Inmate Is Nothing, "", Inmate.DisplayNameID & vbCrLf) & "From " & StartDate & " to " & EndDate)
        End If
    End Sub

    Public Sub RunRemovedInmateVisitsReportByInmate(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Inmate As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date)
        ' The two public entry points differ only in passing an inmate or Nothing, which decides
        ' whether the service is asked for one inmate or the whole facility.
        RunRemovedInmateVisits(Destination, Inmate, StartDate, EndDate)
    End Sub

    Public Sub RunRemovedInmateVisitsReportByFacility(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date)
        RunRemovedInmateVisits(Destination, Nothing, StartDate, EndDate)
    End Sub

    ''' <summary>The pay stubs of the payroll paychecks given.</summary>
    Public Sub RunPayStubReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Paychecks As TransactionList)
        ' Takes the paychecks as given; all the supporting lists are loaded by PayStubs.
        ShowTitled(Destination, PayStubs(Paychecks), "Pay Stubs", "Printed: " & Date.Today.ToLongDateString)
    End Sub

    ''' <summary>
    ''' The payroll details report of the paychecks with what it reads beside them, as the payroll
    ''' details by resident report is given them: the paid residents (their secondary account), the
    ''' paychecks' payroll details and job assignments, the jobs, pay grades and users.
    ''' </summary>
    Private Function PayStubs(ByVal Paychecks As TransactionList) As rptInmatePayrollDetails
        Dim Residents As New FinancialEntityList
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, Paychecks.BuildSecEntityIDList)
        Dim Details As New PayrollDetailList
        Details.DBFind(True, PayrollDetailList.DBFindEnum.ByTransactionIDList, Paychecks.BuildTransactionIDList)
        Dim Assignments As New JobAssignmentsList
        ' Assignments are loaded from the ID list the paychecks build; jobs, pay grades and users
        ' are loaded whole, since the report looks them up itself.
        Assignments.DBFind(True, JobAssignmentsList.DBFindEnum.ByIDList, Paychecks.BuildJobAssignmentIDList, 0)
        Dim Jobs As New ResidentWorkerJobList
        Jobs.DBFind(True, ResidentWorkerJobList.DBFindEnum.All, 0, 0)
        Dim Grades As New JobPayGradesList
        Grades.DBFind(True, JobPayGradesList.DBFindEnum.All, 0)
        Dim Users As New UserList
        Users.DBFind(UserList.DBFindEnum.AllUsers, 0)
        Return New rptInmatePayrollDetails With {.Transactions = Paychecks, .Residents = Residents, .PayrollDetails = Details, .JobAssignments = Assignments, .Jobs = Jobs, .PayGrades = Grades, .Users = Users}
    End Function

    ''' <summary>The pay stubs of every payroll paycheck in the period, by resident or by housing.</summary>
    Public Sub RunPayStubReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal ByHousing As Boolean)
        Dim Paychecks As New TransactionList
        ' Every payroll bill is loaded, and the filter below keeps the non-voided ones inside the
        ' period, both ends included.
        Paychecks.DBFind(True, TransactionList.DBFindEnum.BillsByBillType, Transaction.BillTypeEnum.ResidentPayroll)
        ' Without the housing option, stubs are grouped by resident, and each resident's come in
        ' posting order.
        Paychecks.ActivateFilter("IsVoided = 0 AND DatePosted >= '" & StartDate & "' AND DatePosted <= '" & EndDate & "'", "PrimaryEntityID ASC, DatePosted ASC", DataViewRowState.CurrentRows)
        ' By housing, the paychecks are found again in the order of their resident's housing.
        If ByHousing Then
            Dim IDList As String = Paychecks.BuildTransactionIDList
            Paychecks = New TransactionList
            ' The filtered rows' IDs feed a fresh query that returns them in the order of their
            ' resident's housing; the new list replaces the filtered one, so its order is the one
            ' the report gets.
            Paychecks.DBFind(True, TransactionList.DBFindEnum.TransactionIDInListOrderBySecEntityLoc2Loc4, IDList)
        End If
        ShowTitled(Destination, PayStubs(Paychecks), If(ByHousing, "Pay Stubs By Housing", "Pay Stubs"), TransactionSubtitle(StartDate, EndDate))
    End Sub

    ''' <summary>The work assignments of the facility not paid for the period.</summary>
    Public Sub RunUnpaidPayStubs(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim Assignments As New JobAssignmentsList
        ' Unpaid assignments are limited to the current facility and the period; the report itself
        ' is built by RunUnpaidPayrollReport.
        Assignments.DBFind(True, JobAssignmentsList.DBFindEnum.AllUnpaidByFacilityID, 0, GlobalSettings.CurrentFacility.FacilityID, StartDate, EndDate)
        RunUnpaidPayrollReport(Destination, Assignments, "Unpaid Pay Stubs", StartDate, EndDate)
    End Sub

    ''' <summary>The work sign-outs not yet paid (no pay bill yet), of one resident (ResidentID) or all, and of one employer or all, in the period.</summary>
    Public Sub RunUnpaidWorkSignoutsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal ResidentID As Object, ByVal EmployerID As Object, ByVal SubTitle As String)
        Dim Signouts As New WorkSignoutsList
        ' With no resident, every sign-out is loaded; with one, only that resident's unpaid ones.
        ' The filter below applies the period and the no-bill test in both cases.
        If ResidentID Is Nothing Then
            Signouts.DBFind(True, WorkSignoutsList.DBFindEnum.All, 0)
        Else
            Signouts.DBFind(True, WorkSignoutsList.DBFindEnum.ByEntityIDUnpaid, ResidentID)
        End If
        ' BillTransactionID = 0 keeps only sign-outs with no pay bill yet. DateOut is tested on
        ' both ends, inclusive, and an employer given by ID adds one more clause.
        Signouts.ActivateFilter("BillTransactionID = 0 AND DateOut >= '" & StartDate & "' AND DateOut <= '" & EndDate & "'" & If(EmployerID Is Nothing, "", " AND EmployerEntityID = " & CInt(EmployerID)), "DateOut ASC", DataViewRowState.CurrentRows)
        ' Trim removes the leading line break when SubTitle is empty, so the period becomes the
        ' first subtitle line.
        ShowTitled(Destination, New rptUnpaidWorkReleases With {.WorkSignouts = Signouts}, "Unpaid Work Sign-outs", (SubTitle & vbCrLf & TransactionSubtitle(StartDate, EndDate)).Trim)
    End Sub

    ''' <summary>The work release pay received in the period, of one resident (ResidentID) or all.</summary>
    Public Sub RunSimpleWorkReleasePayReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal ResidentID As Object, ByVal Employer As Object)
        Dim Payments As New TransactionList
        Payments.DBFind(True, TransactionList.DBFindEnum.BillsByBillType, Transaction.BillTypeEnum.ResidentPay)
        ' Keeps non-voided pay bills inside the period, both ends included, and narrows them to
        ' one resident when ResidentID is given.
        Payments.ActivateFilter("IsVoided = 0 AND DatePosted >= '" & StartDate & "' AND DatePosted <= '" & EndDate & "'" & If(ResidentID Is Nothing, "", " AND PrimaryEntityID = " & CInt(ResidentID)), "DatePosted ASC", DataViewRowState.CurrentRows)
        ShowTitled(Destination, New rptSimpleWorkReleasePay With {.WRPayments = Payments}, "Work Release Pay", TransactionSubtitle(StartDate, EndDate))
    End Sub

    ''' <summary>One resident's work sign-outs in the period.</summary>
    Public Sub RunSingleWorkSignoutReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim Signouts As New WorkSignoutsList
        Signouts.DBFind(True, WorkSignoutsList.DBFindEnum.ByEntityID, Resident.EntityID)
        ' The resident's sign-outs of any date are loaded, then cut to those whose DateOut falls
        ' in the period, oldest first.
        Signouts.ActivateFilter("DateOut >= '" & StartDate & "' AND DateOut <= '" & EndDate & "'", "DateOut ASC", DataViewRowState.CurrentRows)
        Dim Report As New rptWorkSignouts With {.TotalHoursVisible = True}
        Report.Signouts = Signouts
        ShowTitled(Destination, Report, "Work Sign-outs", Resident.DisplayNameID & vbCrLf & TransactionSubtitle(StartDate, EndDate))
    End Sub

    ''' <summary>
    ''' The deposits and disbursements of a resident's pre-booking credit: the pre-booking that the
    ''' selected transaction (one of its receipts) belongs to.
    ''' </summary>
    Public Sub RunPreBookingDetailsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal PreBooking As Transaction, ByVal Resident As FinancialEntity)
        Dim Details As New PreBookingDetailList
        Details.DBFind(True, PreBookingDetailList.DBFindEnum.ByTransactionID, PreBooking.TransactionID)
        ' The pre-booking ID comes from the first detail of the selected transaction; with no
        ' detail it falls back to 0, and the queries below then search for pre-booking 0.
        Dim PreBookingID As Object = If(Details.Count > 0, Details.Item(0).PreBookingID, 0)
        Dim Transactions As New TransactionList
        Transactions.DBFind(True, TransactionList.DBFindEnum.ReceiptsByPreBookingID, PreBookingID)
        ' Disbursements are added after the receipts in the same list (False), so the report gets
        ' both kinds for the one pre-booking.
        Transactions.DBFind(False, TransactionList.DBFindEnum.DisbursementsByPreBookingID, PreBookingID)
        ShowTitled(Destination, New rptPreBookingTransactions With {.Transactions = Transactions}, "Pre-Booking Details", Resident.DisplayNameID)
    End Sub

    ''' <summary>The credit card deposit agreement of a resident for the amount and fee, marked void where it was voided.</summary>
    Public Sub RunCreditAgreementReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, ByVal Amount As Integer, ByVal Fee As Integer, ByVal IsVoid As Boolean, ByVal UserName As String, ByVal Address As String)
        ' A blank UserName falls back to the current user's name; ShowPreFilledFields fills in the
        ' amounts and names passed.
        Dim Report As New rptCreditAgree With {.ResidentName = Resident.DisplayName, .ResidentEntityID = Resident.EntityID, .DepositAmount = Amount, .FeeAmount = Fee, .IsVoid = IsVoid, .Address = Address,
                                               .UserName = If(UserName = "", GlobalSettings.CurrentUser.UserName, UserName), .ShowPreFilledFields = True}
        ' Names the printed document, since this report is shown with ShowReport and no title.
        Report.Document.Name = "Credit Card Agreement"
        ShowReport(Destination, Report)
    End Sub

    Public Sub RunCreditAgreementReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, ByVal Amount As Integer, ByVal Fee As Integer, ByVal UserName As String, ByVal Address As String)
        ' The overload without IsVoid always prints a form that is not marked void.
        RunCreditAgreementReport(Destination, Resident, Amount, Fee, False, UserName, Address)
    End Sub

    ''' <summary>The certificate of a resident's account over the months before the end date.</summary>
    Public Sub RunOfficialCertificateOfPrisonerAccount(ByVal Destination As modPrinting.ViewPrintEnum, Optional ByVal Residents As FinancialEntityList = Nothing, Optional ByVal Resident As FinancialEntity = Nothing, Optional ByVal EndDate As Date = Nothing, Optional ByVal Months As Integer = 6)
        ' StartDate is EndDate moved back by Months; with the default of 6, the report covers the
        ' six months up to EndDate. EndDate must be a real date, since AddMonths cannot go below
        ' Date.MinValue, which is the default.
        Dim Report As New rptCertificateOfPrisonerAccount With {.EndDate = EndDate, .Duration = Months, .StartDate = EndDate.AddMonths(-Months)}
        ' A list passed in wins over a single resident; see ResidentsOf.
        Report.Entities = ResidentsOf(Resident, Residents)
        ShowTitled(Destination, Report, "Official Certificate of Prisoner Account", "")
    End Sub

    ''' <summary>The PPS collection spreadsheet of the residents, their balances and whether each was released before.</summary>
    Public Sub RunPPSCollection(ByVal FileName As String, ByVal Residents As ArrayList, ByVal Amounts As ArrayList, ByVal ReleasedBefore As ArrayList)
        ' The three ArrayLists are handed over as parallel lists, with ReleasedBefore going to
        ' DebtNumbers, so entries at the same position must belong to the same resident.
        Dim Report As New rptPPSCollection With {.Residents = Residents, .Amounts = Amounts, .DebtNumbers = ReleasedBefore}
        ' Run fills the Document that XlsExport writes to FileName. Nothing is shown on screen,
        ' and the file is left where the caller put it.
        Report.Run()
        Dim Export As New GrapeCity.ActiveReports.Export.Excel.Section.XlsExport
        Export.Export(Report.Document, FileName)
    End Sub

    ''' <summary>Property retired in the period for replacement, of one resident or a property group.</summary>
    Public Sub RunReplacementPropertyReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, ByVal Group As PropertyGroup, ByVal StartDate As Date, ByVal EndDate As Date, ByVal InventoryEntityID As Integer)
        ' The retired-items query picks the property that was replaced; the period, resident,
        ' group and inventory are passed to RunPropertyList.
        RunPropertyList(Destination, ResidentPropertyList.DBFindEnum.ByEntityIDRetired, "Replacement Property", Resident, Group, StartDate, EndDate, InventoryEntityID)
    End Sub

    ''' <summary>The property items a resident (or every resident) holds, to pick replacements from.</summary>
    Public Sub RunPropertyReplacementInventoryReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Resident As FinancialEntity, ByVal AsOf As Date, ByVal InventoryEntityID As Integer)
        ' With no resident, every actively assigned item is listed; with one, only that resident's
        ' active items.
        If Resident Is Nothing Then
            RunPropertyInventory(Destination, ResidentPropertyList.DBFindEnum.AllActiveAssigned, 0, "Property Replacement Inventory", InventoryEntityID, True)
        Else
            RunPropertyInventory(Destination, ResidentPropertyList.DBFindEnum.ByEntityIDActive, Resident.EntityID, "Property Replacement Inventory", InventoryEntityID, True)
        End If
    End Sub

    ''' <summary>The property the facility received in the period, of a property group or all.</summary>
    Public Sub RunFacilityReceivedPropertyReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Group As PropertyGroup, ByVal StartDate As Date, ByVal EndDate As Date, ByVal IncludeInactive As Boolean, ByVal InventoryEntityID As Integer)
        Dim Items As New ResidentPropertyList
        ' With no group, 0 is passed as the group ID; the query takes the dates, the inventory
        ' entity and the group.
        Items.DBFindByDatePosted(True, ResidentPropertyList.DBFindEnum.AllByDateFacilityReceived, If(Group Is Nothing, 0, Group.PropertyGroupID), Nothing, StartDate, EndDate, InventoryEntityID)
        ' Turns on the date grouping, item number, location, user and value columns.
        Dim Report As New rptResidentProperty With {.ShowDateGroup = True, .ShowItemNumber = True, .ShowLocation = True, .ShowUser = True, .ShowValue = True}
        Report.ResidentPropertyList = Items
        Report.Title = "Facility Received Property"
        ' The group name is a first subtitle line only when a group was chosen.
        Report.Subtitle = If(Group Is Nothing, "", Group.GroupName & vbCrLf) & TransactionSubtitle(StartDate, EndDate)
        ShowReport(Destination, Report, "", 1)
    End Sub

#End Region

#Region "ISBA, fund reports, purchasing and sales"

    ''' <summary>The accounts of one bank account (0: all) whose numbers lie in [FromNumber, ToNumber).</summary>
    Private Function AccountsInRange(ByVal BankAccountID As Integer, ByVal FromNumber As Integer, ByVal ToNumber As Integer) As AccountList
        Dim All As New AccountList
        ' Every account is loaded once and copied across by number range, so the range test runs
        ' in memory, not in the database.
        All.DBFind(True, AccountList.DBFindEnum.All, 0)
        Dim Accounts As New AccountList
        ' The range includes the lower number and excludes the upper: 4000 to 5000 takes 4000
        ' through 4999. A BankAccountID of 0 adds no bank clause, so every bank's accounts are
        ' included.
        All.CopyInto(Accounts.BaseDataset, "AccountNumber >= " & FromNumber & " AND AccountNumber < " & ToNumber & If(BankAccountID > 0, " AND BankAccountID = " & BankAccountID, ""))
        ' The copy is ordered by type, account number, sub-account and entity, so the report's
        ' rows follow that order.
        Accounts.ActivateFilter("", "Type ASC, AccountNumber ASC, SubAccountKey ASC, EntityID ASC", DataViewRowState.CurrentRows)
        Return Accounts
    End Function

    ''' <summary>The ISBA form 380: receipts (the income accounts) and disbursements (the expense accounts) of the period.</summary>
    Public Sub RunISBA380Report(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer)
        Dim Report As New rptISBA380 With {.StartDate = StartDate, .SinceDate = EndDate, .UseStartDate = True, .UseSinceDate = True, .ShowSubAccounts = True}
        ' The income accounts are those numbered 4000 to 4999 and the expense accounts those
        ' numbered 5000 to 5999.
        Report._ReceiptAccounts = AccountsInRange(BankAccountID, 4000, 5000)
        Report._DisburseAccounts = AccountsInRange(BankAccountID, 5000, 6000)
        ShowTitled(Destination, Report, "ISBA Form 380", PeriodSubTitle(StartDate, EndDate, BankAccountID))
    End Sub

    ''' <summary>The ISBA CAR-1 form of one bank account's accounts over the period; the report reads the site's contact itself.</summary>
    Public Sub RunISBACar1Report(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer)
        Dim Report As New rptISBACar1 With {.StartDate = StartDate, .SinceDate = EndDate, .UseStartDate = True, .UseSinceDate = True, .BankAccountID = BankAccountID}
        ' 0 to Integer.MaxValue takes every account numbered from 0 upward, limited to the bank
        ' account given.
        Report._Accounts = AccountsInRange(BankAccountID, 0, Integer.MaxValue)
        ShowTitled(Destination, Report, "ISBA CAR-1", PeriodSubTitle(StartDate, EndDate, BankAccountID))
    End Sub

    ''' <summary>The ACH debits and deposits of a fund in the period.</summary>
    Public Sub RunAchCollectionsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Fund As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccounts As BankAccountList)
        Dim Transactions As New TransactionList
        ' The query itself limits the transactions to the fund, the dates and the bank accounts
        ' given; the subtitle adds a bank account line from the same list.
        Transactions.DBFind(True, TransactionList.DBFindEnum.AchDebitsAndDepositsByFundID, Fund.EntityID, 0, StartDate, EndDate, -1, -1, BankAccounts)
        Dim Report As New rptCollectionsByFund With {.Entity = Fund}
        Report.Transactions = Transactions
        ShowTitled(Destination, Report, Fund.DisplayName & " ACH Collections", TransactionSubtitle(StartDate, EndDate) & GetReportBankAccountSubtitle(BankAccounts))
    End Sub

    ''' <summary>The invoices of a fund in the period: all, the local (onsite) or the online ones.</summary>
    Public Sub RunInvoiceReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Fund As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccounts As BankAccountList, ByVal RunMode As InvoiceRunModeEnum)
        Dim Invoices As New TransactionList
        Invoices.DBFind(True, TransactionList.DBFindEnum.EntityInvoices, Fund.EntityID, 0, StartDate, EndDate, -1, -1, BankAccounts)
        ' For All, every invoice transaction in the period is kept; otherwise the onsite flag
        ' decides which are kept.
        If RunMode <> InvoiceRunModeEnum.All Then
            ' Local (onsite) and online invoices are told apart by the IsOnsite flag of each transaction's invoice.
            Dim Kept As New InvoiceList
            Kept.DBFind(InvoiceList.DBFindEnum.ByInvoiceIDList, Invoices.BuildInvoiceIDList)
            ' IsOnsite True keeps the local invoices, and False keeps the online ones.
            Kept.ActivateFilter("IsOnsite = " & If(RunMode = InvoiceRunModeEnum.Local, "True", "False"), "", DataViewRowState.CurrentRows)
            ' The transactions are then kept only when their InvoiceID appears in the kept
            ' invoices' ID list, ordered by posting date.
            Invoices.ActivateFilter("InvoiceID IN " & Kept.BuildInvoiceIDList, "DatePosted ASC", DataViewRowState.CurrentRows)
        End If
        Dim Report As New rptInvoices
        Report.Transactions = Invoices
        ' The enum's name goes into the title, so it reads, for example, "Local Invoices" after
        ' the fund's name.
        ShowTitled(Destination, Report, Fund.DisplayName & " " & RunMode.ToString & " Invoices", TransactionSubtitle(StartDate, EndDate) & GetReportBankAccountSubtitle(BankAccounts))
    End Sub

    Public Sub RunVendorOrdersReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal Vendor As FinancialEntity)
        ' Both purchase order reports run RunPurchaseOrderList and differ only in the query kind
        ' and the title.
        RunPurchaseOrderList(Destination, TransactionList.DBFindEnum.PurchaseOrdersAll, "Vendor Orders", StartDate, EndDate, Vendor)
    End Sub

    Public Sub RunPeriodPurchaseOrdersReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal Vendor As FinancialEntity)
        RunPurchaseOrderList(Destination, TransactionList.DBFindEnum.PurchaseOrderReceipts, "Purchase Orders Received", StartDate, EndDate, Vendor)
    End Sub

    ''' <summary>The purchase orders (or receipts) of the period, of one vendor or (Nothing) all.</summary>
    Private Sub RunPurchaseOrderList(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Kind As TransactionList.DBFindEnum, ByVal Title As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal Vendor As FinancialEntity)
        Dim Orders As TransactionList = FindTransactions(Kind, StartDate, EndDate, 0)
        ' With a vendor, the filter keeps only that vendor's orders, by posting date; with
        ' Nothing, the query's own order stands.
        If Vendor IsNot Nothing Then Orders.ActivateFilter("PrimaryEntityID = " & Vendor.EntityID, "DatePosted ASC", DataViewRowState.CurrentRows)
        Dim Report As New rptPeriodPurchaseOrders With {.StartDate = StartDate, .EndDate = EndDate}
        Report.PurchaseOrders = Orders
        ShowTitled(Destination, Report, Title, If(Vendor Is Nothing, "All Vendors", Vendor.DisplayName) & "  " & TransactionSubtitle(StartDate, EndDate))
    End Sub

    ''' <summary>The prices of the active products at up to three vendors, side by side.</summary>
    Public Sub RunVendorPriceComparison(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Vendor1 As FinancialEntity, ByVal Vendor2 As FinancialEntity, ByVal Vendor3 As FinancialEntity)
        ' Inventory takes the first location found; with no locations it stays unset, but the
        ' product list is still built.
        Dim Locations As FinancialEntityList = InventoryLocationsAll()
        Dim Report As New rptINVVendorPriceCompare With {.Vendor1 = Vendor1, .Vendor2 = Vendor2, .Vendor3 = Vendor3}
        If Locations.Count > 0 Then Report.Inventory = Locations(0)
        ' Only active products that are not kits are compared, in code order.
        Report.Products = GetInventoryProductList(InventoryListType.AllActiveNonKitProducts, InventorySortOrder.ByCode, Locations)
        ShowTitled(Destination, Report, "Vendor Price Comparison", "Printed: " & Date.Today.ToLongDateString)
    End Sub

    ''' <summary>The products of a list type at one inventory location with what the vendor sells them for.</summary>
    Public Sub RunProductVendorsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal List As InventoryListType, ByVal Sort As InventorySortOrder, ByVal Vendor As FinancialEntity, ByVal InventoryLocation As FinancialEntity)
        Dim Locations As FinancialEntityList = InventoryLocationsAll()
        ' Locations is cut to the one location given, so InventoryLocation must not be Nothing;
        ' its EntityID is read here.
        Locations.ActivateFilter("EntityID = " & InventoryLocation.EntityID, "", DataViewRowState.CurrentRows)
        Dim Report As New rptINVVendorPriceCompare With {.Vendor1 = Vendor}
        If Locations.Count > 0 Then Report.Inventory = Locations(0)
        Report.Products = GetInventoryProductList(List, Sort, Locations)
        ' When the filter leaves no location, DisplayInventoryListType is given Nothing for the
        ' location.
        ShowTitled(Destination, Report, "Product Vendors", If(Vendor Is Nothing, "", Vendor.DisplayName) & "  " & DisplayInventoryListType(If(Locations.Count > 0, Locations(0), Nothing), List))
    End Sub

    ''' <summary>The products sold in the period with their vendors' prices, at the inventory locations given.</summary>
    Public Sub RunVendorPrices(ByVal Destination As modPrinting.ViewPrintEnum, ByVal List As InventoryListType, ByVal Sort As InventorySortOrder, ByVal Locations As FinancialEntityList, ByVal Customers As FinancialEntityList, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim Report As New rptINVVendorProductSales With {.StartDate = StartDate, .EndDate = EndDate, .Customers = Customers}
        Report.InventoryLocations = Locations
        ' The first of the locations given becomes the report's main inventory; the full list goes
        ' to InventoryLocations.
        If Locations.Count > 0 Then Report.Inventory = Locations(0)
        Report.Products = GetInventoryProductList(List, Sort, Locations)
        ShowTitled(Destination, Report, "Vendor Prices", SalesSubTitle(Customers, Sort, StartDate, EndDate))
    End Sub

    ''' <summary>The sales of the three products chosen in the options, invoice by invoice, over the period.</summary>
    Public Sub RunSalesCompareReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal Product1ID As Integer, ByVal Product2ID As Integer, ByVal Product3ID As Integer)
        Dim Products As New ProductList
        ' All products are loaded once and the three chosen are found in memory by their IDs.
        Products.DBFind(True, ProductList.DBFindEnum.AllProducts)
        Dim Invoices As New InvoiceList
        Invoices.DBFind(InvoiceList.DBFindEnum.AllFinalized, Nothing, StartDate, EndDate)
        Dim Report As New rptINVProductCompare With {.Product1 = Products.Find(ProductList.FindEnum.ByProductID, Product1ID), .Product2 = Products.Find(ProductList.FindEnum.ByProductID, Product2ID), .Product3 = Products.Find(ProductList.FindEnum.ByProductID, Product3ID)}
        ' CustomerInvoices with Nothing takes the period's invoices with no customer limit.
        Report.Transactions = CustomerInvoices(Nothing, StartDate, EndDate)
        Report.Invoices = Invoices
        ShowTitled(Destination, Report, "Product Sales Comparison", TransactionSubtitle(StartDate, EndDate))
    End Sub

    ''' <summary>The credits given against an invoice, among the period's invoices.</summary>
    Public Sub RunInvoiceCreditsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Invoice As Invoice, ByVal Invoices As InvoiceList)
        Dim Credits As New TransactionList
        ' Runs one query per invoice and adds to the same list (False), so Credits holds the
        ' credits against every invoice given.
        For Each Inv As Invoice In Invoices
            Credits.DBFind(False, TransactionList.DBFindEnum.InvoicesByCreditInvoiceID, Inv.InvoiceID)
        Next
        Dim Customers As New FinancialEntityList
        ' Customers are loaded only when credits exist, from the credits' primary entities.
        If Credits.Count > 0 Then Customers.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, Credits.BuildPrimaryEntityIDList)
        Dim Report As New rptINVCustomerCredits With {.Customers = Customers}
        Report.Transactions = Credits
        ' Invoice serves only the subtitle; the credits come from the whole Invoices list, and a
        ' Nothing Invoice leaves the subtitle empty.
        ShowTitled(Destination, Report, "Invoice Credits", If(Invoice Is Nothing, "", "Invoice " & Invoice.InvoiceID))
    End Sub

    ''' <summary>The commissions transferred on the period's invoices.</summary>
    Public Sub RunCommissionTotalsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim Invoices As New InvoiceList
        Invoices.DBFind(InvoiceList.DBFindEnum.AllFinalized, Nothing, StartDate, EndDate)
        Dim Transfers As New TransactionList
        For Each Inv As Invoice In Invoices
            ' One query per finalized invoice adds its commission transfers to the same list.
            Transfers.DBFind(False, TransactionList.DBFindEnum.CommissionTransferByInvoiceID, Inv.InvoiceID)
        Next
        Dim Details As New InvoiceDetailList
        ' The detail lines of every finalized invoice are loaded in one query, skipped when there
        ' are no invoices.
        If Invoices.Count > 0 Then Details.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceIDList, Invoices.BuildInvoiceIDList)
        Dim Report As New rptCommissionTotals With {.Invoices = Invoices, .InvoiceDetails = Details}
        Report.Transactions = Transfers
        ShowTitled(Destination, Report, "Commission Totals", TransactionSubtitle(StartDate, EndDate))
    End Sub

    ''' <summary>One customer's invoice detail lines by product group, with the profit on each, at the average cost or the last cost.</summary>
    Public Sub RunGroupProfitReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Customer As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date, ByVal ByLastCost As Boolean)
        Dim Details As New InvoiceDetailList
        ' Every detail line sold under the customer is loaded; the dates and ByLastCost appear
        ' only in the title and subtitle here.
        Details.DBFind(True, InvoiceDetailList.DBFindEnum.BySalesEntity, Customer.EntityID)
        Dim Report As New rptINVGroupSales
        Report.InvoiceDetails = Details
        ShowTitled(Destination, Report, "Group Profit" & If(ByLastCost, " (Last Cost)", ""), Customer.DisplayName & "  " & TransactionSubtitle(StartDate, EndDate))
    End Sub

    ''' <summary>The items the customers' residents bought in the period, line by line.</summary>
    Public Sub RunProductSalesByDetailReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Customers As FinancialEntityList, ByVal StartDate As Date, ByVal EndDate As Date, ByVal List As InventoryListType, ByVal Sort As InventorySortOrder)
        Dim Details As New InvoiceDetailList
        For Each Customer As FinancialEntity In Customers
            ' Each customer's lines are added to one list (False), so the report covers every
            ' customer given.
            Details.DBFind(False, InvoiceDetailList.DBFindEnum.BySalesEntity, Customer.EntityID)
        Next
        Dim Residents As New FinancialEntityList
        ' The residents are those who placed the orders on the detail lines; they are loaded only
        ' when lines exist.
        If Details.Count > 0 Then Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, Details.BuildInvoiceOrderEntityIDList)
        Dim Report As New rptItemSales
        Report.Residents = Residents
        Report.InvoiceDetails = Details
        ShowTitled(Destination, Report, "Product Sales By Detail", SalesSubTitle(Customers, Sort, StartDate, EndDate))
    End Sub

    ''' <summary>The orders of an invoice not yet verified, with what each holds.</summary>
    Public Sub RunINVUnverifiedOrderDetailsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal InvoiceTransactionID As Integer)
        Dim Orders As New CustomerEntityList
        Orders.DBFind(True, CustomerEntityList.DBFindEnum.ByTransactionID, InvoiceTransactionID)
        ' IsVerified = 0 keeps only the orders not yet verified.
        Orders.ActivateFilter("IsVerified = 0", "", DataViewRowState.CurrentRows)
        Dim Details As New InventoryDetailList
        Details.DBFind(True, InventoryDetailList.DBFindEnum.ByTransactionID, InvoiceTransactionID)
        ' InvoiceReference is called twice for the same ID, once for the report and once for the
        ' subtitle.
        Dim Report As New rptINVUnverifiedOrderDetails With {.InventoryDetails = Details, .InvoiceReference = InvoiceReference(InvoiceTransactionID)}
        Report.CustomerEntities = Orders
        ShowTitled(Destination, Report, "Unverified Order Details", InvoiceReference(InvoiceTransactionID))
    End Sub

#End Region

#Region "Debt payments and TRIP summary"

    ''' <summary>
    ''' The payments made in the period on debts, by fund and by debt, with each debt's payments
    ''' listed under it; ActiveUsersOnly keeps the payments taken by users still active.
    ''' </summary>
    Public Sub RunDebtPaymentsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal ActiveUsersOnly As Boolean)
        ' Bill payments of the period are loaded and filtered to the non-voided ones, ordered by
        ' the debt they paid and then by date, so each debt's payments arrive together and oldest
        ' first.
        Dim Payments As TransactionList = FindTransactions(TransactionList.DBFindEnum.BillPaymentsALL, StartDate, EndDate, 0)
        Payments.ActivateFilter("IsVoided = 0", "OrigTransactionID ASC, DatePosted ASC", DataViewRowState.CurrentRows)
        Dim Bills As New TransactionList
        ' The debts are found through the payments' original transaction IDs, in one query.
        If Payments.Count > 0 Then Bills.DBFind(True, TransactionList.DBFindEnum.TransactionIDInList, Payments.BuildOrigTransactionIDList)
        Dim Users As New UserList
        ' Only active users are loaded. With ActiveUsersOnly set, a payment whose UserID is not
        ' among them is skipped.
        Users.DBFind(UserList.DBFindEnum.AllActiveUsers, 0)
        Dim Payees As Dictionary(Of Integer, FinancialEntity) = AllPayees()
        ' Every total Hashtable starts empty here. Each loop pass adds to them through AddTo, so a
        ' report instance must not be reused between runs.
        Dim Report As New rptDetailedDebt With {.ResidentPayments = New Hashtable, .GroupFundTotalNumberOfPayments = New Hashtable, .GroupFundTotalPayment = New Hashtable, .GroupFundTotalNumberOfAdjustments = New Hashtable, .GroupFundTotalAdjustments = New Hashtable, .GroupFundTotalDebt = New Hashtable,
                                                .GroupDebtTotalNumberOfPayments = New Hashtable, .GroupDebtTotalPayment = New Hashtable, .GroupDebtTotalDebt = New Hashtable}
        Dim Rows As New ArrayList
        For Each Payment As Transaction In Payments
            If ActiveUsersOnly AndAlso Users.Find(Payment.UserID) Is Nothing Then Continue For
            Dim Bill As Transaction = Bills.Find(Payment.OrigTransactionID)
            ' A payment whose debt was not found is left out of every count and total.
            If Bill Is Nothing Then Continue For
            Dim Resident As FinancialEntity = If(Payees.ContainsKey(Bill.PrimaryEntityID), Payees(Bill.PrimaryEntityID), New FinancialEntity)
            ' The category is the name of the debt's second entity, which this report treats as
            ' its fund; an unknown entity gives an empty category, and those debts group together.
            Dim Category As String = If(Payees.ContainsKey(Bill.SecEntityID), Payees(Bill.SecEntityID).DisplayName, "")
            Dim Row As New rptDetailedDebt.ReportModel With {.ResidentID = Resident.ResidentIDString, .ResidentName = Resident.DisplayName, .Category = Category, .ContractDate = Bill.DatePosted.ToShortDateString,
                .Payment = Payment.WriteAmount, .DebtAmount = Bill.WriteAmount, .CurrentAmountPaid = Bill.ClrAmount, .OriginalTransactionID = CStr(Bill.TransactionID),
                .TransactionDate = Payment.DatePosted.ToShortDateString, .TransactionID = CStr(Payment.TransactionID), .TransactionType = CStr(CInt(Payment.Type))}
            ' The first payment of a debt adds its row to Rows and counts the debt amount once.
            ' Two payments of 500 and 300 on a debt of 2000 give one row, TotalDebt +2000,
            ' TotalPayment +800, and a payment count of 2 for that debt.
            If Not Report.ResidentPayments.ContainsKey(Row.OriginalTransactionID) Then
                Report.ResidentPayments(Row.OriginalTransactionID) = New ArrayList
                Rows.Add(Row)
                Report.TotalDebt += Bill.WriteAmount
                AddTo(Report.GroupFundTotalDebt, Category, Bill.WriteAmount)
                AddTo(Report.GroupDebtTotalDebt, Row.OriginalTransactionID, Bill.WriteAmount)
            End If
            ' Every payment, the first included, is listed under its debt's key, so
            ' ResidentPayments holds each debt's full list of payments.
            Report.ResidentPayments(Row.OriginalTransactionID).Add(Row)
            Report.TotalNumberOfPayments += 1
            Report.TotalPayment += Payment.WriteAmount
            AddTo(Report.GroupFundTotalNumberOfPayments, Category, 1)
            AddTo(Report.GroupFundTotalPayment, Category, Payment.WriteAmount)
            ' Adding 0 makes sure each category has an adjustment entry, so the report finds a key
            ' even though no adjustments are counted here.
            AddTo(Report.GroupFundTotalNumberOfAdjustments, Category, 0)
            AddTo(Report.GroupFundTotalAdjustments, Category, 0)
            AddTo(Report.GroupDebtTotalNumberOfPayments, Row.OriginalTransactionID, 1)
            AddTo(Report.GroupDebtTotalPayment, Row.OriginalTransactionID, Payment.WriteAmount)
        Next
        ' Only the one-per-debt rows are sorted; each debt's list in ResidentPayments keeps the
        ' order of the filter.
        Rows.Sort(New DebtRowOrder)
        Report.Debt = Rows
        ShowTitled(Destination, Report, "Debt Payments", TransactionSubtitle(StartDate, EndDate) & If(ActiveUsersOnly, vbCrLf & "Active users only", ""))
    End Sub

    Private Sub AddTo(ByVal Totals As Hashtable, ByVal Key As String, ByVal Amount As Long)
        ' A missing key starts at 0L; CLng reads an existing total back as a Long before the
        ' amount is added.
        Totals(Key) = If(Totals.ContainsKey(Key), CLng(Totals(Key)), 0L) + Amount
    End Sub

    ''' <summary>Debts by fund, then by resident name.</summary>
    Private Class DebtRowOrder
        Implements IComparer
        ''' <summary>
        ''' Compares by category, then by resident name, using String.Compare's culture-aware,
        ''' case-sensitive default. ArrayList.Sort is not stable, so rows equal on both keys may
        ''' come out in any order.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Dim a As rptDetailedDebt.ReportModel = CType(x, rptDetailedDebt.ReportModel), b As rptDetailedDebt.ReportModel = CType(y, rptDetailedDebt.ReportModel)
            Dim ByCategory As Integer = String.Compare(a.Category, b.Category)
            Return If(ByCategory <> 0, ByCategory, String.Compare(a.ResidentName, b.ResidentName))
        End Function
    End Class

    ''' <summary>The debts sent to TRIP in the period, by resident and debt number.</summary>
    Public Sub RunTRIPSummaryReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date)
        ' TRIP debt transfers of the period are loaded, and their residents only when there are
        ' transfers.
        Dim Transfers As TransactionList = FindTransactions(TransactionList.DBFindEnum.AllTRIPDebtTransfers, StartDate, EndDate, 0)
        Dim Residents As New FinancialEntityList
        If Transfers.Count > 0 Then Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, Transfers.BuildPrimaryEntityIDList)
        ' Uses the same report class as RunAllTRIPDebtsReport, fed with transfers of every
        ' resident in the period instead of one resident's.
        ShowTitled(Destination, New rptAllTRIPDebts With {.Residents = Residents, .Transactions = Transfers}, "TRIP Debt Summary", TransactionSubtitle(StartDate, EndDate))
    End Sub

#End Region

#Region "Fund commissions"

    ''' <summary>The products the fund sold, with the sales tax collected and the jail's commission on them.</summary>
    Public Sub RunJailCommissionsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Fund As FinancialEntity, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccounts As BankAccountList)
        ' The fund, dates and bank accounts go to the report as properties; the report works out
        ' the tax and commission from them.
        Dim Report As New rptProductSaleCommission With {.SaleEntity = Fund, .StartDate = StartDate, .EndDate = EndDate, .BankAccounts = BankAccounts}
        ' Every product at every inventory location is handed over, in code order.
        Report.Products = GetInventoryProductList(InventoryListType.AllProducts, InventorySortOrder.ByCode, InventoryLocationsAll())
        ShowTitled(Destination, Report, "Product Sales Tax", Fund.DisplayName & " " & StartDate.ToShortDateString & " to " & EndDate.ToShortDateString)
    End Sub

#End Region

#Region "Commission transfers"

    ''' <summary>
    ''' The commission an invoice transferred: its lines at the invoice's commission rate, against
    ''' the invoice of the same reference it was taken from.
    ''' </summary>
    Public Sub RunCommissionTransferDetailReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal InvoiceID As Integer)
        Dim Invoices As New InvoiceList
        ' An unknown InvoiceID shows nothing.
        Invoices.DBFind(InvoiceList.DBFindEnum.ByInvoiceID, InvoiceID)
        If Invoices.Count = 0 Then Exit Sub
        Dim Invoice As Invoice = Invoices(0)
        Dim SameReference As New InvoiceList
        SameReference.DBFind(InvoiceList.DBFindEnum.ByReference, Invoice.Reference)
        ' Keeps the invoices that share this invoice's Reference, except this one, which leaves
        ' the invoice the commission was taken from.
        SameReference.ActivateFilter("InvoiceID <> " & InvoiceID, "", DataViewRowState.CurrentRows)
        Dim Details As New InvoiceDetailList
        Details.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, InvoiceID)
        Dim Products As New ProductList
        Products.DBFind(True, ProductList.DBFindEnum.AllProducts)
        Dim Report As New rptCommissionTransferDetails With {.Invoice = Invoice, .CommissionPercent = Invoice.CommissionPercent, .InvoiceDetails = Details}
        ' When no other invoice shares the reference, the invoice itself is used as the reference
        ' invoice.
        Report.ReferenceInvoice = If(SameReference.Count > 0, SameReference(0), Invoice)
        Report.Products = Products
        ' The subtitle shows the invoice's Reference, not its ID.
        ShowTitled(Destination, Report, "Commission Transfer Details", "Invoice " & Invoice.Reference)
    End Sub

#End Region

End Module
