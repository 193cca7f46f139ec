' Builds an unbound ActiveReports section report of tagged bill payments, nesting tags, then each
' tag's residents, then each resident's automatic transactions with their bill payments, then the
' resident's extra bill payments. The caller supplies the lists and a tag-to-resident table
' through the properties. Setting Tags creates the tag enumerator, so it must be assigned before
' the report runs. FetchData keeps the current item of every level in private fields. The Format
' handlers read those fields to fill labels and add signed amounts into running totals, which the
' footers roll up from automatic transaction to resident to tag to the grand total.
Imports libLockdown

Public Class rptUnRemittedTagSweep
    Inherits GrapeCity.ActiveReports.SectionReport
    Private _Tags As New TagList
    ''' <summary>
    ''' Created only by the Tags setter; FetchData calls MoveNext on it directly.
    ''' </summary>
    Private _TagEnumerator As TagList.TagEnumerator
    Private _Tag As Tag
    ''' <summary>
    ''' Keyed by TagID; each value is appended as-is after "EntityID IN " in the residents filter,
    ''' so it must already be a complete list expression for that filter.
    ''' </summary>
    Private _TagsToResidents As New Hashtable
    Private _AutoTransactions As New AutoTransactionList
    Private _AutoTransactionEnumerator As AutoTransactionList.AutoTransactionEnumerator
    ''' <summary>
    ''' While this is set, FetchData is walking this automatic transaction's bill payments and skips
    ''' the tag, resident and extra-payment steps.
    ''' </summary>
    Private _AutoTransaction As AutoTransaction
    Private _Residents As New FinancialEntityList
    Private _ResidentEnumerator As FinancialEntityList.EntityEnumerator
    Private _Resident As FinancialEntity
    Private _BillPayments As New TransactionList
    Private _BillPaymentEnumerator As TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' Current payment for the Detail section; _Bill is the bill it pays, found through
    ''' OrigTransactionID.
    ''' </summary>
    Private _BillPayment As Transaction
    Private _Bills As New TransactionList
    Private _Bill As Transaction
    Private _ExtraBillPayments As New TransactionList
    Private _ExtraBillPaymentEnumerator As TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' Current extra payment; GroupHeader3 prints it, and _ExtraBill supplies the paid bill's
    ''' comment.
    ''' </summary>
    Private _ExtraBillPayment As Transaction
    Private _ExtraBills As New TransactionList
    Private _ExtraBill As Transaction
    ''' <summary>
    ''' Running totals: _PaymentAmount per automatic transaction group, _ResidentTotal per resident,
    ''' _TagTotal per tag and _TotalAmount for the whole report, each flushed upward by its group
    ''' footer.
    ''' </summary>
    Private _TagTotal As Integer
    Private _ResidentTotal As Integer
    Private _PaymentAmount As Integer
    Private _TotalAmount As Long

    Private _CurrentGroup As CurrentGroupEnum
    ''' <summary>
    ''' Counts tags fetched so far; GroupHeader4 uses it to start a new page for every tag after the
    ''' first.
    ''' </summary>
    Private _TagCount As Integer = 0
    Private _TagTotalCount As Integer = 0
    Private _NewPage As Object = True
    Private _DateViewed As Date
    ''' <summary>
    ''' Advanced by each page footer and reset at ReportStart, so a rerun starts again at page 1.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Public Property AutoTransactions As AutoTransactionList
        Get
            Return _AutoTransactions
        End Get
        Set(value As AutoTransactionList)
            _AutoTransactions = value
            ' FetchData writes Me.Fields("AutoTransID"), so the field is registered when the list
            ' is supplied; the other list setters do the same for their IDs.
            Me.Fields.Add("AutoTransID")
        End Set
    End Property

    Public Property Bills As TransactionList
        Get
            Return _Bills
        End Get
        Set(value As TransactionList)
            _Bills = value
        End Set
    End Property

    Public Property BillPayments As TransactionList
        Get
            Return _BillPayments
        End Get
        Set(value As TransactionList)
            _BillPayments = value
        End Set
    End Property

    Public Property Residents As FinancialEntityList
        Get
            Return _Residents
        End Get
        Set(value As FinancialEntityList)
            _Residents = value
            Me.Fields.Add("EntityID")
        End Set
    End Property

    Public Property ExtraBillPayments As TransactionList
        Get
            Return _ExtraBillPayments
        End Get
        Set(value As TransactionList)
            _ExtraBillPayments = value
            Me.Fields.Add("ExtraTransID")
        End Set
    End Property

    Public Property ExtraBills As TransactionList
        Get
            Return _ExtraBills
        End Get
        Set(value As TransactionList)
            _ExtraBills = value
        End Set
    End Property

    Public Property Tags As TagList
        Get
            Return _Tags
        End Get
        Set(value As TagList)
            _Tags = value
            ' The enumerator is taken from the list assigned here; the tag loop walks this list.
            _TagEnumerator = _Tags.GetEnumerator
            _TagTotalCount = _Tags.Count - 1
            Me.Fields.Add("TagID")
        End Set
    End Property

    Public Property TagsToResidents As Hashtable
        Get
            Return _TagsToResidents
        End Get
        Set(value As Hashtable)
            _TagsToResidents = value
        End Set
    End Property

    Public Property DateViewed As Date
        Get
            Return _DateViewed
        End Get
        Set(value As Date)
            _DateViewed = value
        End Set
    End Property

    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' The title also names the generated document.
            Me.Document.Name = value
        End Set
    End Property

    Public Property SubTitle As String
        Get
            Return _sSubTitle
        End Get
        Set(value As String)
            _sSubTitle = value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Enum CurrentGroupEnum
        AutoTrans = 0
        ExtraTrans
    End Enum

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        _iPageNumber += 1
        Call ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        _iPageNumber = 0
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        If _iPageNumber > 0 Then
            lblTitlePerPage.Text = _sTitle
        Else
            lblTitlePerPage.Text = _sTitle
        End If
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' An empty subtitle hides its label instead of printing a blank line.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Detail prints only while FetchData holds a bill payment. The sign depends on whether the
    ''' resident is the payment's primary entity. With WriteAmount 500, it shows and adds 500 when
    ''' PrimaryEntityID matches; otherwise it shows -500 and subtracts 500 from _PaymentAmount.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        If _BillPayment IsNot Nothing Then
            Detail.Visible = True
            lblTransDate.Text = _BillPayment.DatePosted.ToString("MM/dd/yyyy HH:mm")
            lblTransType.Text = _BillPayment.DisplayType
            lblTransID.Text = _BillPayment.TransactionID
            lblTransComment.Text = _BillPayment.CommentOrig & " - " & _Bill.CommentOrig

            If _BillPayment.PrimaryEntityID = _Resident.EntityID Then
                'payments
                lblTransAmount.Text = MoneyFormat(_BillPayment.WriteAmount)
                _PaymentAmount += _BillPayment.WriteAmount
            Else
                'bills
                lblTransAmount.Text = MoneyFormat(-_BillPayment.WriteAmount)
                _PaymentAmount += -_BillPayment.WriteAmount
            End If
        Else
            Detail.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Each call yields one record by advancing the deepest level that is not active. For a tag
    ''' with one resident, one automatic transaction A with payments P1 and P2, and one extra
    ''' payment E1, the calls yield A/P1, A/P2, A alone, E1, the resident alone, the tag alone, then
    ''' EOF. Sections whose current object is Nothing hide themselves on those records.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData

        eArgs.EOF = False
        ' A new tag is taken only when no extra payment, automatic transaction, bill payment or
        ' resident is current.
        If _ExtraBillPayment Is Nothing Then
            If _AutoTransaction Is Nothing Then
                If _BillPayment Is Nothing Then
                    If _Resident Is Nothing Then
                        If _TagEnumerator.MoveNext Then
                            eArgs.EOF = False
                            _Tag = _TagEnumerator.Current
                            Dim sResidentList As String = ""
                            sResidentList = _TagsToResidents.Item(_Tag.TagID)
                            ' Narrows the residents to the IDs listed for this tag and restarts
                            ' the resident enumerator.
                            _Residents.ActivateFilter("EntityID IN " & sResidentList, "", DataViewRowState.CurrentRows)
                            _ResidentEnumerator = _Residents.GetEnumerator
                            Me.Fields("TagID").Value = _Tag.TagID
                            _TagCount += 1
                        Else
                            eArgs.EOF = True
                            _Tag = Nothing
                        End If
                    End If
                End If
            End If
        End If

        ' A new resident is taken only when no lower cursor is active. Its bills under this tag,
        ' as primary or secondary entity, are copied into TT. The automatic transaction IDs found
        ' on those bills then limit _AutoTransactions, sorted by start date. The extra payments
        ' are filtered the same way and sorted by posting date.
        If _Tag IsNot Nothing AndAlso _AutoTransaction Is Nothing AndAlso _BillPayment Is Nothing AndAlso _ExtraBillPayment Is Nothing Then
            If _ResidentEnumerator.MoveNext Then
                _Resident = _ResidentEnumerator.Current
                Dim TT As TransactionList = New TransactionList

                _Bills.CopyInto(TT.BaseDataset, "(PrimaryEntityID = " & _Resident.EntityID & "OR SecEntityID = " & _Resident.EntityID & ") AND Tag = " & _Tag.TagID, DataViewRowState.CurrentRows)

                _AutoTransactions.ActivateFilter("AutoTransactionID IN " & TT.BuildAutoTransIDList(), "DateStart ASC", DataViewRowState.CurrentRows)
                _AutoTransactionEnumerator = _AutoTransactions.GetEnumerator

                _ExtraBillPayments.ActivateFilter("(PrimaryEntityID = " & _Resident.EntityID & "OR SecEntityID = " & _Resident.EntityID & ") AND Tag = " & _Tag.TagID, "DatePosted ASC", DataViewRowState.CurrentRows)
                _ExtraBillPaymentEnumerator = _ExtraBillPayments.GetEnumerator
                Me.Fields("EntityID").Value = _Resident.EntityID
            Else
                ' Clearing the resident makes the next call move to the next tag.
                _Resident = Nothing
            End If
        End If

        ' Runs between payment runs: it tries the next automatic transaction, and once those are
        ' used up it falls through to the extra payments.
        If _Resident IsNot Nothing AndAlso _BillPayment Is Nothing Then
            'we are dealing with auto trans
            If _AutoTransactions.Count > 0 Then
                If _AutoTransactionEnumerator.MoveNext Then
                    eArgs.EOF = False
                    _AutoTransaction = _AutoTransactionEnumerator.Current
                    Me.Fields("AutoTransID").Value = _AutoTransaction.AutoTransactionID
                    ' Bills are narrowed to the current automatic transaction. Payments are then
                    ' limited to those whose OrigTransactionID is one of those bills.
                    _Bills.ActivateFilter("AutoTransactionID = " & _AutoTransaction.AutoTransactionID, "DatePosted ASC", DataViewRowState.CurrentRows)
                    _BillPayments.ActivateFilter("OrigTransactionID IN " & _Bills.BuildTransactionIDList(), "DatePosted ASC", DataViewRowState.CurrentRows)
                    _BillPaymentEnumerator = _BillPayments.GetEnumerator

                Else
                    _AutoTransaction = Nothing
                    _BillPayment = Nothing
                    _Bill = Nothing
                End If
            Else
                _AutoTransaction = Nothing
                _BillPayment = Nothing
                _Bill = Nothing
            End If

            ' Extra payments are reached only after this resident's automatic transactions are
            ' exhausted or absent.
            If _AutoTransaction Is Nothing Then
                'we are dealing with extra trans
                If _ExtraBillPayments.Count > 0 Then
                    If _ExtraBillPaymentEnumerator.MoveNext Then
                        eArgs.EOF = False
                        _ExtraBillPayment = _ExtraBillPaymentEnumerator.Current
                        _ExtraBill = _ExtraBills.Find(_ExtraBillPayment.OrigTransactionID)
                        Me.Fields("ExtraTransID").Value = _ExtraBillPayment.TransactionID
                    Else
                        _ExtraBillPayment = Nothing
                        _ExtraBill = Nothing
                    End If
                Else
                    _ExtraBillPayment = Nothing
                    _ExtraBill = Nothing
                End If
            End If
        End If

        ' Steps through the current automatic transaction's payments. When they run out, the
        ' automatic transaction stays set for one record, and the next call moves on from it.
        If _AutoTransaction IsNot Nothing Then
            'we are dealing with auto trans
            If _BillPaymentEnumerator.MoveNext Then
                eArgs.EOF = False
                _BillPayment = _BillPaymentEnumerator.Current
                _Bill = _Bills.Find(_BillPayment.OrigTransactionID)
            Else
                _BillPayment = Nothing
                _Bill = Nothing
            End If
        End If
    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        lblTotalAmount.Text = MoneyFormat(_TotalAmount)
    End Sub

    ''' <summary>
    ''' Status is Cancelled when the transaction is inactive, Paid when nothing remains, and
    ''' otherwise Active.
    ''' </summary>
    Private Sub GroupHeader2_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader2.Format
        If _AutoTransaction IsNot Nothing Then
            GroupHeader2.Visible = True

            lblAutoTransNumber.Text = _AutoTransaction.AutoTransactionID
            lblTagName.Text = _AutoTransaction.Comment
            Dim sActiveStatus As String
            Dim bIndefinite As Boolean = False
            If Not _AutoTransaction.IsActive Then
                sActiveStatus = "Cancelled"
            ElseIf _AutoTransaction.GetAmountRemaining = 0 Then
                sActiveStatus = "Paid"
            Else
                sActiveStatus = "Active"
            End If
            lblDebtStatus.Text = sActiveStatus
            ' A ByEndDate schedule whose end is at least 49 years after its start is shown as
            ' Indefinite. DateDiff with DateInterval.Year counts year boundaries crossed, not
            ' whole years.
            If 49 <= DateDiff(DateInterval.Year, _AutoTransaction.DateStart, _AutoTransaction.DateEnd) AndAlso _AutoTransaction.ProcessingMethod = AutoTransaction.ProcessingMethods.ByEndDate Then
                bIndefinite = True
            End If
            ' ByTotalAmount schedules show their fixed TotalAmount; other methods use the computed
            ' GetTotalAmount unless indefinite.
            If _AutoTransaction.ProcessingMethod = AutoTransaction.ProcessingMethods.ByTotalAmount Then
                lblTotalDebt.Text = MoneyFormat(_AutoTransaction.TotalAmount)
            Else
                If bIndefinite Then
                    lblTotalDebt.Text = ("Indefinite")
                Else
                    lblTotalDebt.Text = MoneyFormat(_AutoTransaction.GetTotalAmount)
                End If
            End If

            If bIndefinite = True Then
                lblRemainingDebt.Text = ("Indefinite")
            Else
                ' The remaining amount is taken as of MaxDayDate applied to DateViewed.
                lblRemainingDebt.Text = MoneyFormat(_AutoTransaction.GetAmountRemainingOnDate(MaxDayDate(_DateViewed)))
            End If
        Else
            GroupHeader2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The footer copies its header's visibility. The subtotal moves into _ResidentTotal and then
    ''' resets, so each automatic transaction group starts from zero.
    ''' </summary>
    Private Sub GroupFooter2_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter2.Format
        GroupFooter2.Visible = GroupHeader2.Visible
        lblPayment.Text = MoneyFormat(_PaymentAmount)
        _ResidentTotal += _PaymentAmount
        _PaymentAmount = 0
    End Sub

    ''' <summary>
    ''' Moves the resident's total into the tag total and resets it for the next resident.
    ''' </summary>
    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        GroupFooter1.Visible = GroupHeader1.Visible
        lblResidentTotal.Text = MoneyFormat(_ResidentTotal)
        _TagTotal += _ResidentTotal
        _ResidentTotal = 0
    End Sub

    ''' <summary>
    ''' Shows the resident header and its page-header column labels and enlarges the page header to
    ''' hold them.
    ''' </summary>
    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
        If _Resident IsNot Nothing Then
            GroupHeader1.Visible = True
            lblDebtNumberPAGE.Visible = True
            lblTagNamePAGE.Visible = True
            lblDebtStatusPAGE.Visible = True
            lblTotalDebtPAGE.Visible = True
            lblRemainingPAGE.Visible = True
            lblPaymentPAGE.Visible = True

            PageHeader.Height = 0.542

            lblResidentName.Text = _Resident.DisplayNameID
            Dim sActiveStatus As String
            If Not _Resident.IsActive Then
                sActiveStatus = "Released"
            Else
                sActiveStatus = "Active"
            End If
            lblResidentStatus.Text = sActiveStatus
            ' The debt, status and remaining columns are hidden when _AutoTransactions.Count is
            ' zero.
            If _AutoTransactions.Count <= 0 Then 'no auto trans
                lblTagNameHDR.Visible = False
                lblTagNamePAGE.Visible = False
                lblTotalDebtHDR.Visible = False
                lblTotalDebtPAGE.Visible = False
                lblRemainingHDR.Visible = False
                lblRemainingPAGE.Visible = False
                lblDebtStatusHDR.Visible = False
                lblDebtStatusPAGE.Visible = False
            Else 'yes auto trans
                lblTagNameHDR.Visible = True
                lblTagNamePAGE.Visible = True
                lblTotalDebtHDR.Visible = True
                lblTotalDebtPAGE.Visible = True
                lblRemainingHDR.Visible = True
                lblRemainingPAGE.Visible = True
                lblDebtStatusHDR.Visible = True
                lblDebtStatusPAGE.Visible = True
            End If
        Else
            GroupHeader1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Extra payments have no detail rows, so this header prints the payment itself. It adds the
    ''' signed amount straight into _ResidentTotal, using the same primary-entity sign rule as
    ''' Detail.
    ''' </summary>
    Private Sub GroupHeader3_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader3.Format
        If _ExtraBillPayment IsNot Nothing Then
            GroupHeader3.Visible = True

            lblExtraTransID.Text = _ExtraBillPayment.TransactionID
            lblExtraTransDate.Text = _ExtraBillPayment.DatePosted.ToString("MM/dd/yyyy HH:mm")
            lblExtraTransType.Text = _ExtraBillPayment.DisplayType(_Resident)
            lblExtraTransComment.Text = _ExtraBillPayment.CommentOrig & " - " & _ExtraBill.CommentOrig
            If _ExtraBillPayment.PrimaryEntityID = _Resident.EntityID Then
                'payments
                lblExtraTransAmount.Text = MoneyFormat(_ExtraBillPayment.WriteAmount)
                _ResidentTotal += _ExtraBillPayment.WriteAmount
            Else
                'bills
                lblExtraTransAmount.Text = MoneyFormat(-_ExtraBillPayment.WriteAmount)
                _ResidentTotal += -_ExtraBillPayment.WriteAmount
            End If
        Else
            GroupHeader3.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Adds the tag total into the grand total shown by ReportFooter, then resets it.
    ''' </summary>
    Private Sub GroupFooter4_Format(sender As Object, e As EventArgs) Handles GroupFooter4.Format
        GroupFooter4.Visible = GroupHeader4.Visible
        lblTagTotal.Text = MoneyFormat(_TagTotal)
        _TotalAmount += _TagTotal
        _TagTotal = 0
    End Sub

    Private Sub GroupHeader4_Format(sender As Object, e As EventArgs) Handles GroupHeader4.Format
        If _Tag IsNot Nothing Then
            GroupHeader4.Visible = True
            lblTag.Text = _Tag.DisplayName

            ' _TagCount is already incremented when the tag is fetched. The first tag therefore
            ' sees 1 and stays on the current page, while the second sees 2 and starts a new page.
            If _TagCount > 1 Then
                GroupHeader4.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.Before
            Else
                GroupHeader4.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.None
            End If
        Else
            GroupHeader4.Visible = False
        End If
    End Sub
End Class
