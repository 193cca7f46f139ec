' A section report that lists transactions one row at a time: FetchData takes each transaction
' from an enumerator and Detail_Format fills the row, while running totals of billed amount,
' collected amount and item count build up for the report footer. The Transactions setter must run
' before the report starts, because it creates that enumerator and loads all users for the per-row
' user lookup. ReportStart resets the page count and totals, then loads the residents involved in
' the transactions, filtered by Restrictions and RestrictionOperator when any restrictions are
' set. In credit mode each row shows the secondary entity, and the collected amount is summed from
' transfers recorded against the transaction.
Imports libLockdown

Public Class rptBilling
	Inherits GrapeCity.ActiveReports.SectionReport
	Private _Transactions As New TransactionList
	Private _Transaction As Transaction
	''' <summary>
	''' Created in the Transactions setter and advanced only by FetchData, so the report walks the
	''' list once in its stored order.
	''' </summary>
	Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
	Private _tempResidents As New FinancialEntityList
    Private _Entity As FinancialEntity
	''' <summary>
	''' The three totals are reset in ReportStart and only grow for rows whose Detail section stays
	''' visible.
	''' </summary>
	Private _TotalBilled As Int64
	Private _TotalCollected As Int64
    Private _TotalItems As Int64
    Private _IsCreditReport As Boolean
	Private _IsResidentOnly As Boolean
	Private _Users As New UserList
	Private _Residents As New FinancialEntityList
	Private _Restrictions As RestrictionList
	Private _RestrictionOperator As clDatabase.SearchParameterGroup.LogicalOperationEnum

	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

	Public Property RestrictionOperator() As clDatabase.SearchParameterGroup.LogicalOperationEnum
		Get
			Return _RestrictionOperator
		End Get
		Set(value As clDatabase.SearchParameterGroup.LogicalOperationEnum)
			_RestrictionOperator = value
		End Set
	End Property
	Public Property Restrictions As RestrictionList
		Get
			Return _Restrictions
		End Get
		Set(value As RestrictionList)
			_Restrictions = value
		End Set
	End Property

	Public Property IsCreditReport As Boolean
		Get
			Return _IsCreditReport
		End Get
		Set(value As Boolean)
			_IsCreditReport = value
		End Set
	End Property

	Public Property IsResidentOnlyReport As Boolean
		Get
			Return _IsResidentOnly
		End Get
		Set(value As Boolean)
			_IsResidentOnly = value
		End Set
	End Property

	Public Property Entity As FinancialEntity
		Get
			Return _Entity
		End Get
		Set(value As FinancialEntity)
			_Entity = value
		End Set
	End Property

	''' <summary>
	''' The value is assigned straight to Visible, so the header label and the value column are
	''' shown or hidden together.
	''' </summary>
	Public WriteOnly Property ShowSSN() As Object
		Set(value As Object)
			lblSSNHead.Visible = value
			lblSSN.Visible = value
		End Set
	End Property

	Public Property Transactions() As TransactionList
		Get
			Return _Transactions
		End Get
		Set(value As TransactionList)
			_Transactions = value
			' A new enumerator is taken each time the list is replaced, so assigning a new list
			' restarts the report from that list's first item.
			_TransactionEnumerator = _Transactions.GetEnumerator
			_Users.DBFind(UserList.DBFindEnum.AllUsers, 0)
		End Set
	End Property

	''' <summary>
	''' The lookup is limited to entity IDs from the current transactions; the restriction path runs
	''' only for a non-empty restriction list, and the result feeds the resident-only check in
	''' Detail_Format.
	''' </summary>
	Private Sub LoadResidents()
		'loads residents involved in transaction for lookups - no need to reload entire database

		Dim InvolvedIDList As String = _Transactions.BuildInvolvedEntityIDList
		
		If _Restrictions IsNot Nothing AndAlso _Restrictions.Count > 0 Then
			_Residents.DBFindByRestriction(True, FinancialEntityList.DBFindEnum.EntityIDList, InvolvedIDList, Nothing, Nothing, _Restrictions, _RestrictionOperator)
		Else
			_Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, InvolvedIDList)
		End If
	End Sub
	''' <summary>
	''' Reset in every page header, so row shading starts over on each page; GetReportRowColor
	''' receives it for each row.
	''' </summary>
	Private _shade As Boolean = False

	Private _iPageNumber As Int64 = 0
	Private _sTitle As String = ""
	Private _sSubTitle As String = ""

	Public Property Title() As String
		Get
			Return _sTitle
		End Get
		Set(ByVal Value As String)
			_sTitle = Value
			Document.Name = Value    ' filename used when exporting to *.PDF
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
	Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
		' The counter grows in the footer, so the header of the first page still sees 0 and the
		' header of the second page sees 1.
		_iPageNumber += 1

		ReportFooterSettings(lblSiteName)

		lblPage.Text = "Page " & _iPageNumber & " of "
		lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
	End Sub
	Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ReportStart
		_iPageNumber = 0
		_TotalBilled = 0
		_TotalCollected = 0
		_TotalItems = 0

		FormatHeader(ReportHeader)
		FormatPageFooter(PageFooter)
		FormatPageHeader(PageHeader)
		If Globals.GlobalSettings.UserOptions.ShowLocationCollectionReport("") Then lblSSNHead.Text = "Location"
		LoadResidents()
	End Sub
	Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
		_shade = False

		lblTitlePerPage.Text = _sTitle

		' The first page header is always shown; later page headers follow the
		' ShowReportHeaderFooter user option.
		If _iPageNumber = 0 Then
			PageHeader.Visible = True
		Else
			PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
		End If

		If (_iPageNumber > 0) Then lblTitlePerPage.Visible = True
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
        'enum loops automatically move to next item

        If _Transaction Is Nothing Then Exit Sub

        lblReceipt.Text = _Transaction.TransactionID

        If _IsCreditReport Then
            _tempResidents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Transaction.SecEntityID)
        Else
            _tempResidents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Transaction.PrimaryEntityID)
        End If

        ' ID and SSN/location columns are filled only for the Resident group; accounts in any
        ' other group get blanks.
        If _tempResidents(0).EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
            lblID.Text = _tempResidents(0).ResidentIDString
            If Globals.GlobalSettings.UserOptions.ShowLocationCollectionReport("") Then
                lblSSN.Text = _tempResidents(0).Location1
            Else
                lblSSN.Text = _tempResidents(0).SocialSecurityID
            End If
        Else
            lblID.Text = ""
            lblSSN.Text = ""
        End If

        txtAccountName.Text = _tempResidents(0).Name


        'If restrict residents only and entity isn't in list, don't show it
        If _IsResidentOnly Then
            ' With the resident-only option, a row is hidden when its account is not a resident or
            ' is missing from the residents loaded in ReportStart, which respect any restrictions.
            If _tempResidents(0).EntityGroup <> FinancialEntity.EntityGroupEnum.Resident OrElse _Residents.Find(_tempResidents(0).EntityID) Is Nothing Then
                Detail.Visible = False
            Else
                Detail.Visible = True
            End If
        Else
            Detail.Visible = True
        End If

        lblUser.Text = _Users.Find(CInt(_Transaction.UserID)).DisplayName
        lblDate.Text = _Transaction.DatePosted.ToShortDateString

        ' Hidden rows are left out of the totals, so the footer sums and item count match only the
        ' rows that were printed.
        If Detail.Visible = True Then
            Dim Amount As Int64 = _Transaction.WriteAmount
            Dim ClrAmount As Int64 = _Transaction.ClrAmount

            ' In credit mode the stored cleared amount is ignored and rebuilt from transfers; for
            ' example, two transfers adjusting the primary entity by 500 and 250 give 750.
            If _IsCreditReport Then
                ClrAmount = 0
                'get clr amount if transacted to
                Dim IncomingTransactions As New TransactionList
                IncomingTransactions.DBFind(True, TransactionList.DBFindEnum.dbfFindTransfersBy, _Transaction.TransactionID)

                For Each trans As Transaction In IncomingTransactions
                    ClrAmount = ClrAmount + trans.AdjustAmount(_Transaction.PrimaryEntity)
                Next
            End If

            lblBillAmount.Text = MoneyFormat(Amount)
            lblBillClrAmount.Text = MoneyFormat(ClrAmount)
            _TotalBilled += Amount
            _TotalCollected += ClrAmount
            _TotalItems += 1
        End If

        Detail.BackColor = GetReportRowColor(Detail, _shade)
    End Sub

	Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) _
	  Handles MyBase.FetchData
		' Setting EOF to False asks the engine to format one more detail record; True ends the
		' detail pass.
		If _TransactionEnumerator.MoveNext Then
			eArgs.EOF = False
			_Transaction = _TransactionEnumerator.Current
		Else
			eArgs.EOF = True
			_Transaction = Nothing
		End If
	End Sub

	''' <summary>
	''' Shows the totals as they stand after the last detail row was formatted.
	''' </summary>
	Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
		lblTotalBilled.Text = MoneyFormat(_TotalBilled)
		lblTotalCollect.Text = MoneyFormat(_TotalCollected)
        lblItems.Text = _TotalItems & " item(s)"
    End Sub
End Class
