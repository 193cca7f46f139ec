' Builds a credit-reason report with one detail row per distinct SSNString among the customers on
' the given invoices. Setting Invoices loads the customers and inventory details for each
' transaction, keeps one customer per SSNString sorted by SSNString then name, and prepares an
' enumerator, so Invoices must be set before the report runs. FetchData hands the next resident to
' Detail_Format. Detail_Format matches every customer record sharing that SSNString, lists each
' detail's credit reason and amount, and adds into per-reason tallies and running totals.
' ReportFooter_Format then prints those totals and a per-reason summary.
Imports libLockdown
Public Class rptINVInvoiceCreditReasons
    Private _Residents As New CustomerEntityList
    Private _Resident As CustomerEntity
    ''' <summary>
    ''' Created at the end of the Invoices setter and advanced only by FetchData; it stays Nothing
    ''' until Invoices is assigned.
    ''' </summary>
    Private _ResidentEnumerator As CustomerEntityList.CustomerEntitiesEnumerator
    Private _InvoiceDetails As New InventoryDetailList

    Private _Invoices As TransactionList
    ''' <summary>
    ''' Sum of each resident's TotalCreditReasonAmount from GetResidentTotals, reset at ReportStart
    ''' and printed as "Retail" in the footer.
    ''' </summary>
    Private _TotalAmount As Long
    ''' <summary>
    ''' Counts every inventory detail line listed, not orders; the footer shows it as "Credit(s)".
    ''' </summary>
    Private _NumOrders As Long
    ''' <summary>
    ''' Keyed by trimmed reason text with occurrence counts as values; being a SortedList, the
    ''' footer prints reasons in key order.
    ''' </summary>
    Private _CreditReasonOccurences As New SortedList
    ''' <summary>
    ''' Shares its keys with _CreditReasonOccurences and holds the summed ReceiptSubtotalAmount per
    ''' reason; print order comes from the sorted list.
    ''' </summary>
    Private _CreditReasonAmounts As New Hashtable
    Private _Shade As Boolean
    ''' <summary>
    ''' Holds every customer record for the invoices, including several that share one SSNString;
    ''' Detail_Format filters it per resident.
    ''' </summary>
    Public _CustomerEntities As New CustomerEntityList
    Private _CustomerName As String
    Public Property CustomerName() As String
        Get
            Return _CustomerName
        End Get
        Set(ByVal Value As String)
            _CustomerName = Value
        End Set
    End Property
    Public Property Invoices() As TransactionList
        Get
            Return _Invoices
        End Get
        Set(ByVal Value As TransactionList)
            _Invoices = Value

            Dim Invoice As Transaction
            Dim Resident As CustomerEntity
            Dim InvoiceDetailCount As Integer = 0

            ' Clearing first makes each assignment replace the earlier data instead of adding to
            ' it.
            _Residents.Clear()
            _InvoiceDetails.Clear()
            _CustomerEntities.Clear()
            _CreditReasonOccurences.Clear()
            _CreditReasonAmounts.Clear()
            For Each Invoice In _Invoices
                _CustomerEntities.DBFind(False, CustomerEntityList.DBFindEnum.ByTransactionID, Invoice.TransactionID)
                _InvoiceDetails.DBFind(False, InventoryDetailList.DBFindEnum.ResidentSaleDetailsByTransactionID, Invoice.TransactionID)
                ' An unchanged count means the resident-sale lookup added no rows for this
                ' transaction, so all of its details are loaded instead. For example, 3 rows after
                ' the first invoice and still 3 after this lookup triggers the fallback.
                If _InvoiceDetails.Count = InvoiceDetailCount Then
                    _InvoiceDetails.DBFind(False, InventoryDetailList.DBFindEnum.ByTransactionID, Invoice.TransactionID)
                End If
                InvoiceDetailCount = _InvoiceDetails.Count
            Next

            ' Only the first record seen for each SSNString is copied into _Residents, giving one
            ' report row per person.
            For Each Resident In _CustomerEntities
                If _Residents.Find(CustomerEntityList.FindEnum.BySSNString, Resident.SSNString) Is Nothing Then
                    _CustomerEntities.CopyInto(_Residents.BaseDataset, "CustomerEntityID = " & Resident.CustomerEntityID, DataViewRowState.CurrentRows)
                End If
            Next

            ' An empty filter keeps every row; only the sort order is set before the enumerator is
            ' taken.
            _Residents.ActivateFilter("", "SSNString ASC, LastName ASC, FirstName ASC", DataViewRowState.CurrentRows)
            _ResidentEnumerator = _Residents.GetEnumerator
        End Set
    End Property
    Private _iPageNumber As Long = 0
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            Me._sTitle = Value
            Me.Document.Name = Value
        End Set
    End Property
    Private _sTitle As String = ""

    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal Value As String)
            Me._sSubTitle = Value
        End Set
    End Property
    Private _sSubTitle As String = ""

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' Incremented before the text is built, so the first page footer reads "Page 1".
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        txtPrintDate.Text = "Printed " & Date.Now & vbCrLf & TimeZone.CurrentTimeZone.StandardName & vbCrLf & Globals.GlobalSettings.CurrentUser.UserName.Trim()
    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        _NumOrders = 0
        _TotalAmount = 0
        ' The footer appends its lines, so a rerun starts them empty.
        txtCreditReasonSum.Text = ""
        txtOccurence.Text = ""
        txtCreditTotalAmount.Text = ""

        ' Resetting to zero lets PageHeader_Format treat the next first page as page zero on a
        ' rerun.
        _iPageNumber = 0
        FormatHeader(Me.ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)
    End Sub
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format

        Me.lblTitlePerPage.Text = _sTitle

        ' The first page's header formats before any footer increments the counter, so it is
        ' always shown; later pages follow the user option.
        If _iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            Me.PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If
        If _iPageNumber > 0 Then
            Me.lblTitlePerPage.Visible = True
        End If
    End Sub


    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format

        ' Set the Report Title.
        Me.lblTitle.Text = Me._sTitle
        'set the customer name
        Me.lblCustomerName.Text = Me._CustomerName
        ' Set the ReportSubTitle.
        If Me._sSubTitle.Length > 0 Then
            Me.lblSubTitle.Text = Me._sSubTitle
            Me.lblSubTitle.Visible = True
        Else
            Me.lblSubTitle.Visible = False
        End If

    End Sub
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim TotalReceiptSubtotalAmount, TotalCreditReasonAmount, TotalLocalCreditReasonAmount, TotalCreditAmount As Long
        If Not _Resident Is Nothing Then
            lblSSN.Text = _Resident.SSNString
            lblName.Text = _Resident.Name
            ' Doubling single quotes keeps an SSNString containing an apostrophe from breaking the
            ' filter expression.
            _CustomerEntities.ActivateFilter("SSNString = '" & Replace(_Resident.SSNString, "'", "''") & "'", "", DataViewRowState.CurrentRows)

            Dim sSQL As String = ""

            ' Joins every matching record into one OR expression, e.g. IDs 12 and 40 give
            ' "CustomerEntityID = 12 OR CustomerEntityID = 40".
            For Each CustomerEntity As CustomerEntity In _CustomerEntities
                If sSQL.Trim.Length < 1 Then
                    sSQL = "CustomerEntityID = " & CustomerEntity.CustomerEntityID
                Else : sSQL &= " OR CustomerEntityID = " & CustomerEntity.CustomerEntityID
                End If
            Next

            ' Of the totals passed in, only TotalCreditReasonAmount is used afterwards, when it is
            ' added to _TotalAmount.
            _InvoiceDetails.GetResidentTotals(sSQL, TotalCreditAmount, TotalReceiptSubtotalAmount, TotalCreditReasonAmount, TotalLocalCreditReasonAmount, True)

            _InvoiceDetails.ActivateFilter(sSQL, "LineMessage ASC", DataViewRowState.CurrentRows)

            Dim InventoryDetail As InventoryDetail
            Dim sCreditList As New CreditReasonList

            sCreditList.DBFind(True, libLockdown.CreditReasonList.DBFindEnum.AllCurrent, 0)
            Dim CreditReason As CreditReason
            Dim sNoReason As String = "No Reason Set"
            Dim sShortCreditReason As String = ""
            Dim sCreditDollar As String = ""
            For Each InventoryDetail In _InvoiceDetails
                CreditReason = sCreditList.Find(CreditReasonList.FindEnum.ByCreditReasonID, InventoryDetail.CreditReason)

                sShortCreditReason = If(sShortCreditReason, "")
                Dim sCreditReason As String = ""


                ' A detail with no matching reason, or one without a description, is shown and
                ' tallied as "No Reason Set".
                If Not CreditReason Is Nothing AndAlso Not CreditReason.CodeDescription Is Nothing Then
                    sShortCreditReason &= CreditReason.CodeDescription & vbCrLf
                    sCreditDollar &= MoneyFormat(InventoryDetail.ReceiptSubtotalAmount) & vbCrLf
                    ' The trimmed description is the tally key, while the untrimmed one is what
                    ' gets displayed.
                    sCreditReason = CreditReason.CodeDescription.Trim
                Else
                    sShortCreditReason &= sNoReason & vbCrLf
                    sCreditDollar &= MoneyFormat(InventoryDetail.ReceiptSubtotalAmount) & vbCrLf
                    sCreditReason = sNoReason
                End If
                ' Adds one blank amount line per 35 characters of reason, so each amount stays
                ' level with its reason when it wraps. Integer division drops the remainder: a
                ' 40-character reason gives one extra line.
                For i As Integer = 1 To sCreditReason.Length \ 35
                    sCreditDollar &= vbCrLf
                Next


                ' Tallies are not reset per resident, so they cover every row on the report for
                ' the footer summary.
                If Not _CreditReasonOccurences.ContainsKey(sCreditReason) Then
                    _CreditReasonOccurences.Add(sCreditReason, 1)
                    _CreditReasonAmounts.Add(sCreditReason, InventoryDetail.ReceiptSubtotalAmount)
                Else
                    _CreditReasonOccurences(sCreditReason) += 1
                    _CreditReasonAmounts(sCreditReason) += InventoryDetail.ReceiptSubtotalAmount
                End If

                _NumOrders += 1
            Next
            txtCreditReason.Text = sShortCreditReason

            ' Leaves _InvoiceDetails unfiltered once this row's text is built.
            _InvoiceDetails.DeactivateFilter()
            txtAmount.Text = sCreditDollar
            _TotalAmount += TotalCreditReasonAmount
            ' _Shade starts False, so the first row is white and rows alternate after it.
            If _Shade Then
                Me.Detail.BackColor = Color.Gainsboro
            Else
                Me.Detail.BackColor = Color.White
            End If
            _Shade = Not _Shade
        End If
    End Sub
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Setting EOF to False asks for another detail row; at the end _Resident becomes Nothing,
        ' and Detail_Format's guard then skips the final format.
        If _ResidentEnumerator.MoveNext Then
            eArgs.EOF = False
            _Resident = _ResidentEnumerator.Current
        Else
            eArgs.EOF = True
            _Resident = Nothing
        End If
    End Sub
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        lblTotalAmount.Text = "Retail:  " & MoneyFormat(_TotalAmount)
        lblNumResidents.Text = _NumOrders.ToString & " Credit(s)"

        Dim values As System.Collections.IDictionaryEnumerator
        Dim value As Object
        Dim KeyValuePair As DictionaryEntry
        Dim lPer As Integer

        ' Each 40 characters of reason text adds one padding line. An 85-character reason gives 85
        ' \ 40 = 2 blank lines in the count and amount columns.
        Dim width As Object = 40.0
        values = _CreditReasonOccurences.GetEnumerator
        While values.MoveNext

            value = values.Current
            KeyValuePair = CType(value, DictionaryEntry)

            ' Padding goes into the other two columns before their values, so each count and
            ' amount lines up with the last wrapped line of its reason.
            txtCreditReasonSum.Text &= (KeyValuePair.Key.Trim() & ": " & vbCrLf)
            lPer = KeyValuePair.Key.Trim.Length
            For i As Integer = 1 To lPer \ width
                txtOccurence.Text &= "" & vbCrLf
                txtCreditTotalAmount.Text &= "" & vbCrLf
            Next

            ' The lookup uses the trimmed key; keys were stored trimmed, so it finds the summed
            ' amount.
            txtCreditTotalAmount.Text &= MoneyFormat(CLng(_CreditReasonAmounts(KeyValuePair.Key.Trim))) & vbCrLf
            txtOccurence.Text &= KeyValuePair.Value & vbCrLf


        End While
    End Sub

End Class
