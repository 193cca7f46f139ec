' Fills the labels of a one-page bond form (defendant, case, court date, surety and cash bail)
' inside the detail section of an ActiveReports section report. Callers set BondTransactions,
' Resident, Agency and Contact before the report runs, and Detail_Format reads them when the
' detail section is formatted. The BondTransactions setter caches the first transaction and its
' detail record, and these supply the case, court and bail values. Surety names come from walking
' every transaction and looking up the detail of each one's parent transaction.
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports
Imports libLockdown

Public Class rptWisconsinBondingCR203
    Inherits GrapeCity.ActiveReports.SectionReport

    Private _Resident As FinancialEntity
    Private _Contact As Contact
    Private _BondTransactions As New TransactionList
    Private _BondPaymentDetails As New TransactionDetailList
    Private _BondPayment As Transaction
    Private _Trans As Transaction
    Private _BondDetail As TransactionDetail
    Private _BondAgency As FinancialEntity

    ''' <summary>
    ''' First transaction of the list, cached by the BondTransactions setter; its cleared date and
    ''' cleared amount fill the cash bail fields.
    ''' </summary>
    Private _BondTransaction As Transaction

    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Public Property BondTransactions() As TransactionList
        Get
            Return _BondTransactions
        End Get
        Set(ByVal value As TransactionList)
            ' The list must hold at least one transaction, because element 0 is read at once.
            ' LoadDetailList runs before Detail is read, so the cached detail is populated.
            _BondTransactions = value
            If Not _BondTransactions Is Nothing Then
                _BondTransaction = _BondTransactions(0)
                _BondTransactions.LoadDetailList()
                _BondDetail = _BondTransactions(0).Detail
            End If
        End Set
    End Property

    Public Property Resident() As FinancialEntity
        Get
            Return _Resident
        End Get
        Set(ByVal value As FinancialEntity)
            _Resident = value
        End Set
    End Property

    Public Property Agency() As FinancialEntity
        Get
            Return _BondAgency
        End Get
        Set(ByVal value As FinancialEntity)
            _BondAgency = value
        End Set
    End Property

    Public Property Contact() As Contact
        Get
            Return _Contact
        End Get
        Set(ByVal value As Contact)
            _Contact = value
        End Set
    End Property

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
            ' The title also names the report document, which viewers and exports can show.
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

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format

    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format

    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

        Me.Detail.Visible = True
        If Not _BondTransactions Is Nothing Then
            ' An agency named "Main Database" leaves the county label as designed. For any other
            ' agency, the text before " County" or " Municipal" is kept: "Dane County Sheriff"
            ' becomes "Dane". Because the test is IndexOf > 0, a suffix at position 0 is not
            ' trimmed.
            If Not _BondAgency.Name.Equals("Main Database") Then
                If _BondAgency.Name.IndexOf(" County") > 0 Then
                    lblCounty.Text = _BondAgency.Name.Substring(0, _BondAgency.Name.IndexOf(" County"))
                ElseIf _BondAgency.Name.IndexOf(" Municipal") > 0 Then
                    lblCounty.Text = _BondAgency.Name.Substring(0, _BondAgency.Name.IndexOf(" Municipal"))
                Else
                    lblCounty.Text = _BondAgency.Name
                End If
            End If
            lblDefendant.Text = _Resident.FirstName + " " + _Resident.LastName
            ' Only birthdays later than 1/1/1900 are printed; that date and earlier ones leave the
            ' label as designed.
            If _Resident.Birthday <> CDate("1/1/1900 12:00:00 AM") AndAlso _Resident.Birthday > CDate("1/1/1900 12:00:00 AM") Then
                lblDateOfBirth.Text = _Resident.Birthday
            End If
            If _BondDetail.CaseNumber <> "" Then
                lblCaseNumber.Text = _BondDetail.CaseNumber
            End If
            If _BondDetail.CitationNumber <> "" Then
                lblCitationNumber.Text = _BondDetail.CitationNumber
            End If

            ' Court date and time print only when they are later than 1/1/1900, and they come from
            ' the same value.
            If _BondDetail.CourtDateTime > CDate("1/1/1900 12:00:00 AM") Then
                Dim hearingDate As String = _BondDetail.CourtDateTime.ToShortDateString()
                Dim hearingTime As String = _BondDetail.CourtDateTime.ToShortTimeString()
                lblCourtDate.Text = hearingDate
                lblCourtTime.Text = hearingTime
            End If
            If _Contact.HomeStreet <> "" Then
                lblDefendantAddress1.Text = _Contact.HomeStreet
            End If

            ' The second address line needs all three of city, state and ZIP; if any one is blank,
            ' the label is left unchanged.
            If _Contact.HomeCity <> "" AndAlso _Contact.HomeState <> "" AndAlso _Contact.HomeZIP <> "" Then
                lblDefendantAddress2.Text = _Contact.HomeCity + ", " + _Contact.HomeState + " " + _Contact.HomeZIP
            End If
            ' Phone numbers shorter than 10 characters are not printed.
            If _Contact.HomePhone <> "" AndAlso _Contact.HomePhone.Length > 9 Then
                lblDefendantTelephone.Text = _Contact.HomePhone
            End If

            ' Names are stored with ", " separator entries between them, so joining the list in
            ' order gives a comma-separated surety line; only the first address found is kept.
            Dim depositorNames As New ArrayList
            Dim depositorAddresses As New ArrayList
            ' The loop reuses the _Trans field as its variable, so after the loop it holds the
            ' last transaction.
            For Each _Trans In _BondTransactions
                ' A transaction with both original and parent IDs takes its depositor from the
                ' first detail row of its parent transaction. Blank names and names already listed
                ' are skipped.
                If _Trans.OrigTransactionID <> 0 AndAlso _Trans.ParentTransactionID <> 0 Then
                    _BondPaymentDetails.DBFind(True, TransactionDetailList.DBFindEnum.ByTransactionID, _Trans.ParentTransactionID)
                    If Not _BondPaymentDetails Is Nothing AndAlso _BondPaymentDetails.Count > 0 Then
                        If Not depositorNames.Contains(_BondPaymentDetails(0).DepositorName) AndAlso
                            _BondPaymentDetails(0).DepositorName <> "" Then
                            If depositorNames.Count > 0 Then
                                depositorNames.Add(", ")
                            End If
                            depositorNames.Add(_BondPaymentDetails(0).DepositorName)
                            If depositorAddresses.Count = 0 AndAlso _BondPaymentDetails(0).DepositorAddress <> "" Then
                                depositorAddresses.Add(_BondPaymentDetails(0).DepositorAddress)
                            End If
                        End If

                    End If
                ElseIf _Trans.DisplayAddType = "XFER" Then
                    ' An XFER transaction lists the resident as a depositor without a duplicate
                    ' check, and uses the contact's home address if no address has been found yet.
                    If depositorNames.Count > 0 Then
                        depositorNames.Add(", ")
                    End If
                    depositorNames.Add(Resident.FirstName + " " + Resident.LastName)
                    If depositorAddresses.Count = 0 Then
                        depositorAddresses.Add(_Contact.HomeStreet + vbCrLf + _Contact.HomeCity + ", " + _Contact.HomeState + " " + _Contact.HomeZIP)
                    End If

                End If

            Next

            ' Example: entries "A", ", ", "B" join to "A, B". The surety date is the date the
            ' report is rendered, not a transaction date.
            If depositorNames.Count > 0 Then
                Dim i As Integer = 0
                Dim definitionStr As String = ""
                While Not i = depositorNames.Count
                    definitionStr += depositorNames(i)
                    i += 1
                End While
                lblSuretyName.Text = definitionStr
                lblSuretyDate.Text = Date.Today.ToShortDateString()
            End If


            If depositorAddresses.Count > 0 Then
                lblSuretyAddress.Text = depositorAddresses(0)
            End If

            ' MoneyFormat turns the first transaction's cleared amount into the printed bail
            ' amount.
            lblCashBailDate.Text = _BondTransaction.DateCleared.ToShortDateString()
            lblCashBailAmount.Text = MoneyFormat(_BondTransaction.ClrAmount)
        End If

    End Sub
End Class
