' Builds an aged outstanding-debt report in ActiveReports, with one detail row per financial
' entity and its unpaid transaction amounts split into age columns. FetchData steps through the
' entity list, and Detail_Format filters the shared transaction list to the current entity and
' sums each transaction's open amount into _DebtArray by days since posting. The detail rows also
' add into footer control values and a grand total that ReportStart zeroes and ReportFooter_Format
' prints. Entitylist and Transactions must be assigned before the report runs.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.PageReportModel
Imports libLockdown

Public Class rptOutstandingDebtExtraFieldsMELNOVIA

#Region "Class Variables"

	Dim _EntityList As New FinancialEntityList
	''' <summary>
	''' Created only when Entitylist is assigned, so FetchData reads the list in one forward pass
	''' from that moment.
	''' </summary>
	Dim _EntityListEnumerator As FinancialEntityList.EntityEnumerator
    Dim _Entity As FinancialEntity
    Dim _Transaction As Transaction
    ''' <summary>
    ''' Holds transactions for all entities; Detail_Format filters it by entity ID for each row.
    ''' </summary>
    Dim _Transactions As New TransactionList
	Dim _TransactionHash As New Hashtable

	''' <summary>
	''' A value of -1 or 0 keeps the five age columns; any positive value switches to a single
	''' column.
	''' </summary>
	Dim _Days As Integer = -1

	''' <summary>
	''' Indexes 0 to 4 are the per-row age buckets (under 30, 30–60, 60–90, 90–180, 180 and over),
	''' index 5 is the report grand total and index 6 is scratch space for a row total.
	''' </summary>
	Dim _DebtArray(6) As Long
	Dim _iPageNumber As Long = 0
	Dim _sTitle As String = ""
    Dim _sSubTitle As String = ""

#End Region

#Region "Properties"

    ''' <summary>
    ''' The setter only changes layout; the bucket choice in Detail_Format reads _Days again for
    ''' each transaction.
    ''' </summary>
    Public Property Days() As Integer
        Get
            Return _Days
        End Get
        Set(ByVal value As Integer)
            _Days = value
            ' Hides every column except the last one, and retitles its header with the day count,
            ' so Days = 120 shows a header of "> 120".
            If _Days > 0 Then
                lbl30.Visible = False
                lbl30HDR.Visible = False
                lbl30FTR.Visible = False
                lbl3060.Visible = False
                lbl3060HDR.Visible = False
                lbl3060FTR.Visible = False
                lbl6090.Visible = False
                lbl6090HDR.Visible = False
                lbl6090FTR.Visible = False
                lbl90180.Visible = False
                lbl90180HDR.Visible = False
                lbl90180FTR.Visible = False
                lbl180HDR.Text = "> " & _Days
                lblTotal.Visible = False
                lblTotalLBL.Visible = False
                lblTotalFTR.Visible = False
                TotalHDR.Visible = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Setting the list also resets the enumerator that FetchData advances.
    ''' </summary>
    Public Property Entitylist() As FinancialEntityList
		Get
			Return _EntityList
		End Get
		Set(ByVal value As FinancialEntityList)
			_EntityList = value
			_EntityListEnumerator = _EntityList.GetEnumerator
		End Set
	End Property

    Public Property Transactions() As TransactionList
        Get
            Return _Transactions
        End Get
        Set(ByVal value As TransactionList)
            _Transactions = value
        End Set
    End Property

    Public Property Title() As String
		Get
			Return _sTitle
		End Get
		Set(ByVal value As String)
			_sTitle = value
			' Also names the generated document, so the title follows it into viewers and exports.
			Me.Document.Name = value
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

#End Region

