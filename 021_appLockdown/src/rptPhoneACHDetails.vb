''' <summary>
''' Builds a section report that lists phone ACH transactions, one detail row per transaction, and
''' prints their signed sum in the report footer. Setting Transactions loads the list's details and
''' creates an enumerator. FetchData then advances that enumerator once per row, and Detail.Format
''' fills the row's labels, picks the amount rule, adds the amount to _GrandTotal and alternates the
''' row shading. Transactions must be set before the report runs, because FetchData reads the
''' enumerator it creates. The page header and footer share _iPageNumber, which ReportStart resets
''' and each page footer increments.
''' </summary>
Public Class rptPhoneACHDetails

#Region "Declarations"

    ''' <summary>
    ''' Stays zero until the first page footer formats, so the page header reads zero as the first
    ''' page.
    ''' </summary>
    Private _iPageNumber As Integer = 0
    Private _sSubTitle As String = ""
    Private _sTitle As String = ""
    Private _Transaction As libLockdown.Transaction
    Private _Transactions As libLockdown.TransactionList
    ''' <summary>
    ''' Created in the Transactions setter and advanced only by FetchData, so its Current is the
    ''' transaction that Detail.Format renders.
    ''' </summary>
    Private _TransactionsEnumerator As libLockdown.TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' Running signed sum of every amount shown. Hidden rows and reversals whose original is not
    ''' found add nothing to it.
    ''' </summary>
    Private _GrandTotal As Long = 0
    Private _PhoneACHTransaction As libLockdown.Transaction = Nothing
    ''' <summary>
    ''' Flipped only after a visible row, so hidden rows do not break the alternating shading.
    ''' </summary>
    Private _Shade As Boolean = False

#End Region

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Properties"

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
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

    Public Property PhoneACHTransaction() As libLockdown.Transaction
        Get
            Return _PhoneACHTransaction
        End Get
        Set(value As libLockdown.Transaction)
            _PhoneACHTransaction = value
        End Set
    End Property

    Public Property Transactions() As libLockdown.TransactionList
        Get
            Return _Transactions
        End Get
        Set(value As libLockdown.TransactionList)
            ' Store in local variable
            _Transactions = value

            ' Load the detail list
            _Transactions.LoadDetailList()

            ' Create the enumerator
            _TransactionsEnumerator = _Transactions.GetEnumerator
        End Set
    End Property

#End Region

