' Lists financial transactions in a grid and narrows them with menu-driven filters for transaction
' type, date period, user and booking ID. Start or StartForBillPayments must run first. They set
' _bStarted, load rows from the database through LoadTransactions or LoadBillPayments, and then
' BindGrids applies the filter and binds the grid. Menu clicks and the Display* property setters
' change the shared filter fields or the menu check marks, then call UpdateDisplay, which syncs
' the check marks and rebinds. Only a period change reloads from the database, because the cutoff
' date used for loading depends on the period. Filter joins the type, period, user, booking ID and
' combo-exclusion pieces into one row filter expression and rewrites the view caption to match.
Imports libLockdown
Imports libLockdown.Globals

Partial Public Class ucTransactionList
    Inherits System.Windows.Forms.UserControl

    Private WithEvents _fixScreen As ucFixTransaction
    ''' <summary>
    ''' Entities that have transactions since the load cutoff date. LoadTransactions refills this on
    ''' every load and narrows it to entities involving the display entity when one is set.
    ''' </summary>
    Private _Entities As New FinancialEntityList
    ''' <summary>
    ''' Same as _Entities, but for entities on the secondary side of transactions.
    ''' </summary>
    Private _SecEntities As New FinancialEntityList

    ''' <summary>
    ''' Stays False until Start or StartForBillPayments runs. Until then LoadTransactions does
    ''' nothing, so setting DisplayPeriod before Start causes no database load.
    ''' </summary>
    Private _bStarted As Boolean = False
    ''' <summary>
    ''' Read only when no DisplayEntity is set. True loads every transaction since the cutoff; False
    ''' leaves the list empty.
    ''' </summary>
    Private _bDisplayMultiple As Boolean = False
    Private _bMoreInfo As Boolean = False
    ''' <summary>
    ''' StartForBillPayments clears this so that BindGrids binds the loaded bill payments without
    ''' running Filter.
    ''' </summary>
    Private _ApplyFilter As Boolean = True

    Public Sub New()
        InitializeComponent()
        ' At design time this block is skipped, so the designer never reads GlobalSettings. At run
        ' time the booking ID menu items appear only when searching by booking ID is enabled, and
        ' the current booking ID then becomes the default choice.
        If Not (System.ComponentModel.LicenseManager.UsageMode = System.ComponentModel.LicenseUsageMode.Designtime) Then
            If GlobalSettings.UserOptions.SearchByBookingIdOnResidentSearch("") Then
                mnuFirstDivider.Visible = True
                mnuAllBookingIDs.Visible = True
                mnuCurrentBookingID.Visible = True
                mnuCurrentBookingID.Checked = True
                _DisplayBookingID = DisplayBookingIDEnum.CurrentBookingID
            End If
        End If
    End Sub

    ReadOnly Property SelectedTransactions() As TransactionList
        Get
            ' Returns Nothing, not an empty list, when no grid rows are selected. Otherwise each
            ' selected row's TransactionID is looked up in Transactions, in the order of the
            ' grid's Selected.Rows collection.
            If gridTransactions.Selected.Rows.Count < 1 Then
                Return Nothing
            End If
            Dim tl As New TransactionList
            ' Resolves the TransactionID column index once, so the loop fetches each row's cell by
            ' position.
            Dim col As Object = gridTransactions.DisplayLayout.Bands(0).Columns("TransactionID").Index
            For i As Integer = 0 To gridTransactions.Selected.Rows.Count - 1 Step 1
                tl.Add(Transactions.Find(gridTransactions.Selected.Rows(i).Cells.Item(col).value))
            Next
            Return tl
        End Get
    End Property
    ReadOnly Property SelectedTransaction() As Transaction
        Get
            ' Shorthand for the first selected row.
            Return Me.SelectedTransaction(0)
        End Get
    End Property
    ''' <summary>
    ''' Index is not checked against the selection count, so callers must pass a value below
    ''' gridTransactions.Selected.Rows.Count.
    ''' </summary>
    ReadOnly Property SelectedTransaction(ByVal Index As Integer) As Transaction
        Get
            If gridTransactions.Selected.Rows.Count < 1 Then
                Return Nothing
            End If
            Return Transactions.Find(gridTransactions.Selected.Rows(Index).Cells.Item("TransactionID").Value)
        End Get
    End Property

    ''' <summary>
    ''' Setting this does not reload. It takes effect on the next LoadTransactions, for example from
    ''' Start or a period change.
    ''' </summary>
    Property DisplayMultiple() As Boolean
        Get
            Return _bDisplayMultiple
        End Get
        Set(ByVal Value As Boolean)
            _bDisplayMultiple = Value
        End Set
    End Property
    ''' <summary>
    ''' Changing the entity does not reload rows. LoadTransactions and Filter read _DisplayEntity
    ''' the next time they run.
    ''' </summary>
    Property DisplayEntity() As FinancialEntity
        Get
            Return _DisplayEntity
        End Get
        Set(ByVal Value As FinancialEntity)
            _DisplayEntity = Value
        End Set
    End Property

    ''' <summary>
    ''' The setters for invoice bills, bills, checks and money receipts rebind at once through
    ''' UpdateDisplay. The cash disbursement, release and payment setters below only change the
    ''' check mark, which Filter reads on the next UpdateDisplay or BindGrids.
    ''' </summary>
    Property DisplayInvoiceBills() As Boolean
        Get
            Return mnuInvoiceBills.Checked
        End Get
        Set(ByVal Value As Boolean)
            mnuInvoiceBills.Checked = Value
            UpdateDisplay()
        End Set
    End Property
    Property DisplayBills() As Boolean
        Get
            Return mnuBills.Checked
        End Get
        Set(ByVal Value As Boolean)
            mnuBills.Checked = Value
            UpdateDisplay()
        End Set
    End Property
    Property DisplayChecks() As Boolean
        Get
            Return mnuChecks.Checked
        End Get
        Set(ByVal Value As Boolean)
            mnuChecks.Checked = Value
            UpdateDisplay()
        End Set
    End Property
    Property DisplayMoneyReceipts() As Boolean
        Get
            Return mnuMoneyReceipts.Checked
        End Get
        Set(ByVal Value As Boolean)
            mnuMoneyReceipts.Checked = Value
            UpdateDisplay()
        End Set
    End Property
    Property DisplayCashDisbursements() As Boolean
        Get
            Return mnuCashDisburse.Checked
        End Get
        Set(ByVal Value As Boolean)
            mnuCashDisburse.Checked = Value
        End Set
    End Property
    Property DisplayReleases() As Boolean
        Get
            Return mnuReleases.Checked
        End Get
        Set(ByVal Value As Boolean)
            mnuReleases.Checked = Value
        End Set
    End Property
    Property DisplayPayments() As Boolean
        Get
            Return mnuPayments.Checked
        End Get
        Set(ByVal Value As Boolean)
            mnuPayments.Checked = Value
        End Set
    End Property

    Property DisplayUser() As DisplayUserEnum
        Get
            Return _DisplayUser
        End Get
        Set(ByVal Value As DisplayUserEnum)
            _DisplayUser = Value
        End Set
    End Property
    ''' <summary>
    ''' A period change reloads from the database before rebinding, because LoadTransactions uses
    ''' the period to pick the earliest date fetched. A filter alone could not show older rows that
    ''' were never loaded.
    ''' </summary>
    Property DisplayPeriod() As DisplayPeriodEnum
        Get
            Return _DisplayPeriod
        End Get
        Set(ByVal Value As DisplayPeriodEnum)
            _DisplayPeriod = Value
            LoadTransactions()
            UpdateDisplay()
        End Set
    End Property

    ''' <summary>
    ''' These three describe the current choices and feed the lblView caption that Filter builds.
    ''' </summary>
    Private Function DisplayUserString() As String
        Select Case _DisplayUser
            Case DisplayUserEnum.AllUsers : Return "Anyone's"
            Case DisplayUserEnum.CurrentUser : Return "My"
            Case Else : Return "UNKNOWN"
        End Select
    End Function
    Private Function DisplayBookingIDString() As String
        Select Case _DisplayBookingID
            Case DisplayBookingIDEnum.None : Return ""
            Case DisplayBookingIDEnum.AllBookingIDs : Return " for All Booking IDs"
            Case DisplayBookingIDEnum.CurrentBookingID : Return " for Current Booking ID"
            Case Else : Return "UNKNOWN"
        End Select
    End Function
    Private Function DisplayPeriodString() As String
        Select Case _DisplayPeriod
            Case DisplayPeriodEnum.Today : Return "Today"
            Case DisplayPeriodEnum.Last7Days : Return "Last 7 Days"
            Case DisplayPeriodEnum.Last30Days : Return "Last 30 Days"
            Case DisplayPeriodEnum.AllDates : Return "All Dates"
            Case Else : Return "UNKNOWN"
        End Select
    End Function
    ''' <summary>
    ''' Lists the checked types in fixed menu order, separated by commas. With Bills and Checks
    ''' checked the result is "Bills, Checks"; with nothing checked it is "Nothing".
    ''' </summary>
    Private Function DisplayTypeString() As String
        Dim sb As New Text.StringBuilder
        If mnuBills.Checked Then
            If sb.Length < 1 Then
                sb.Append("Bills")
            Else
                sb.Append(", Bills")
            End If
        End If
        If mnuChecks.Checked Then
            If sb.Length < 1 Then
                sb.Append("Checks")
            Else
                sb.Append(", Checks")
            End If
        End If
        If mnuInvoiceBills.Checked Then
            If sb.Length < 1 Then
                sb.Append("Invoice Bills")
            Else
                sb.Append(", Invoice Bills")
            End If
        End If
        If mnuMoneyReceipts.Checked Then
            If sb.Length < 1 Then
                sb.Append("Money Receipts")
            Else
                sb.Append(", Money Receipts")
            End If
        End If
        If mnuCashDisburse.Checked Then
            If sb.Length < 1 Then
                sb.Append("Cash Disbursements")
            Else
                sb.Append(", Cash Disbursements")
            End If
        End If
        If mnuReleases.Checked Then
            If sb.Length < 1 Then
                sb.Append("Releases")
            Else
                sb.Append(", Releases")
            End If
        End If
        If mnuPayments.Checked Then
            If sb.Length < 1 Then
                sb.Append("Payments")
            Else
                sb.Append(", Payments")
            End If
        End If
        If sb.Length < 1 Then
            sb.Append("Nothing")
        End If
        Return sb.ToString
    End Function
    ''' <summary>
    ''' Returns an empty string for all users, so Filter adds no user clause and no stray AND.
    ''' </summary>
    Private Function UserFilterString() As String
        Select Case DisplayUser
            Case DisplayUserEnum.AllUsers : Return ""
            Case DisplayUserEnum.CurrentUser : Return "UserID = " & GlobalSettings.CurrentUser.UserID
            Case Else : Return ""
        End Select
    End Function
    ''' <summary>
    ''' Builds the type part of the row filter as one OR chain, with one group of terms for each
    ''' checked menu item. In design mode it returns an empty string.
    ''' </summary>
    Private Function TypeFilterString() As String
        Dim sb As New System.Text.StringBuilder
        If Not Me.DesignMode Then
            If mnuBills.Checked Then
                If sb.Length < 1 Then
                    ' The bills listed are those not attached to an invoice (InvoiceID = 0) and
                    ' not of the four excluded add types. Balance forwards, plus the bond and
                    ' in-process fee types appended below, are shown along with Bills.
                    sb.Append(" (TransactionType = " & Transaction.TransactionType.Bill & " AND InvoiceID = 0 AND AddType NOT IN (" & Transaction.AddTypeEnum.Money_Added_from_Unclaimed_Property & "," & Transaction.AddTypeEnum.Memo & "," & Transaction.AddTypeEnum.Judgment & "," & Transaction.AddTypeEnum.ManualAdjustment & ")) ")
                    sb.Append("  OR (TransactionType = " & Transaction.TransactionType.BalanceForward & ") ")
                Else
                    sb.Append(" OR (TransactionType = " & Transaction.TransactionType.Bill & " AND InvoiceID = 0 AND AddType NOT IN (" & Transaction.AddTypeEnum.Money_Added_from_Unclaimed_Property & "," & Transaction.AddTypeEnum.Memo & "," & Transaction.AddTypeEnum.Judgment & "," & Transaction.AddTypeEnum.ManualAdjustment & ")) ")
                    sb.Append(" OR (TransactionType = " & Transaction.TransactionType.BalanceForward & ") ")
                End If
                sb.Append(" OR TransactionType = " & Transaction.TransactionType.Bond)
                sb.Append(" OR TransactionType = " & Transaction.TransactionType.BondReleaseCheck)
                sb.Append(" OR TransactionType = " & Transaction.TransactionType.BondRenewal)
                sb.Append(" OR TransactionType = " & Transaction.TransactionType.CashBond)
                sb.Append(" OR TransactionType = " & Transaction.TransactionType.PropertyBond)
                sb.Append(" OR TransactionType = " & Transaction.TransactionType.InProcessFees)
            End If
            ' The top-level invoice payment and invoice bill terms are appended on every call,
            ' whatever is checked, so these rows always pass the type filter.
            If sb.Length < 1 Then
                sb.Append(" (TransactionType = " & Transaction.TransactionType.InvoicePayment & " AND ParentTransactionID = 0)")
                sb.Append(" OR (TransactionType = " & Transaction.TransactionType.InvoiceBill & " AND ParentTransactionID = 0)")
            Else
                sb.Append(" OR (TransactionType = " & Transaction.TransactionType.InvoicePayment & " AND ParentTransactionID = 0)")
                sb.Append(" OR (TransactionType = " & Transaction.TransactionType.InvoiceBill & " AND ParentTransactionID = 0)")
            End If
            ' Invoice bills are bills linked to an invoice (InvoiceID > 0), the counterpart of the
            ' InvoiceID = 0 test under Bills.
            If mnuInvoiceBills.Checked Then
                If sb.Length < 1 Then
                    sb.Append(" TransactionType = " & Transaction.TransactionType.Bill)
                Else
                    sb.Append(" OR (TransactionType = " & Transaction.TransactionType.Bill & " AND InvoiceID > 0) ")
                End If
            End If
            ' Checks also include transfers whose AddType is HoldMoney.
            If mnuChecks.Checked Then
                If sb.Length < 1 Then
                    sb.Append("TransactionType = " & Transaction.TransactionType.Check)
                Else
                    sb.Append(" OR TransactionType = " & Transaction.TransactionType.Check)
                End If
                sb.Append("OR (TransactionType = " & Transaction.TransactionType.Transfer & " AND AddType = " & Transaction.AddTypeEnum.HoldMoney & ")")
            End If
            ' Money receipts are adds and restitution receipts other than money from unclaimed
            ' property, plus bonds whose AddType is Balance_from_Bookkeeping.
            If mnuMoneyReceipts.Checked Then
                If sb.Length < 1 Then
                    sb.Append("((TransactionType = " & Transaction.TransactionType.Add & " OR TransactionType = " & Transaction.TransactionType.ReceiptRestitution & ") AND AddType <> " & Transaction.AddTypeEnum.Money_Added_from_Unclaimed_Property & ")")
                    sb.Append(" OR (TransactionType = " & Transaction.TransactionType.Bond & " AND AddType = " & Transaction.AddTypeEnum.Balance_from_Bookkeeping & ")")
                Else
                    sb.Append(" OR ((TransactionType = " & Transaction.TransactionType.Add & " OR TransactionType = " & Transaction.TransactionType.ReceiptRestitution & ") AND AddType <> " & Transaction.AddTypeEnum.Money_Added_from_Unclaimed_Property & ")")
                    sb.Append(" OR (TransactionType = " & Transaction.TransactionType.Bond & " AND AddType = " & Transaction.AddTypeEnum.Balance_from_Bookkeeping & ")")
                End If
            End If
            ' Cash disbursements also include transfers whose AddType is TransferNoDetails.
            If mnuCashDisburse.Checked Then
                If sb.Length < 1 Then
                    sb.Append("TransactionType = " & Transaction.TransactionType.CashDisbursement)
                    sb.Append("OR (TransactionType = " & Transaction.TransactionType.Transfer & " AND AddType = " & Transaction.AddTypeEnum.TransferNoDetails & ")")
                Else
                    sb.Append(" OR TransactionType = " & Transaction.TransactionType.CashDisbursement)
                    sb.Append("OR (TransactionType = " & Transaction.TransactionType.Transfer & " AND AddType = " & Transaction.AddTypeEnum.TransferNoDetails & ")")
                End If
            End If
            If mnuReleases.Checked Then
                If sb.Length < 1 Then
                    sb.Append("TransactionType = " & Transaction.TransactionType.ReleaseCheck & " OR TransactionType = " & Transaction.TransactionType.ResidentRelease & " OR TransactionType = " & Transaction.TransactionType.ReleaseGroup)
                Else
                    sb.Append(" OR TransactionType = " & Transaction.TransactionType.ReleaseCheck & " OR TransactionType = " & Transaction.TransactionType.ResidentRelease & " OR TransactionType = " & Transaction.TransactionType.ReleaseGroup)
                End If
            End If
            ' Top-level bill payments are always listed. Child bill payments (ParentTransactionID
            ' not 0) are listed only when their SecEntityID is one of the four fund IDs from user
            ' options.
            If mnuPayments.Checked Then
                Dim allowedPayments As String
                With GlobalSettings.UserOptions
                    ' Builds an IN list from the four fund IDs; with IDs 3, 5, 8 and 9 it reads
                    ' "(3,5,8,9)".
                    allowedPayments = "(" & .WVChildSupportFundID("") & "," & .WVRentFundID("") & "," & .WVFilingFeesFundID("") & "," & .WVRestitutionFundID("") & ")"
                End With
                If sb.Length < 1 Then
                    sb.Append("TransactionType = " & Transaction.TransactionType.BillPayment & " AND (ParentTransactionID = 0 OR SecEntityID IN " & allowedPayments & ")")
                Else
                    sb.Append(" OR (TransactionType = " & Transaction.TransactionType.BillPayment & " AND (ParentTransactionID = 0 OR SecEntityID IN " & allowedPayments & "))")
                End If
                ' Only top-level payment voids are listed.
                If sb.Length < 1 Then
                    sb.Append("TransactionType = " & Transaction.TransactionType.BillPaymentVoid & " AND ParentTransactionID = 0")
                Else
                    sb.Append(" OR (TransactionType = " & Transaction.TransactionType.BillPaymentVoid & " AND ParentTransactionID = 0)")
                End If

            End If
            ' Wraps the whole OR chain in parentheses so the AND clauses that Filter appends apply
            ' to every type term, not just the last. Without them, A OR B AND C would bind as A OR
            ' (B AND C).
            If sb.Length > 0 Then
                sb.Insert(0, "(")
                sb.Append(")")
            Else
                sb.Append("TransactionID = -1")
            End If
        End If
        Return sb.ToString
    End Function
    ''' <summary>
    ''' Returns a date floor that matches the cutoff LoadTransactions uses for the same period,
    ''' embedded as quoted text. AllDates reaches back 10000 days (about 27 years) instead of
    ''' dropping the clause, so Filter always gets a period term.
    ''' </summary>
    Private Function PeriodFilterString() As String
        Select Case Me._DisplayPeriod
            Case DisplayPeriodEnum.Today : Return "DateWritten >= '" & Today & "'"
            Case DisplayPeriodEnum.Last7Days : Return "DateWritten >= '" & Today.Subtract(New TimeSpan(7, 0, 0, 0)) & "'"
            Case DisplayPeriodEnum.Last30Days : Return "DateWritten >= '" & Today.Subtract(New TimeSpan(30, 0, 0, 0)) & "'"
            Case DisplayPeriodEnum.AllDates : Return "DateWritten >= '" & Today.Subtract(New TimeSpan(10000, 0, 0, 0)) & "'"
            Case Else : Return "UNKNOWN"
        End Select
    End Function
    ''' <summary>
    ''' Hides child transactions of loaded bond transactions marked as the invoice bill side of a
    ''' combo. With such bonds 40 and 57 loaded, the result is "ParentTransactionID NOT IN (40,
    ''' 57)". With none it returns an empty string, so an empty IN list is never produced.
    ''' </summary>
    Private Function ReceiveAndBillFilterString() As String
        Dim sb As New System.Text.StringBuilder
        Dim retVal As String = ""
        Dim nBillCombos As Integer = 0
        sb.Append("ParentTransactionID NOT IN (")
        For Each t As Transaction In Transactions
            If t.Type = Transaction.TransactionType.Bond AndAlso t.ComboType = Transaction.ComboTypeEnum.InvoiceBillSideID Then
                ' The separator goes before every ID after the first.
                If nBillCombos > 0 Then
                    sb.Append(", ")
                End If
                sb.Append(t.TransactionID)
                nBillCombos += 1
            End If
        Next
        If nBillCombos > 0 Then
            sb.Append(")")
            retVal = sb.ToString
        End If
        Return retVal
    End Function

    ''' <summary>
    ''' Call this after the display settings are in place. It sets _bStarted first because
    ''' LoadTransactions exits early without it, then loads, filters and binds, and refreshes the
    ''' rest of the display.
    ''' </summary>
    Sub Start()
        _bStarted = True
        ' The BookingID column is shown only when booking IDs are both displayed and required.
        If GlobalSettings.UserOptions.DisplayBookingID("") AndAlso GlobalSettings.UserOptions.RequireBookingID("") Then
            gridTransactions.DisplayLayout.Bands(0).Columns("BookingID").Hidden = False
        End If
        LoadTransactions()
        BindGrids()
        UpdateTransDisplay()
    End Sub

    ''' <summary>
    ''' Shows the payments of one bill instead of the filtered list. The view selector is hidden
    ''' because the menu filters do not apply here.
    ''' </summary>
    Sub StartForBillPayments(ByVal BillTransactionID As Integer)
        _bStarted = True
        picViewTriangle.Visible = False
        lblView.Visible = False
        If GlobalSettings.UserOptions.DisplayBookingID("") AndAlso GlobalSettings.UserOptions.RequireBookingID("") Then
            gridTransactions.DisplayLayout.Bands(0).Columns("BookingID").Hidden = False
        End If
        LoadBillPayments(BillTransactionID)
        ' Must be cleared before BindGrids, so Filter is skipped and every payment that
        ' LoadBillPayments fetched stays visible.
        _ApplyFilter = False
        BindGrids()
        UpdateTransDisplay()
    End Sub
    Private Sub LoadBillPayments(ByVal BillTransactionID As Integer)
        Transactions.GetBillPayments_NotPartialCredits(BillTransactionID)
        _Transactions.LoadDetailList()
    End Sub

    Private Sub Filter()
        Dim strTypeFilter, strPeriodFilter As String

        strTypeFilter = ""

        strTypeFilter = TypeFilterString()

        ' Joins with AND only when both parts are non-empty, so an empty part never leaves a
        ' dangling AND. For all users, the period term ends the expression before the booking ID
        ' and combo pieces.
        If strTypeFilter.Trim.Length > 0 And PeriodFilterString.Trim.Length > 0 Then
            strTypeFilter &= " AND "
        End If

        strTypeFilter &= PeriodFilterString()

        If strTypeFilter.Trim.Length > 0 And UserFilterString.Trim.Length > 0 Then
            strTypeFilter &= " AND "
        End If

        strTypeFilter &= UserFilterString()

        ' Booking ID narrowing needs three things: the option enabled, the current booking ID
        ' selected, and an entity to take the ID from.
        If GlobalSettings.UserOptions.SearchByBookingIdOnResidentSearch("") AndAlso Me._DisplayBookingID = DisplayBookingIDEnum.CurrentBookingID AndAlso Me.DisplayEntity IsNot Nothing Then
            Me.Transactions.LoadDetailList()
            ' Temporarily filters the detail rows to the entity's booking ID, doubling single
            ' quotes so an ID such as AB'1 becomes 'AB''1' in the expression. The transaction IDs
            ' of the matching details then restrict the main filter. The detail filter is removed
            ' again so that later reads of the details see all rows.
            Me.Transactions.Details.ActivateFilter("BookingID = '" & Replace(_DisplayEntity.BookingID, "'", "''") & "'", "", DataViewRowState.CurrentRows)
            strTypeFilter &= " AND TransactionID IN " & Me.Transactions.Details.BuildTransactionIDList()
            Me.Transactions.Details.DeactivateFilter()
        End If

        ' The combo exclusion scans the loaded Transactions, so it is built after loading and
        ' before the main filter is activated.
        Dim rnbFilter As String = ReceiveAndBillFilterString()
        If strTypeFilter.Trim.Length > 0 And rnbFilter.Trim.Length > 0 Then
            strTypeFilter &= " AND "
        End If
        strTypeFilter &= rnbFilter

        Transactions.ActivateFilter(strTypeFilter, "", DataViewRowState.CurrentRows)
        Transactions.FilterUpdateEnable()

        ' Example caption: "View: My Bills, Checks for Last 7 Days for Current Booking ID".
        lblView.Text = "View: " & DisplayUserString() & " " & DisplayTypeString() & " for " & DisplayPeriodString() & DisplayBookingIDString()

    End Sub

    ''' <summary>
    ''' Reads rows from the database for the current period and entity. It does nothing until Start
    ''' has set _bStarted.
    ''' </summary>
    Private Sub LoadTransactions()
        Dim dt As Date = Date.Now
        If Not _bStarted Then
            Exit Sub
        End If

        ' The cutoff mirrors PeriodFilterString, so the loaded rows and the date filter agree. A
        ' period matching no case keeps the current time.
        Select Case _DisplayPeriod
            Case DisplayPeriodEnum.Today : dt = Today
            Case DisplayPeriodEnum.Last7Days : dt = Today.Subtract(New TimeSpan(7, 0, 0, 0))
            Case DisplayPeriodEnum.Last30Days : dt = Today.Subtract(New TimeSpan(30, 0, 0, 0))
            Case DisplayPeriodEnum.AllDates : dt = Today.Subtract(New TimeSpan(10000, 0, 0, 0))
        End Select

        ' With no entity, rows are loaded only in multiple-display mode. Otherwise the list is
        ' cleared so no earlier rows remain.
        If _DisplayEntity Is Nothing Then
            If _bDisplayMultiple Then
                Transactions.DBFind(TransactionList.DBFindEnum. _
                                        AllTransactions, _
                                    0, 0, dt)

            Else
                Transactions.Clear()
            End If
        Else
            ' With an entity, every transaction of that entity since the cutoff is loaded,
            ' whatever DisplayMultiple says.
            Transactions.DBFind(TransactionList.DBFindEnum. _
                                    ByEntityID_ALL, _
                                _DisplayEntity.EntityID, 0, dt)

        End If

        ' Details are reloaded after the transactions so that Filter's booking ID lookup matches
        ' the new rows.
        _Transactions.LoadDetailList()

        ' Refills the entity lists for the same cutoff. When a display entity is set, they are
        ' limited to entities on transactions that involve it.
        If _DisplayEntity Is Nothing Then
            _Entities.DBFind( _
                            True, _
                            FinancialEntityList.DBFindEnum. _
                                    WithTransactionsSinceDate, _
                            dt)
            _SecEntities.DBFind( _
                            True, _
                            FinancialEntityList.DBFindEnum. _
                                    WithSecTransactionsSinceDate, _
                            dt)
        Else
            _Entities.DBFind( _
                            True, _
                            FinancialEntityList.DBFindEnum. _
                                    WithTransactionsSinceDateInvolvingDisplayEntity, _
                            dt, _
                            _DisplayEntity.EntityID, _
                            0)

            _SecEntities.DBFind( _
                            True, _
                            FinancialEntityList.DBFindEnum. _
                                    WithSecTransactionsSinceDateInvolvingDisplayEntity, _
                            dt, _
                            _DisplayEntity.EntityID, _
                            0)

        End If
    End Sub

    ''' <summary>
    ''' Applies the filter, unless StartForBillPayments cleared _ApplyFilter, and rebinds the grid.
    ''' In design mode nothing happens.
    ''' </summary>
    Private Sub BindGrids()
        If Not Me.DesignMode Then
            If _ApplyFilter Then
                Filter()
            End If
            ' BeginUpdate and EndUpdate hold repainting until the rebind is complete.
            gridTransactions.BeginUpdate()
            ' Binding an empty list first makes the grid rebuild its rows even though Transactions
            ' may be the same object already bound. The refresh then fires InitializeRow again for
            ' every row.
            gridTransactions.DataSource = New TransactionList
            gridTransactions.DataSource = Transactions
            gridTransactions.Rows.Refresh(Infragistics.Win.UltraWinGrid.RefreshRow.FireInitializeRow)
            gridTransactions.EndUpdate()

        End If
    End Sub

    ''' <summary>
    ''' User and booking ID choices only refilter the rows already loaded, so they rebind without
    ''' reloading.
    ''' </summary>
    Private Sub mnuMyTrans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMyTrans.Click
        _DisplayUser = DisplayUserEnum.CurrentUser
        UpdateDisplay()
    End Sub

    Private Sub mnuAnyoneTrans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAnyoneTrans.Click
        _DisplayUser = DisplayUserEnum.AllUsers
        UpdateDisplay()
    End Sub

    Private Sub mnuAllBookingIDs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAllBookingIDs.Click
        _DisplayBookingID = DisplayBookingIDEnum.AllBookingIDs
        UpdateDisplay()
    End Sub

    Private Sub mnuCurrentBookingID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCurrentBookingID.Click
        _DisplayBookingID = DisplayBookingIDEnum.CurrentBookingID
        UpdateDisplay()
    End Sub

    ''' <summary>
    ''' Unlike the longer periods below, this does not reload; the Today date filter narrows
    ''' whatever rows are already loaded.
    ''' </summary>
    Private Sub mnuDateToday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDateToday.Click
        _DisplayPeriod = DisplayPeriodEnum.Today
        UpdateDisplay()
    End Sub

    Private Sub mnuDatesLast7Days_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDatesLast7Days.Click
        _DisplayPeriod = DisplayPeriodEnum.Last7Days
        LoadTransactions()
        UpdateDisplay()
    End Sub

    ''' <summary>
    ''' This item selects the 30-day period and reloads for its cutoff.
    ''' </summary>
    Private Sub mnuDatesLast3Months_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDatesLast3Months.Click
        _DisplayPeriod = DisplayPeriodEnum.Last30Days
        LoadTransactions()
        UpdateDisplay()
    End Sub

    ''' <summary>
    ''' This item selects AllDates and reloads for its cutoff.
    ''' </summary>
    Private Sub mnuCustomDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCustomDate.Click
        _DisplayPeriod = DisplayPeriodEnum.AllDates
        LoadTransactions()
        UpdateDisplay()
    End Sub

    ''' <summary>
    ''' Clears every user, booking ID and period check mark, then checks the one matching each
    ''' field, so the menus mirror the current state. With DisplayBookingIDEnum.None, both booking
    ''' ID items stay unchecked. It then refilters and rebinds but never reloads from the database.
    ''' </summary>
    Public Sub UpdateDisplay()
        mnuAnyoneTrans.Checked = False
        mnuMyTrans.Checked = False
        mnuDateToday.Checked = False
        mnuDatesLast7Days.Checked = False
        mnuDatesLast3Months.Checked = False
        mnuCustomDate.Checked = False
        mnuCurrentBookingID.Checked = False
        mnuAllBookingIDs.Checked = False
        Select Case _DisplayUser
            Case DisplayUserEnum.AllUsers : mnuAnyoneTrans.Checked = True
            Case DisplayUserEnum.CurrentUser : mnuMyTrans.Checked = True
        End Select
        Select Case _DisplayBookingID
            Case DisplayBookingIDEnum.None
                mnuAllBookingIDs.Checked = False
                mnuCurrentBookingID.Checked = False
            Case DisplayBookingIDEnum.CurrentBookingID : mnuCurrentBookingID.Checked = True
            Case DisplayBookingIDEnum.AllBookingIDs : mnuAllBookingIDs.Checked = True
        End Select
        Select Case _DisplayPeriod
            Case DisplayPeriodEnum.Today : mnuDateToday.Checked = True
            Case DisplayPeriodEnum.Last7Days : mnuDatesLast7Days.Checked = True
            Case DisplayPeriodEnum.Last30Days : mnuDatesLast3Months.Checked = True
            Case DisplayPeriodEnum.AllDates : mnuCustomDate.Checked = True
        End Select
        BindGrids()
        UpdateTransDisplay()
    End Sub

    ''' <summary>
    ''' Concurrent map from string keys to MemoryStream instances, so entries can be added and read
    ''' from different threads without extra locking.
    ''' </summary>
    Dim _TransactionPictureCache As New Concurrent.ConcurrentDictionary(Of String, System.IO.MemoryStream)

End Class
