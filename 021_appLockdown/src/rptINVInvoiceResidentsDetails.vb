' Builds a per-resident invoice report whose rows are supplied in code: setting Invoices loads the
' customer entities and inventory details for every transaction and collapses the entities into
' one resident per SSNString, sorted by last then first name. Each FetchData call either moves to
' the next resident, where GetHeader filters the details to that resident's entity IDs and sets
' the group header values and running totals, or emits one detail row summing that resident's
' lines for a single order date. The enumerators keep their position between calls, so Invoices
' must be set before the report runs.
Imports libLockdown

Public Class rptINVInvoiceResidentsDetails
    Private _Residents As New CustomerEntityList
    Private _Resident As CustomerEntity
    ''' <summary>
    ''' Assigned only in the Invoices setter; FetchData advances it once per resident.
    ''' </summary>
    Private _ResidentEnumerator As CustomerEntityList.CustomerEntitiesEnumerator
    Private _InvoiceDetails As New InventoryDetailList
    Private _InvoiceDetail As New InventoryDetail
    ''' <summary>
    ''' Walks the current resident's details in DateOrdered order; Nothing tells the next FetchData
    ''' call to advance to a new resident.
    ''' </summary>
    Private _InvoiceEnumerator As InventoryDetailList.InventoryDetailsEnumerator
    Private _Invoices As TransactionList
    ''' <summary>
    ''' Sum of each resident's post total from GetResidentTotals, shown in the report footer.
    ''' </summary>
    Private _TotalAmount As Long
    ''' <summary>
    ''' Incremented once per GetHeader call, so it counts residents rather than transactions.
    ''' </summary>
    Private _NumOrders As Long
    Private _Date As String
    Private _SubAmount As Long
    Public _CustomerEntities As New CustomerEntityList
    Private _CustomerName As String
    Private ResidentID As String
    Private Amount As String
    Private Comment As String
    Private sName As String

    Public Property CustomerName() As String
        Get
            Return _CustomerName
        End Get
        Set
            Me._CustomerName = Value
        End Set
    End Property
    Public Property Invoices() As TransactionList
        Get
            Return _Invoices
        End Get
        Set
            _Invoices = Value
            Dim m As Transaction
            Dim c As CustomerEntity
            Dim ItemCount As Integer = 0
            ' All three lists are cleared first so a second assignment does not mix in earlier
            ' data.
            _Residents.Clear()
            _InvoiceDetails.Clear()
            _CustomerEntities.Clear()
            For Each m In _Invoices
                _CustomerEntities.DBFind(False, CustomerEntityList.DBFindEnum.ByTransactionID, m.TransactionID)
                _InvoiceDetails.DBFind(False, InventoryDetailList.DBFindEnum.ByTransactionID, m.TransactionID)
                ' ItemCount holds the detail count left after the previous transaction, so an
                ' unchanged count after the first DBFind triggers a second lookup for the same
                ' transaction.
                If (_InvoiceDetails.Count = ItemCount) Then _InvoiceDetails.DBFind(False, InventoryDetailList.DBFindEnum.ByTransactionID, m.TransactionID)
                ItemCount = _InvoiceDetails.Count
            Next
            ' Several entities can share one SSNString; only the first one seen is copied, giving
            ' one group per person, while GetHeader later gathers all of that person's entity IDs.
            For Each c In _CustomerEntities
                If (_Residents.Find(CustomerEntityList.FindEnum.BySSNString, c.SSNString) Is Nothing) Then
                    _CustomerEntities.CopyInto(_Residents.BaseDataset, "CustomerEntityID = " & c.CustomerEntityID)
                End If
            Next
            ' The empty filter keeps every row; the sort sets the order of the resident groups.
            _Residents.ActivateFilter("", "LastName ASC, FirstName ASC")
            _ResidentEnumerator = _Residents.GetEnumerator
        End Set
    End Property

    Private _sTitle As String = ""
    Private _sSubTitle As String = ""
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set
            _sTitle = Value
            Me.Document.Name = Value
        End Set
    End Property
    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set
            _sSubTitle = Value
        End Set
    End Property


    Private _iPageNumber As Long = 0

    Sub New()

        InitializeComponent()

        Me.Fields.Add("ResidentID")
        Me.Fields.Add("Amount")
        Me.Fields.Add("Name")
        Me.Fields.Add("Comment")

    End Sub

    Private Sub PageFooter_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageFooter.Format

        ' Incremented in the footer, so the count is still 0 while the first page header formats.
        _iPageNumber += 1

        ReportFooterSettings(lblSiteName)

        Me.lblPage.Text = "Page " & _iPageNumber & " of "
        Me.lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString

    End Sub
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        _NumOrders = 0
        _TotalAmount = 0
        _iPageNumber = 0
        FormatHeader(Me.ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)

    End Sub

    Private Sub PageHeader_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        Me.lblTitlePerPage.Text = _sTitle
        ' The first page header is always shown; later ones follow the user option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If
        If _iPageNumber > 0 Then Me.lblTitlePerPage.Visible = True
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        Me.lblTitle.Text = _sTitle
        Me.lblCustomerName.Text = _CustomerName
        If _sSubTitle.Length > 0 Then
            Me.lblSubTitle.Text = _sSubTitle
            Me.lblSubTitle.Visible = True
        Else
            Me.lblSubTitle.Visible = False
        End If
    End Sub
    Private Sub Detail_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail.Format
        lblDate.Text = _Date
        ' Shows the date and daily sum left by the FetchData call that produced this row.
        lblSubAmount.Text = MoneyFormat(_SubAmount)
    End Sub
    ''' <summary>
    ''' Does nothing without a current resident; otherwise fills the ByRef values for the group
    ''' header, adds to the footer totals and leaves _InvoiceEnumerator before the resident's first
    ''' detail for FetchData.
    ''' </summary>
    Private Sub GetHeader(ByRef ResidentID As String, ByRef Name As String, ByRef Amount As String, ByRef Comment As String)
        Dim pre, post, discount, orderCount As Long
        If (Not _Resident Is Nothing) Then
            ResidentID = _Resident.SSNString
            Name = _Resident.Name
            ' Filtering by SSNString brings back every entity ID that the Invoices setter merged
            ' into this resident.
            _CustomerEntities.ActivateFilter("SSNString = '" & _Resident.SSNString & "'")
            Dim CustomerFilter As String = ""
            For Each c As CustomerEntity In _CustomerEntities
                If CustomerFilter.Trim.Length < 1 Then
                    ' For IDs 5 and 9 the result is "CustomerEntityID = 5 OR CustomerEntityID =
                    ' 9".
                    CustomerFilter = "CustomerEntityID = " & c.CustomerEntityID
                Else
                    CustomerFilter &= " OR CustomerEntityID = " & c.CustomerEntityID
                End If
            Next
            ' Drops the previous resident's filter before totals are computed with this one.
            _InvoiceDetails.DeactivateFilter()
            _InvoiceDetails.GetResidentTotals(CustomerFilter, pre, post, discount, orderCount, True)
            _InvoiceDetails.ActivateFilter(CustomerFilter, "LineMessage ASC")
            Dim sComment As String = ""
            Dim tComment As String = ""
            ' Sorting by LineMessage puts equal messages next to each other, so comparing with the
            ' previous trimmed message keeps one copy of each: "A", "A", "B" gives "A" and "B" on
            ' separate lines. Blank messages are skipped and do not reset tComment.
            For Each m As InventoryDetail In _InvoiceDetails
                If m.LineMessage.Trim.Length > 0 Then
                    If (m.LineMessage.Trim <> tComment) Then
                        If sComment.Length > 0 Then sComment &= vbCrLf
                        sComment &= m.LineMessage.Trim
                    End If
                    tComment = m.LineMessage.Trim
                End If
            Next

            Comment = sComment
            _InvoiceDetails.DeactivateFilter()
            ' FetchData's same-day grouping depends on this date order.
            _InvoiceDetails.ActivateFilter(CustomerFilter, "DateOrdered ASC", DataViewRowState.CurrentRows)
            _InvoiceEnumerator = _InvoiceDetails.GetEnumerator
            Amount = MoneyFormat(post)
            _TotalAmount += post
            _NumOrders += 1
        End If
    End Sub

    Private Sub rptTransactions_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData

        Dim sameDay As Boolean = False
        ' When continuing a resident, Current is the detail whose differing date ended the
        ' previous call's loop, so it starts the new day's sum.
        If (Not _InvoiceEnumerator Is Nothing) Then
            eArgs.EOF = False

            _InvoiceDetail = _InvoiceEnumerator.Current
            _Date = _InvoiceDetail.DateOrdered.ToShortDateString
            ' Line amount is price times quantity plus four tax amounts; price 200, quantity 2 and
            ' taxes 10, 0, 0, 0 give 410.
            _SubAmount = _InvoiceDetail.ResidentPrice * _InvoiceDetail.QtyOrdered + _InvoiceDetail.ResidentTaxAmount + _InvoiceDetail.ResidentTaxAmount2 + _InvoiceDetail.ResidentTaxAmount3 + _InvoiceDetail.ResidentTaxAmount4
            ' Following details are added while their short date string matches. Lines of 410 and
            ' 100 on one day, then a later date, give a row of 510, with the enumerator left on
            ' the later detail.
            Do While Not sameDay
                If (_InvoiceEnumerator.MoveNext) Then
                    _InvoiceDetail = _InvoiceEnumerator.Current

                    If (_InvoiceDetail.DateOrdered.ToShortDateString = _Date) Then
                        _SubAmount += _InvoiceDetail.ResidentPrice * _InvoiceDetail.QtyOrdered + _InvoiceDetail.ResidentTaxAmount + _InvoiceDetail.ResidentTaxAmount2 + _InvoiceDetail.ResidentTaxAmount3 + _InvoiceDetail.ResidentTaxAmount4
                    Else
                        sameDay = True
                    End If
                Else
                    sameDay = True
                    ' Exhausted, so the next call moves on to the next resident.
                    _InvoiceEnumerator = Nothing
                End If
            Loop
        Else
            If (_ResidentEnumerator.MoveNext) Then
                eArgs.EOF = False
                _Resident = _ResidentEnumerator.Current
                ResidentID = ""
                Amount = ""
                Comment = ""
                Name = ""
                ' GetHeader leaves the new enumerator before its first detail, which is why
                ' MoveNext comes next.
                GetHeader(ResidentID, Name, Amount, Comment)
                Me.Fields("ResidentID").Value = ResidentID
                If (_InvoiceEnumerator.MoveNext) Then
                    _InvoiceDetail = _InvoiceEnumerator.Current
                    _Date = _InvoiceDetail.DateOrdered.ToShortDateString
                    _SubAmount = _InvoiceDetail.ResidentPrice * _InvoiceDetail.QtyOrdered + _InvoiceDetail.ResidentTaxAmount + _InvoiceDetail.ResidentTaxAmount2 + _InvoiceDetail.ResidentTaxAmount3 + _InvoiceDetail.ResidentTaxAmount4
                    Do While Not sameDay
                        If (_InvoiceEnumerator.MoveNext) Then
                            _InvoiceDetail = _InvoiceEnumerator.Current

                            If (_InvoiceDetail.DateOrdered.ToShortDateString = _Date) Then
                                _SubAmount += _InvoiceDetail.ResidentPrice * _InvoiceDetail.QtyOrdered + _InvoiceDetail.ResidentTaxAmount + _InvoiceDetail.ResidentTaxAmount2 + _InvoiceDetail.ResidentTaxAmount3 + _InvoiceDetail.ResidentTaxAmount4
                            Else
                                sameDay = True
                            End If
                        Else
                            sameDay = True
                            _InvoiceEnumerator = Nothing
                        End If
                    Loop
                Else
                    ' A resident without details still yields one row, with a blank date and a
                    ' zero amount.
                    _Date = ""
                    _SubAmount = 0
                    _InvoiceEnumerator = Nothing
                End If
            Else
                ' Running out of residents ends the report.
                eArgs.EOF = True
                _Resident = Nothing
            End If
        End If
    End Sub

    Private Sub ReportFooter_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        Me.lblTotalAmount.Text = "Retail:  " & MoneyFormat(_TotalAmount)
        Me.lblNumResidents.Text = _NumOrders.ToString & " Resident Order(s)"
    End Sub

    Private Sub GroupHeader1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
        ' These values were set by GetHeader during the FetchData call that started this resident.
        Me.lblName.Text = Name
        Me.lblID.Text = Fields("ResidentID").Value
        Me.txtComment.Text = Comment
        Me.lblAmount.Text = Amount
    End Sub

End Class
