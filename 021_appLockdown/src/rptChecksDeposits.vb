' Builds a section report with one detail row per check, deposit, check void or EFT deposit, and a
' running total. Setting Transactions looks up the referenced entities in batches and creates the
' enumerator that FetchData advances, so the property must be set before the report runs. Each
' fetched transaction goes to Detail_Format, which fills the row and adds its signed amount to
' _TotalAmount, and the report footer prints that total. ReportStart resets the counters and, for
' a voiding report, loads the voided transactions that feed the per-check void comments.
Imports libLockdown

Public Class rptChecksDeposits
    Inherits GrapeCity.ActiveReports.SectionReport

    Public _Transactions As New TransactionList
    Private _Transaction As Transaction
    Private _VoidedTransactions As New TransactionList
    ''' <summary>
    ''' Created by the Transactions setter and advanced once per FetchData call.
    ''' </summary>
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' Sum of the signed row amounts, reset in ReportStart and printed by ReportFooter_Format.
    ''' </summary>
    Private _TotalAmount As Long
    Private _StartDate As Date
    Private _EndDate As Date
    Private _UseVoidDates As Boolean
    ''' <summary>
    ''' Reused list that is refilled by a database lookup for each CheckVoid row.
    ''' </summary>
    Private _tempTransactions As New TransactionList
    Private _IsPostingRpt As Boolean
    Private _IsVoidingRpt As Boolean = False
    Private _Shade As Boolean = False
    Private _Residents As FinancialEntityList
    ''' <summary>
    ''' Holds a parenthesised, comma-separated ID list that is passed to DBFind as one batch.
    ''' </summary>
    Private sbEntityIDList As New System.Text.StringBuilder
    ''' <summary>
    ''' Incremented in the page footer, so it stays 0 while the first page header is formatted.
    ''' </summary>
    Private _iPageNumber As Long = 0

    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Public Property StartDate() As Date
        Get
            Return _StartDate
        End Get
        Set(ByVal value As Date)
            _StartDate = value
        End Set
    End Property

    Public Property EndDate() As Date
        Get
            Return _EndDate
        End Get
        Set(ByVal value As Date)
            _EndDate = value
        End Set
    End Property

    Public Property UseVoidDates() As Boolean
        Get
            Return _UseVoidDates
        End Get
        Set(ByVal value As Boolean)
            _UseVoidDates = value
        End Set
    End Property

    Public Property Transactions() As TransactionList
        Get
            Return _Transactions
        End Get
        Set(value As TransactionList)
            Dim theTransaction As Transaction
            Dim ResidentCount As Integer
            ' Tracks IDs already seen, so an entity with several transactions is queried only
            ' once.
            Dim ResidentIDs As New ArrayList

            _Residents = New FinancialEntityList
            sbEntityIDList = New System.Text.StringBuilder

            For Each theTransaction In value
                If Not ResidentIDs.Contains(theTransaction.PrimaryEntityID) Then
                    ResidentIDs.Add(theTransaction.PrimaryEntityID)

                    ' A batch closes on the first new ID after 500 are queued, so a full batch
                    ' holds 501 IDs: ResidentCount reaches 500, the 501st ID takes the Else
                    ' branch, and the next ID opens a new "(" list.
                    If ResidentCount < 500 Then
                        'Fewer than 500, add to the IN Statement
                        If sbEntityIDList.Length = 0 Then
                            sbEntityIDList.Append("(")
                        Else
                            sbEntityIDList.Append(", ")
                        End If
                        sbEntityIDList.Append(theTransaction.PrimaryEntityID)
                        ResidentCount += 1
                    Else
                        '500 reached, close the IN and then find the residents
                        sbEntityIDList.Append(", ")
                        sbEntityIDList.Append(theTransaction.PrimaryEntityID)
                        sbEntityIDList.Append(")")
                        _Residents.DBFind(False, FinancialEntityList.DBFindEnum.EntityIDList, sbEntityIDList.ToString)
                        sbEntityIDList = New System.Text.StringBuilder
                        ResidentCount = 0
                    End If
                End If
            Next
            ' Sends the last partial batch, if there is one; an empty input list sends no query.
            If (Not ResidentCount = 0) Then
                sbEntityIDList.Append(")")
                _Residents.DBFind(False, FinancialEntityList.DBFindEnum.EntityIDList, sbEntityIDList.ToString)
            End If
            _Transactions = value
            ' The enumerator is created only after the lookups, and setting the property again
            ' restarts enumeration from the first transaction.
            _TransactionEnumerator = _Transactions.GetEnumerator
        End Set
    End Property

    Public Property IsPostingReport() As Boolean
        Get
            Return _IsPostingRpt
        End Get
        Set(ByVal value As Boolean)
            _IsPostingRpt = value
        End Set
    End Property

    Public Property IsVoidingReport() As Boolean
        Get
            Return _IsVoidingRpt
        End Get
        Set(ByVal value As Boolean)
            _IsVoidingRpt = value
        End Set
    End Property


    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
            ' Also names the generated document after the title.
            Document.Name = value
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

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        ' The counter is incremented first, so the first page reads "Page 1 of ".
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Dim TransactionIDList As String
        ' Resetting here lets a second run start again at page 1 with a zero total.
        _iPageNumber = 0
        lblTitlePerPage.Visible = False
        _TotalAmount = 0

        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

        ' Only a voiding report loads the rows found by TransactionIDInList for the IDs in
        ' _Transactions, and it does so in a single query.
        If _IsVoidingRpt Then
            TransactionIDList = _Transactions.BuildTransactionIDList
            _VoidedTransactions.DBFind(True, TransactionList.DBFindEnum.TransactionIDInList, TransactionIDList)
        End If
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        _Shade = False
        lblTitlePerPage.Text = _sTitle
        ' The first page header is always shown, while later ones follow the user option; the
        ' per-page title appears only after page one, where the report header already shows the
        ' title.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter()
        End If
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If
    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' The subtitle label is hidden when no subtitle was set.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(Sender As Object, E As EventArgs) Handles Detail.Format
        Dim Amount As Long
        Dim resident As FinancialEntity
        Dim VoidedChecks As TransactionList
        Dim VoidedComment As System.Text.StringBuilder
        Dim VoidedCheck As Transaction

        ' FetchData sets _Transaction to Nothing at end of data, so no row is formatted then.
        If _Transaction Is Nothing Then
            Exit Sub
        End If

        If Not _IsVoidingRpt Then
            lblDate.Text = _Transaction.DatePosted.ToShortDateString
        Else
            lblDate.Text = _Transaction.DateVoided.ToShortDateString
        End If

        ' Controls keep the previous row's text, so the void comment is cleared for every row.
        txtVoidedComment.Text = ""

        'Retrieve Name, Amount and Corresponding ID
        Select Case _Transaction.Type
            Case Transaction.TransactionType.Check
                If _IsVoidingRpt Then
                    VoidedChecks = New TransactionList
                    'Copy to new list whose dataset can be modified
                    If _VoidedTransactions.Count > 0 Then
                        ' Copies only the rows whose OrigTransactionID matches this check, into a
                        ' separate list that can then be filtered and sorted.
                        _VoidedTransactions.CopyInto(VoidedChecks.BaseDataset, "OrigTransactionID = " & _Transaction.TransactionID, DataViewRowState.CurrentRows)
                    End If
                    ' Sorting by ReissueNumber lists the void entries in reissue order.
                    VoidedChecks.ActivateFilter("", "ReissueNumber ASC")
                    'Build the voided comment
                    VoidedComment = New System.Text.StringBuilder
                    For Each VoidedCheck In VoidedChecks
                        ' Reissues get a prefix, e.g. CheckNumber 1042 with ReissueNumber 2 gives
                        ' "1042-2 "; entries with ReissueNumber 0 get no prefix.
                        If VoidedCheck.ReissueNumber > 0 Then
                            VoidedComment.Append(VoidedCheck.CheckNumber & "-" & VoidedCheck.ReissueNumber & " ")
                        End If
                        VoidedComment.Append(VoidedCheck.CommentOrig)
                        Dim theVoidingUser As User = Globals.GlobalSettings.Users.Find(VoidedCheck.UserID)
                        If Not theVoidingUser Is Nothing Then
                            VoidedComment.Append(", Voided By: " & theVoidingUser.DisplayName)
                        End If

                        ' Each entry that added text ends with a line break, so the entries stack
                        ' one per line.
                        If VoidedComment.Length > 0 Then
                            VoidedComment.Append(vbNewLine)
                        End If
                    Next

                    If VoidedComment.Length > 0 Then
                        txtVoidedComment.Visible = True
                        txtVoidedComment.Text = VoidedComment.ToString
                    End If
                End If

                txtComment.Text = _Transaction.PayableTo
                lblNumber.Visible = True
                lblNumber.Text = _Transaction.DisplayCheckNumber & " " '1 Space for SlimMargin
            Case Transaction.TransactionType.Deposit
                txtComment.Text = _Transaction.CommentOrig
                lblNumber.Visible = False
            Case Transaction.TransactionType.CheckVoid
                ' Each void row runs its own query to fetch the original check by
                ' OrigTransactionID.
                _tempTransactions.DBFind(True, TransactionList.DBFindEnum.TransactionByID, _Transaction.OrigTransactionID)
                ' When the original check is not found, a placeholder is shown instead of the
                ' payee.
                If _tempTransactions.Count < 1 Then
                    txtComment.Text = "UNKNOWN VOIDED CHECK"
                    lblNumber.Text = ""
                Else
                    With _tempTransactions.Item(0)
                        txtComment.Text = .PayableTo
                        lblNumber.Text = .CheckNumber
                        lblNumber.Visible = True
                        If .CommentOrig.Length > 0 Then
                            txtVoidedComment.Text = .CommentOrig
                        End If
                    End With
                End If
            ' EFT deposits show "ACH" in the number column instead of a check number.
            Case Transaction.TransactionType.eCBOTXG_EFT_Deposit
                txtComment.Text = _Transaction.CommentOrig
                lblNumber.Text = "ACH"
                lblNumber.Visible = True
        End Select

        'Retrieve ID
        resident = _Residents.Find(_Transaction.PrimaryEntityID)
        ' An ID is shown only for an entity in the Resident group whose subgroup is not NotHoused;
        ' any other entity, or one not found, gets a blank.
        If Not resident Is Nothing Then
            If resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident And resident.ResidentSubGroup <> FinancialEntity.ResidentSubGroups.NotHoused Then
                lblID.Text = resident.ResidentIDString
            Else
                lblID.Text = ""
            End If
        Else
            lblID.Text = ""
        End If

        'Calc Total Amount
        If _Transaction.IsVoided Then
            If _IsPostingRpt Or _IsVoidingRpt Then
                If _Transaction.IsVoidTransaction Then
                    Amount = -_Transaction.WriteAmount
                Else
                    Amount = _Transaction.WriteAmount
                End If
                lblVoid.Visible = False
            Else
                Amount = 0
                lblVoid.Visible = True
            End If
        Else
            lblVoid.Visible = False
            If _Transaction.IsVoidTransaction Then
                Amount = -_Transaction.WriteAmount
            Else
                Amount = _Transaction.WriteAmount
            End If
        End If

        ' In a posting report, void transactions still count but are marked with the void label.
        If _IsPostingRpt And _Transaction.IsVoidTransaction Then
            lblVoid.Visible = True
        End If

        ' The running total is built in FetchData order and is read only by the report footer.
        _TotalAmount += Amount

        'Format Numeric Fields
        lblAmount.Text = MoneyFormat(Amount)

        'Shade Row
        Detail.BackColor = GetReportRowColor(Detail, _Shade)
    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' EOF stays False while the enumerator has items; at the end _Transaction is cleared for
        ' Detail_Format's guard.
        If _TransactionEnumerator.MoveNext = True Then
            eArgs.EOF = False
            _Transaction = _TransactionEnumerator.Current
        Else
            eArgs.EOF = True
            _Transaction = Nothing
        End If
    End Sub

    Private Sub ReportFooter_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        ' Prints the sum of every row amount added since ReportStart.
        lblTotalAmount.Text = MoneyFormat(_TotalAmount)
    End Sub
End Class
