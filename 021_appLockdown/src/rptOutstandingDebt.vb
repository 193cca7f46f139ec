' Builds an aged outstanding-debt report with one row per financial entity. FetchData steps
' through the entity list's enumerator, and each Detail format filters the shared transaction list
' to that entity, sorts each transaction's unpaid amount into age buckets and prints the buckets
' with a row total. The footer labels' Value fields and the TotalDebtIndex slot carry running
' grand totals, which ReportStart clears and ReportFooter prints. Entitylist must be assigned
' before the report runs, because only its setter creates the enumerator.
Imports libLockdown

Public Class rptOutstandingDebt
    Private _EntityList As New FinancialEntityList
    Private _EntityListEnumerator As FinancialEntityList.EntityEnumerator
    Private _Entity As FinancialEntity
    Private _Transaction As Transaction
    Private _Transactions As New TransactionList
    ''' <summary>
    ''' A value of -1 or any value not above zero keeps the normal five-bucket aging layout.
    ''' </summary>
    Private _Days As Integer = -1
    ''' <summary>
    ''' Seven slots: indexes 0 to 4 are the current entity's age buckets, 5 is the grand total for
    ''' the whole report and 6 is the current entity's row total.
    ''' </summary>
    Private _DebtArray(6) As Long
    Private Days_30below As Integer = 0
    Private Days_30to59 As Integer = 1
    Private Days_60to89 As Integer = 2
    Private Days_90to179 As Integer = 3
    Private Days_180up As Integer = 4
    Private TotalDebtIndex As Integer = 5
    Private ResidentTotalDebtIndex As Integer = 6
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Public Property Days As Integer
        Get
            Return _Days
        End Get
        Set(ByVal value As Integer)
            _Days = value
            ' A positive value hides every bucket column except the last, and the totals, leaving
            ' a single column headed "> N".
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
    Public Property Entitylist As FinancialEntityList
        Get
            Return _EntityList
        End Get
        Set(ByVal value As FinancialEntityList)
            _EntityList = value
            ' The enumerator is taken when the list is assigned, so assigning a list again
            ' restarts the walk from its first entity.
            _EntityListEnumerator = _EntityList.GetEnumerator
        End Set
    End Property
    Public Property Transactions As TransactionList
        Get
            Return _Transactions
        End Get
        Set(ByVal value As TransactionList)
            _Transactions = value

        End Set
    End Property
    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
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
        ' The counter rises once per formatted page footer.
        _iPageNumber += 1

        '   set the page number
        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of"
        lblPrintDate.Text = GetReportPrintedOnBy()

    End Sub

    Private Sub rptOutstandingDebt_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' Resetting the page count and running totals here means a report that runs again starts
        ' at page 1 with zero sums.
        _iPageNumber = 0

        lbl30FTR.Value = 0
        lbl3060FTR.Value = 0
        lbl6090FTR.Value = 0
        lbl90180FTR.Value = 0
        lbl180FTR.Value = 0
        _DebtArray(TotalDebtIndex) = 0

        ' format the report header
        FormatHeader(ReportHeader)

        ' format the page header and footer
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format

    End Sub


    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
            ' A subtitle containing a line break gets a taller header and label so that its second
            ' line shows.
            If _sSubTitle.Contains(vbCrLf) Then
                ReportHeader.Height = 1
                lblSubTitle.Height = 0.325
            End If
        Else
            lblSubTitle.Visible = False
        End If

    End Sub


    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        Dim i As Integer
        _Transaction = Nothing

        ' The filter narrows the shared list to the current entity's transactions and stays active
        ' until DeactivateFilter at the end of this handler.
        _Transactions.ActivateFilter("PrimaryEntityID = " & _Entity.EntityID, Nothing, DataViewRowState.CurrentRows)
        With _Transactions
            ' The row stays hidden unless at least one non-null transaction is found, so entities
            ' with no transactions print nothing.
            Me.Detail.Visible = False
            If .Count > 0 Then
                For Each _Transaction In _Transactions
                    If _Transaction IsNot Nothing Then
                        Me.Detail.Visible = True
                        Dim lTimeFromTransaction As TimeSpan
                        Dim i_Days As Integer = 0

                        Dim lDebt As Long

                        lDebt = _Transaction.WriteAmount - _Transaction.ClrAmount


                        ' TimeSpan.Days counts whole days only, so a transaction 29 days and 23
                        ' hours old counts as 29.
                        lTimeFromTransaction = (Now.Subtract(_Transaction.DatePosted))
                        i_Days = lTimeFromTransaction.Days



                        ' The first true case wins. When Days is positive, every transaction goes
                        ' into Days_180up whatever its age. A future posting date gives negative
                        ' days and lands under 30. For example, 45 days goes into Days_30to59.
                        Select Case True
                            Case i_Days >= 180, _Days > 0
                                _DebtArray(Days_180up) += lDebt
                            Case i_Days < 30
                                _DebtArray(Days_30below) += lDebt
                            Case (i_Days >= 30 And i_Days < 60)
                                _DebtArray(Days_30to59) += lDebt
                            Case (i_Days >= 60 And i_Days < 90)
                                _DebtArray(Days_60to89) += lDebt
                            Case (i_Days >= 90 And i_Days < 180)
                                _DebtArray(Days_90to179) += lDebt
                            Case Else
                                Throw New Exception("Timespan out of range, value is " & i_Days & ".")
                        End Select

                        ' This adds the same unpaid amount to the grand total that ReportFooter
                        ' prints.
                        _DebtArray(TotalDebtIndex) += _Transaction.WriteAmount - _Transaction.ClrAmount

                    End If
                Next _Transaction


                lblCustomer.Text = _Entity.Name
                ' After the loop the field still holds the last item enumerated. The bucket labels
                ' and footer sums are updated only when that item is not Nothing.
                If _Transaction IsNot Nothing Then

                    lbl30.Text = MoneyFormat(_DebtArray(Days_30below))
                    lbl3060.Text = MoneyFormat(_DebtArray(Days_30to59))
                    lbl6090.Text = MoneyFormat(_DebtArray(Days_60to89))
                    lbl90180.Text = MoneyFormat(_DebtArray(Days_90to179))
                    lbl180.Text = MoneyFormat(_DebtArray(Days_180up))

                    ' The footer labels' Value fields act as accumulators across all rows and are
                    ' turned into text only in ReportFooter_Format.
                    lbl30FTR.Value += _DebtArray(Days_30below)
                    lbl3060FTR.Value += _DebtArray(Days_30to59)
                    lbl6090FTR.Value += _DebtArray(Days_60to89)
                    lbl90180FTR.Value += _DebtArray(Days_90to179)
                    lbl180FTR.Value += _DebtArray(Days_180up)


                End If

                ' This sums buckets 0 to 4 into the row total and clears them for the next entity.
                ' For example, 100 under 30 plus 50 at 60 to 89 gives a row total of 150.
                For i = 0 To TotalDebtIndex - 1
                    _DebtArray(ResidentTotalDebtIndex) += _DebtArray(i)
                    _DebtArray(i) = 0
                Next i

                lblTotal.Text = MoneyFormat(_DebtArray(ResidentTotalDebtIndex))
                ' The row total is cleared after display so it does not carry over into the next
                ' entity.
                _DebtArray(ResidentTotalDebtIndex) = 0

            End If
        End With
        ' The filter is removed so the next entity's filter is applied to the full list.
        _Transactions.DeactivateFilter()
    End Sub
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData


        ' Setting EOF to True when the enumerator is exhausted ends the detail rows. Otherwise the
        ' next entity becomes the one that Detail_Format reads.
        If _EntityListEnumerator.MoveNext = True Then
            eArgs.EOF = False
            _Entity = _EntityListEnumerator.Current
        Else
            eArgs.EOF = True

        End If


    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' The grand total is printed from the array slot, and each bucket total from its label's
        ' accumulated Value.
        lblTotalFTR.Text = MoneyFormat(_DebtArray(TotalDebtIndex))
        lbl30FTR.Text = MoneyFormat(lbl30FTR.Value)
        lbl3060FTR.Text = MoneyFormat(lbl3060FTR.Value)
        lbl6090FTR.Text = MoneyFormat(lbl6090FTR.Value)
        lbl90180FTR.Text = MoneyFormat(lbl90180FTR.Value)
        lbl180FTR.Text = MoneyFormat(lbl180FTR.Value)


    End Sub
End Class