#Region "Event Handlers"

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
        ' Counts pages itself, one for each time the page footer is formatted.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = GetReportPrintedOnBy()
    End Sub

    ''' <summary>
    ''' Clears the cross-row totals so they start from zero for this run.
    ''' </summary>
    Private Sub rptOutstandingDebt_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
        lbl30FTR.Value = 0
        lbl3060FTR.Value = 0
        lbl6090FTR.Value = 0
        lbl90180FTR.Value = 0
        lbl180FTR.Value = 0
        _DebtArray(5) = 0
        FormatHeader(Me.ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)
    End Sub

	Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format

	End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
            ' A subtitle with a line break gets a taller header and label so both lines show.
            If _sSubTitle.Contains(vbCrLf) Then
                Me.ReportHeader.Height = 1
                lblSubTitle.Height = 0.325
            End If
        Else
            lblSubTitle.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Builds one entity's row, and shows it only if the entity has at least one transaction after
    ''' filtering.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        Dim lDaysInterval As Long = 0
        Dim iTotalDaysPastDue As Integer = 0
        Dim boDateRange30 As Boolean
        Dim boDateRange3060 As Boolean
        Dim boDateRange6090 As Boolean
        Dim boDateRange90180 As Boolean
        Dim boDateRange180 As Boolean
        Dim lClearedAmount As Long = 0
        _Transaction = Nothing
        _Transactions.ActivateFilter("PrimaryEntityID = " & _Entity.EntityID)
        With _Transactions
            Detail.Visible = False
            If .Count > 0 Then
                For Each _Transaction In _Transactions
                    If _Transaction IsNot Nothing Then
                        Detail.Visible = True
                        iTotalDaysPastDue = 0
                        ' The open amount is the written amount minus the cleared amount, e.g.
                        ' 10000 - 2500 = 7500.
                        lClearedAmount = _Transaction.WriteAmount - _Transaction.ClrAmount
                        Dim uTimeSpan As TimeSpan = Now.Subtract(_Transaction.DatePosted)
                        iTotalDaysPastDue = uTimeSpan.Days()
                        boDateRange30 = True
                        boDateRange3060 = True
                        boDateRange6090 = True
                        boDateRange90180 = True
                        boDateRange180 = True
                        ' Each Case compares a condition with True, so the first true condition
                        ' picks the bucket; a transaction posted 45 days ago with 7500 open adds
                        ' 7500 to _DebtArray(1).
                        Select Case True
                            ' Checked first so that a positive Days puts every transaction in the
                            ' last bucket, whatever its age.
                            Case (iTotalDaysPastDue >= 180 Or _Days > 0) = boDateRange180
                                _DebtArray(4) += lClearedAmount
                            Case iTotalDaysPastDue < 30 = boDateRange30
                                _DebtArray(0) += lClearedAmount
                            Case (iTotalDaysPastDue >= 30 And iTotalDaysPastDue < 60) = boDateRange3060
                                _DebtArray(1) += lClearedAmount
                            Case (iTotalDaysPastDue >= 60 And iTotalDaysPastDue < 90) = boDateRange6090
                                _DebtArray(2) += lClearedAmount
                            Case (iTotalDaysPastDue >= 90 And iTotalDaysPastDue < 180) = boDateRange90180
                                _DebtArray(3) += lClearedAmount
                            Case Else
                                Throw New Exception("Timespan out of range, value is " & iTotalDaysPastDue & ".")
                        End Select
                        ' Adds to the grand total, which is cleared only at report start.
                        _DebtArray(5) += _Transaction.WriteAmount - _Transaction.ClrAmount
                    End If
                Next

                lblCustomer.Text = _Entity.Name
                lblCollectionActivityNotes.Text = _Entity.FederalID & " : " & _Entity.HeldForAgency
                ' After the loop this holds the last transaction enumerated, so the row and footer
                ' values are set only when one was found.
                If _Transaction IsNot Nothing Then
                    lbl30.Text = MoneyFormat(_DebtArray(0))
                    lbl3060.Text = MoneyFormat(_DebtArray(1))
                    lbl6090.Text = MoneyFormat(_DebtArray(2))
                    lbl90180.Text = MoneyFormat(_DebtArray(3))
                    lbl180.Text = MoneyFormat(_DebtArray(4))

                    ' The footer controls' Value fields keep the running column totals until
                    ' ReportFooter_Format formats them.
                    lbl30FTR.Value += _DebtArray(0)
                    lbl3060FTR.Value += _DebtArray(1)
                    lbl6090FTR.Value += _DebtArray(2)
                    lbl90180FTR.Value += _DebtArray(3)
                    lbl180FTR.Value += _DebtArray(4)
                End If

                ' Sums the five buckets into the row total and zeroes them, so the next entity's
                ' row starts empty.
                For intcount As Integer = 0 To 4
                    _DebtArray(6) += _DebtArray(intcount)
                    _DebtArray(intcount) = 0
                Next
                lblTotal.Text = MoneyFormat(_DebtArray(6))
                _DebtArray(6) = 0
            End If
        End With
        ' Removes the entity filter, so the list is unfiltered again before the next row.
        _Transactions.DeactivateFilter()
    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData
		' Returning EOF = False makes ActiveReports format one more detail row for the entity just
		' read.
		If _EntityListEnumerator.MoveNext Then
			eArgs.EOF = False
			_Entity = _EntityListEnumerator.Current
        Else
            eArgs.EOF = True
        End If

    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter.Format
        ' Prints the totals gathered across all rows; the grand total in _DebtArray(5) equals the
        ' sum of the five column totals.
        lblTotalFTR.Text = MoneyFormat(_DebtArray(5))
        lbl30FTR.Text = MoneyFormat(CLng(lbl30FTR.Value))
        lbl3060FTR.Text = MoneyFormat(CLng(lbl3060FTR.Value))
        lbl6090FTR.Text = MoneyFormat(CLng(lbl6090FTR.Value))
        lbl90180FTR.Text = MoneyFormat(CLng(lbl90180FTR.Value))
        lbl180FTR.Text = MoneyFormat(CLng(lbl180FTR.Value))
    End Sub

#End Region

End Class
