' Builds a day-by-day summary of bond payments from StartDate through EndDate, optionally limited
' to one agency's bonds. FetchData drives everything. For each day it queries the payments,
' bondsman payments and bond fees, groups them under the bond transaction they belong to, and
' returns one empty row for the day followed by one row per bond. Detail_Format reads per-bond
' sums from the shared BondIDs table. GroupFooter1_Format dequeues the day sums that FetchData
' queued, and ReportFooter_Format prints the grand totals accumulated across days.
Imports libLockdown

Public Class srptAllBondPaidSummary
    Private _Transactions As New TransactionList
    Private _Transaction As Transaction
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
    Private _TotalAmount As Int64

    Private _tempEntities As New FinancialEntityList
    Private _tempEntity As FinancialEntity
    Private _tempContacts As New ContactList
    Private _tempContact As Contact
    Private _BondPayments As New TransactionList
    Private _AddTransactions As New TransactionList
    Private _AddDetails As New TransactionDetailList()


    ''' <summary>
    ''' Grand totals across all days. FetchData adds each day's sums here and the report footer
    ''' prints them.
    ''' </summary>
    Private _CashTotal As Integer
    Private _CashFeeTotal As Integer
    Private _CreditTotal As Integer
    Private _CreditFeeTotal As Integer
    Private _BondsmanTotal As Integer
    Private _BondsTotal As Integer
    ''' <summary>
    ''' Incremented for every bond row shown and never reset, so the group footer shows a running
    ''' count across days rather than one day's count.
    ''' </summary>
    Private _BondCount As Integer = 0

    ''' <summary>
    ''' Sums for the day being fetched, zeroed at the start of each day before the loops add into
    ''' them.
    ''' </summary>
    Private _CashDetail As Integer
    Private _CashFeeDetail As Integer
    Private _CreditDetail As Integer
    Private _CreditFeeDetail As Integer
    Private _BondsmanDetail As Integer
    Private _BondsDetail As Integer
    ''' <summary>
    ''' Date of the day whose bonds are currently being returned. Detail_Format prints it on each
    ''' bond row.
    ''' </summary>
    Private _DetailDate As Date
    ''' <summary>
    ''' Walks the current day's bonds. When it runs out, FetchData computes the next day.
    ''' </summary>
    Private _BondsEnumerator As libLockdown.TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' Bond for the current row, or Nothing on the row that opens a day, which Detail_Format hides.
    ''' </summary>
    Private _Bond As Transaction
    Private _Bondsmen As New FinancialEntityList
    ''' <summary>
    ''' Primary entities of the current day's bonds, reloaded each day so Detail_Format can find the
    ''' name.
    ''' </summary>
    Private _Inmates As New FinancialEntityList
    Private _ShowDetails As Boolean = False
    ''' <summary>
    ''' Zero means no agency filter. Any other value keeps only bonds whose SecEntityID equals it.
    ''' </summary>
    Private _AgencyID As Integer
    Public Property AgencyID() As Integer
        Get
            Return _AgencyID
        End Get
        Set(ByVal Value As Integer)
            _AgencyID = Value
        End Set
    End Property

    Public Property ShowDetails() As Object
        Get
            Return _ShowDetails
        End Get
        Set(ByVal Value As Object)
            _ShowDetails = Value
        End Set
    End Property
    Public Property Transactions() As TransactionList
        Get
            Return _Transactions
        End Get

        Set(ByVal Value As TransactionList)
            _Transactions = Value
            _TransactionEnumerator = _Transactions.GetEnumerator
            _Transactions.LoadDetailList()
        End Set
    End Property
    Private _IsSubReport As Boolean = False
    Public Property IsSubReport() As Boolean
        Get
            Return _IsSubReport
        End Get
        Set(ByVal vNewValue As Boolean)
            _IsSubReport = vNewValue
        End Set
    End Property


    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Private _CurrentDate As Date
    Private _StartDate As Date
    ''' <summary>
    ''' Setting the start date also resets the day cursor used by FetchData, so it must be set
    ''' before data is fetched.
    ''' </summary>
    Public Property StartDate As Date
        Get
            Return _StartDate
        End Get

        Set(ByVal Value As Date)
            _StartDate = Value
            _CurrentDate = Value

        End Set
    End Property
    Private _EndDate As Date
    Public Property EndDate As Date
        Get
            Return _EndDate
        End Get

        Set(ByVal Value As Date)
            _EndDate = Value
        End Set
    End Property
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Bondsmen are loaded once per run because FetchData looks up names in this list for every
    ''' day.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        _iPageNumber = 0
        _Bondsmen.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Bondsman)

    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
    End Sub

    ''' <summary>
    ''' Fills a bond row from the sums FetchData stored for that bond, or hides the row that only
    ''' opens a new day.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim bt As BondTotals
        Dim ent As FinancialEntity
        Dim sBondsman As String


        If Not _Bond Is Nothing Then
            txtInfo.Text = ""
            Me.Detail.Visible = True
            ' BondIDs was filled for this same day, keyed by bond transaction ID, so the bond's
            ' own ID finds its sums.
            bt = BondIDs(_Bond.TransactionID)
            ent = _Inmates.Find(_Bond.PrimaryEntityID)
            txtName.Text = ent.DisplayName
            lblBondDate.Text = _DetailDate
            lblCashDetail.Text = MoneyFormat(bt.CashDetail)
            lblCashFeeDetail.Text = MoneyFormat(bt.CashFeeDetail)
            lblCreditCardDetail.Text = MoneyFormat(bt.CreditDetail)
            lblCreditCardFeeDetail.Text = MoneyFormat(bt.CreditFeeDetail)
            lblBondsmanDetail.Text = MoneyFormat(bt.BondsmanDetail)
            ' Bondsman names go one per line, with the bond's cause number on the last line.
            For Each sBondsman In bt.Bondsmen
                txtInfo.Text &= sBondsman & ControlChars.CrLf
            Next
            txtInfo.Text &= _Bond.Detail.CauseNumber
            _BondCount += 1

        Else
            Me.Detail.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Sums for one bond, or for a whole day when queued for the group footer; only the day copy
    ''' sets BondTotal and DetailDate.
    ''' </summary>
    Private Class BondTotals
        Public CashDetail As Integer
        Public CashFeeDetail As Integer
        Public CreditDetail As Integer
        Public CreditFeeDetail As Integer
        Public BondsmanDetail As Integer
        Public BondTotal As Integer
        Public DetailDate As Date
        Public Bondsmen As New ArrayList
    End Class
    ''' <summary>
    ''' Day sums are queued in the order the days are computed, so each footer dequeues its own day
    ''' even if a later day has already been fetched.
    ''' </summary>
    Private FooterValues As New Queue
    ''' <summary>
    ''' Maps a bond transaction ID, the OrigTransactionID of the day's payments and fees, to that
    ''' bond's BondTotals. It is cleared at the start of each day.
    ''' </summary>
    Private BondIDs As New Hashtable
    ''' <summary>
    ''' Each day yields one row with no bond, then one row per bond from _BondsEnumerator. For
    ''' example, with start day 1 and end day 2: day 1 is computed and the cursor moves to day 2,
    ''' then day 1's bonds are returned. Day 2 is computed and the cursor moves to day 3, then day
    ''' 2's bonds are returned. Finally day 3 is past the end, so EOF is set.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        Dim BondPayments As New TransactionList
        Dim AddTransactions As New TransactionList
        Dim tmpTransactions As TransactionList
        Dim AddDetails As New TransactionList
        Dim BondTransaction As New TransactionList
        Dim bt As BondTotals
        Dim tl As TransactionList
        Dim sb As System.Text.StringBuilder

        ' Pending bonds of the current day are returned first; a new day is computed only when
        ' they run out.
        If Not _BondsEnumerator Is Nothing AndAlso _
                _BondsEnumerator.MoveNext Then
            eArgs.EOF = False
            _Bond = _BondsEnumerator.Current
        Else
            ' Dates only are compared here, as in the check further down.
            If _CurrentDate.Date > _EndDate.Date Then
                eArgs.EOF = True
            Else
                ' The row returned for a new day carries no bond.
                _Bond = Nothing
                _CashDetail = 0
                _CashFeeDetail = 0
                _CreditDetail = 0
                _CreditFeeDetail = 0
                _BondsmanDetail = 0
                _BondsDetail = 0
                BondIDs.Clear()

                'get bail forfeit amount paid
                BondPayments.DBFind(True, TransactionList.DBFindEnum.ByBondPaymentDate, 0, 0, _CurrentDate.Date, _
                        MaxDayDate(_CurrentDate))
                ' Bondsman bond payments of the day; these feed the bondsman column and each
                ' bond's name list.
                AddTransactions.DBFind(True, TransactionList.DBFindEnum.TransactionsByTypeEntityDate, Transaction.TransactionType.BondsmanBondPay, 0, _CurrentDate.Date, _
                        MaxDayDate(_CurrentDate))

                'find transactions and details for bond ids gotten from payment transactions
                BondTransaction.DBFind(True, TransactionList.DBFindEnum.TransactionIDInList, BondPayments.BuildParentTransIDList)
                ' Bond fee and non-financial bond fee bills of the day are gathered. Only those
                ' tied to a bond (OrigTransactionID > 0) are copied into AddDetails.
                tmpTransactions = New TransactionList
                tmpTransactions.DBFind(True, TransactionList.DBFindEnum.ByBillTypeDate, Transaction.BillTypeEnum.BondFee, 0, _CurrentDate.Date, _
                        MaxDayDate(_CurrentDate))
                tmpTransactions.DBFind(False, TransactionList.DBFindEnum.ByBillTypeDate, Transaction.BillTypeEnum.BondNonFinFee, 0, _CurrentDate.Date, _
                        MaxDayDate(_CurrentDate))
                tmpTransactions.CopyInto(AddDetails.BaseDataset, "OrigTransactionID > 0", DataViewRowState.CurrentRows)

                ' Every bond touched that day gets one entry. Zero IDs are skipped and repeated
                ' IDs are added only once.
                For Each t As Transaction In BondPayments
                    If Not BondIDs.Contains(t.OrigTransactionID) And t.OrigTransactionID <> 0 Then BondIDs.Add(t.OrigTransactionID, New BondTotals)
                Next

                For Each t As Transaction In AddTransactions
                    If Not BondIDs.Contains(t.OrigTransactionID) And t.OrigTransactionID <> 0 Then BondIDs.Add(t.OrigTransactionID, New BondTotals)
                Next
                For Each t As Transaction In AddDetails
                    If Not BondIDs.Contains(t.OrigTransactionID) And t.OrigTransactionID <> 0 Then BondIDs.Add(t.OrigTransactionID, New BondTotals)
                Next
                tl = New TransactionList

                sb = New System.Text.StringBuilder
                ' A leading -1 keeps the ID list well formed even when BondIDs is empty. For
                ' example, keys 12 and 40 give "(-1,12,40)".
                sb.Append("(-1")
                For Each i As Integer In BondIDs.Keys
                    sb.Append(",")
                    sb.Append(i)
                Next
                sb.Append(")")
                tl.DBFind(True, TransactionList.DBFindEnum.TransactionIDInList, sb.ToString)
                tl.LoadDetailList()
                ' Inmate names for the day's bonds are loaded here for Detail_Format.
                _Inmates.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, tl.BuildPrimaryEntityIDList)
                ' BondIDs still holds every bond of the day; the agency filter is applied only to
                ' tl.
                If _AgencyID <> 0 Then
                    tl.ActivateFilter("SecEntityID = " & _AgencyID, "", DataViewRowState.CurrentRows)
                End If

                _BondsEnumerator = tl.GetLockedEnumerator

                ' A payment with no parent transaction counts as cash. Otherwise, its parent Add
                ' counts as cash and a GiftCardDeposit bill counts as credit. Payments with any
                ' other parent type are not counted.
                For Each t As Transaction In BondPayments
                    If t.OrigTransactionID <> 0 AndAlso (_AgencyID = 0 _
                            OrElse (tl.Find(t.OrigTransactionID).SecEntityID = _AgencyID)) Then
                        If t.ParentTransactionID = 0 Then
                            _CashDetail += t.ClrAmount
                            BondIDs(t.OrigTransactionID).CashDetail += t.ClrAmount
                        Else
                            Dim bond As Transaction = BondTransaction.Find(t.ParentTransactionID)
                            If bond.Type = Transaction.TransactionType.Add Then
                                _CashDetail += t.ClrAmount
                                CType(BondIDs(t.OrigTransactionID), BondTotals).CashDetail += t.ClrAmount
                            ElseIf bond.Type = Transaction.TransactionType.Bill And bond.BillType = Transaction.BillTypeEnum.GiftCardDeposit Then
                                _CreditDetail += t.ClrAmount
                                CType(BondIDs(t.OrigTransactionID), BondTotals).CreditDetail += t.ClrAmount
                            End If
                        End If
                    End If
                Next

                ' No zero-ID check is needed here, since only rows with OrigTransactionID > 0 were
                ' copied into AddDetails.
                For Each t As Transaction In AddDetails
                    If _AgencyID = 0 _
                            OrElse (tl.Find(t.OrigTransactionID).SecEntityID = _AgencyID) Then
                        If t.ParentTransactionID = 0 Then
                            _CashFeeDetail += t.ClrAmount
                            BondIDs(t.OrigTransactionID).CashFeeDetail += t.ClrAmount
                        Else
                            Dim bond As Transaction = BondTransaction.Find(t.ParentTransactionID)
                            ' BondTransaction holds only the parents of the day's payments, so a
                            ' fee's parent may be missing and is then loaded by ID.
                            If bond Is Nothing Then
                                Dim trans As New TransactionList
                                trans.DBFind(True, TransactionList.DBFindEnum.TransactionByID, t.ParentTransactionID)
                                bond = trans(0)
                            End If
                            If bond.Type = Transaction.TransactionType.Add Then
                                _CashFeeDetail += t.ClrAmount
                                BondIDs(t.OrigTransactionID).CashFeeDetail += t.ClrAmount
                            ElseIf bond.Type = Transaction.TransactionType.Bill And bond.BillType = Transaction.BillTypeEnum.GiftCardDeposit Then
                                _CreditFeeDetail += t.ClrAmount
                                BondIDs(t.OrigTransactionID).CreditFeeDetail += t.ClrAmount
                            End If
                        End If
                    End If
                Next

                ' Each bondsman name is listed once per bond, however many payments that bondsman
                ' made.
                For Each t As Transaction In AddTransactions
                    If t.OrigTransactionID <> 0 AndAlso (_AgencyID = 0 OrElse (tl.Find(t.OrigTransactionID).SecEntityID = _AgencyID)) Then
                        Dim e As FinancialEntity
                        e = _Bondsmen.Find(t.PrimaryEntityID)
                        _BondsmanDetail += t.ClrAmount
                        BondIDs(t.OrigTransactionID).BondsmanDetail += t.ClrAmount
                        If Not CType(BondIDs(t.OrigTransactionID).Bondsmen, ArrayList).Contains(e.Name) Then
                            CType(BondIDs(t.OrigTransactionID).Bondsmen, ArrayList).Add(e.Name)

                        End If
                    End If
                Next


                ' Day sums are copied into a fresh object so the queued values are not changed by
                ' later days.
                bt = New BondTotals

                bt.CashDetail = _CashDetail
                bt.CashFeeDetail = _CashFeeDetail
                bt.CreditDetail = _CreditDetail
                bt.CreditFeeDetail = _CreditFeeDetail
                bt.BondsmanDetail = _BondsmanDetail
                ' The count covers every bond key of the day, including bonds the agency filter
                ' excludes.
                bt.BondTotal = BondIDs.Keys.Count
                bt.DetailDate = _CurrentDate

                FooterValues.Enqueue(bt)


                _BondsDetail = BondIDs.Keys.Count

                ' Grand totals grow by each day's sums as the day is computed.
                _CashTotal += _CashDetail
                _CashFeeTotal += _CashFeeDetail
                _CreditTotal += _CreditDetail
                _CreditFeeTotal += _CreditFeeDetail
                _BondsmanTotal += _BondsmanDetail
                _BondsTotal += _BondsDetail

                _DetailDate = _CurrentDate
                ' The Date field is set only on the row that opens a day, so it keeps that day's
                ' value while the day's bonds are returned.
                Me.Fields!Date.Value = _CurrentDate
                ' The cursor moves to the next day; the next pass through the empty-enumerator
                ' branch ends the report once that day is past EndDate.
                If _CurrentDate.Date <= _EndDate.Date Then
                    _CurrentDate = _CurrentDate.AddDays(1)
                    eArgs.EOF = False
                End If


            End If
        End If

    End Sub

    ''' <summary>
    ''' Prints the grand totals built up by FetchData over all days.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        lblTotalCash.Text = MoneyFormat(_CashTotal)
        lblTotalCashFees.Text = MoneyFormat(_CashFeeTotal)
        lblTotalCreditCard.Text = MoneyFormat(_CreditTotal)
        lblTotalCreditCardFees.Text = MoneyFormat(_CreditFeeTotal)
        lblTotalPaperBonds.Text = MoneyFormat(_BondsmanTotal)
    End Sub

    Private Sub rptBondPaidSummary_DataInitialize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.DataInitialize
        ' Adds the Date field that FetchData sets for each day.
        Me.Fields.Add("Date")

    End Sub

    ''' <summary>
    ''' Takes the oldest queued day sums. The bond count shown is the running _BondCount, not that
    ''' day's BondTotal.
    ''' </summary>
    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        Dim bt As BondTotals

        bt = FooterValues.Dequeue
        lblCash.Text = MoneyFormat(bt.CashDetail)
        lblCashFees.Text = MoneyFormat(bt.CashFeeDetail)
        lblCreditCard.Text = MoneyFormat(bt.CreditDetail)
        lblCreditCardFees.Text = MoneyFormat(bt.CreditFeeDetail)
        lblBondsman.Text = MoneyFormat(bt.BondsmanDetail)
        lblTotalBondCount.Text = _BondCount
    End Sub

End Class
