' Builds a report of work release payments in which each row shows one payment's gross, net, fees
' and amount to resident, with running totals in the report footer. Assigning the WRPayments
' property loads all related data in batches, namely entities, payment details, deductions and
' deduction voids, keyed by the payments' IDs. During the run, ReportStart resets the counters and
' enumerator, FetchData advances to the next payment, and Detail_Format computes and accumulates
' that row. ReportFooter_Format then prints the totals gathered across all rows.
Imports libLockdown

Public Class rptSimpleWorkReleasePay

    ''' <summary>
    ''' Holds the entities for every payment, so Detail_Format can look up name and resident ID
    ''' without a query per row.
    ''' </summary>
    Private _Entities As New FinancialEntityList
    Private _WRPaymentEnumerator As TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' Deductions and their voids are matched to a payment through ParentTransactionID, and both
    ''' sets add into that row's fees.
    ''' </summary>
    Private _Deductions As New TransactionList
    Private _DeductionVoids As New TransactionList


    Private _WRPayments As New TransactionList
    Private _WRPayment As Transaction
    Private _WRPaymentDetails As New TransactionDetailList
    Private _WRPaymentDetail As TransactionDetail
    ''' <summary>
    ''' Accumulators are Integers summed per row in Detail_Format and cleared in ReportStart so a
    ''' rerun starts from zero.
    ''' </summary>
    Private _TotalRecords As Integer = 0, _TotalGross As Integer = 0, _TotalNet As Integer = 0, _TotalFees As Integer = 0, _TotalToResident As Integer = 0
    ''' <summary>
    ''' Toggled after each printed row to alternate white and grey backgrounds.
    ''' </summary>
    Private _Shade As Boolean = True
    Private _iPageNumber As Long = 0
    Private _sTitle As String = "", _sSubTitle As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Property WRPayments As TransactionList
        Get
            Return _WRPayments
        End Get
        Set(value As TransactionList)
            _WRPayments = value
            ' The enumerator is taken again in ReportStart, so running the report always begins at
            ' the first payment.
            _WRPaymentEnumerator = _WRPayments.GetEnumerator

            _Entities.Clear()
            _WRPaymentDetails.Clear()

            ' Each list becomes an SQL-style IN list, e.g. IDs 7 and 9 give "(7, 9, " and, after
            ' the last comma is removed and ")" is appended, "(7, 9 )".
            Dim sEntities As String = "(", sReceipts As String = "(", sVoids As String = "("

            For Each oPayment As Transaction In _WRPayments
                sEntities &= CStr(oPayment.PrimaryEntityID) & ", "
                sReceipts &= CStr(oPayment.TransactionID) & ", "
                sVoids &= CStr(oPayment.TransactionID) & ", "
            Next

            ' With no payments the string is still "(", length 1, so no query runs and the lists
            ' stay cleared.
            If sEntities.Length > 1 Then
                sEntities = sEntities.Remove(sEntities.LastIndexOf(","), 1)
                sEntities &= ")"
                _Entities.DBFind(False, FinancialEntityList.DBFindEnum.EntityIDList, sEntities)
            Else : sEntities = ""
            End If

            If sReceipts.Length > 1 Then : sReceipts = sReceipts.Remove(sReceipts.LastIndexOf(","), 1)
                sReceipts &= ")"
                _WRPaymentDetails.DBFind(False, TransactionDetailList.DBFindEnum.ByTransactionIDList, sReceipts)
                ' Reloads the payment list itself from the same receipt IDs.
                _WRPayments.DBFind(False, TransactionList.DBFindEnum.TransactionIDInList, sReceipts)
            Else : sReceipts = ""
            End If

            ' Uses the payment IDs to find deduction transactions and deduction voids whose parent
            ' is one of these payments.
            If sVoids.Length > 1 Then : sVoids = sVoids.Remove(sVoids.LastIndexOf(","), 1)
                sVoids &= ")"
                _Deductions.DBFind(False, TransactionList.DBFindEnum.FindWorkReleasePaymentDeductions, sVoids)
                _DeductionVoids.DBFind(False, TransactionList.DBFindEnum.FindWorkReleasePaymentDeductionVoids, sVoids)
            End If

        End Set
    End Property

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
            ' Also names the report document, so the title appears as the document name.
            Me.Document.Name = value
        End Set
    End Property

    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal value As String)
            _sSubTitle = value
        End Set
    End Property



    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format

        ' Counted per footer format, so PageHeader_Format sees 0 only before the first footer,
        ' that is, on page one.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)

        lblPage.Text = "Page " & CStr(_iPageNumber) & " of "
        lblPrintDate.Text = "Printed " & DateTime.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart


        ' Reset because ReportFooter_Format appends the count to this label and totals accumulate
        ' across rows.
        _iPageNumber = 0
        _TotalRecords = 0 : _TotalGross = 0 : _TotalNet = 0 : _TotalFees = 0 : _TotalToResident = 0
        _Shade = True
        _WRPaymentEnumerator = _WRPayments.GetEnumerator
        lblTotalRecords.Text = "Total Records: "

        modReports.FormatHeader(ReportHeader)
        modReports.FormatPageFooter(PageFooter)
        modReports.FormatPageHeader(PageHeader)

    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format

        lblTitlePerPage.Text = _sTitle

        ' The first page always shows its header; later pages follow the user's show-header/footer
        ' option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True

        Else : PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter()
        End If
        If _iPageNumber > 0 Then _
            lblTitlePerPage.Visible = True

    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        If _sSubTitle.Length > 0 Then
            txtSubTitle.Text = _sSubTitle
            txtSubTitle.Visible = True
        Else
            txtSubTitle.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        'Assumes correct data exists
        If Not (_WRPayment Is Nothing) Then


            Dim bOverride As Boolean = False
            Dim bVoid As Boolean = False
            Dim vGrossAmount As Object = _WRPaymentDetails.Find(TransactionDetailList.FindEnum.ByTransactionID, _WRPayment.TransactionID).GrossAmount
            ' A gross of -1 flags an override: that row shows a blank gross and adds nothing to
            ' the gross total.
            If vGrossAmount = -1 Then : bOverride = True : End If

            Dim vNetAmount As Object = _WRPayment.WriteAmount, iToResident As Integer = 0

            Dim iFees As Integer = 0

            For Each oTrans As Transaction In _Deductions
                If oTrans.ParentTransactionID = _WRPayment.TransactionID Then
                    iFees += oTrans.WriteAmount
                End If
            Next


            For Each oFeeVoid As Transaction In _DeductionVoids
                If oFeeVoid.ParentTransactionID = _WRPayment.TransactionID Then
                    iFees += oFeeVoid.WriteAmount
                End If
            Next

            ' Worked example: net 5000 with deductions of 1200 and a void of 300 gives fees 1500
            ' and to-resident 3500.
            iToResident = vNetAmount - iFees


            ' Reversals and voids print with negated amounts, so that example shows -5000, -1500
            ' and -3500 and pulls the totals down; a negative to-resident is shown as 0 instead.
            If _WRPayment.Type = libLockdown.Transaction.TransactionType.WorkReleasePresentationReversal OrElse _WRPayment.Type = libLockdown.Transaction.TransactionType.WorkReleasePresentationVoid Then
                vGrossAmount = vGrossAmount * -1
                vNetAmount = vNetAmount * -1
                iFees = iFees * -1
                If iToResident < 0 Then
                    iToResident = 0
                Else
                    iToResident = iToResident * -1
                End If
                bVoid = True
            Else
                ' For normal payments, fees above net never make to-resident negative; it is
                ' clamped to 0.
                If iToResident < 0 Then : iToResident = 0 : End If
            End If

            txtName.Text = _Entities.Find(_WRPayment.PrimaryEntityID).Name
            lblResID.Text = _Entities.Find(_WRPayment.PrimaryEntityID).ResidentIDString
            lblReceiptNumber.Text = _WRPayment.TransactionID.ToString
            Dim sComment As String = _WRPayment.CommentOrig

            ' Void rows date by DateVoided and reference the original receipt; others date by
            ' DatePosted.
            If bVoid Then
                txtComment.Text = "Void For Receipt: " & CStr(_WRPayment.OrigTransactionID) & vbNewLine & "Comment: " & sComment
                lblDate.Text = _WRPayment.DateVoided.ToShortDateString
            Else
                lblDate.Text = _WRPayment.DatePosted.ToShortDateString
                txtComment.Text = sComment
            End If

            If Not (bOverride) Then
                txtGross.Text = MoneyFormat(CLng(vGrossAmount))
                _TotalGross += vGrossAmount
            Else : txtGross.Text = ""
            End If

            txtNet.Text = MoneyFormat(CLng(vNetAmount))

            txtFees.Text = MoneyFormat(iFees)
            txtToResident.Text = MoneyFormat(iToResident)


            _TotalToResident += iToResident
            _TotalFees += iFees
            ' Net and fees always add to the totals, even when gross is skipped for an override.
            _TotalNet += vNetAmount


            If _Shade Then
                Detail.BackColor = Color.White
            Else
                Detail.BackColor = Color.FromArgb(220, 220, 220)
            End If

            _Shade = Not (_Shade)

        End If

    End Sub


    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        ' Each MoveNext supplies one Detail row and counts it; the record total therefore equals
        ' the number of payments enumerated.
        If _WRPaymentEnumerator.MoveNext Then
            eArgs.EOF = False


            _WRPayment = _WRPaymentEnumerator.Current
            _TotalRecords += 1


        Else
            eArgs.EOF = True
            _WRPayment = Nothing

        End If


    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format

        ' Appends to the "Total Records: " text set in ReportStart.
        lblTotalRecords.Text &= CStr(_TotalRecords)

        txtTotalGross.Text = MoneyFormat(_TotalGross)
        txtTotalNet.Text = MoneyFormat(_TotalNet)
        txtTotalToResident.Text = MoneyFormat(_TotalToResident)
        txtTotalFees.Text = MoneyFormat(_TotalFees)
    End Sub


End Class
