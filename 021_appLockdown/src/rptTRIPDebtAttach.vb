' Prints one detail band per resident, each holding a debt attachment subreport built from the
' shared transaction list. Assigning Residents or Transactions also creates that list's
' enumerator, so both should be set before the report runs. FetchData walks the resident
' enumerator and may blank out low-debt residents, and Detail_Format then shows or hides the band
' based on that current resident. The header and footer handlers fill in the title, subtitle,
' resident name, page counter and print date.
Imports GrapeCity.ActiveReports
Imports libLockdown

Public Class rptTRIPDebtAttach
	' declare variables needed to print the report
	Private _Transactions As New TransactionList()
	Private _Transaction As Transaction
	Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
	Private _Residents As New FinancialEntityList
	Private _FooterResident As FinancialEntity
	Private _ResidentEnumerator As FinancialEntityList.EntityEnumerator
	Private _Resident As FinancialEntity
	Private _TotalBilled As Long
	Private _TotalCollected As Long
	Private _TotalDebt As Integer
	Public DebtResidentsOnly As Boolean = False
	Private _UnclaimedFundLetters As Boolean = False

	''' <summary>
	''' ReportStart resets this to zero and each page footer adds one, so the page header reads zero
	''' as "first page".
	''' </summary>
	Private _iPageNumber As Long = 0	' report page tracking
	Property Residents() As FinancialEntityList
		Get
			Return _Residents
		End Get
		Set(ByVal Value As FinancialEntityList)
			_Residents = Value
			' FetchData reads only this enumerator, so residents supplied any other way produce no
			' rows.
			_ResidentEnumerator = _Residents.GetEnumerator
		End Set
	End Property
	Property Transactions() As TransactionList
		Get
			Return _Transactions
		End Get
		Set(ByVal Value As TransactionList)
			_Transactions = Value
			_TransactionEnumerator = _Transactions.GetEnumerator()
		End Set
	End Property
	Property UnclaimedFundLetters() As Boolean
		Get
			Return _UnclaimedFundLetters
		End Get
		Set(ByVal Value As Boolean)
			_UnclaimedFundLetters = Value
		End Set
	End Property
	Dim _sTitle As String = ""
	Public Property Title() As String
		Get
			Return _sTitle
		End Get
		Set(ByVal Value As String)
			_sTitle = Value
			' The title also becomes the document name.
			Me.Document.Name = Value
		End Set
	End Property
	Dim _sSubTitle As String = ""
	Public Property SubTitle() As String
		Get
			Return _sSubTitle
		End Get
		Set(ByVal Value As String)
			_sSubTitle = Value
		End Set
	End Property
	Private Sub PageFooter_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageFooter.Format
		' The counter is raised before printing, so the first footer shows "Page 1".
		_iPageNumber += 1
		ReportFooterSettings(lblSiteName)
		' print out current page number 
		lblPage.Text = "Page " & _iPageNumber & " of "
		lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString()
	End Sub
	Private Sub rptTransactions_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
		_iPageNumber = 0
		' setup report layout
		FormatHeader(ReportHeader)
		FormatPageFooter(PageFooter)
		FormatPageHeader(PageHeader)
	End Sub
	Private Sub PageHeader_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageHeader.Format
		lblTitlePerPage.Text = _sTitle
		' The first header is formatted before any footer has raised the counter, so it is always
		' shown. Later headers follow the user's ShowReportHeaderFooter option.
		If _iPageNumber = 0 Then
			PageHeader.Visible = True
		Else
			PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter
		End If

		If _iPageNumber > 0 Then
			lblTitlePerPage.Visible = True
		End If
		If _iPageNumber > 0 Then
			lblTitlePerPage.Visible = True
		End If
	End Sub
	Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
		' set Title of report
		lblTitle.Text = _sTitle
		' set Sub Title of report
		If _sSubTitle.Length > 0 Then
			lblSubTitle.Text = _sSubTitle
			lblSubTitle.Visible = True
		Else
			lblSubTitle.Visible = False
		End If
		' _Resident is the row FetchData last produced and is Nothing for hidden or finished rows.
		If _Resident IsNot Nothing Then
			txtResName.Text = _Resident.DisplayName
		End If
	End Sub
	''' <summary>
	''' Fills merge fields in a rich text letter. The date fields are always replaced, but resident
	''' fields only when a resident is given. TotalDebt comes from the class field rather than from
	''' the resident.
	''' </summary>
	Private Sub PerformFieldReplacements(ByVal Resident As FinancialEntity, ByRef RichTextControl As GrapeCity.ActiveReports.SectionReportModel.RichTextBox)
		' date of creating this letter 
		RichTextControl.ReplaceField("Date", Today.Date.ToShortDateString)
		RichTextControl.ReplaceField("LongDate", Today.Date.ToLongDateString)
		If Resident IsNot Nothing Then
			RichTextControl.ReplaceField("ResidentName", Resident.FirstName & " " & Resident.LastName.Trim)
			RichTextControl.ReplaceField("TotalDebt", MoneyFormat(_TotalDebt))
			RichTextControl.ReplaceField("ResidentBirthday", Resident.Birthday.ToShortDateString)
			RichTextControl.ReplaceField("Balance", MoneyFormat(Resident.GetTotalBalance))	' from debt letter print out
			RichTextControl.ReplaceField("ResidentID", Resident.ResidentIDString)
			RichTextControl.ReplaceField("ResidentSSN", Resident.SocialSecurityID)
			RichTextControl.ReplaceField("Location1", Resident.Location1)
			RichTextControl.ReplaceField("Location2", Resident.Location2)
			RichTextControl.ReplaceField("Location3", Resident.Location3)
			RichTextControl.ReplaceField("Location4", Resident.Location4)
			RichTextControl.ReplaceField("ResLastName", Resident.LastName)
			RichTextControl.ReplaceField("ResFirstName", Resident.FirstName)
		End If
	End Sub
	Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
		' send which entity to print
		_FooterResident = _Resident
		If _Resident IsNot Nothing Then
			Detail.Visible = True
			If Detail.Visible Then
				Try
					' A new subreport is built for each row so that every resident gets its own
					' instance. It is attached only when a transaction list exists.
					Dim report As New srptResDebtAttachment()
					If _Transactions IsNot Nothing Then
						report.Transactions = _Transactions
						report.Resident = _Resident
						Me.SubReport1.Report = report
					End If

				Catch ex As Exception
					' On failure the message is shown and the band stays visible.
					MsgBox(ex.Message)
				End Try
			Else
				Detail.Visible = False
			End If
		Else
			' hide record
			Detail.Visible = False
		End If
	End Sub
	Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData
		' this code is run for every detail row to include in the report, until eof=true
		If Not _ResidentEnumerator Is Nothing Then
			If _ResidentEnumerator.MoveNext Then
				eArgs.EOF = False
				_Resident = _ResidentEnumerator.Current
				If DebtResidentsOnly Then
					' A resident below the minimum still yields a row, because EOF stays False.
					' Clearing _Resident makes Detail_Format hide that row. For example, with a
					' minimum of 50, a debt of 30 is hidden.
					If _Resident.GetTotalDebt < GlobalSettings.UserOptions.DebtLetterMinDebtBalance Then
						_Resident = Nothing
					End If
				End If
				If _Resident IsNot Nothing Then
					Me.Fields("EntityID").Value = _Resident.EntityID
				End If
			Else
				' Clearing _Resident here means no finished row is taken for a real resident.
				eArgs.EOF = True
				_Resident = Nothing
			End If
		End If
	End Sub
	Private Sub rptTRIPDebtAttach_DataInitialize(sender As Object, e As EventArgs) Handles Me.DataInitialize
		' The EntityID field must exist before FetchData assigns it on each row.
		Me.Fields.Add("EntityID")
	End Sub
End Class
