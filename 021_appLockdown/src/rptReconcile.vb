' Builds a bank reconciliation report. The report header summarizes statement and register
' balances, transaction rows follow group by group with a total for each group, and the report
' footer shows comments. Assigning Reconcile loads the transactions and prepares the first group.
' FetchData then moves through later groups up to MAX_GROUP and writes each row's group index into
' the GroupID field, which the group header turns into a name. Detail_Format adds each amount into
' _TotalAmount, which the group footer prints and clears. The page header and footer share a page
' counter that is reset at report start.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports libLockdown

Public Class rptReconcile
	Public _Transactions As TransactionList
	Private _Transaction As Transaction
	''' <summary>
	''' Walks the rows of the currently filtered group and is replaced whenever FetchData moves to a
	''' later group.
	''' </summary>
	Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
	Private _Reconcile As Reconcile
	''' <summary>
	''' Running sum of WriteAmount for the group being printed.
	''' </summary>
	Private _TotalAmount As Long
	Private _bFirstPass As Boolean
	''' <summary>
	''' Group index being fed: 0 for the rows prepared by the Reconcile setter, then rising toward
	''' MAX_GROUP as groups run out.
	''' </summary>
	Private _iGroup As Long

    ''' <summary>
    ''' After the setter's group, FetchData tries group indexes 1 through this value in turn.
    ''' </summary>
    Private Const MAX_GROUP As Integer = 5


    Private _iPageNumber As Long
	Public Property Reconcile() As Reconcile
		Get
			Return Me._Reconcile
		End Get
		Set
			' Set this before the report runs, because FetchData and ReportFooter_Format use the
			' enumerator and _Reconcile without a Nothing check.
			Me._Reconcile = Value
			' Resetting the index lets a newly assigned Reconcile start again from the first
			' group.
			Me._iGroup = 0

			Me._Transactions = Me._Reconcile.LoadTransactions()
			' Uses the same sort as FetchData, so every group lists by check number, then date,
			' then reissue number.
			Me._Transactions.ActivateFilter(Me._Reconcile.ItemGroupFilter(Reconcile.ReconcileItemGroupEnum.Deposits), "CheckNumber ASC, DatePosted ASC, ReissueNumber ASC", DataViewRowState.CurrentRows)
			Me._TransactionEnumerator = Me._Transactions.GetLockedEnumerator()

		End Set
	End Property

	Private _sTitle As String = ""
	Public Property Title() As String
		Get
			Return Me._sTitle
		End Get
		Set
			Me._sTitle = Value

			' The title also names the generated document.
			Me.Document.Name = Value
		End Set
	End Property


	Private _sSubTitle As String = ""
	Public Property SubTitle() As String
		Get
			Return Me._sSubTitle
		End Get
		Set
			Me._sSubTitle = Value
		End Set
	End Property


	Public Sub New()
		MyBase.New()

		Me._Transactions = New TransactionList()

		Me._iPageNumber = 0
		Me._sTitle = ""
		Me._sSubTitle = ""

		' Every control field is cleared here; InitializeComponent below creates and assigns them.
		Me.ReportHeader = Nothing
		Me.PageHeader = Nothing
		Me.GroupHeader1 = Nothing
		Me.Detail = Nothing
		Me.GroupFooter1 = Nothing
		Me.PageFooter = Nothing
		Me.ReportFooter = Nothing
		Me.lblSubTitle = Nothing
		Me.lblTitle = Nothing
		Me.Shape2 = Nothing
		Me.Shape3 = Nothing
		Me.Shape4 = Nothing
		Me.Shape5 = Nothing
		Me.Shape8 = Nothing
		Me.Shape11 = Nothing
		Me.Shape12 = Nothing
		Me.Shape13 = Nothing
		Me.Label14 = Nothing
		Me.lblStartBalance = Nothing
		Me.Label15 = Nothing
		Me.lblInterest = Nothing
		Me.Label17 = Nothing
		Me.lblDeducts = Nothing
		Me.Label18 = Nothing
		Me.lblDeposits = Nothing
		Me.lblChecks = Nothing
		Me.Label20 = Nothing
		Me.Label21 = Nothing
		Me.lblEndBalance = Nothing
		Me.Label22 = Nothing
		Me.lblRegBalance = Nothing
		Me.Label24 = Nothing
		Me.lblOutDeposits = Nothing
		Me.Label25 = Nothing
		Me.lblOutChecks = Nothing
		Me.Label26 = Nothing
		Me.lblRegEndBalance = Nothing
		Me.Label27 = Nothing
		Me.lblStatementLabel = Nothing
		Me.lblStatementBalance = Nothing
		Me.txtNotBalanced = Nothing
		Me.Shape1 = Nothing
		Me.lblTitlePerPage = Nothing
		Me.lblGroupName = Nothing
		Me.txtComment = Nothing
		Me.txtDate = Nothing
		Me.txtAmount = Nothing
		Me.txtCheckNumber = Nothing
		Me.lblTotal = Nothing
		Me.lblSiteName = Nothing
		Me.Line1 = Nothing
		Me.lblPage = Nothing
		Me.txtPageCount = Nothing
		Me.lblPrintDate = Nothing
		Me.txtInterestComment = Nothing
		Me.Label28 = Nothing
		Me.txtDeductComment = Nothing
		Me.Label29 = Nothing
		Me.Label30 = Nothing
		Me.txtReconcileComment = Nothing


		' This call is required by the designer.
		InitializeComponent()

	End Sub

	Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
		' The page header formats before this footer, so the header on the first page still sees a
		' counter of 0.
		Me._iPageNumber += 1

		ReportFooterSettings(Me.lblSiteName)

		Me.lblPage.Text = "Page " & Me._iPageNumber & " of "
		Me.lblPrintDate.Text = "Printed " & DateTime.Today.ToShortDateString()
	End Sub

	Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
		Me._iPageNumber = 0

		FormatPageFooter(Me.PageFooter)
		FormatPageHeader(Me.PageHeader)
	End Sub

	Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
		lblTitlePerPage.Text = Me._sTitle
		' The first page always gets its header; later pages follow the user's header/footer
		' option.
		If Me._iPageNumber = 0 Then
			Me.PageHeader.Visible = True
		Else
			Me.PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
		End If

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

		If Me._Reconcile IsNot Nothing Then
			Me.lblStartBalance.Text = modGeneral.MoneyFormat(Me._Reconcile.StartBalanceStatement)
			Me.lblInterest.Text = modGeneral.MoneyFormat(Me._Reconcile.AmountAdditions)
			' Deductions and cleared checks are shown negated.
			Me.lblDeducts.Text = modGeneral.MoneyFormat((-1 * Me._Reconcile.AmountDeductions))
			Me.lblDeposits.Text = modGeneral.MoneyFormat(Me._Reconcile.ClearedDepositAmount)
			Me.lblChecks.Text = modGeneral.MoneyFormat((-1 * Me._Reconcile.ClearedCheckAmount))
			Me.lblEndBalance.Text = modGeneral.MoneyFormat(Me._Reconcile.EndBalance)
			' When the computed end balance differs from the statement's, the statement balance
			' and the not-balanced notice appear.
			If Me._Reconcile.EndBalance <> Me._Reconcile.EndBalanceStatement Then
				Me.lblStatementLabel.Visible = True
				Me.lblStatementBalance.Visible = True
				Me.lblStatementBalance.Text = modGeneral.MoneyFormat(Me._Reconcile.EndBalanceStatement)
				Me.txtNotBalanced.Visible = True
			End If

			Me.lblRegBalance.Text = modGeneral.MoneyFormat(Me._Reconcile.EndBalanceRegister)
			' Outstanding deposits are shown negated, while outstanding checks keep their sign.
			Me.lblOutDeposits.Text = modGeneral.MoneyFormat((-1 * Me._Reconcile.OutstandingDepositAmount))
			Me.lblOutChecks.Text = modGeneral.MoneyFormat(Me._Reconcile.OutstandingCheckAmount)
			Me.lblRegEndBalance.Text = modGeneral.MoneyFormat(Me._Reconcile.EndAdjustedBalance)
			' The adjusted register balance is also checked against the statement, and a mismatch
			' turns it red and shows the notice.
			If Me._Reconcile.EndAdjustedBalance <> Me._Reconcile.EndBalanceStatement Then
				Me.lblRegEndBalance.ForeColor = System.Drawing.Color.Red
				Me.txtNotBalanced.Visible = True
			End If
		End If
	End Sub

	Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
		' _Transaction is Nothing once FetchData has signalled the end of the data.
		If Not Me._Transaction Is Nothing Then
			If Me._Transaction.Type = Transaction.TransactionType.Check Then
				Me.txtCheckNumber.Text = Me._Transaction.DisplayCheckNumber
				Me.txtComment.Text = Me._Transaction.PayableTo
			Else
				Me.txtCheckNumber.Text = ""
				Me.txtComment.Text = Me._Transaction.CommentOrig
			End If
			Me.txtDate.Text = Me._Transaction.DatePosted.ToShortDateString
			Me.txtAmount.Text = modGeneral.MoneyFormat(Me._Transaction.WriteAmount)

			Me._TotalAmount += Me._Transaction.WriteAmount
		End If
	End Sub

	''' <summary>
	''' Feeds rows group by group. The first group's enumerator is built in the Reconcile setter.
	''' When it runs out, iGroup moves to the next group that has rows, and empty groups are
	''' skipped. iGroup is kept in _iGroup between FetchData calls, and the Reconcile setter resets it.
	''' </summary>
	Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
		Dim iGroup As Long = Me._iGroup
		Dim bFound As Boolean
		' Example: group 0 has 2 rows, group 1 is empty, group 2 has 3 rows. Calls one and two
		' return group 0 rows. On call three MoveNext fails, so group 1 is filtered and found
		' empty, then group 2 is filtered and its first row is returned with GroupID 2.
		If Me._TransactionEnumerator.MoveNext Then
			eArgs.EOF = False
			Me._Transaction = Me._TransactionEnumerator.Current

		Else
			Do While iGroup < MAX_GROUP And Not bFound
				iGroup += 1

				' Casting the index to the enum selects that group's filter from the Reconcile.
				Me._Transactions.ActivateFilter(Me._Reconcile.ItemGroupFilter(CType(iGroup, Reconcile.ReconcileItemGroupEnum)), "CheckNumber ASC, DatePosted ASC, ReissueNumber ASC", DataViewRowState.CurrentRows)

				If Me._Transactions.Count > 0 Then
					bFound = True
					Me._TransactionEnumerator = Me._Transactions.GetLockedEnumerator()
					' Because Count is above zero, this single MoveNext positions the enumerator
					' on the group's first row.
					Me._TransactionEnumerator.MoveNext()

					eArgs.EOF = False
					Me._Transaction = Me._TransactionEnumerator.Current
				End If

			Loop

			If Not bFound Then
				' At this point every group through MAX_GROUP has been tried, and iGroup is left
				' at MAX_GROUP.
				eArgs.EOF = True

				Me._Transaction = Nothing
			End If
		End If

        Me._iGroup = iGroup
        ' Each row carries its group index, and the index stays the same for all rows of one
        ' group.
        Me.Fields("GroupID").Value = iGroup
    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
		' Depends on Reconcile having been assigned.
		Me.txtInterestComment.Text = Me._Reconcile.AdditionComment
		Me.txtDeductComment.Text = Me._Reconcile.DeductionComment
		Me.txtReconcileComment.Text = Me._Reconcile.ReconcileComment
    End Sub

    Private Sub rptReconcile_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
        ' The field has to exist before FetchData writes to it.
        Me.Fields.Add("GroupID")
    End Sub

    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format
        ' Turns the current GroupID into the group's display name.
        Me.lblGroupName.Text = Me._Reconcile.ItemGroupName(Me.Fields("GroupID").Value)
    End Sub

    Private Sub GroupFooter1_Format(sender As Object, e As EventArgs) Handles GroupFooter1.Format
        Me.lblTotal.Text = modGeneral.MoneyFormat(Me._TotalAmount)

        ' Clearing the total lets the next group's sum start from zero.
        Me._TotalAmount = 0
    End Sub
End Class
