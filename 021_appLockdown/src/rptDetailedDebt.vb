' Renders a detailed debt report from an in-memory list of ReportModel rows that the caller
' assigns through Debt, with per-category and report totals also supplied by the caller. FetchData
' walks that list and exposes each row's Category and OriginalTransactionID as report fields for
' grouping. The group and detail sections then show each original transaction once, the first time
' its ID appears. Each one gets a payments sub-report looked up in ResidentPayments. Contract
' payments are summed per category and rolled into a fund total that the report footer prints.
Imports GrapeCity.ActiveReports
Imports libLockdown

Public Class rptDetailedDebt
    Inherits SectionReport

#Region "Report Level Variables"
    Private _DebtList As New ArrayList
    ''' <summary>
    ''' Created by the Debt setter, so Debt must be assigned before the report runs; FetchData
    ''' advances this enumerator and never resets it.
    ''' </summary>
    Private _DebtListEnumerator As IEnumerator
    ''' <summary>
    ''' Row most recently fetched; every Format handler reads it, and it stays Nothing if the list
    ''' is empty.
    ''' </summary>
    Private _Debt As ReportModel
    Public Property Debt As ArrayList
        Get
            Return _DebtList
        End Get
        Set(value As ArrayList)
            _DebtList = value
            _DebtListEnumerator = _DebtList.GetEnumerator
        End Set
    End Property
    Public Property TotalNumberOfPayments As Integer
    Public Property TotalPayment As Long
    Public Property TotalNumberOfAdjustments As Integer
    Public Property TotalAdjustment As Long
    Public Property TotalDebt As Long
    ''' <summary>
    ''' IDs whose contract header and detail have already been printed, so repeated rows for one
    ''' transaction print nothing more.
    ''' </summary>
    Private _UsedOriginalTransactionIDs As New ArrayList
    Private _Shade As Boolean = False
    ''' <summary>
    ''' Running sum of CurrentAmountPaid for the contracts in the current category, cleared by the
    ''' category footer.
    ''' </summary>
    Private _TotalPaymentAtTimeOfReportRun As Long
    Private _TotalFundPaymentAtTimeOfReportRun As Long
    Private _iPageNumber As Long = 0

    Private _sTitle As String = ""
    Private _sSubTitle As String = ""
    Private WithEvents Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtAdjustmentPayments As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtAdjustmentsMade As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblCategoryAdjustmentTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblCategoryAdjustmentAmount As GrapeCity.ActiveReports.SectionReportModel.Label

    Public Property GroupFundTotalNumberOfPayments As Hashtable

    Public Property GroupFundTotalPayment As Hashtable

    Public Property GroupFundTotalNumberOfAdjustments As Hashtable

    Public Property GroupFundTotalAdjustments As Hashtable

    Public Property GroupFundTotalDebt As Hashtable

    Public Property GroupDebtTotalNumberOfPayments As Hashtable

    Public Property GroupDebtTotalPayment As Hashtable

    Public Property GroupDebtTotalDebt As Hashtable

    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' Also names the generated document, not just the printed title.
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

    Public Property ResidentPayments As Hashtable
