' Builds a commissary sales report from posted customer invoices between StartDate and EndDate,
' totalled per resident and product group. ReportStart loads the invoices, the invoice details and
' the product groups. When daily subtotals are off, it also loads the entities linked to the
' invoices through their posting pairs. FetchData then walks these lists through locked
' enumerators, emitting one record per entity and product group; in daily mode it first gathers
' each posting day's invoices and entities in turn. Detail formatting adds each group amount to
' running totals, which the entity, date and report footers print and then reset.
Imports libLockdown
Imports libLockdown.Globals
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document

Partial Public Class rptCommissaryDailySales
    Inherits GrapeCity.ActiveReports.SectionReport
    Private _Entities As New FinancialEntityList
    Private _InvoiceDetails As New InvoiceDetailList
    Private _Invoices As New TransactionList
    Private _ProductGroups As New ProductGroupList
    Private _Produts As New ProductList
    Private _StartDate As Date
    Private _EndDate As Date
    ''' <summary>
    ''' These enumerators and current items form the cursor that FetchData advances; the Detail and
    ''' group formats read _Entity, _ProductGroup and _Invoice to decide what to show.
    ''' </summary>
    Private _EntityEnumerator As FinancialEntityList.EntityEnumerator
    Private _InvoiceEnumerator As TransactionList.TransactionsEnumerator
    Private _Invoice As Transaction
    Private _Entity As FinancialEntity
    Private _ProductGroup As ProductGroup
    Private _ProductGroupEnumerator As ProductGroupList.ProductGroupsEnumerator
    ''' <summary>
    ''' Location prefix matched against Location1 in daily mode, and shown as the date header's
    ''' location label when it is not empty.
    ''' </summary>
    Public Filter As String = ""
    Private _IncludeDailySubtotals As Boolean = False
    ''' <summary>
    ''' Running totals in the units GetTotals returns for totalamt; the resident footer clears the
    ''' entity total, the date footer the daily total and the report footer the grand total, each
    ''' right after printing it.
    ''' </summary>
    Private _EntityCommissaryTotal As Long = 0
    Private _TotalCommissary As Long = 0
    Private _DailyTotal As Long = 0
    Private _GrandTotal As Long = 0
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Public Property IncludeDailySubtotals() As Boolean
        Get
            Return _IncludeDailySubtotals
        End Get
        Set(ByVal Value As Boolean)
            _IncludeDailySubtotals = Value
        End Set
    End Property

    Public Property StartDate() As Date
        Get
            Return _StartDate
        End Get
        Set(ByVal Value As Date)
            _StartDate = Value
        End Set
    End Property

    Public Property EndDate() As Date
        Get
            Return _EndDate
        End Get
        Set(ByVal Value As Date)
            _EndDate = Value
        End Set
    End Property

    Public Property Title() As String
        Get
            Title = _sTitle
        End Get

        Set(ByVal Value As String)
            _sTitle = Value
            ' Setting the title also names the generated document.
            Me.Document.Name = Value

        End Set
    End Property

    Public Property SubTitle() As String
        Get
            SubTitle = _sSubTitle
        End Get

        Set(ByVal Value As String)
            _sSubTitle = Value
        End Set
    End Property


    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Unbound fields that FetchData fills for each record; the date group header reads Date.
        Fields.Add("EntityID")
        Fields.Add("Date")

    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' The counter rises only here, so it counts pages whose footer has been formatted.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & DateTime.Now
    End Sub
    Private Sub CommissarySales_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        _iPageNumber = 0

        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

    End Sub
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle

        ' The counter is still 0 while the first page header formats, so the first page always
        ' shows the header and later pages follow the user option.
        If _iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            Me.PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If

        If _iPageNumber > 0 Then Me.lblTitlePerPage.Visible = True

    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle

        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If


    End Sub
    Private Sub gpInmateDateEnd_Footer(ByVal sender As Object, ByVal e As System.EventArgs) Handles gpDateLocationEnd.Format
        ' Prints the day's amount and starts the next day from zero.
        lblDailyTotal.Text = MoneyFormat(_DailyTotal)
        _DailyTotal = 0

    End Sub
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format

        ' Prints the grand total and clears it, so a second run of the same report starts from
        ' zero.
        lblGrandTotal.Text = MoneyFormat(_GrandTotal)
        lblGrandTTLFTR.Visible = True
        lblGrandTotal.Visible = True

        _GrandTotal = 0

    End Sub

    Private Sub DailySales_Group1Header(ByVal sender As Object, ByVal e As System.EventArgs) Handles gpDateLocation.Format

        ' _Invoice is only set in daily mode, so with daily subtotals off the date group stays
        ' hidden.
        If (Not _Invoice Is Nothing) AndAlso _Entities.Count > 0 Then

            lblgpDate.Text = Fields("Date").Value
            If Filter.Length > 0 Then lblgpLocation.Text = Filter
            gpDateLocation.Visible = True
            gpDateLocationEnd.Visible = True
        Else
            gpDateLocation.Visible = False
            gpDateLocationEnd.Visible = False
        End If

    End Sub
    Private Sub DailySales_Group2Header(ByVal sender As Object, ByVal e As System.EventArgs) Handles gpInmateNameID.Format

        ' Only resident entities get a name and ID header and footer.
        If (_Entity IsNot Nothing) AndAlso _Entity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
            lblgpResidentID.Text = _Entity.ResidentIDString
            lblgpResidentName.Text = _Entity.Name
            gpInmateNameID.Visible = True
            gpInmateNameIDEnd.Visible = True
        Else
            gpInmateNameID.Visible = False
            gpInmateNameIDEnd.Visible = False
        End If

    End Sub
    Private Sub DailySales_DetailFormat(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim oProductsList As New ProductList
        Dim oUserList As New UserList
        Dim qty1 As Long = 0
        Dim qty2 As Long = 0
        Dim totalamt As Long = 0
        Dim totalcashamt As Long = 0

        If Not _ProductGroup Is Nothing AndAlso _
            Not _Entity Is Nothing AndAlso _Entity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then

            lblItemGroup.Text = _ProductGroup.Name

            ' GetTotals fills qty1, qty2, totalamt and totalcashamt by reference from this
            ' entity's details with a positive amount in the current group; only totalamt is used
            ' here.
            _InvoiceDetails.GetTotals("OrderEntityID = " & _Entity.EntityID & " AND TotalAmount > 0", _
                                        _ProductGroup.GroupID, qty1, qty2, totalamt, totalcashamt, False, False)
            If _InvoiceDetails.Count > 0 Then
                lblGroupAmount.Text = MoneyFormat(totalamt)
                _EntityCommissaryTotal += totalamt
                _TotalCommissary += totalamt
                _DailyTotal += totalamt
                _GrandTotal += totalamt

                Dim oTransactions As TransactionList
                ' In daily mode the current invoice supplies the user; otherwise _Invoice is
                ' Nothing and the user comes from the transaction of the first invoice detail.
                If Not _Invoice Is Nothing Then

                    oUserList.DBFind(UserList.DBFindEnum.ByUserID, _Invoice.UserID)
                Else
                    oTransactions = New TransactionList

                    oTransactions.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _InvoiceDetails.Item(0).InvoiceID)
                    oUserList.DBFind(UserList.DBFindEnum.ByUserID, oTransactions.Item(0).UserID)
                End If
                If oUserList.Count > 0 Then
                    lblUserLastName.Text = oUserList(0).LastName
                Else
                    lblUserLastName.Text = "NOT FOUND"
                End If
                ' Rows whose group total is zero are hidden, although the totals above have
                ' already added the zero.
                If totalamt = 0 Then
                    Me.Detail.Visible = False
                Else
                    Me.Detail.Visible = True
                End If
            Else
                Me.Detail.Visible = False

            End If

        Else
            Me.Detail.Visible = False

        End If

    End Sub

    Private Sub DailySales_Group2Footer(ByVal sender As Object, ByVal e As System.EventArgs) Handles gpInmateNameIDEnd.Format

        lblgpTTLAmount.Text = MoneyFormat(_EntityCommissaryTotal)
        _EntityCommissaryTotal = 0
    End Sub

    Private Sub DailySales_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Loads every posted customer invoice in the date range; both modes start from this list.
        _Invoices.DBFind(True, TransactionList.DBFindEnum.CustomerInvoicesAllPosted, 0, 0, _StartDate, _EndDate)

        If Not _IncludeDailySubtotals Then
            _InvoiceDetails.Clear()
            _Entities.Clear()

            ' Collects the details of all invoices into one list, so later per-entity filters see
            ' the whole range.
            For Each oInvoice As Transaction In _Invoices
                _InvoiceDetails.DBFind(False, InvoiceDetailList.DBFindEnum.ByInvoiceID, oInvoice.InvoiceID)
            Next

            For Each oTransaction As Transaction In _Invoices
                Dim PostingPairs As New TransactionList

                ' Entities come from the posting pairs whose check transaction is this invoice,
                ' taking each pair's primary entity.
                PostingPairs.DBFind(True, TransactionList.DBFindEnum.ByCheckTransactionID, oTransaction.TransactionID)

                For Each oTransactionPair As Transaction In PostingPairs
                    _Entities.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, oTransactionPair.PrimaryEntityID)
                Next oTransactionPair
            Next oTransaction

            ' Residents print in last-name, then first-name order.
            _Entities.ActivateFilter("", "LastName ASC, FirstName ASC", DataViewRowState.CurrentRows)
            _EntityEnumerator = _Entities.GetLockedEnumerator
        End If

        ' Date order lets daily mode read one posting day's invoices as a contiguous run.
        _Invoices.ActivateFilter("", "DatePosted ASC", DataViewRowState.CurrentRows)
        _InvoiceEnumerator = _Invoices.GetLockedEnumerator
        _ProductGroups.DBFind(ProductGroupList.DBFindEnum.All, 0)
        _ProductGroupEnumerator = _ProductGroups.GetLockedEnumerator

        FormatHeader(ReportHeader)

    End Sub

    Private Sub DailySales_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Dim dtCurrentDate As Date
        Dim count As Integer = 0
        Dim invoicepair As New TransactionList

        eArgs.EOF = False

        If _IncludeDailySubtotals Then
            ' A new day starts only when no entity is pending and another invoice exists.
            If _Entity Is Nothing AndAlso _InvoiceEnumerator.MoveNext Then
                If Not _Invoice Is Nothing Then
                    ' Every day after the first starts on a new page if the previous date header
                    ' was shown.
                    If gpDateLocation.Visible Then
                        gpDateLocation.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.Before
                    Else
                        gpDateLocation.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.None
                    End If
                End If
                _Invoice = _InvoiceEnumerator.Current
                dtCurrentDate = _Invoice.DatePosted

                'Get the total daily commission invoices to print.  This is set as a integer because a boolen flag will not
                'handle the recursive logic needed to control a new date group header
                _Invoices.ActivateFilter("DatePosted > '" & CDate(dtCurrentDate.ToShortDateString) & _
                                    "' AND DatePosted < '" & MaxDayDate(dtCurrentDate) & "'", "", DataViewRowState.CurrentRows)

                ' Counts this day's invoices, posted after midnight and before MaxDayDate; for
                ' example, three invoices on one date give count 3.
                count = _Invoices.Count

                _Invoices.DeactivateFilter()

                _InvoiceDetails.Clear()
                invoicepair.DBFind(False, TransactionList.DBFindEnum.ByCheckTransactionID, _Invoice.TransactionID)
                _InvoiceDetails.DBFind(False, InvoiceDetailList.DBFindEnum.ByInvoiceID, _Invoice.InvoiceID)

                ' With count 3 the loop runs twice, adding the next two invoices' pairs and
                ' details to the first one's, so all three of the day's invoices are gathered; a
                ' count of 0 or 1 adds nothing.
                Do Until (count - 1) <= 0
                    If _InvoiceEnumerator.MoveNext Then
                        _Invoice = _InvoiceEnumerator.Current
                    End If
                    invoicepair.DBFind(False, TransactionList.DBFindEnum.ByCheckTransactionID, _Invoice.TransactionID)
                    _InvoiceDetails.DBFind(False, InvoiceDetailList.DBFindEnum.ByInvoiceID, _Invoice.InvoiceID)
                    count -= 1
                Loop

                _Entities.Clear()

                For Each oTransaction As Transaction In invoicepair
                    _Entities.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, oTransaction.PrimaryEntityID)
                Next


                ' Keeps only entities whose Location1 starts with Filter, sorted by name.
                _Entities.ActivateFilter("Location1 like '" & Filter.Trim & "%'", "LastName ASC, FirstName ASC", DataViewRowState.CurrentRows)
                _EntityEnumerator = _Entities.GetLockedEnumerator

                If _EntityEnumerator.MoveNext Then
                    _Entity = _EntityEnumerator.Current
                    ' The first product group is taken along with the first entity, so the first
                    ' Detail of the day already has a group.
                    _ProductGroupEnumerator.MoveNext()
                    _ProductGroup = _ProductGroupEnumerator.Current
                    Fields("EntityID").Value = _Entity.EntityID
                    ' Date is set only here, so it changes once per posting day.
                    Fields("Date").Value = dtCurrentDate.ToShortDateString
                End If

            ElseIf Not _EntityEnumerator Is Nothing Then
                ' Within a day, each entity steps through every product group before the next
                ' entity starts.
                If _ProductGroupEnumerator.MoveNext Then
                    _ProductGroup = _ProductGroupEnumerator.Current
                Else
                    _ProductGroup = Nothing
                    _ProductGroupEnumerator.Reset()

                    If _EntityEnumerator.MoveNext Then
                        _Entity = _EntityEnumerator.Current
                        ' Restricts the details to this entity; when it has none, the EntityID
                        ' field keeps its previous value.
                        _InvoiceDetails.ActivateFilter("OrderEntityID = " & _Entity.EntityID, "", DataViewRowState.CurrentRows)
                        If _InvoiceDetails.Count > 0 Then
                            Fields("EntityID").Value = _Entity.EntityID
                        End If
                        If _ProductGroupEnumerator.MoveNext Then
                            _ProductGroup = _ProductGroupEnumerator.Current
                        End If

                    Else
                        ' Clearing both sends the next fetch back to the invoice branch to start
                        ' the next day.
                        _Entity = Nothing
                        _EntityEnumerator = Nothing
                    End If

                End If
            Else
                ' Reached when the invoice enumerator has returned no further invoice and no
                ' entity list is open; EOF ends the report once MoveNext fails.
                If _InvoiceEnumerator.MoveNext = False Then
                    eArgs.EOF = True
                End If
            End If

        Else

            ' Non-daily mode: a Nothing group means the previous entity is finished or none has
            ' started yet.
            If _ProductGroup Is Nothing Then

                _ProductGroupEnumerator.Reset()

                If _EntityEnumerator.MoveNext Then
                    _Entity = _EntityEnumerator.Current
                    _InvoiceDetails.ActivateFilter("OrderEntityID = " & _Entity.EntityID, "", DataViewRowState.CurrentRows)
                    If _InvoiceDetails.Count > 0 Then
                        Fields("EntityID").Value = _Entity.EntityID
                    End If
                    If _ProductGroupEnumerator.MoveNext Then
                        _ProductGroup = _ProductGroupEnumerator.Current
                    End If
                Else
                    ' No entities remain, so the report ends.
                    eArgs.EOF = True
                    _Entity = Nothing
                End If

            Else
                If _ProductGroupEnumerator.MoveNext Then
                    Me.Detail.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.None
                    _ProductGroup = _ProductGroupEnumerator.Current

                Else
                    ' A record with no group is still emitted, because EOF stays False, and its
                    ' Detail is hidden; the next fetch sees the Nothing and moves to the next
                    ' entity. With three product groups, for example, each entity yields four
                    ' records.
                    _ProductGroup = Nothing
                End If
            End If

        End If

    End Sub

End Class
