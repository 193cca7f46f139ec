' Builds and displays the resident balance, bond, ledger, trial balance and expense reports. Each
' public routine loads its data through list DBFind calls, creates a report object, sets its
' title, date range and display flags, and passes it to ShowReport with the caller's Destination.
' The resident balance routines first run a Transactions query that ties each resident to one
' balance-type transaction, and pass that map to the report along with the residents and their
' accounts. The bond routines load the child transactions of one TransactionID. ViewBondForm
' instead fills a mail-merge template. The only shared state read here is GlobalSettings: the
' database, the current user, user options and station configuration.
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Drawing.Printing
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Export.Html
Imports GrapeCity.ActiveReports.Export.Pdf
Imports GrapeCity.ActiveReports.Export.Word
Imports GrapeCity.ActiveReports.Viewer
Imports libLockdown
Imports libLockdown.Globals


Partial Module modReports

#Region "Resident Reports"

    ''' <summary>
    ''' Balances as of EndDate for all resident-group entities, sorted by SSN. The report gets the
    ''' resident list, a map from EntityID to a transaction type, and the accounts found for number
    ''' "2000". The map comes from the first balance-type transaction at or after
    ''' MaxDayDate(EndDate). ShowZeroAmounts depends on how many bank accounts exist.
    ''' </summary>
    Public Sub RunResBalanceReportForDate(ByVal Destination As modPrinting.ViewPrintEnum, ByVal BankAccountID As Integer, ByVal EndDate As Date, ByVal IncludeClosedAccounts As Boolean)
        Dim theResList As FinancialEntityList = New FinancialEntityList()
        Dim theAcctList As AccountList = New AccountList()
        Dim theRec As IDataReader
        Dim theResidentHash As Hashtable = New Hashtable
        Dim strWhere As String
        Dim BankAccountSubTitle As String

        ' Appended after the printed date in the subtitle, so the bank account text sits on the
        ' first subtitle line.
        BankAccountSubTitle = GetReportBankAccountSubtitle(BankAccountID)

        ' For each entity, the subquery finds the earliest DateWritten at or after the bound among
        ' IndigentAvailBalance, ClosingCreditBal and ClosingDebitBal rows. The outer query returns
        ' rows of the four balance types stamped with exactly that date. An IndigentClosedBalance
        ' row therefore comes back only when it shares that minimum date. Example: entity 42 has
        ' IndigentAvailBalance rows on two later days, so only the row from the earlier day is
        ' returned. This query does not filter on EntityGroup.
        strWhere = "SELECT EntityID, TransactionType FROM Transactions T1, Entities E1 " &
                         "where DateWritten >= '" & MaxDayDate(EndDate) & "' and EntityID = PrimaryEntityID " &
                         "and DateWritten = (Select MIN(DateWritten) from Transactions T2 where E1.EntityID = T2.PrimaryEntityID " &
                         "and TransactionType in (" & Transaction.TransactionType.IndigentAvailBalance & ", " &
                         Transaction.TransactionType.ClosingCreditBal & ", " & Transaction.TransactionType.ClosingDebitBal &
                         ") and DateWritten >='" & MaxDayDate(EndDate) & "') " &
                         "and TransactionType in (" & Transaction.TransactionType.IndigentAvailBalance & ", " & Transaction.TransactionType.IndigentClosedBalance & ", " & Transaction.TransactionType.ClosingCreditBal & ", " & Transaction.TransactionType.ClosingDebitBal & ")"

        ' The reader is closed in the Finally block, so the connection is released even if a Read
        ' or Add throws partway through.
        theRec = GlobalSettings.Database.GetReader(strWhere)
        Try
            While theRec.Read
                ' Keys are EntityIDs, and only the first row is kept if one entity returns two rows, for
                ' example two qualifying transactions sharing the same DateWritten.
                If Not theResidentHash.ContainsKey(theRec.Item("EntityID")) Then theResidentHash.Add(theRec.Item("EntityID"), theRec.Item("TransactionType"))
            End While
        Finally
            theRec.Close()
        End Try

        ' The account number is passed as a string here, while the general ledger routine passes
        ' an Integer to the same find mode.
        theAcctList.DBFind(True, AccountList.DBFindEnum.AllByNumber, "2000")


        Dim theRpt As rptResidentBalances = New rptResidentBalances

        ' Every resident-group entity is loaded, even ones with no row in theResidentHash.
        theResList.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident)
        ' The empty row filter keeps all current rows and only sets the display order to SSNPrefix
        ' then SSN.
        theResList.ActivateFilter("", "SSNPrefix ASC, SSN ASC", DataViewRowState.CurrentRows)

        theRpt.Residents = theResList
        theRpt.ResidentHash = theResidentHash
        theRpt.Accounts = theAcctList
        ' SinceDate takes EndDate unchanged here, while the historic routines pass
        ' MaxDayDate(EndDate).
        theRpt.Title = "Resident Balances On " & EndDate.ToShortDateString()
        theRpt.UseSinceDate = True
        theRpt.SinceDate = EndDate
        theRpt.SubTitle = "Printed: " & Date.Today.ToLongDateString() & BankAccountSubTitle & vbCrLf _
                        & "Printed By " & GlobalSettings.CurrentUser.UserName

        theRpt.BankAccountID = BankAccountID
        Dim theBankAccountList As BankAccountList = New BankAccountList
        theBankAccountList.DBFind(BankAccountList.DBFindEnum.All, 0, True)
        ' Zero balances are hidden whenever more than one bank account exists. Example: with three
        ' bank accounts ShowZeroAmounts is False. With one bank account, or none, it is True.
        If (theBankAccountList.Count > 1) Then
            theRpt.ShowZeroAmounts = False
        Else
            theRpt.ShowZeroAmounts = True
        End If

        ShowReport(Destination, theRpt, "", 1)
    End Sub

    ''' <summary>
    ''' Balances as of EndDate for resident-group entities, classified by each resident's latest
    ''' balance-type transaction on or before MaxDayDate(EndDate). IndigentAvailBalance or
    ''' ClosingDebitBal marks a resident as current. ClosingCreditBal or IndigentClosedBalance marks
    ''' a resident as former. Accounts and entities for the kept IDs are loaded in batches, and the
    ''' resident list is sorted by ResSortOrder.
    ''' </summary>
    Public Sub RunResBalanceReportForDateHistoric(ByVal Destination As modPrinting.ViewPrintEnum, ByVal EndDate As Date, ByVal ResListType As ResidentListType, ByVal ResSortOrder As SortOrder, ByVal BankAccountName As String)
        Dim theResList As FinancialEntityList = New FinancialEntityList()
        Dim theAcctList As AccountList = New AccountList()
        Dim theRec As IDataReader
        Dim theResidentHash As Hashtable = New Hashtable
        Dim strWhere As String
        ' This is the most resident IDs put into one ID list per DBFind call.
        Const MaxPagedQuery As Integer = 2000
        Dim ResidentBalanceSubTitle As String = String.Empty
        Dim Residents As List(Of Integer) = New List(Of Integer)

        ' Same shape as the query in RunResBalanceReportForDate, but it takes the MAX DateWritten
        ' at or before the bound and restricts rows to the Resident entity group. Each resident's
        ' most recent balance-type transaction on or before the bound decides the classification.
        strWhere = "SELECT EntityID, TransactionType, DateWritten FROM Transactions T1, Entities E1 " &
                         "where DateWritten <= '" & MaxDayDate(EndDate) & "' and EntityID = PrimaryEntityID " &
                         "and EntityGroup = " & FinancialEntity.EntityGroupEnum.Resident & " and DateWritten = (Select MAX(DateWritten) from Transactions T2 where E1.EntityID = T2.PrimaryEntityID " &
                         "and TransactionType in (" & Transaction.TransactionType.IndigentAvailBalance & ", " &
                         Transaction.TransactionType.ClosingCreditBal & ", " & Transaction.TransactionType.ClosingDebitBal &
                         ") and DateWritten <='" & MaxDayDate(EndDate) & "') " &
                         "and TransactionType in (" & Transaction.TransactionType.IndigentAvailBalance & ", " & Transaction.TransactionType.IndigentClosedBalance & ", " & Transaction.TransactionType.ClosingCreditBal & ", " & Transaction.TransactionType.ClosingDebitBal & ")"

        theRec = GlobalSettings.Database.GetReader(strWhere)
        While theRec.Read
            Dim TransactionDate As Date = CDate(theRec.Item("DateWritten"))
            ' Only entities already accepted are skipped. A rejected row does not block a later
            ' row for the same entity. Example: in CurrentResidents mode, entity 7 returns a
            ' ClosingCreditBal row and then an IndigentAvailBalance row with the same date. The
            ' first row fails the type test, and the second is added.
            If theResidentHash.ContainsKey(theRec.Item("EntityID")) Then Continue While
            ' Residents gets each accepted ID once, in reader order, and the batching loop below
            ' uses exactly this list.
            Select Case ResListType
                Case ResidentListType.CurrentResidents
                    If theRec.Item("TransactionType") = Transaction.TransactionType.IndigentAvailBalance OrElse theRec.Item("TransactionType") = Transaction.TransactionType.ClosingDebitBal Then
                        theResidentHash.Add(theRec.Item("EntityID"), theRec.Item("TransactionType"))
                        Residents.Add(CInt(theRec.Item("EntityID")))
                    End If
                Case ResidentListType.FormerResidents
                    If theRec.Item("TransactionType") = Transaction.TransactionType.ClosingCreditBal OrElse theRec.Item("TransactionType") = Transaction.TransactionType.IndigentClosedBalance Then
                        theResidentHash.Add(theRec.Item("EntityID"), theRec.Item("TransactionType"))
                        Residents.Add(CInt(theRec.Item("EntityID")))
                    End If
                ' AllResidents, and any other list type, accepts every returned entity whatever
                ' its transaction type.
                Case Else  'add them all
                    theResidentHash.Add(theRec.Item("EntityID"), theRec.Item("TransactionType"))
                    Residents.Add(CInt(theRec.Item("EntityID")))
            End Select
        End While
        theRec.Close()

        ' For any list type outside these three the text stays empty, so the subtitle starts with
        ' " for ".
        If (ResListType = ResidentListType.AllResidents) Then
            ResidentBalanceSubTitle = "All Residents"
        ElseIf (ResListType = ResidentListType.CurrentResidents) Then
            ResidentBalanceSubTitle = "Current Residents"
        ElseIf (ResListType = ResidentListType.FormerResidents) Then
            ResidentBalanceSubTitle = "Former Residents"
        End If

        ' Example: with 4500 IDs, the batches hold 2000, 2000 and 500 IDs, and NumAdded goes 0,
        ' 2000, 4000, 4500. With no IDs the loop never runs, and both lists stay empty.
        Dim NumAdded As Integer = 0
        Dim BatchSize As Integer = MaxPagedQuery
        While (NumAdded < Residents.Count)
            ' The batch is shrunk only for the final partial batch, so earlier batches always hold
            ' MaxPagedQuery IDs.
            If (Residents.Count - NumAdded) < BatchSize Then
                BatchSize = Residents.Count - NumAdded
            End If
            ' Example: IDs 12, 15 and 30 give "(-1,12,15,30)". The leading -1 means the list text
            ' is never just "()".
            Dim BatchAccountString As String = String.Format("(-1,{0})", String.Join(",", Residents.Skip(NumAdded).Take(BatchSize)))
            ' Both loads pass False, and the loop relies on each batch's rows joining those from
            ' earlier batches.
            theAcctList.DBFind(False, AccountList.DBFindEnum.AllByEntityListAndNumber, BatchAccountString, AccountList.AccountType.LIAB_RESIDENT_BALANCES, True, Nothing)
            theResList.DBFind(False, FinancialEntityList.DBFindEnum.EntityIDListAndGroup, BatchAccountString, FinancialEntity.EntityGroupEnum.Resident, False)
            NumAdded = NumAdded + BatchSize
        End While

        ' An unrecognised ResSortOrder leaves strSort empty, so no filter is activated and
        ' residents keep their load order.
        Dim strSort As String = String.Empty
        Select Case ResSortOrder
            Case SortOrder.ByID
                strSort = "SSNPrefix ASC, SSN ASC"
            Case SortOrder.ByName
                strSort = "LastName ASC, FirstName ASC, SSNPrefix ASC, SSN ASC"
            Case SortOrder.ByHousing
                strSort = "Location1 ASC, Location2 ASC, Location3 ASC, Location4 ASC, LastName ASC, FirstName ASC, SSNPrefix ASC, SSN ASC"
        End Select
        If (strSort.Length > 0) Then theResList.ActivateFilter("", strSort, DataViewRowState.CurrentRows)


        ' rptResidentBalances gets the same kinds of inputs as in RunResBalanceReportForDate, plus
        ' Historic set to True and the end-of-day SinceDate.
        Dim theRpt As rptResidentBalances = New rptResidentBalances

        theRpt.Residents = theResList
        theRpt.ResidentHash = theResidentHash
        theRpt.Accounts = theAcctList
        theRpt.Title = "Historic Resident Balances On " & EndDate.ToShortDateString()
        theRpt.UseSinceDate = True
        theRpt.SinceDate = MaxDayDate(EndDate) 'Enddate doesn't go to the latest time on the day they ask
        ' Unlike the date report, this subtitle has no printed date or bank account subtitle line.
        ' It names the list type and the BankAccountName the caller supplies.
        theRpt.SubTitle = ResidentBalanceSubTitle & " for " & BankAccountName & vbCrLf & "Printed By " & GlobalSettings.CurrentUser.UserName
        theRpt.Historic = True

        Dim theBankAccountList As BankAccountList = New BankAccountList
        theBankAccountList.DBFind(BankAccountList.DBFindEnum.All, 0, True)
        ' Same bank-account-count rule as in RunResBalanceReportForDate: more than one bank
        ' account hides zero amounts.
        If (theBankAccountList.Count > 1) Then
            theRpt.ShowZeroAmounts = False
        Else
            theRpt.ShowZeroAmounts = True
        End If

        ShowReport(Destination, theRpt, "", 1)

    End Sub

    ''' <summary>
    ''' Gathers the same data as RunResBalanceReportForDateHistoric, using the same query,
    ''' classification, batching and sort. It differs only in using rptResidentBalancesDOC and in
    ''' leaving the "Printed By" line out of the subtitle. A change to the selection logic here must
    ''' be made in both routines to keep the two outputs matching.
    ''' </summary>
    Public Sub RunResBalanceReportForDateHistoricDOC(ByVal Destination As modPrinting.ViewPrintEnum, ByVal EndDate As Date, ByVal ResListType As ResidentListType, ByVal ResSortOrder As SortOrder, ByVal BankAccountName As String)
        Dim theResList As FinancialEntityList = New FinancialEntityList()
        Dim theAcctList As AccountList = New AccountList()
        Dim theRec As IDataReader
        Dim theResidentHash As Hashtable = New Hashtable
        Dim strWhere As String
        Const MaxPagedQuery As Integer = 2000
        Dim ResidentBalanceSubTitle As String = String.Empty
        Dim Residents As List(Of Integer) = New List(Of Integer)

        strWhere = "SELECT EntityID, TransactionType, DateWritten FROM Transactions T1, Entities E1 " &
                         "where DateWritten <= '" & MaxDayDate(EndDate) & "' and EntityID = PrimaryEntityID " &
                         "and EntityGroup = " & FinancialEntity.EntityGroupEnum.Resident & " and DateWritten = (Select MAX(DateWritten) from Transactions T2 where E1.EntityID = T2.PrimaryEntityID " &
                         "and TransactionType in (" & Transaction.TransactionType.IndigentAvailBalance & ", " &
                         Transaction.TransactionType.ClosingCreditBal & ", " & Transaction.TransactionType.ClosingDebitBal &
                         ") and DateWritten <='" & MaxDayDate(EndDate) & "') " &
                         "and TransactionType in (" & Transaction.TransactionType.IndigentAvailBalance & ", " & Transaction.TransactionType.IndigentClosedBalance & ", " & Transaction.TransactionType.ClosingCreditBal & ", " & Transaction.TransactionType.ClosingDebitBal & ")"

        theRec = GlobalSettings.Database.GetReader(strWhere)
        While theRec.Read
            Dim TransactionDate As Date = CDate(theRec.Item("DateWritten"))
            ' As in the historic routine, only an accepted entity blocks later rows; a row
            ' rejected by the type test does not.
            If theResidentHash.ContainsKey(theRec.Item("EntityID")) Then Continue While
            Select Case ResListType
                Case ResidentListType.CurrentResidents
                    If theRec.Item("TransactionType") = Transaction.TransactionType.IndigentAvailBalance OrElse theRec.Item("TransactionType") = Transaction.TransactionType.ClosingDebitBal Then
                        theResidentHash.Add(theRec.Item("EntityID"), theRec.Item("TransactionType"))
                        Residents.Add(CInt(theRec.Item("EntityID")))
                    End If
                Case ResidentListType.FormerResidents
                    If theRec.Item("TransactionType") = Transaction.TransactionType.ClosingCreditBal OrElse theRec.Item("TransactionType") = Transaction.TransactionType.IndigentClosedBalance Then
                        theResidentHash.Add(theRec.Item("EntityID"), theRec.Item("TransactionType"))
                        Residents.Add(CInt(theRec.Item("EntityID")))
                    End If
                Case Else  'add them all
                    theResidentHash.Add(theRec.Item("EntityID"), theRec.Item("TransactionType"))
                    Residents.Add(CInt(theRec.Item("EntityID")))
            End Select
        End While
        theRec.Close()

        If (ResListType = ResidentListType.AllResidents) Then
            ResidentBalanceSubTitle = "All Residents"
        ElseIf (ResListType = ResidentListType.CurrentResidents) Then
            ResidentBalanceSubTitle = "Current Residents"
        ElseIf (ResListType = ResidentListType.FormerResidents) Then
            ResidentBalanceSubTitle = "Former Residents"
        End If

        Dim NumAdded As Integer = 0
        Dim BatchSize As Integer = MaxPagedQuery
        ' Batching runs in steps of MaxPagedQuery (2000) IDs; each step adds a "(-1,...)" ID
        ' list's worth of accounts and entities to the two lists.
        While (NumAdded < Residents.Count)
            If (Residents.Count - NumAdded) < BatchSize Then
                BatchSize = Residents.Count - NumAdded
            End If
            Dim BatchAccountString As String = String.Format("(-1,{0})", String.Join(",", Residents.Skip(NumAdded).Take(BatchSize)))
            theAcctList.DBFind(False, AccountList.DBFindEnum.AllByEntityListAndNumber, BatchAccountString, AccountList.AccountType.LIAB_RESIDENT_BALANCES, True, Nothing)
            theResList.DBFind(False, FinancialEntityList.DBFindEnum.EntityIDListAndGroup, BatchAccountString, FinancialEntity.EntityGroupEnum.Resident, False)
            NumAdded = NumAdded + BatchSize
        End While

        Dim strSort As String = String.Empty
        Select Case ResSortOrder
            Case SortOrder.ByID
                strSort = "SSNPrefix ASC, SSN ASC"
            Case SortOrder.ByName
                strSort = "LastName ASC, FirstName ASC, SSNPrefix ASC, SSN ASC"
            Case SortOrder.ByHousing
                strSort = "Location1 ASC, Location2 ASC, Location3 ASC, Location4 ASC, LastName ASC, FirstName ASC, SSNPrefix ASC, SSN ASC"
        End Select
        ' An unmatched sort order leaves the list in load order.
        If (strSort.Length > 0) Then theResList.ActivateFilter("", strSort, DataViewRowState.CurrentRows)


        ' This report class is the only difference in the output object; its inputs are set
        ' exactly as for rptResidentBalances.
        Dim theRpt As rptResidentBalancesDOC = New rptResidentBalancesDOC

        theRpt.Residents = theResList
        theRpt.ResidentHash = theResidentHash
        theRpt.Accounts = theAcctList
        theRpt.Title = "Historic Resident Balances On " & EndDate.ToShortDateString()
        theRpt.UseSinceDate = True
        theRpt.SinceDate = MaxDayDate(EndDate) 'Enddate doesn't go to the latest time on the day they ask
        ' The subtitle has a single line with no user name.
        theRpt.SubTitle = ResidentBalanceSubTitle & " for " & BankAccountName
        theRpt.Historic = True

        Dim theBankAccountList As BankAccountList = New BankAccountList
        theBankAccountList.DBFind(BankAccountList.DBFindEnum.All, 0, True)
        If (theBankAccountList.Count > 1) Then
            theRpt.ShowZeroAmounts = False
        Else
            theRpt.ShowZeroAmounts = True
        End If

        ShowReport(Destination, theRpt, "", 1)

    End Sub

    ''' <summary>
    ''' Shows the refund or forfeiture report for one bond. Only the first child transaction of
    ''' TransactionID is given to the report, so at least one child transaction must exist, because
    ''' Item(0) is read without a count check.
    ''' </summary>
    Public Sub RunBondRefundReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal TransactionID As Long)

        Dim theTransList As TransactionList = New TransactionList()

        Dim theRpt As rptBondRefunds = New rptBondRefunds

        theTransList.DBFind(True, TransactionList.DBFindEnum.ChildTransactions, TransactionID)

        theRpt.Bond = theTransList.Item(0)
        theRpt.Title = "Bond Refund/Forfeitures"
        ShowReport(Destination, theRpt, "", 1)

    End Sub

    ''' <summary>
    ''' Collects three sets of transactions tied to TransactionID: its child transactions and
    ''' transactions found through two sub-transaction links, one for offsets and one for closings.
    ''' Voided rows are filtered out before the set goes to rptBondPaymentDetails.
    ''' </summary>
    Public Sub ViewBondPaymentReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal TransactionID As Long)

        Dim theTransList As TransactionList = New TransactionList()

        Dim theRpt As rptBondPaymentDetails = New rptBondPaymentDetails

        theTransList.DBFind(True, TransactionList.DBFindEnum.ChildTransactions, TransactionID)
        ' The follow-up finds pass False, so the offset and closing transactions are gathered into
        ' the same list as the children.
        theTransList.DBFind(False, TransactionList.DBFindEnum.eSubTransIDOffsetTransaction, TransactionID)
        theTransList.DBFind(False, TransactionList.DBFindEnum.eSubTransIDClosingTransaction, TransactionID)
        theTransList.ActivateFilter("IsVoided = 0", "", DataViewRowState.CurrentRows)
        theRpt.BondTransactions = theTransList
        ' This call must come after BondTransactions is set, because LoadBondPaymentSources reads
        ' the list back from the report.
        LoadBondPaymentSources(theRpt)
        theRpt.Title = "Bond Payments"
        ShowReport(Destination, theRpt, "", 1)

    End Sub

    ''' <summary>
    ''' rptBondPaymentDetails reads each row's depositor from its parent deposit (BondParents) and
    ''' its cause number from its original transaction (OrigTransactions): both are loaded here
    ''' from the report's BondTransactions.
    ''' </summary>
    Private Sub LoadBondPaymentSources(ByVal Report As rptBondPaymentDetails)
        Dim Parents As New TransactionList
        Dim Originals As New TransactionList
        For Each Payment As Transaction In Report.BondTransactions
            ' A parent or original is queried only when its ID is positive and it is not yet in
            ' the list, so payments that share one parent cost one query. Example: three payments
            ' with ParentTransactionID 88 trigger a single TransactionByID lookup for 88.
            If Payment.ParentTransactionID > 0 AndAlso Parents.Find(Payment.ParentTransactionID) Is Nothing Then Parents.DBFind(False, TransactionList.DBFindEnum.TransactionByID, Payment.ParentTransactionID)
            If Payment.OrigTransactionID > 0 AndAlso Originals.Find(Payment.OrigTransactionID) Is Nothing Then Originals.DBFind(False, TransactionList.DBFindEnum.TransactionByID, Payment.OrigTransactionID)
        Next
        Report.BondParents = Parents
        Report.OrigTransactions = Originals
    End Sub

    ''' <summary>
    ''' Fills the bond template for one resident and the first child transaction of TransactionID,
    ''' then opens the merged file. Nothing happens when BondTemplatePath("") is empty. This routine
    ''' does not go through ShowReport.
    ''' </summary>
    Public Sub ViewBondForm(ByVal Resident As FinancialEntity, ByVal TransactionID As Long)

        If (GlobalSettings.UserOptions.BondTemplatePath("").Length > 0) Then
            Dim theTransList As TransactionList = New TransactionList()
            theTransList.DBFind(True, TransactionList.DBFindEnum.ChildTransactions, TransactionID)
            Dim theMailMerger As MailMerge = New MailMerge
            ' With shared folders allowed, the template comes straight from the configured path.
            ' Otherwise it is looked up as the generic bond template document, using the user's
            ' BondTemplatePriority.
            If (GlobalSettings.StationConfig.AllowSharedFolders) Then
                theMailMerger.SetTemplateFile(GlobalSettings.UserOptions.BondTemplatePath(""))
            Else
                theMailMerger.SetTemplateFile(SharedDocument.GenericTemplateFileNames.BondTemplate, SharedDocument.FileTypes.GenericTemplate, GlobalSettings.UserOptions.BondTemplatePriority())
            End If
            theMailMerger.Resident = Resident
            theMailMerger.Transaction = theTransList.Item(0)
            theMailMerger.MergeFields()
            theMailMerger.OpenMergedFile()
        End If


    End Sub

#End Region

#Region "General and Trial Balance reports"

    ''' <summary>
    ''' An AccountNumber of 0 selects every account. Any other value selects accounts by that
    ''' number. The report covers StartDate through EndDate with sub-accounts and details shown, and
    ''' with narrowed top and bottom margins.
    ''' </summary>
    Public Sub RunGeneralLedgerReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal AccountNumber As Integer)
        Dim theAcctList As AccountList = New AccountList
        If AccountNumber = 0 Then 'get ALL
            theAcctList.DBFind(True, AccountList.DBFindEnum.All, 0)
        Else
            theAcctList.DBFind(True, AccountList.DBFindEnum.AllByNumber, AccountNumber)
        End If

        Dim theRpt As rptGeneralLedger = New rptGeneralLedger

        theRpt.Accounts = theAcctList
        theRpt.Title = "General Ledger"
        theRpt.UseSinceDate = True
        theRpt.SinceDate = EndDate
        theRpt.UseStartDate = True
        theRpt.StartDate = StartDate
        theRpt.SubTitle = "Balance Period " & StartDate.ToShortDateString() & " to " & EndDate.ToShortDateString()
        theRpt.ShowSubAccounts = True
        theRpt.PageSettings.Margins.Bottom = 0.1
        theRpt.PageSettings.Margins.Top = 0.1
        theRpt.ShowDetails = True
        ShowReport(Destination, theRpt, "", 1)
    End Sub

    ''' <summary>
    ''' The profit and loss report uses income accounts first, then expense accounts added to the
    ''' same list, over StartDate through EndDate, with sub-accounts hidden.
    ''' </summary>
    Public Sub RunProfitLossReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim theProfitLossAcctList As AccountList = New AccountList
        theProfitLossAcctList.DBFind(True, AccountList.DBFindEnum.AllByType, Account.AccountType.Income, True)
        theProfitLossAcctList.DBFind(False, AccountList.DBFindEnum.AllByType, Account.AccountType.Expense, True)

        Dim theRpt As rptProfitLoss = New rptProfitLoss

        theRpt.Accounts = theProfitLossAcctList
        theRpt.Title = "Profit & Loss"
        theRpt.UseSinceDate = True
        theRpt.SinceDate = EndDate
        theRpt.UseStartDate = True
        theRpt.StartDate = StartDate
        theRpt.SubTitle = "Balance Period " & StartDate.ToShortDateString() & " to " & EndDate.ToShortDateString()
        theRpt.ShowSubAccounts = False
        ShowReport(Destination, theRpt, "", 1)

    End Sub

    ''' <summary>
    ''' Balances only as of EndDate; no start date is set, so the report has no opening bound.
    ''' </summary>
    Public Sub RunTrialBalanceReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal EndDate As Date)
        Dim theAcctList As AccountList = New AccountList
        theAcctList.DBFind(True, AccountList.DBFindEnum.All, 0, True)

        Dim theRpt As rptTrialBalance = New rptTrialBalance

        theRpt.Accounts = theAcctList
        theRpt.Title = "Period Trial Balance"
        theRpt.UseSinceDate = True
        theRpt.SinceDate = EndDate
        theRpt.SubTitle = "Balances on " & EndDate.ToShortDateString()
        theRpt.ShowSubAccounts = False
        ShowReport(Destination, theRpt, "", 1)
    End Sub

    ''' <summary>
    ''' Trial balance over StartDate through EndDate, with the period kind passed to the report. For
    ''' Year_To_Date, CurrMonthStartDate is the first day of the current month taken from Today, not
    ''' from EndDate.
    ''' </summary>
    Public Sub RunTrialBalanceReportPseudoClose(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal PeriodEnum As modPrinting.enumTrialBalancePeriod)
        Dim theAcctList As AccountList = New AccountList
        theAcctList.DBFind(True, AccountList.DBFindEnum.All, 0, True)

        Dim theRpt As rptTrialBalance = New rptTrialBalance

        theRpt.Accounts = theAcctList
        theRpt.Title = "Trial Balance"
        theRpt.UseSinceDate = True
        theRpt.SinceDate = EndDate
        theRpt.UseStartDate = True
        theRpt.StartDate = StartDate
        theRpt.SubTitle = "Balance Period " & StartDate.ToShortDateString() & " to " & EndDate.ToShortDateString()
        theRpt.ShowSubAccounts = False
        theRpt.PeriodEnum = PeriodEnum
        If PeriodEnum = modPrinting.enumTrialBalancePeriod.Year_To_Date Then
            ' Subtracting Day - 1 days moves to the first of the month. Example: on the 17th, 16
            ' days are removed, giving the 1st.
            theRpt.CurrMonthStartDate = Today.Subtract(New TimeSpan(Today.Day - 1, 0, 0, 0))
        End If
        ShowReport(Destination, theRpt, "", 1)

    End Sub

    ''' <summary>
    ''' Same period setup as RunTrialBalanceReportPseudoClose but with SimpleTrialBalance set, and
    ''' with no PeriodEnum or CurrMonthStartDate.
    ''' </summary>
    Public Sub RunSimpleTrialBalanceReportPseudoClose(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim theAcctList As AccountList = New AccountList
        theAcctList.DBFind(True, AccountList.DBFindEnum.All, 0, True)

        Dim theRpt As rptTrialBalance = New rptTrialBalance
        theRpt.SimpleTrialBalance = True
        theRpt.Accounts = theAcctList
        theRpt.Title = "Simple Trial Balance"
        theRpt.UseSinceDate = True
        theRpt.SinceDate = EndDate
        theRpt.UseStartDate = True
        theRpt.StartDate = StartDate
        theRpt.SubTitle = "Balance Period " & StartDate.ToShortDateString() & " to " & EndDate.ToShortDateString()
        theRpt.ShowSubAccounts = False
        ShowReport(Destination, theRpt, "", 1)

    End Sub


    ''' <summary>
    ''' Like RunTrialBalanceReport, a single as-of date, but sub-accounts are shown and the caller
    ''' chooses whether details appear.
    ''' </summary>
    Public Sub RunTrialBalanceSubReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal EndDate As Date, ByVal ShowDetails As Boolean)
        Dim theAcctList As AccountList = New AccountList
        theAcctList.DBFind(True, AccountList.DBFindEnum.All, 0, True)

        Dim theRpt As rptTrialBalance = New rptTrialBalance

        theRpt.Accounts = theAcctList
        theRpt.Title = "Period Trial Balance w/SubAccounts"
        theRpt.SubTitle = "Balances on " & EndDate.ToShortDateString()
        theRpt.ShowDetails = ShowDetails
        theRpt.ShowSubAccounts = True
        theRpt.UseSinceDate = True
        theRpt.SinceDate = EndDate
        ShowReport(Destination, theRpt, "", 1)
    End Sub

    ''' <summary>
    ''' Period trial balance with sub-accounts. It takes the caller's details choice and uses the
    ''' same Year_To_Date month-start rule as RunTrialBalanceReportPseudoClose.
    ''' </summary>
    Public Sub RunTrialBalanceSubReportPseudoClose(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal ShowDetails As Boolean, ByVal PeriodEnum As modPrinting.enumTrialBalancePeriod)
        Dim theAcctList As AccountList = New AccountList
        theAcctList.DBFind(True, AccountList.DBFindEnum.All, 0, True)

        Dim theRpt As rptTrialBalance = New rptTrialBalance

        theRpt.Accounts = theAcctList
        theRpt.Title = "Trial Balance with SubAccounts"
        theRpt.SubTitle = "Balance Period " & StartDate.ToShortDateString() & " to " & EndDate.ToShortDateString()
        theRpt.ShowDetails = ShowDetails
        theRpt.ShowSubAccounts = True
        theRpt.UseSinceDate = True
        theRpt.SinceDate = EndDate
        theRpt.UseStartDate = True
        theRpt.StartDate = StartDate
        theRpt.PeriodEnum = PeriodEnum
        If PeriodEnum = modPrinting.enumTrialBalancePeriod.Year_To_Date Then
            theRpt.CurrMonthStartDate = Today.Subtract(New TimeSpan(Today.Day - 1, 0, 0, 0))
        End If
        ShowReport(Destination, theRpt, "", 1)
    End Sub

    ''' <summary>
    ''' Simple variant of the sub-account period trial balance. It sets no PeriodEnum, so no
    ''' month-start date is computed.
    ''' </summary>
    Public Sub RunSimpleTrialBalanceSubReportPseudoClose(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal ShowDetails As Boolean)
        Dim theAcctList As AccountList = New AccountList
        theAcctList.DBFind(True, AccountList.DBFindEnum.All, 0, True)

        Dim theRpt As rptTrialBalance = New rptTrialBalance
        theRpt.SimpleTrialBalance = True
        theRpt.Accounts = theAcctList
        theRpt.Title = "Simple Trial Balance with SubAccounts"
        theRpt.SubTitle = "Balance Period " & StartDate.ToShortDateString() & " to " & EndDate.ToShortDateString()
        theRpt.ShowDetails = ShowDetails
        theRpt.ShowSubAccounts = True
        theRpt.UseSinceDate = True
        theRpt.SinceDate = EndDate
        theRpt.UseStartDate = True
        theRpt.StartDate = StartDate
        ShowReport(Destination, theRpt, "", 1)

    End Sub