#End Region

    Public Class ReportModel

        Public Property ResidentID As String

        Public Property ResidentName As String

        Public Property Category As String

        Public Property ContractDate As String

        Public Property Payment As Long

        Public Property DebtAmount As Long

        Public Property CurrentAmountPaid As Long

        Public Property OriginalTransactionID As String

        Public Property TransactionDate As String

        Public Property TransactionID As String

        Public Property TransactionType As String

    End Class
    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' Counted per footer render, so the count reflects pages already formatted rather than an
        ' engine page number.
        _iPageNumber += 1

        modPrinting.ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & DateTime.Today.ToShortDateString & vbCrLf & "Printed By " & Globals.GlobalSettings.CurrentUser.UserName

    End Sub

    Private Sub rptOutstandingDebt_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        _iPageNumber = 0
        lblTitlePerPage.Text = Title

        modReports.FormatHeader(Me.ReportHeader)
        modReports.FormatPageFooter(Me.PageFooter)
        modReports.FormatPageHeader(Me.PageHeader)

    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format

        ' The counter rises only in the page footer, so it is still 0 on the first page, where the
        ' report header already shows the title.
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

        ' The contract header format runs before this and also checks the list, while this step
        ' adds the ID. The header therefore sees an unused ID, and the next row with the same ID
        ' hides both sections.
        If Not IsNothing(_Debt) AndAlso Not _UsedOriginalTransactionIDs.Contains(_Debt.OriginalTransactionID) Then
            Me.Detail.Visible = True

            _UsedOriginalTransactionIDs.Add(_Debt.OriginalTransactionID)

            Dim oReort As Object = New srptDebtPayments
            ' Late-bound through Object; the sub-report receives the payment list stored in
            ' ResidentPayments under this row's original transaction ID.
            oReort.DebtList = _ResidentPayments(_Debt.OriginalTransactionID)

            subPaymentReport.Report = oReort
        Else
            Me.Detail.Visible = False
        End If

    End Sub

    Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData

        If _DebtListEnumerator.MoveNext Then
            eArgs.EOF = False

            _Debt = _DebtListEnumerator.Current

            ' These field values drive the category and transaction grouping and must match the
            ' names added in DataInitialize.
            Fields("Category").Value = _Debt.Category
            Fields("OriginalTransactionID").Value = _Debt.OriginalTransactionID
        Else
            eArgs.EOF = True
            ' After the last row, this stops the final category footer from forcing a page break.
            Me.GroupCategoryFooter.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.None
        End If

    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format

        ' These read the backing fields of the public total properties, so the caller must set
        ' them before running.
        txtDebtPayments.Text = _TotalNumberOfPayments
        txtPaymentsMade.Text = MoneyFormat(_TotalPayment)
        txtAdjustmentPayments.Text = _TotalNumberOfAdjustments
        txtAdjustmentsMade.Text = MoneyFormat(_TotalAdjustment)

        txtTotalPayments.Text = MoneyFormat(_TotalFundPaymentAtTimeOfReportRun)

    End Sub

    Private Sub GroupFundCategoryHeader_Format(sender As Object, e As EventArgs) Handles GroupFundHeader.Format

        If Not IsNothing(_Debt) Then
            lblGroupCategory.Text = _Debt.Category
            ' Each per-category Hashtable is keyed by the Category string of the current row.
            lblCategoryTotal.Text = _GroupFundTotalNumberOfPayments(_Debt.Category)
            lblCategoryAdjustmentTotal.Text = _GroupFundTotalNumberOfAdjustments(_Debt.Category)
            lblCategoryPaymentAmount.Text = MoneyFormat(_GroupFundTotalPayment(_Debt.Category))
            lblCategoryAdjustmentAmount.Text = MoneyFormat(_GroupFundTotalAdjustments(_Debt.Category))

        Else
            Me.GroupFundHeader.Visible = False
        End If

    End Sub

    Private Sub GroupContractNumberHeader_Format(sender As Object, e As EventArgs) Handles GroupContractNumberHeader.Format

        If Not IsNothing(_Debt) AndAlso Not _UsedOriginalTransactionIDs.Contains(_Debt.OriginalTransactionID) Then
            lblContractNumber.Text = _Debt.OriginalTransactionID
            lblResidentID.Text = _Debt.ResidentID
            txtResidentName.Text = _Debt.ResidentName
            lblContractDate.Text = _Debt.ContractDate
            lblAmount.Text = MoneyFormat(_Debt.DebtAmount)
            lblTotalPayment.Text = MoneyFormat(_Debt.CurrentAmountPaid)

            ' Builds the category sum; for example, contracts paid 100 and 250 give 350 at the
            ' category footer.
            _TotalPaymentAtTimeOfReportRun += _Debt.CurrentAmountPaid

            _Shade = False
        Else
            Me.GroupContractNumberHeader.Visible = False
        End If

    End Sub

    Private Sub rptDetailedDebt_DataInitialize(sender As Object, e As EventArgs) Handles MyBase.DataInitialize
        ' Add the Fields I’m interested in sorting and grouping on.
        Fields.Add("Category")
        Fields.Add("OriginalTransactionID")

    End Sub

    Private Sub GroupCategoryFooter_Format(sender As Object, e As EventArgs) Handles GroupCategoryFooter.Format

        If Not IsNothing(_Debt) Then

            GroupCategoryFooter.Visible = True
            lblCategoryTotalPayments.Text = MoneyFormat(_TotalPaymentAtTimeOfReportRun)
            ' Moves the category sum into the fund total shown in the report footer, then resets
            ' it for the next category. With 350 here and a later category of 200, the report
            ' footer shows 550.
            _TotalFundPaymentAtTimeOfReportRun += _TotalPaymentAtTimeOfReportRun
            _TotalPaymentAtTimeOfReportRun = 0
        Else
            GroupCategoryFooter.Visible = False

        End If

    End Sub

End Class