#Region "Reports Events"

    ''' <summary>
    ''' Visibility is reset for each row because an earlier phone time refund fee row may have
    ''' hidden the section.
    ''' </summary>
    Private Sub PhoneACH_DetailFormat(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' Show the detail line
        Detail.Visible = True

        ' Check for valid transaction
        If _Transaction IsNot Nothing Then

            Dim Entities As New libLockdown.FinancialEntityList

            ' Show the date posted and the transaction ID
            lblDate.Text = _Transaction.DatePosted.ToString("MM/dd/yyyy")
            lblTransactionID.Text = _Transaction.TransactionID
            ' When the primary entity is the phone card fund, the resident is the secondary
            ' entity, so that one is looked up instead.
            If _Transaction.PrimaryEntityID = libLockdown.Globals.GlobalSettings.UserOptions.PhoneCardFund("") Then
                Entities.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityID, _Transaction.SecEntityID)
            Else
                Entities.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityID, _Transaction.PrimaryEntityID)
            End If

            Dim Entity As libLockdown.FinancialEntity
            ' If no entity matches, the ID and name are blanked rather than keeping the previous
            ' row's values.
            If Entities.Count > 0 Then
                Entity = Entities(0)
                lblID.Text = Entity.ResidentIDString
                lblName.Text = Entity.Name
            Else
                lblID.Text = ""
                lblName.Text = ""
            End If

            ' A reversal is shown as a negative amount. A fee reversal takes its fee from the
            ' original transaction found by OrigTransactionID. If that original is not found, the
            ' amount is left blank and nothing is added to the total.
            If _Transaction.Type = libLockdown.Transaction.TransactionType.Reversal Then
                Dim Reversal As libLockdown.TransactionList = New libLockdown.TransactionList

                Reversal.DBFind(True, libLockdown.TransactionList.DBFindEnum.TransactionByID, _Transaction.OrigTransactionID)
                If Reversal.Count > 0 Then
                    Dim Adjustment As libLockdown.Transaction = Reversal(0)

                    ' The original's detail must be loaded before its BankingFee is read.
                    Adjustment.LoadDetail()

                    ' The subtype comes from the reversal itself, but the fee comes from the
                    ' original. For example, an original fee of 150 shows as -150 and lowers the
                    ' total by 150.
                    If _Transaction.Detail.SubType = libLockdown.TransactionDetail.SubTypeEnum.PhoneACHFeesOnly Then
                        lblAmount.Text = MoneyFormat(Adjustment.Detail.BankingFee * -1)
                        _GrandTotal += (Adjustment.Detail.BankingFee * -1)
                    Else
                        lblAmount.Text = MoneyFormat(_Transaction.ClrAmount * -1L)
                        _GrandTotal -= _Transaction.ClrAmount
                    End If
                Else
                    lblAmount.Text = ""
                End If
            Else
                ' A fees-only row shows the banking fee instead of the cleared amount.
                If _Transaction.Detail.SubType = libLockdown.TransactionDetail.SubTypeEnum.PhoneACHFeesOnly Then
                    ' Fees-only phone time refunds are hidden and left out of the total.
                    If Not _Transaction.BillType = libLockdown.Transaction.BillTypeEnum.PhoneTimeRefund Then
                        ' Loads the detail so that BankingFee is filled in before it is shown and
                        ' added.
                        _Transaction.LoadDetail()
                        lblAmount.Text = MoneyFormat(_Transaction.Detail.BankingFee)
                        _GrandTotal += _Transaction.Detail.BankingFee
                    Else
                        Detail.Visible = False
                    End If
                Else
                    If Not _Transaction.BillType = libLockdown.Transaction.BillTypeEnum.PhoneTimeRefund Then
                        ' A voided transaction shows and totals its WriteAmount instead of its
                        ' ClrAmount.
                        If _Transaction.IsVoided Then
                            lblAmount.Text = MoneyFormat(_Transaction.WriteAmount)
                            _GrandTotal += _Transaction.WriteAmount
                        Else
                            lblAmount.Text = MoneyFormat(_Transaction.ClrAmount)
                            _GrandTotal += _Transaction.ClrAmount
                        End If
                    Else
                        ' A phone time refund counts against the total. For example, a ClrAmount
                        ' of 500 shows as -500 and lowers the total by 500.
                        lblAmount.Text = MoneyFormat(-1L * _Transaction.ClrAmount)
                        _GrandTotal -= _Transaction.ClrAmount
                    End If
                End If

            End If
            ' Only visible rows get a background color and flip the shade.
            If Detail.Visible Then
                If _Shade Then
                    Detail.BackColor = Color.Gainsboro
                Else
                    Detail.BackColor = Color.White
                End If
                _Shade = Not _Shade
            End If
        End If
    End Sub

    ''' <summary>
    ''' Setting EOF to True when the enumerator runs out ends the detail rows, and the report footer
    ''' follows.
    ''' </summary>
    Private Sub PhoneACH_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        ' Load the next detail item. Use an enumerator for the list for better speed.
        If _TransactionsEnumerator.MoveNext Then
            _Transaction = _TransactionsEnumerator.Current
            ' EOF = False tells the report that another row is ready to format.
            eArgs.EOF = False
        Else
            eArgs.EOF = True
        End If
    End Sub

    ''' <summary>
    ''' The page counter restarts so that each run numbers its pages from 1.
    ''' </summary>
    Private Sub PhoneACH_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Reset the page number
        _iPageNumber = 0

        ' Format the report header and page footer
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        ' By the time the footer formats, every detail row has already added its amount to the
        ' total.
        lblTotalFTR.Text = MoneyFormat(_GrandTotal)
    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' Increment the page number
        _iPageNumber += 1

        ' Set the labels
        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Now & vbCrLf & "Printed By " & libLockdown.Globals.GlobalSettings.CurrentUser.UserName
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        ' Set the per-page title
        lblTitlePerPage.Text = _sTitle

        ' Before the first footer has run, the header is always shown. Later pages follow the
        ' user's ShowReportHeaderFooter option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = libLockdown.Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If

        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True

    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        ' Set the title
        lblTitle.Text = _sTitle

        ' Hide the subtitle if necessary
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

#End Region

End Class
