' Builds a purchase-order listing over a date range, with one detail row per transaction showing
' its vendor, date and received amount, and a grand total in the report footer. Setting
' PurchaseOrders also creates the enumerator that FetchData advances, so it must be assigned
' before the report runs. Each FetchData call moves to the next transaction and reloads the shared
' detail list for it. The following Detail_Format sums that list into _Total, which
' ReportFooter_Format prints after the last row.
Imports GrapeCity.ActiveReports.Document.Section
Imports libLockdown
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Extensibility

Public Class rptPeriodPurchaseOrders
    Inherits GrapeCity.ActiveReports.SectionReport
#Region "Variables, Properties"
    ''' <summary>
    ''' Current transaction, set by FetchData and read by Detail_Format; it stays Nothing until the
    ''' first fetch succeeds.
    ''' </summary>
    Private _PurchaseOrder As Transaction
    Private _PurchaseOrders As TransactionList
    Private _PurchaseOrderEnumerator As TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' The same list is reused for every row, because each fetch reloads it with the current
    ''' order's lines.
    ''' </summary>
    Private _PurchaseOrderDetails As InventoryDetailList = New InventoryDetailList
    ''' <summary>
    ''' Running sum of every order's received amount, printed by the report footer.
    ''' </summary>
    Private _Total As Long = 0
    Private _StartDate As DateTime
    Private _EndDate As DateTime
    Property StartDate As DateTime
        Set(value As DateTime)
            _StartDate = value
        End Set
        Get
            StartDate = _StartDate
        End Get
    End Property
    Property EndDate As DateTime
        Set(value As DateTime)
            _EndDate = value
        End Set
        Get
            EndDate = _EndDate
        End Get
    End Property
#End Region

#Region "Required but unused"
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""
    Property Title() As String
        Set(value As String)
            _sTitle = value
            ' The setter also names the rendered document after the title.
            Me.Document.Name = value
        End Set
        Get
            Title = _sTitle
        End Get
    End Property
    Property SubTitle() As String
        Set(value As String)
            _sSubTitle = value
        End Set
        Get
            SubTitle = _sSubTitle
        End Get
    End Property
    Property PurchaseOrders() As TransactionList
        Set(value As TransactionList)
            _PurchaseOrders = value
            ' Assigning a list starts enumeration from that list's first transaction.
            _PurchaseOrderEnumerator = _PurchaseOrders.GetLockedEnumerator
        End Set
        Get
            PurchaseOrders = _PurchaseOrders
        End Get
    End Property
#End Region
    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' Counts footers as they are formatted, and ReportStart resets the count to zero, so
        ' numbering restarts on each run.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & DateTime.Today.ToShortDateString()

    End Sub
    Private Sub rptPeriodPurchaseOrders_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        'Load dynamic header info
        lblTitle.Text = _sTitle
        ' The subtitle and the date range appear only together, so an empty subtitle hides both.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle + vbCrLf + _StartDate.ToShortDateString + _
                " to " + _EndDate.ToShortDateString()
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim FinancialEntities As FinancialEntityList
        Dim PO As InventoryDetail
        ' Starts at zero on each call, so it holds one order's sum. For example, lines of 1500 and
        ' 250 give 1750, which is also added to _Total.
        Dim PO_Total As Long

        If _PurchaseOrder IsNot Nothing Then
            FinancialEntities = New FinancialEntityList
            FinancialEntities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _PurchaseOrder.PrimaryEntityID)
            lblInvoice.Text = _PurchaseOrder.AddNumber
            ' The first entity found for the order's primary entity ID supplies the vendor name.
            lblVendor.Text = FinancialEntities.Item(0).DisplayName
            lblDate.Text = _PurchaseOrder.DatePosted

            For Each PO In _PurchaseOrderDetails
                PO_Total += PO.UnitRcvTotalAmount
            Next
            _Total += PO_Total
            lblTotal.Text = MoneyFormat(PO_Total)
        End If
    End Sub
    Private Sub rptPeriodPurchaseOrders_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Setting EOF to True ends the detail rows, while each False produces one more
        ' Detail_Format for the order just loaded.
        If _PurchaseOrderEnumerator.MoveNext Then
            _PurchaseOrder = _PurchaseOrderEnumerator.Current
            _PurchaseOrderDetails.DBFind(True, InventoryDetailList.DBFindEnum.ByTransactionID, _PurchaseOrder.TransactionID)
            eArgs.EOF = False
        Else
            eArgs.EOF = True
        End If
    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        lblTotalFTR.Text = MoneyFormat(_Total)
    End Sub

End Class