#End Region

#Region "Expense Reports"

    ''' <summary>
    ''' Expense report for one bank account over StartDate through EndDate. It compares the fixed
    ''' receipt accounts with the fixed disbursement accounts, each loaded by account number with no
    ''' entity given.
    ''' </summary>
    Public Sub RunExpenseReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal StartDate As Date, ByVal EndDate As Date, ByVal BankAccountID As Integer)
        ' Receipt accounts and disbursement accounts are kept in separate lists because the report
        ' takes them as two separate inputs.
        Dim theRcpAcctList As AccountList = New AccountList
        Dim theDisAcctList As AccountList = New AccountList
        Dim theGCEntity As FinancialEntity
        Dim theGCEntityList As FinancialEntityList = New FinancialEntityList
        ' The entity ID comes from user options. theGCEntity is set only when that lookup returns
        ' a row.
        theGCEntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, GlobalSettings.UserOptions.GiftCardEntityID(""))
        If (theGCEntityList.Count > 0) Then
            theGCEntity = theGCEntityList.Item(0)
        End If

        'COMMISSARY SALES
        theRcpAcctList.DBFindByEntityAcctNumber(True, Nothing, 5301)
        'ENTERTAINMENT REV 
        theRcpAcctList.DBFindByEntityAcctNumber(False, Nothing, 5600)
        'BINGO REV ENDOW
        theRcpAcctList.DBFindByEntityAcctNumber(False, Nothing, 5606)
        'ARTS AND CRAFTS SALES
        theRcpAcctList.DBFindByEntityAcctNumber(False, Nothing, 5303)
        'SPECIAL EVENT SALES
        theRcpAcctList.DBFindByEntityAcctNumber(False, Nothing, 5602)
        'SMOKELESS TOBACCO SALES
        theRcpAcctList.DBFindByEntityAcctNumber(False, Nothing, 5603)
        'GIFT TOBACCO SALES
        theRcpAcctList.DBFindByEntityAcctNumber(False, Nothing, 5360)

        'RESIDENT CANTEEN EXPENSE
        theDisAcctList.DBFindByEntityAcctNumber(True, Nothing, 4603)
        'CANTEEN REIMB PAYABLE
        theDisAcctList.DBFindByEntityAcctNumber(False, Nothing, 4601)
        'BINGO EXPENSE ENDOW
        theDisAcctList.DBFindByEntityAcctNumber(False, Nothing, 4600)
        'ENTMT REIMBURSEMENTS PAYABLE
        theDisAcctList.DBFindByEntityAcctNumber(False, Nothing, 4606)
        'ART AND CRAFTS PURCHASES PAYABLE
        theDisAcctList.DBFindByEntityAcctNumber(False, Nothing, 4350)
        'GIFT TOBACCO PAYABLE
        theDisAcctList.DBFindByEntityAcctNumber(False, Nothing, 4360)

        ' Both lists are limited to rows whose BankAccountID matches the argument, for example
        ' "BankAccountID = 3", and sorted by type, number, sub-account key and entity. Accounts on
        ' other bank accounts remain loaded but are filtered out of view.
        theDisAcctList.ActivateFilter("BankAccountID = " & BankAccountID, "Type ASC, AccountNumber ASC, SubAccountKey ASC, EntityID ASC", DataViewRowState.CurrentRows)
        theRcpAcctList.ActivateFilter("BankAccountID = " & BankAccountID, "Type ASC, AccountNumber ASC, SubAccountKey ASC, EntityID ASC", DataViewRowState.CurrentRows)
        Dim theRpt As rptExpenseReport = New rptExpenseReport

        theRpt._DisburseAccounts = theDisAcctList
        theRpt._ReceiptAccounts = theRcpAcctList
        theRpt.Title = "Expense Report"
        theRpt.UseSinceDate = True
        theRpt.SinceDate = EndDate
        theRpt.UseStartDate = True
        theRpt.StartDate = StartDate
        ' Formatting EndDate as a short date and parsing it back removes the time of day. Example:
        ' EndDate at 3:45 PM gives midnight of the same day.
        theRpt.StartDateCM = CDate(EndDate.ToShortDateString)
        theRpt.SubTitle = "Balance Period " & StartDate.ToShortDateString() & " to " & EndDate.ToShortDateString()
        theRpt.ShowSubAccounts = True
        ShowReport(Destination, theRpt, "", 1)

    End Sub

#End Region

End Module
