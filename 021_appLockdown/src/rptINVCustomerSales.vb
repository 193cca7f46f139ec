' Builds a customer sales report. For each customer in Customers it sums the balance changes of
' that customer's accounts between SinceDate and EndDate and, when ShowCOGS is set, the cost of
' goods sold on that customer's unvoided transactions. The reporting engine drives the flow:
' ReportStart loads the account changes once, FetchData advances the customer enumerator,
' Detail_Format computes and prints one customer, and ReportFooter_Format prints the totals that
' Detail_Format accumulated. Customers must be assigned before the run, because its setter creates
' the enumerator FetchData reads, and Transactions must be assigned whenever ShowCOGS is True.
Imports libLockdown

Partial Public Class rptINVCustomerSales

    ''' <summary>
    ''' Row source of the report: one detail row is attempted per entity, in enumeration order.
    ''' </summary>
    Public _Customers As New FinancialEntityList
    Private _Customer As FinancialEntity
    ''' <summary>
    ''' Created only by the Customers setter, so it stays Nothing until that property is assigned.
    ''' </summary>
    Private _CustomerEnumerator As FinancialEntityList.EntityEnumerator

    Private _Accounts As New AccountList
    Private _Transactions As TransactionList
    ''' <summary>
    ''' Running totals added to only by visible detail rows in Detail_Format and printed by
    ''' ReportFooter_Format.
    ''' </summary>
    Private _TotalAmount As Int64
    Private _TotalCustomers As Int64
    Private _TotalCOGS As Int64
    Private _Balance As Int64

    ''' <summary>
    ''' Holds the account balance changes for the SinceDate to EndDate range, loaded once in
    ''' ReportStart and queried per account in Detail_Format.
    ''' </summary>
    Private _AccountChanges As New clDatabase.AccountChanges
    Private _ShowCOGS As Boolean = False
    Private _SinceDate As Date
    Private _EndDate As Date

    ''' <summary>
    ''' Incremented by the page footer, so the page header of the first page still sees 0.
    ''' </summary>
    Private _iPageNumber As Int64 = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Property ShowCOGS As Boolean
        Get
            Return _ShowCOGS
        End Get
        Set(ByVal Value As Boolean)
            _ShowCOGS = Value
        End Set
    End Property

    Public Property Transactions As TransactionList
        Get
            Return _Transactions
        End Get
        Set(ByVal Value As TransactionList)
            _Transactions = Value
        End Set
    End Property

    Public Property SinceDate As Date
        Get
            Return _SinceDate
        End Get
        Set(ByVal Value As Date)
            _SinceDate = Value
        End Set
    End Property

    Public Property EndDate As Date
        Get
            Return _EndDate
        End Get
        Set(ByVal Value As Date)
            _EndDate = Value
        End Set
    End Property


    Public Property Accounts As AccountList
        Get
            Return _Accounts
        End Get
        Set(ByVal Value As AccountList)
            _Accounts = Value
        End Set
    End Property

    Public Property Customers As FinancialEntityList
        Get
            Return (_Customers)
        End Get
        Set(ByVal Value As FinancialEntityList)
            _Customers = Value
            ' Assigning a new list also restarts enumeration from its first entity.
            _CustomerEnumerator = _Customers.GetEnumerator
        End Set
    End Property

    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
            ' The title also becomes the document name, besides being shown on the report header
            ' and the per-page header.
            Me.Document.Name = value
        End Set
    End Property

    Public Property SubTitle As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal value As String)
            _sSubTitle = value
        End Set
    End Property


    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        'Procedure : PageFooter_Format
        '-----------------------------------------------------------------------------------------------------------

        'Print page numbers
        _iPageNumber += 1
        modPrinting.ReportFooterSettings(Me.lblSiteName)
        ' The counter is incremented first, so the first page prints as page 1.
        Me.lblPage.Text = "Page " & _iPageNumber & " of "
        Me.lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        'Procedure : rptTransactions_ReportStart
        '-----------------------------------------------------------------------------------------------------------

        'Initialize members
        _iPageNumber = 0

        FormatHeader(ReportHeader)
        'Format page footer information
        FormatPageFooter(PageFooter)

        FormatPageHeader(PageHeader)

        ' SinceDate and EndDate must be set before the run, because the changes are loaded once
        ' here, before any detail row formats.
        _AccountChanges.SinceDate = _SinceDate
        _AccountChanges.EndDate = _EndDate
        _AccountChanges.UseEndDate = True
        _AccountChanges.LoadChangesByAccountID(Globals.GlobalSettings.Database, False, 0, 0)

        ' The three COGS labels in the header, detail and footer are shown or hidden together.
        lblCOGSHDR.Visible = _ShowCOGS
        lblCOGS.Visible = _ShowCOGS
        lblCOGSFTR.Visible = _ShowCOGS

    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        'initialize per page title with title
        lblTitlePerPage.Text = _sTitle

        ' On the first page the footer has not yet run, so the header always shows there, while
        ' later pages follow the user option.
        If _iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            Me.PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter()
        End If

        ' The per-page title is switched on only from the second page onward.
        If _iPageNumber > 0 Then
            Me.lblTitlePerPage.Visible = True
        End If
    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        'initialize title
        Me.lblTitle.Text = _sTitle

        'Handle optional subtitle
        If _sSubTitle.Length > 0 Then
            Me.lblSubTitle.Text = _sSubTitle
            Me.lblSubTitle.Visible = True 'there is a subtitle set. 
        Else
            Me.lblSubTitle.Visible = False
        End If
    End Sub


    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format

        Dim ChangeAmount As Long

        Dim Account As Account


        ' _Customer is Nothing once FetchData has run past the last entity, and then nothing is
        ' computed.
        If _Customer IsNot Nothing Then

            ' Visibility is reset for each customer, because the previous row may have hidden the
            ' section.
            Me.Detail.Visible = True

            lblName.Text = _Customer.Name

            'initialize to use filter oaccount totals
            _Accounts.ActivateFilter("EntityID = " & _Customer.EntityID, "", DataViewRowState.CurrentRows)
            'get the total balances for all accounts within this set of accounts
            ChangeAmount = 0
            Dim bFound As Boolean = False
            ' Sums the change of each of the customer's accounts, signed by its debit or credit
            ' nature; for example, changes of 500 and -200 give 300.
            For Each Account In Me.Accounts
                ChangeAmount += _AccountChanges.GetBalanceChangeByID(Account.AccountID, Account.IsDebitBalance)
                bFound = True
            Next

            'Check account if it has no change
            If (ChangeAmount = 0) Then
                ' A zero total hides the row, but the COGS path below can show it again if an
                ' inventory line has a nonzero quantity ordered.
                Me.Detail.Visible = False
            End If

            If _ShowCOGS = True Then
                Dim inventoryNumber As Integer = 0
                Dim totalQtyOrdered As Integer = 0
                Dim OrderedTotal As Integer = 0
                Dim totalQtyReturned As Integer = 0
                Dim TotalCustomerCOGS As Integer = 0
                Dim tdtl As New InventoryDetailList
                Dim p As New ProductList
                Dim prod As Product = Nothing

                'initialize to use filter oaccount totals
                _Transactions.ActivateFilter("PrimaryEntityID = " & _Customer.EntityID & " AND IsVoided=0", "", DataViewRowState.CurrentRows)

                Dim sInvTypeExpr As String

                ' For example, an EndDate on or after the upgrade date selects inventory detail
                ' rows of Type=5, and an earlier EndDate selects Type=4.
                If _EndDate >= Globals.GlobalSettings.UserOptions.Version5UpgradeDate Then
                    sInvTypeExpr = "Type=5"
                Else
                    sInvTypeExpr = "Type=4"
                End If

                For Each Transaction As Transaction In _Transactions

                    ' The quantity counters restart for each transaction, while TotalCustomerCOGS
                    ' keeps adding across all of the customer's transactions.
                    inventoryNumber = 0
                    totalQtyOrdered = 0
                    OrderedTotal = 0
                    totalQtyReturned = 0

                    ' Reloads the inventory detail lines of this transaction, then keeps only
                    ' those of the chosen type.
                    tdtl.DBFind(True, InventoryDetailList.DBFindEnum.ByTransactionID, Transaction.TransactionID)
                    tdtl.ActivateFilter(sInvTypeExpr, "", DataViewRowState.CurrentRows)

                    For Each Inv As InventoryDetail In tdtl

                        ' A product that cannot be found leaves prod as Nothing, and its line adds
                        ' no cost.
                        p.DBFind(True, ProductList.DBFindEnum.ByProductID, Inv.ProductID)

                        If p.Count > 0 Then
                            prod = p(0)
                        Else
                            prod = Nothing
                        End If

                        If Not prod Is Nothing Then

                            Dim ipdl As New InventoryProductList
                            ipdl.DBFind(True, InventoryProductList.DBFindEnum.ByProductID, prod.ProductID)

                            ' The cost comes from the first inventory product row matching both
                            ' the product and the transaction's InventoryID; if none matches, inp
                            ' stays Nothing.
                            ipdl.ActivateFilter("InventoryID = " & Transaction.InventoryID, "", DataViewRowState.CurrentRows)
                            Dim inp As InventoryProduct = Nothing
                            If ipdl.Count > 0 Then
                                inp = ipdl(0)
                            End If

                            If Inv.ProductID = prod.ProductID Then
                                totalQtyOrdered = Inv.QtyOrdered
                                OrderedTotal = Inv.QtyOrdered
                            End If

                            ' Lines with a zero quantity ordered add no cost and do not make the
                            ' row visible.
                            If totalQtyOrdered = 0 Then

                            Else
                                ' Shows the row even when the account change was zero, so a
                                ' customer with ordered goods is still listed.
                                Me.Detail.Visible = True

                                If prod.IsKit = True Then

                                    Dim kpl As New KitProductsList
                                    Dim pl As New ProductList

                                    ' Loads every product so that each kit component can be looked
                                    ' up in memory.
                                    pl.DBFind(True, ProductList.DBFindEnum.All, 0)

                                    kpl.DBFind(KitProductsList.DBFindEnum.ByKitID, prod.ProductID)

                                    For Each kitProducts As KitProducts In kpl

                                        Dim kitp As Product = pl.Find(ProductList.FindEnum.ByProductID, kitProducts.PartProductID)
                                        Dim kipdl As New InventoryProductList
                                        kipdl.DBFind(True, InventoryProductList.DBFindEnum.ByProductID, kitProducts.PartProductID)
                                        kipdl.ActivateFilter("InventoryID = " & Transaction.InventoryID, "", DataViewRowState.CurrentRows)
                                        ' For a kit, every component line adds quantity ordered ×
                                        ' component LastCost × component Qty; for example 2 kits,
                                        ' component LastCost 300 and a component Qty of 3 add 1800.
                                        If kipdl.Count > 0 Then
                                            TotalCustomerCOGS = TotalCustomerCOGS + totalQtyOrdered * (kipdl(0).LastCost * kitProducts.Qty)
                                        End If
                                    Next
                                Else

                                    If inp IsNot Nothing Then
                                        ' A non-kit line adds LastCost times the quantity ordered;
                                        ' for example, LastCost 250 and 4 ordered add 1000.
                                        TotalCustomerCOGS = TotalCustomerCOGS + (inp.LastCost * totalQtyOrdered)
                                    End If

                                End If

                            End If


                        End If

                    Next

                Next
                'now that we have set the cogs total for the account we will format it out. 
                lblCOGS.Text = MoneyFormat(TotalCustomerCOGS)

                'add total cogs amount to our grand total cogs

                _TotalCOGS += TotalCustomerCOGS

            End If

            'Add remaining account total to grand total deposits
            If Me.Detail.Visible = True Then
                ' Only visible rows add to the amount and customer totals; for example, a hidden
                ' zero-change row adds nothing and is not counted.
                lblAmount.Text = MoneyFormat(ChangeAmount)
                _TotalAmount += ChangeAmount
            End If

            If Me.Detail.Visible = True Then
                _TotalCustomers += 1
            End If

        End If
    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        'Procedure : rptTransactions_FetchData
        '-----------------------------------------------------------------------------------------------------------

        If _CustomerEnumerator.MoveNext Then
            eArgs.EOF = False
            ' The current entity is consumed by Detail_Format, which formats after this fetch.
            _Customer = _CustomerEnumerator.Current
        Else
            ' Setting EOF ends the detail rows and leads on to the report footer.
            eArgs.EOF = True
            _Customer = Nothing
        End If

    End Sub


    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' Prints the totals that Detail_Format accumulated from the visible rows.
        lblTotalAmount.Text = MoneyFormat(_TotalAmount)
        lblResidentCount.Text = _TotalCustomers.ToString & " Accounts"
        lblCOGSFTR.Text = MoneyFormat(_TotalCOGS)


    End Sub

End Class
