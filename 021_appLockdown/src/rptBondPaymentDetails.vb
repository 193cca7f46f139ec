''' <summary>
''' Lays out an ActiveReports section report with one detail row per bond payment, supplying rows by
''' hand in FetchData instead of from a bound data source. The caller must assign BondTransactions
''' before the run, because its setter creates the enumerator that FetchData advances. The caller
''' also fills BondParents and OrigTransactions, which Detail_Format searches by ID for depositor
''' and cause-number data. Each FetchData step loads the row's resident; Detail_Format fills the row
''' and adds to a running amount and count, and ReportFooter_Format prints those totals.
''' </summary>
Public Class rptBondPaymentDetails
    Inherits GrapeCity.ActiveReports.SectionReport

    Private _Transactions As libLockdown.TransactionList = New libLockdown.TransactionList
    Private _Transaction As libLockdown.Transaction
    Private _TransactionEnumerator As libLockdown.TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' Row-shading flag that starts False, so the first visible row is white, the second Gainsboro,
    ''' the third white again, and so on.
    ''' </summary>
    Private _Shade As Boolean
    Private _BondParents As libLockdown.TransactionList = New libLockdown.TransactionList
    Private _BondParent As libLockdown.Transaction
    Private _BondParentsEnumerator As libLockdown.TransactionList.TransactionsEnumerator
    Private _OrigTransactions As libLockdown.TransactionList = New libLockdown.TransactionList
    Private _OrigTransaction As libLockdown.Transaction
    Private _OrigTransactionsEnumerator As libLockdown.TransactionList.TransactionsEnumerator
    Private _Amount As Long
    ''' <summary>
    ''' Running sum of the cleared amounts shown in detail rows, printed by ReportFooter_Format.
    ''' Rows whose amount is left blank add nothing.
    ''' </summary>
    Private _TotalAmount As Long
    ''' <summary>
    ''' Count of detail rows printed. Unlike _TotalAmount it also counts rows with a blank amount,
    ''' so three rows with one blank amount give 3 here.
    ''' </summary>
    Private _TotalBonds As Long
    Private _tempEntities As libLockdown.FinancialEntityList = New libLockdown.FinancialEntityList
    Private _tempEntity As libLockdown.FinancialEntity
    Private _tempContacts As libLockdown.ContactList = New libLockdown.ContactList
    Private _tempContact As libLockdown.Contact
    Private _BondPayments As libLockdown.TransactionList = New libLockdown.TransactionList
    Private _AddTransactions As libLockdown.TransactionList = New libLockdown.TransactionList
    Private _AddTransaction As libLockdown.Transaction
    Private _AddDetails As libLockdown.TransactionDetailList = New libLockdown.TransactionDetailList

    Private _BondTransactions As libLockdown.TransactionList = _
                                    New libLockdown.TransactionList
    Private _CashTotal As Integer
    Private _CashFeeTotal As Integer
    Private _CreditTotal As Integer
    Private _CreditFeeTotal As Integer
    Private _BondsmanTotal As Integer
    Private _BondsTotal As Integer

    Private _CashDetail As Integer
    Private _CashFeeDetail As Integer
    Private _CreditDetail As Integer
    Private _CreditFeeDetail As Integer
    Private _BondsmanDetail As Integer
    Private _BondsDetail As Integer
    Private _DetailDate As Date
    Private _Depositor As String
    Private _DepositorAddress As String


    Private _BondsEnumerator As libLockdown.TransactionList.TransactionsEnumerator
    Private _Bond As libLockdown.Transaction
    ''' <summary>
    ''' Every bondsman entity, loaded at ReportStart so Detail_Format can name the depositor of a
    ''' bondsman payment without a query per row.
    ''' </summary>
    Private _Bondsmen As libLockdown.FinancialEntityList = New libLockdown.FinancialEntityList
    Private _Inmates As libLockdown.FinancialEntityList = New libLockdown.FinancialEntityList
    Private _ShowDetails As Boolean = False

    Private _AgencyID As Integer

    Public Property BondTransactions() As libLockdown.TransactionList
        Get
            Return Me._BondTransactions
        End Get
        Set(ByVal Value As libLockdown.TransactionList)
            Me._BondTransactions = Value
            ' The enumerator comes from the list assigned here, so assigning this property
            ' replaces the report's row source. It must be set before the report runs, or
            ' FetchData has no enumerator to advance.
            Me._BondEnumerator = Me._BondTransactions.GetLockedEnumerator
            Me._BondTransactions.LoadDetailList()

        End Set
    End Property



    Public Property AgencyID() As Integer
        Get
            Return Me._AgencyID
        End Get
        Set(ByVal Value As Integer)
            Me._AgencyID = Value
        End Set
    End Property


    ''' <summary>
    ''' Declared As Object but stored in a Boolean field, so the assigned value is converted to
    ''' Boolean when set.
    ''' </summary>
    Public Property ShowDetails() As Object
        Get
            Return _ShowDetails
        End Get
        Set(ByVal value As Object)
            Me._ShowDetails = value
        End Set
    End Property


        Public Property Transactions() As libLockdown.TransactionList
            Get
                Return Me._Transactions
            End Get
            Set(ByVal Value As libLockdown.TransactionList)
                Me._Transactions = Value
                ' As with the other list properties, assigning a new list also replaces its
                ' enumerator and loads its detail records.
                Me._TransactionEnumerator = Me._Transactions.GetEnumerator
                Me._Transactions.LoadDetailList()

            End Set
        End Property

        Public Property BondParents() As libLockdown.TransactionList
            Get
                Return Me._BondParents
            End Get
            Set(ByVal Value As libLockdown.TransactionList)
                Me._BondParents = Value
                ' Detail records are loaded here so Detail_Format can read the depositor name and
                ' address of a parent found by ID.
                Me._BondParentsEnumerator = Me._BondParents.GetEnumerator
                Me._BondParents.LoadDetailList()

            End Set
        End Property

        Public Property OrigTransactions() As libLockdown.TransactionList
            Get
                Return Me._OrigTransactions
            End Get
            Set(ByVal Value As libLockdown.TransactionList)
                Me._OrigTransactions = Value
                ' Detail_Format reads Detail.CauseNumber from transactions found in this list, so
                ' their details are loaded as soon as the list is assigned.
                Me._OrigTransactionsEnumerator = Me._OrigTransactions.GetEnumerator
                Me._OrigTransactions.LoadDetailList()
            End Set
        End Property
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value

            ' Also sets the generated document's name, so the title is used both in the headers
            ' and as the document name.
            Me.Document.Name = Value
        End Set
    End Property

    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal Value As String)
            _sSubTitle = Value
        End Set
    End Property

    Private _CurrentDate As Date
    Private _StartDate As Date
    Public Property StartDate() As Date
        Get
            Return _StartDate
        End Get
        Set(ByVal Value As Date)
            Me._StartDate = Value
            ' The current date starts out equal to the start date.
            Me._CurrentDate = Value

        End Set
    End Property

    Private _EndDate As Date

    Public Property EndDate() As Date

        Get
            Return _EndDate
        End Get

        Set(ByVal Value As Date)

            _EndDate = Value

        End Set

    End Property


    Private FooterValues As System.Collections.Queue = New System.Collections.Queue
    Private Class BondTotals
        Public CashDetail, CashFeeDetail, CreditDetail, CreditFeeDetail, BondsmanDetail, BondTotal As Integer
        Public DetailDate As Date
        Public Bondsmen As New System.Collections.ArrayList()
        Public Depositor As String
        Public DepositorAddress As String
        Public Amount As String
    End Class
    Private BondIDs As Hashtable = New Hashtable

    Private Sub PageFooter_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' Incremented once per page footer, and reset to 0 at ReportStart, so the first footer
        ' shows page 1 and the second shows page 2.
        Me._iPageNumber += 1
        modPrinting.ReportFooterSettings(Me.lblSiteName)
        Me.lblPage.Text = "Page " & Me._iPageNumber & " of "
        Me.lblPrintDate.Text = "Printed " & Date.Now & vbCrLf & "Printed By " & libLockdown.Globals.GlobalSettings.CurrentUser.UserName
    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        '== initialize the page number
        Me._iPageNumber = 0
        ' Loads the bondsmen once per run. This must happen before any Detail_Format call that
        ' reaches the bondsman-payment lookup.
        _Bondsmen.DBFind(True,
                         libLockdown.FinancialEntityList.DBFindEnum.EntityGroup,
                         libLockdown.FinancialEntity.EntityGroupEnum.Bondsman)
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        Me.lblTitlePerPage.Text = _sTitle
        ' On the first page the header formats before any footer, so the counter is still 0 and
        ' the label stays as designed. On later pages it is made visible, and nothing here hides
        ' it again.
        If Me._iPageNumber > 0 Then
            Me.lblTitlePerPage.Visible = True
        End If
    End Sub
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        Me.lblTitle.Text = Me._sTitle
        If Me._sSubTitle.Length > 0 Then
            Me.lblSubTitle.Text = Me._sSubTitle
            Me.lblSubTitle.Visible = True
        Else
            Me.lblSubTitle.Visible = False
        End If
    End Sub

    Private _BondTrans As libLockdown.Transaction
    Private _BondEnumerator As libLockdown.TransactionList.TransactionsEnumerator
    Private _BondEntities As libLockdown.FinancialEntityList = New libLockdown.FinancialEntityList
    Private _BondEntity As libLockdown.FinancialEntity

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' The row is hidden by default and shown only when FetchData has supplied a current
        ' transaction.
        Me.Detail.Visible = False


        If Not _BondTrans Is Nothing Then
            Me.Detail.Visible = True
            Me.lblDatePaid.Text = Me._BondTrans.DateCleared.ToShortDateString
            ' A ParentTransactionID of 0 means there is no parent deposit, so the payment is
            ' labelled as coming from the resident's account. Otherwise the depositor and type
            ' come from the parent transaction found in BondParents.
            If _BondTrans.ParentTransactionID = 0 Then
                txtDepositor.Text = "Paid from Resident Account"
                txtDepositorAddress.Text = ""
                txtType.Text = "Res. Acct"
            Else
                Dim tmp As New libLockdown.Transaction
                tmp = BondParents.Find(_BondTrans.ParentTransactionID)
                txtDepositor.Text = tmp.Detail.DepositorName
                txtDepositorAddress.Text = tmp.Detail.DepositorAddress
                txtType.Text = tmp.DisplayAddType
            End If

            ' If the original transaction is found, the row shows its cause number and this
            ' payment's cleared amount. If it is not found, the row is filled from a bondsman
            ' payment looked up by this transaction's ID.
            Dim Org = OrigTransactions.Find(_BondTrans.OrigTransactionID)

            If Not Org Is Nothing Then
                txtCauseNumber.Text = Org.Detail.CauseNumber
                txtAmount.Text = MoneyFormat(_BondTrans.ClrAmount)
                _TotalAmount += _BondTrans.ClrAmount
            Else

                Dim ServicePayments As New libLockdown.TransactionList
                ServicePayments.DBFind(True, libLockdown.TransactionList.DBFindEnum.bycTransID, _BondTrans.TransactionID)
                ' Only non-voided payments are kept, and only the first of them is shown. With two
                ' active payments of 500 and 700, the row shows 500 and adds 500 to the total.
                ServicePayments.ActivateFilter("IsVoided = 0", String.Empty, DataViewRowState.CurrentRows)
                ServicePayments.LoadDetailList()
                If ServicePayments.Count > 0 Then
                    Dim getBondsmanPayments = ServicePayments(0)
                    ' If the entity is not among the bondsmen loaded at ReportStart, the depositor
                    ' text set earlier is kept.
                    Dim bondsman = _Bondsmen.Find(getBondsmanPayments.PrimaryEntityID)
                    If Not bondsman Is Nothing Then
                        txtDepositor.Text = bondsman.Name
                    End If
                    txtType.Text = "Bondsman" & vbCrLf & "Pay"
                    txtAmount.Text = MoneyFormat(getBondsmanPayments.ClrAmount)
                    _TotalAmount += getBondsmanPayments.ClrAmount
                    If Me._BondTrans.Detail IsNot Nothing Then
                        txtCauseNumber.Text = Me._BondTrans.Detail.CauseNumber
                    Else
                        txtCauseNumber.Text = String.Empty
                    End If

                    ' The date paid set at the top of the row is replaced by the bondsman
                    ' payment's cleared date.
                    Me.lblDatePaid.Text = getBondsmanPayments.DateCleared.ToShortDateString
                Else
                    ' No active payment was found, so the amount and cause number are blanked and
                    ' nothing is added to _TotalAmount. The row is still counted in _TotalBonds.
                    txtAmount.Text = String.Empty
                    txtCauseNumber.Text = String.Empty
                End If

            End If
            ' _BondEntity was loaded by FetchData for this same transaction.
            txtName.Text = _BondEntity.LastName & ", " & _BondEntity.FirstName & " " & _BondEntity.MiddleName
            txtResidentID.Text = _BondEntity.ResidentIDString
            _TotalBonds += 1
            If (_Shade) Then
                Me.Detail.BackColor = Color.Gainsboro
            Else
                Me.Detail.BackColor = Color.White
            End If
            _Shade = Not _Shade
        End If

    End Sub

    Private Sub srptAllBondAgencyPayments_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Each call advances one transaction, and setting EOF to False makes the engine format
        ' another detail row.
        If _BondEnumerator.MoveNext Then
            eArgs.EOF = False
            _BondTrans = _BondEnumerator.Current
            ' Looks up the resident by the transaction's primary entity and takes the first match,
            ' so the list must hold at least one entity.
            _BondEntities.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityIDList, _BondTrans.PrimaryEntityID)
            _BondEntity = _BondEntities.Item(0)
        Else
            eArgs.EOF = True
            ' Clearing the current transaction makes Detail_Format hide any row formatted after
            ' the last transaction.
            _BondTrans = Nothing
        End If
    End Sub
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        Me.lblTotalPaperBonds.Text = MoneyFormat(_TotalAmount)
        Me.lblTotalBonds.Text = _TotalBonds
    End Sub

    Private Sub rptBondPaymentDetailsByDate_DataInitialize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
        Fields.Add("Date")
    End Sub
    Private Sub GroupFooter1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format

    End Sub

    Private Sub GroupHeader1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
        ' The header shows only when details are requested, the start date differs from
        ' _DetailDate, and BondIDs holds at least one key. If any of these is false, the header is
        ' hidden.
        If (_ShowDetails And _StartDate <> _DetailDate And BondIDs.Keys.Count > 0) Then
            Me.GroupHeader1.Visible = True
        Else
            Me.GroupHeader1.Visible = False
        End If
    End Sub
End Class
