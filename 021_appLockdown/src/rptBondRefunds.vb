' Builds a report of the transactions linked to one bond. ReportStart checks that Bond is set,
' then loads the bond's detail, its entity and the linked transactions with their details. It also
' builds the subtitle and resets the counters. FetchData then hands one transaction per row to
' Detail_Format, which shows only non-voided CourtBond rows and adds them to the running total.
' ReportFooter prints that total.
Imports libLockdown

Public Class rptBondRefunds
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Sum of the amounts of the rows shown. It is reset in ReportStart and printed by
    ''' ReportFooter_Format.
    ''' </summary>
    Private _TotalAmount As Integer
    Private _StartDate As Date
    Private _EndDate As Date
    Private _Bond As Transaction
    Private _Transactions As New TransactionList
    ''' <summary>
    ''' Walked one step per row by FetchData; it is created in ReportStart after the list is loaded.
    ''' </summary>
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' The row being formatted; Nothing once the enumerator is exhausted.
    ''' </summary>
    Private _Transaction As Transaction
    ''' <summary>
    ''' Raised in each page footer, so the first page header still sees zero.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Public Property Bond As Transaction
        Get
            Return _Bond
        End Get
        Set(value As Transaction)
            _Bond = value
        End Set
    End Property
    Public Property StartDate As Date
        Get
            Return _StartDate
        End Get
        Set(value As Date)
            _StartDate = value
        End Set
    End Property

    Public Property EndDate As Date
        Get
            Return _EndDate
        End Get
        Set(value As Date)
            _EndDate = value
        End Set
    End Property

    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' The title also becomes the document name.
            Document.Name = value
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
    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        _iPageNumber += 1

        ReportFooterSettings(lblSiteName)

        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart

        ' Bond must be set before the report runs, and it must have at least one detail row; only
        ' the first detail row is used.
        If _Bond Is Nothing Then Throw New Exception("Bond must be set for refund report")
        Dim BondDetailList As New TransactionDetailList
        BondDetailList.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, _Bond.TransactionID)
        If BondDetailList.Count = 0 Then Throw New Exception("Could not load detail for bond")

        Dim BondDetail As TransactionDetail = BondDetailList(0)

        ' The detail lists are loaded before the locked enumerator is taken from the list.
        _Transactions.DBFind(True, TransactionList.DBFindEnum.LinkedTransactionID, _Bond.TransactionID)
        _Transactions.LoadDetailList()

        _TransactionEnumerator = _Transactions.GetLockedEnumerator

        Dim BondList As New FinancialEntityList
        BondList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Bond.PrimaryEntityID)

        Dim Label As String

        ' The user option only changes the caption placed before BondDetail.CauseNumber.
        If Globals.GlobalSettings.UserOptions.EnableSelfBondAgencyOptions = True Then
            Label = "Charge: "

        Else
            Label = "Cause #"

        End If
        ' The subtitle is rebuilt here on three lines, replacing any SubTitle set before the run.
        _sSubTitle = "Bond For " & BondList(0).DisplayName & vbNewLine
        _sSubTitle &= "Case #" & BondDetail.CaseNumber & ", Citation #" & BondDetail.CitationNumber & ", Warrant #" & BondDetail.WarrantNumber & ", Arrest #" & BondDetail.ArrestNumber & ", " & Label & " " & BondDetail.CauseNumber & vbNewLine
        _sSubTitle &= "Bond Amount: " & MoneyFormat(_Bond.WriteAmount)
        ' Both counters are reset so that running the report again starts from page zero and a
        ' zero total.
        _iPageNumber = 0
        _TotalAmount = 0
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The header always shows on the first page; later pages follow ShowReportHeaderFooter.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If

        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True

        End If
    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format

        lblTitle.Text = _sTitle
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False

        End If
    End Sub
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        Dim Amount As Long
        Detail.Visible = True
        ' Missing or voided transactions are hidden, and other types are hidden and left out of
        ' the total.
        If _Transaction IsNot Nothing AndAlso _Transaction.IsVoided = False Then
            lblDate.Text = _Transaction.DatePosted.ToShortDateString
            Select Case _Transaction.Type
                Case Transaction.TransactionType.CourtBond
                    txtComment.Text = _Transaction.PayableTo
                    lblNumber.Visible = True
                    lblNumber.Text = _Transaction.DisplayCheckNumber
                Case Else
                    Detail.Visible = False
                    Exit Sub
            End Select

            ' Amount starts at zero, so it equals WriteAmount; a row of 2500 adds 2500 to the
            ' total.
            Amount += _Transaction.WriteAmount
            _TotalAmount += Amount
            lblAmount.Text = MoneyFormat(Amount)
        Else
            Detail.Visible = False
        End If
    End Sub
    Private Sub rptTransactions_FetchData(sender As Object, eArgs As FetchEventArgs) _
  Handles MyBase.FetchData
        ' Setting EOF to False asks for another row. At the end _Transaction is cleared, so
        ' Detail_Format hides the section.
        If _TransactionEnumerator.MoveNext Then
            eArgs.EOF = False
            _Transaction = _TransactionEnumerator.Current
        Else
            eArgs.EOF = True
            _Transaction = Nothing

        End If

    End Sub
    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' Only shown CourtBond rows reach this total.
        lblTotalAmount.Text = MoneyFormat(_TotalAmount)
    End Sub

End Class
