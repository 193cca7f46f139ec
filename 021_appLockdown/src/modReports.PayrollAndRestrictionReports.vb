' Builds and displays finance, payroll, restriction and balance reports. Each Run routine loads
' the lists it needs through DBFind calls. It may narrow them with ActivateFilter or with CopyInto
' row filters. It then assigns the lists, a title and a subtitle to a new report object and passes
' that report with the requested destination to ShowReport. TransactionSubtitle provides the
' shared date-range wording. The payroll routines follow a chain: payroll details, then their
' transactions, then job assignments, then residents, with each step's ID list feeding the next
' query.
Imports System.Linq
Imports System.Text
Imports libLockdown
Imports libLockdown.Globals
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid
Imports GrapeCity.ActiveReports
Imports Infragistics.Win

Partial Module modReports

    ''' <summary>
    ''' The product is resolved from the cached GlobalSettings.SiteProducts by order code. If no
    ''' product matches, the user sees a message box and no report is produced. Invoice details and
    ''' ordering entities are both queried by the product's ProductID, not by the order code.
    ''' </summary>
    Sub RunItemSalesReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Entity As FinancialEntity, ByVal OrderCode As Integer, ByVal dtStart As Date, ByVal dtEnd As Date, ByVal BankAccounts As BankAccountList)
        Dim details As libLockdown.InvoiceDetailList = New libLockdown.InvoiceDetailList
        Dim entities As libLockdown.FinancialEntityList = New libLockdown.FinancialEntityList
        Dim lProduct As Product = GlobalSettings.SiteProducts.Find(ProductList.FindEnum.ByOrderCode, OrderCode)
        If lProduct Is Nothing Then
            MsgBox("Product not found.")
            Exit Sub
        End If

        details.DBFind(True, InvoiceDetailList.DBFindEnum.ByProductIDPurchase, lProduct.ProductID, 0L, dtStart, dtEnd, BankAccounts)
        entities.DBFind(True, FinancialEntityList.DBFindEnum.WithOrdersOfProductID, lProduct.ProductID)

        Dim sf As New rptItemSales
        sf.InvoiceDetails = details
        sf.Residents = entities

        ' The title shows the numeric order code, while the subtitle carries the product's short
        ' description followed by the date range.
        sf.Title = "Item Sales of " & OrderCode
        sf.SubTitle = lProduct.ShortDescription & " - " & TransactionSubtitle(dtStart, dtEnd)
        ShowReport(Destination, sf, "", 1)
    End Sub
    ''' <summary>
    ''' Drawer withdrawals for the entity are loaded first. Their GUID references then drive one
    ''' kiosk transaction lookup per GUID into the same kioskTransactions list, and the report
    ''' receives both lists.
    ''' </summary>
    Sub RunCashDisburseReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Entity As FinancialEntity, ByVal dtStart As Date, ByVal dtEnd As Date, ByVal BankAccounts As BankAccountList)
        Dim transactions As TransactionList = New TransactionList
        Dim kioskTransactions As KioskTransactionList = New KioskTransactionList
        transactions.DBFind(True, TransactionList.DBFindEnum.WithdrawlsToDrawer, Entity.EntityID, 0L, dtStart, dtEnd, -1, -1, BankAccounts)

        Dim sGuids() As String = transactions.BuildGUIDReferenceArray
        For i As Integer = 0 To sGuids.Length - 1
            kioskTransactions.DBFind(False, KioskTransactionList.DBFindEnum.ByGUID, sGuids(i))
        Next
        Dim f As New rptCashDrawer
        f.KioskTransactions = kioskTransactions
        f.Transactions = transactions
        f.Title = "Cash Disbursements"
        ' The subtitle spans three lines: the entity name, the date range, and the bank account
        ' subtitle built from the same BankAccounts passed to the query.
        f.SubTitle = Entity.DisplayName + vbCrLf + TransactionSubtitle(dtStart, dtEnd) + vbCrLf + GetReportBankAccountSubtitle(BankAccounts)
        ShowReport(Destination, f, "", 1)
    End Sub
    ''' <summary>
    ''' The site product cache is reloaded before the report is built. The report receives every
    ''' active product together with the invoice details ordered by this entity in the date range.
    ''' </summary>
    Sub RunProductOrderReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Entity As FinancialEntity, ByVal dtStart As Date, ByVal dtEnd As Date)
        Dim details As libLockdown.InvoiceDetailList = New libLockdown.InvoiceDetailList
        details.DBFind(True, InvoiceDetailList.DBFindEnum.ByOrderingEntity, Entity.EntityID, 0L, dtStart, dtEnd)
        GlobalSettings.LoadSiteProducts()

        Dim gen As New rptINVProducts
        Dim prods As ProductList = New ProductList
        prods.DBFind(True, ProductList.DBFindEnum.AllActiveProducts, 0)
        gen.Products = prods
        gen.InvoiceDetails = details
        gen.Title = "Product Orders"
        gen.SubTitle = Entity.DisplayName + " - " + TransactionSubtitle(dtStart, dtEnd)
        ShowReport(Destination, gen, "", 1)
    End Sub

    ''' <summary>
    ''' Builds a plain-text list in two passes: manual assignments first, then rules that
    ''' auto-assign. Each line ends with CRLF.
    ''' </summary>
    Sub RunRestrictionReport(ByVal destination As modPrinting.ViewPrintEnum, ByVal Entity As FinancialEntity)
        Dim AllRestrictions As New RestrictionList
        Dim AllRestrictionRules As New RestrictionRuleList
        Dim AllRestrictionAssignments As New RestrictionAssignmentList

        Dim sb As New Text.StringBuilder
        AllRestrictions.dbfind(RestrictionList.DBFindEnum.All, 0)
        AllRestrictionAssignments.DBFind(RestrictionAssignmentList.DBFindEnum.ByEntityAll, Entity.EntityID)
        ' Each assignment is resolved to its Restriction through the full restriction list loaded
        ' above. Only restrictions active today produce a line.
        For Each ra As RestrictionAssignment In AllRestrictionAssignments
            Dim r As Restriction = AllRestrictions.Find(ra.RestrictionID)
            If r.IsActiveToday Then
                sb.Append("MANUAL ASSIGN: " + r.Name)
                ' The comment is trimmed before use, and a comment of only spaces is dropped. For
                ' example, a comment of " late " on restriction "Curfew" gives "MANUAL ASSIGN:
                ' Curfew - late".
                If ra.Comment.Trim.Length > 0 Then
                    sb.Append(" - " + ra.Comment.Trim)
                End If
                sb.Append(vbCrLf)
            End If
        Next

        AllRestrictionRules.DBFind(RestrictionRuleList.DBFindEnum.All, 0)
        ' Every rule is tested against the entity. A restriction matched by two rules is listed
        ' twice, because there is no duplicate check here or against the manual lines.
        For Each rr As RestrictionRule In AllRestrictionRules
            If rr.IsMatch(Entity) Then
                Dim r As Restriction = AllRestrictions.Find(rr.RestrictionID)
                If r.IsActiveToday And r.IsAutoAssign Then
                    sb.Append("AUTO ASSIGN: " + r.Name)
                    sb.Append(vbCrLf)
                End If
            End If
        Next

        Dim d As New rptGeneric
        d.Title = "Restrictions"
        d.SubTitle = Entity.DisplayName
        ' When nothing matches, the generic report gets an empty text body under the Restrictions
        ' title.
        d.Text = sb.ToString
        ShowReport(destination, d, "", 1)
    End Sub

    Sub RunAllDebtReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Entity As FinancialEntity, ByVal dtStart As Date, ByVal dtEnd As Date, Optional ByVal SaleEntityID As Integer = 0)
        Dim transactions As TransactionList = New TransactionList
        ' This DBFind call passes no leading Boolean, unlike most calls in this module. The
        ' ActivateFilter call that follows limits the view to unvoided bills whose primary entity
        ' is this entity. For EntityID 42, the filter reads "PrimaryEntityID = 42 AND
        ' TransactionType = <bill code> AND IsVoided = 0".
        transactions.DBFind(TransactionList.DBFindEnum.ActiveBillsByEntity, Entity.EntityID, 0L, dtStart, dtEnd)
        transactions.ActivateFilter("PrimaryEntityID = " & Entity.EntityID & " AND TransactionType = " & CLng(Transaction.TransactionType.Bill).ToString & " AND IsVoided = 0", "", DataViewRowState.CurrentRows)
        Dim f As New rptResDebt
        ' Any entity group other than Resident is titled as fund debt. SaleEntityID defaults to 0
        ' and is passed through to the report unchanged.
        If Entity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
            f.Title = "Resident Debt"
        Else
            f.Title = "Fund Debt"
        End If
        f.SubTitle = TransactionSubtitle(dtStart, dtEnd)
        f.Transactions = transactions
        f.Resident = Entity
        f.SaleEntityID = SaleEntityID

        ShowReport(Destination, f, "", 1)
    End Sub

    Sub RunPayReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Location1Filter As String, ByVal dtStart As Date, ByVal dtEnd As Date, ByVal Jobs As ResidentWorkerJobList, ByVal PayGrades As JobPayGradesList)
        Dim tl As TransactionList = New TransactionList
        Dim ajObjs As JobAssignmentsList = New JobAssignmentsList
        Dim residents As FinancialEntityList = New FinancialEntityList
        Dim plist As PayrollDetailList = New PayrollDetailList
        Dim ul_temp As UserList = New UserList

        Dim payEntries As TransactionList = New TransactionList
        Dim ajObjs_Temp As JobAssignmentsList = New JobAssignmentsList
        Dim residents_Temp As FinancialEntityList = New FinancialEntityList
        Dim plist_Temp As PayrollDetailList = New PayrollDetailList
        ' Start of the payroll chain: every payroll detail in the date range, then the
        ' transactions those details reference. The _Temp lists hold the broad results, and
        ' CopyInto narrows each one into the list the report receives.
        plist_Temp.DBFindByPayrollDates(True, PayrollDetailList.DBFindEnum.All, 0, dtStart, dtEnd)
        payEntries.DBFind(True, TransactionList.DBFindEnum.TransactionIDInList, plist_Temp.BuildTransactionIDList)
        payEntries.ActivateFilter("IsVoided = 0", "", DataViewRowState.CurrentRows)
        ajObjs_Temp.DBFind(True, JobAssignmentsList.DBFindEnum.ByIDList, payEntries.BuildJobAssignmentIDList, Globals.GlobalSettings.CurrentFacility.FacilityID)
        ' Only assignments whose job and pay grade are among the caller's selections are kept. The
        ' two Build…ListString results are placed directly after IN in the row filter.
        ajObjs_Temp.CopyInto(ajObjs.BaseDataset, "JobID IN " & Jobs.BuildJobIDListString & " AND JobPayGradeID IN " & PayGrades.BuildPaygradeIDListString, DataViewRowState.CurrentRows)
        ' Transactions are cut back to those whose assignment survived the job and pay grade
        ' filter. The payroll details are then cut back to those transactions in turn, so all
        ' three lists stay consistent.
        payEntries.CopyInto(tl.BaseDataset, "JobAssignmentID IN " & ajObjs.BuildJobAssignmentIDListString, DataViewRowState.CurrentRows)
        plist_Temp.CopyInto(plist.BaseDataset, "TransactionID IN " & tl.BuildTransactionIDList, DataViewRowState.CurrentRows)
        ' Residents are found through the transactions' secondary entity IDs and kept only where
        ' Location1 matches the caller's pattern using LIKE. A value such as '%' keeps every
        ' location. Transactions and payroll details are not narrowed by location here.
        residents_Temp.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, tl.BuildSecEntityIDList)
        residents_Temp.CopyInto(residents.BaseDataset, "Location1 LIKE '" & Location1Filter & "'", DataViewRowState.CurrentRows)

        Dim f As New rptGenPayroll
        f.Title = "Payroll Details"
        f.Jobs = Jobs
        f.JobAssignments = ajObjs
        ' Location1Filter is also given to the report, along with the already location-filtered
        ' residents.
        f.PayGrades = Paygrades
        f.Residents = residents
        f.Location1Filter = Location1Filter
        f.Transactions = tl
        f.PayrollDetails = plist
        f.StartDate = dtStart
        f.EndDate = dtEnd
        ShowReport(Destination, f, "", 1)
    End Sub

    ''' <summary>
    ''' Follows the same chain as RunPayReport, with four differences. The IsVoided test is repeated
    ''' in the transaction CopyInto filter. Residents are sorted by SSNString and then Name. The
    ''' full user list is loaded for the report. The page is set to landscape.
    ''' </summary>
    Sub RunInmatePayrollDetailsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Location1Filter As String, ByVal dtStart As Date, ByVal dtEnd As Date, ByVal Jobs As ResidentWorkerJobList, ByVal PayGrades As JobPayGradesList)
        Dim tl As TransactionList = New TransactionList
        Dim ajObjs As JobAssignmentsList = New JobAssignmentsList
        Dim residents As FinancialEntityList = New FinancialEntityList
        Dim plist As PayrollDetailList = New PayrollDetailList
        Dim ul_temp As UserList = New UserList

        Dim payEntries As TransactionList = New TransactionList
        Dim ajObjs_Temp As JobAssignmentsList = New JobAssignmentsList
        Dim residents_Temp As FinancialEntityList = New FinancialEntityList
        Dim plist_Temp As PayrollDetailList = New PayrollDetailList
        plist_Temp.DBFindByPayrollDates(True, PayrollDetailList.DBFindEnum.All, 0, dtStart, dtEnd)
        payEntries.DBFind(True, TransactionList.DBFindEnum.TransactionIDInList, plist_Temp.BuildTransactionIDList)
        payEntries.ActivateFilter("IsVoided = 0", "", DataViewRowState.CurrentRows)
        ajObjs_Temp.DBFind(True, JobAssignmentsList.DBFindEnum.ByIDList, payEntries.BuildJobAssignmentIDList, Globals.GlobalSettings.CurrentFacility.FacilityID)
        ajObjs_Temp.CopyInto(ajObjs.BaseDataset, "JobID IN " & Jobs.BuildJobIDListString & " AND JobPayGradeID IN " & PayGrades.BuildPaygradeIDListString, DataViewRowState.CurrentRows)
        payEntries.CopyInto(tl.BaseDataset, "IsVoided = 0 AND JobAssignmentID IN " & ajObjs.BuildJobAssignmentIDListString, DataViewRowState.CurrentRows)
        plist_Temp.CopyInto(plist.BaseDataset, "TransactionID IN " & tl.BuildTransactionIDList, DataViewRowState.CurrentRows)
        residents_Temp.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, tl.BuildSecEntityIDList)
        residents_Temp.CopyInto(residents.BaseDataset, "Location1 LIKE '" & Location1Filter & "'", DataViewRowState.CurrentRows)
        ' The empty filter string keeps every copied resident; only the sort order changes.
        residents.ActivateFilter("", "SSNString ASC, Name ASC", DataViewRowState.CurrentRows)
        ul_temp.DBFind(UserList.DBFindEnum.AllUsers, 0)

        Dim f As New rptInmatePayrollDetails
        f.Title = "Payroll Details by Resident"
        f.Jobs = Jobs
        f.JobAssignments = ajObjs
        f.PayGrades = PayGrades
        f.Residents = residents
        f.Transactions = tl
        f.PayrollDetails = plist
        f.Users = ul_temp
        f.StartDate = dtStart
        f.EndDate = dtEnd
        f.PageSettings.Orientation = Document.Section.PageOrientation.Landscape

        ShowReport(Destination, f, "", 1)
    End Sub

    ''' <summary>
    ''' Unlike the other payroll routines, no job, pay grade, void or location narrowing is done
    ''' here. The report receives all active residents, every payroll detail in the range, their
    ''' transactions and assignments, and the raw Location1Filter. The site's primary contact is
    ''' also passed in.
    ''' </summary>
    Sub RunPerformancePayReport(ByVal Destination As modPrinting.viewPrintEnum, ByVal Location1Filter As String, ByVal dtStart As Date, ByVal dtEnd As Date, ByVal Jobs As ResidentWorkerJobList, ByVal PayGrades As JobPayGradesList)
        Dim tl As TransactionList = New TransactionList
        Dim ajObjs As JobAssignmentsList = New JobAssignmentsList
        Dim residents As FinancialEntityList = New FinancialEntityList
        Dim plist As PayrollDetailList = New PayrollDetailList

        residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        plist.DBFindByPayrollDates(True, PayrollDetailList.DBFindEnum.All, 0, dtStart, dtEnd)
        tl.DBFind(True, TransactionList.DBFindEnum.TransactionIDInList, plist.BuildTransactionIDList)
        ajObjs.DBFind(True, JobAssignmentsList.DBFindEnum.ByIDList, tl.BuildJobAssignmentIDList, Globals.GlobalSettings.CurrentFacility.FacilityID)

        Dim f As New rptPerformanceRecap
        f.Title = "Inmate Performance Pay Recap"
        f.Jobs = Jobs
        f.JobAssignments = ajObjs
        f.PayGrades = PayGrades
        f.Residents = residents
        f.Location1Filter = Location1Filter
        f.Transactions = tl
        f.PayrollDetails = plist
        f.StartDate = dtStart
        f.EndDate = dtEnd
        f.Contact = GlobalSettings.Site.GetPrimaryContact
        ShowReport(Destination, f, "", 1)
    End Sub

    Sub RunJobAssignmentsReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Jobs As ResidentWorkerJobList, ByVal PayGrades As JobPayGradesList)

        Dim ajObjs As JobAssignmentsList = New JobAssignmentsList
        ' A single query selects assignments by both ID list strings, ordered by job and then pay
        ' grade.
        ajObjs.DBFind(True, JobAssignmentsList.DBFindEnum.ByIdListAndPaygradeIDList_OrderByJobThenPaygrade, Jobs.BuildJobIDListString, PayGrades.BuildPaygradeIDListString, 0)
        Dim f As New rptCurrentJobAssignments
        f.JobAssignments = ajObjs
        f.Title = "Job Assignments"
        ShowReport(Destination, f, "", 1)
    End Sub

    ''' <summary>
    ''' Each element is a two-item ArrayList holding a "Job: PayGrade" label and a barcode string.
    ''' Elements are grouped two per row, and aJobs holds the rows.
    ''' </summary>
    Public Sub RunPayrollJobBarcodesReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal OrigJobs As ResidentWorkerJobList, ByVal OrigPaygrades As JobPayGradesList)
        Dim frmRpt As New rptPayGradeBarCodes
        Dim aJobs As New ArrayList
        Dim aJobRow As New ArrayList
        Dim aJobElement As New ArrayList
        Dim aTempJobs As New ResidentWorkerJobList
        Dim sOrigJobsFilter As String = String.Empty : Dim sOrigJobsSort As String = String.Empty
        ' The caller's lists are copied with their current filter and sort. The per-job
        ' ActivateFilter and DeactivateFilter calls below therefore run on the copies and leave
        ' the caller's views untouched.
        Call OrigJobs.GetFilterSettings(sOrigJobsFilter, sOrigJobsSort)
        OrigJobs.CopyInto(aTempJobs.BaseDataset, sOrigJobsFilter, sOrigJobsSort, DataViewRowState.CurrentRows)

        Dim paygrades As New JobPayGradesList
        Dim sOrigPaygradesFilter As String = String.Empty : Dim sOrigPaygradesSort As String = String.Empty
        Call OrigPaygrades.GetFilterSettings(sOrigPaygradesFilter, sOrigPaygradesSort)
        OrigPaygrades.CopyInto(paygrades.BaseDataset, sOrigPaygradesFilter, sOrigPaygradesSort, DataViewRowState.CurrentRows)

        'fill jobs array for report
        Dim bNewRow As Boolean = True
        For Each job As ResidentWorkerJob In aTempJobs
            ' Pay grades are shown one job at a time, sorted by name. The filter is removed after
            ' each job so the next job starts from the full copy.
            paygrades.ActivateFilter("JobID = " & job.ResidentWorkerJobID, "Name ASC")
            For Each paygrade As JobPayGrade In paygrades
                aJobElement = New ArrayList
                aJobElement.Add(job.Name & ": " & paygrade.Name)
                ' The pay grade ID is left-padded with zeros to the configured length. For
                ' example, ID 17 with length 5 gives "PG00017". PadLeft never truncates, so IDs
                ' longer than the length keep all their digits.
                aJobElement.Add("PG" & paygrade.PayGradeID.ToString.PadLeft(Globals.GlobalSettings.UserOptions.JobAssignmentBarcodePaddingLength, "0"))
                ' bNewRow is not reset per job, so a row can pair the last pay grade of one job
                ' with the first of the next. With three pay grades in total, row one holds A and
                ' B and is added when B arrives, while C waits in a half-filled row.
                If bNewRow Then
                    aJobRow = New ArrayList
                    aJobRow.Add(aJobElement)
                    bNewRow = False
                Else
                    aJobRow.Add(aJobElement)
                    aJobs.Add(aJobRow)
                    bNewRow = True
                End If
            Next
            paygrades.DeactivateFilter()
        Next
        ' Flushes a final half-filled row, such as the row holding only C in the three-grade case.
        If bNewRow = False Then
            aJobs.Add(aJobRow)
        End If

        frmRpt.Title = "Payroll Job Barcodes"
        frmRpt.Jobs = aJobs
        ShowReport(Destination, frmRpt, "", 1)
    End Sub

    Sub RunCheckReconcileReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal ReconcileID As Long)
        Dim f As New rptReconcile
        Dim al As New ReconcileList
        al.DBFind(ReconcileList.DBFindEnum.ByID, ReconcileID, 0)
        ' When no reconcile record has this ID, the routine returns without showing anything.
        ' Otherwise the first match supplies both the report data and the statement date in the
        ' subtitle.
        If al.Count > 0 Then
            f.Reconcile = al(0)

            Dim tl As New TransactionList
            f.Title = "Reconciliation Report"
            f.SubTitle = "Bank Statement Dated " & al(0).StatementDate.ToLongDateString
            ShowReport(Destination, f, "", 1)
        End If
    End Sub


    Private Function TransactionSubtitle(ByVal dtStart As Date, ByVal dtEnd As Date) As String
        Dim sSubTitle As String
        ' Start dates before 1991 are treated as having no start. With Date.MinValue, for example,
        ' the result is "Transactions  to " followed by the end date and time, including a double
        ' space. Date and time text follow the current culture's short formats.
        If dtStart < "1/1/1991" Then
            sSubTitle = "Transactions "
        Else
            sSubTitle = "Transactions From " & dtStart.ToShortDateString & " " & dtStart.ToShortTimeString
        End If
        sSubTitle = sSubTitle & " to " & dtEnd.ToShortDateString & " " & dtEnd.ToShortTimeString
        Return sSubTitle
    End Function


    Sub RunRestrictionAssignmentReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal Restriction As Restriction)
        ' Three lists are loaded for the report: active assignments of this restriction, entities
        ' manually assigned to it, and all active users.
        Dim restration As RestrictionAssignmentList = New RestrictionAssignmentList
        Dim entities As FinancialEntityList = New FinancialEntityList
        Dim users As UserList = New UserList

        restration.DBFind(RestrictionAssignmentList.DBFindEnum.ByRestrictionIDActive, Restriction.RestrictionID)
        entities.DBFind(True, FinancialEntityList.DBFindEnum.WithRestrictionIDManAssigned, Restriction.RestrictionID)
        users.DBFind(UserList.DBFindEnum.AllActiveUsers, 0)

        Dim f As New rptRestrictionAssign
        f.Assignments = restration
        f.Residents = entities
        f.Users = users
        f.Title = "Restriction Assignments"
        f.SubTitle = Restriction.Name
        ShowReport(Destination, f, "", 1)
    End Sub

    Sub RunResBalanceReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal BankAccountID As Integer, ByVal EndDate As Date, ByVal IncludeClosedAccounts As Boolean)
        Dim entities As FinancialEntityList = New FinancialEntityList
        Dim accounts As AccountList = New AccountList
        ' IncludeClosedAccounts chooses between the whole Resident group and only its active
        ' members. The balances are then sorted by SSNPrefix and then SSN.
        If IncludeClosedAccounts Then
            entities.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident)
        Else
            entities.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        End If
        Dim bank As BankAccount = GlobalSettings.BankAccountsAll.Find(BankAccountList.FindEnum.ByID, BankAccountID)
        Dim bankName As String = GetReportBankAccountSubtitle(BankAccountID)
        ' Accounts are restricted to the resident-balance liability type. The report computes
        ' balances as of EndDate because UseSinceDate is set and SinceDate equals EndDate.
        accounts.DBFind(True, AccountList.DBFindEnum.AllByNumber, AccountList.AccountType.LIAB_RESIDENT_BALANCES)

        Dim f As New rptResidentBalances
        entities.ActivateFilter("", "SSNPrefix ASC, SSN ASC", DataViewRowState.CurrentRows)
        f.Residents = entities
        f.Accounts = accounts
        f.Title = "All Resident Balances On " & EndDate.ToShortDateString
        f.UseSinceDate = True
        f.SinceDate = EndDate
        ' bankName is appended straight after the printed date with no separator, and the user
        ' name goes on a second line.
        f.SubTitle = "Printed: " + System.DateTime.Today.ToLongDateString + bankName + vbCrLf + "Printed By " + globalSettings.CurrentUser.UserName
        f.BankAccountID = BankAccountID

        Dim banks As BankAccountList = New BankAccountList
        banks.DBFind(BankAccountList.DBFindEnum.All, 0, True)
        f.EnableSavings = True

        ShowReport(Destination, f, "", 1)
    End Sub

    Sub RunResBalanceDOCReport(ByVal Destination As modPrinting.ViewPrintEnum, ByVal BankAccountID As Integer, ByVal EndDate As Date, ByVal IncludeClosedAccounts As Boolean)
        Dim entities As FinancialEntityList = New FinancialEntityList
        Dim accounts As AccountList = New AccountList
        Dim reader As IDataReader
        Dim ht As New Hashtable
        Dim bankName As String = GetReportBankAccountSubtitle(BankAccountID)
        ' For each resident, the subquery finds the earliest DateWritten on or after
        ' MaxDayDate(EndDate) among transactions with one of three type codes. The outer query
        ' then returns rows at that exact time whose type is one of four codes. The resulting
        ' hashtable maps EntityID to that TransactionType.
        reader = GlobalSettings.Database.GetReader("SELECT EntityID, TransactionType FROM Transactions T1, Entities E1 where DateWritten >= '" & MaxDayDate(EndDate) & "' and EntityID = PrimaryEntityID and DateWritten = (Select MIN(DateWritten) from Transactions T2 where E1.EntityID = T2.PrimaryEntityID and TransactionType in (12000, 14000, 14001) and DateWritten >='" & MaxDayDate(EndDate) & "') and TransactionType in (12000, 12001, 14000, 14001)")
        Try
            While reader.Read
                ' Only the first row for each EntityID is kept; the report looks up each
                ' resident's type in ResidentHash.
                If Not ht.ContainsKey(reader("EntityID")) Then
                    ht.Add(reader("EntityID"), reader("TransactionType"))
                End If
            End While
        Finally
            ' The reader is closed in Finally, so it is released even if reading a row throws.
            reader.Close()
        End Try
        ' Accounts are looked up by the fixed account number "2000", not by account type as in
        ' RunResBalanceReport.
        accounts.DBFind(True, AccountList.DBFindEnum.AllByNumber, "2000")

        Dim f As New rptResidentBalancesDOC
        ' All residents, including closed accounts, are loaded here regardless of
        ' IncludeClosedAccounts, and they are sorted the same way as in RunResBalanceReport.
        entities.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Resident)
        entities.ActivateFilter("", "SSNPrefix ASC, SSN ASC", DataViewRowState.CurrentRows)
        f.Residents = entities
        f.ResidentHash = ht
        f.Accounts = accounts
        f.Title = "Resident Balances On " & EndDate.ToShortDateString
        f.UseSinceDate = True
        f.SinceDate = EndDate
        f.SubTitle = "Printed: " + System.DateTime.Today.ToLongDateString + bankName
        f.BankAccountID = BankAccountID

        Dim banks As BankAccountList = New BankAccountList
        banks.DBFind(BankAccountList.DBFindEnum.All, 0, True)
        ' Zero amounts are hidden once more than one bank account exists, and shown when there is
        ' one or none.
        If banks.Count > 1 Then
            f.ShowZeroAmounts = False
        Else
            f.ShowZeroAmounts = True
        End If

        ShowReport(Destination, f, "", 1)
    End Sub

End Module
