' Builds a report of debit card releases, one detail row per release showing the posting date, ACH
' number, resident ID and name, a masked card number, the amount and who the release went to, with
' a grand total and row count in the report footer. Assigning DebitReleaseTransactions loads the
' related transactions and contacts, looks up the last four card digits for GUID-based cards in
' one call, and creates the enumerator. That assignment must come before the report runs, because
' FetchData walks that enumerator and each Detail.Format works on the release FetchData made
' current. The page footer counts pages, and the page header reads that count to decide whether it
' shows.
Imports libLockdown
Imports libDebitCards
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.SectionReportModel

Public Class rptDebitCardReleases
    Private _iPageNumber As Int32 = 0
    Private _sSubTitle As String = ""
    Private _sTitle As String = ""
    ''' <summary>
    ''' Holds every transaction loaded by the DebitReleaseTransactions setter, so Detail.Format can
    ''' look up each release's posting and ACH transactions by ID with Find.
    ''' </summary>
    Private _Transactions As New TransactionList
    Private _Transaction As Transaction

    Private _DebitReleases As DebitReleaseList
    Private _DebitRelease As DebitRelease
    Private _DebitReleasesEnumerator As DebitReleaseList.DebitReleaseEnumerator
    ''' <summary>
    ''' _ReleaseList, _VoidList and _ShowVoids are read only when a row's transaction is voided, to
    ''' decide what that row adds to the total.
    ''' </summary>
    Public _VoidList As DebitReleaseList
    Public _ReleaseList As DebitReleaseList
    Public _ShowVoids As Boolean = False
    ''' <summary>
    ''' Maps a card GUID to its last four digits, filled only from releases that have no proxy name.
    ''' </summary>
    Public _CardGUIDs As Hashtable = New Hashtable()
    ''' <summary>
    ''' Both counters grow with each detail row that is not hidden and are shown by the report
    ''' footer.
    ''' </summary>
    Private _ResidentCount As Int32 = 0
    Private _GrandTotal As Int64 = 0

    Private _Contacts As ContactList

    Public Property Title As String
        Get
            Return _sTitle
        End Get

        Set(ByVal value As String)
            _sTitle = value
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
    Public Property DebitReleaseTransactions As DebitReleaseList
        Get
            Return _DebitReleases
        End Get

        Set(ByVal value As DebitReleaseList)
            _DebitReleases = value

            Dim GUIDs As ArrayList = New ArrayList()
            For Each _DebitRelease In _DebitReleases
                ' Loads both the release's own transaction and its ACH transaction, which
                ' Detail.Format later finds by ID.
                _Transactions.DBFind(False, TransactionList.DBFindEnum.TransactionByID, _DebitRelease.TransactionID)
                _Transactions.DBFind(False, TransactionList.DBFindEnum.TransactionByID, _DebitRelease.ACHTransactionID)
                ' Releases with a proxy name, or with a blank or "0.0" GUID, are left out of the
                ' lookup, matching the order of the checks in Detail.Format.
                If _DebitRelease.ProxyName.Length = 0 Then
                    If _DebitRelease.CardGUID.Trim().Length > 0 AndAlso _DebitRelease.CardGUID.Trim() <> "0.0" Then GUIDs.Add(_DebitRelease.CardGUID)
                End If
            Next

            _Contacts = New ContactList
            _Contacts.DBFind(ContactList.DBFindEnum.ReleaseToContactIDList, _DebitReleases.BuildReleaseToContactIDList)

            ' When no GUIDs were collected, no service call is made and _CardGUIDs keeps whatever
            ' it already holds.
            If GUIDs.Count > 0 Then _CardGUIDs = libDebitCards.ModGeneral.GetLast4DigitCardNumbers(Globals.GlobalSettings.UserOptions.DebitCode, GUIDs, WSTokenManager.GetServiceAnswerComponents(Of libDebitCards.SecureDebitCards.AccessTokenAnswerComponents)(modMisc.GetCreds))
            ' A new enumerator makes FetchData start again from the first release.
            _DebitReleasesEnumerator = _DebitReleases.GetEnumerator
        End Set
    End Property

    Public Sub New()
        MyBase.New()

        'Initialize all report sections and controls to Nothing.
        Me.ReportHeader = Nothing
        Me.PageHeader = Nothing
        Me.Detail = Nothing
        Me.PageFooter = Nothing
        Me.ReportFooter = Nothing
        Me.lblTitle = Nothing
        Me.lblSubTitle = Nothing
        Me.Shape2 = Nothing
        Me.Shape3 = Nothing
        Me.Shape4 = Nothing
        Me.Shape5 = Nothing
        Me.Shape8 = Nothing
        Me.Shape11 = Nothing
        Me.Shape12 = Nothing
        Me.Shape13 = Nothing
        Me.Shape1 = Nothing
        Me.Shape14 = Nothing
        Me.Label3 = Nothing
        Me.Label5 = Nothing
        Me.Label4 = Nothing
        Me.Label2 = Nothing
        Me.TextBox1 = Nothing
        Me.Line2 = Nothing
        Me.lblTitlePerPage = Nothing
        Me.Label9 = Nothing
        Me.Label10 = Nothing
        Me.Line3 = Nothing
        Me.lblAmount = Nothing
        Me.lblCardNumber = Nothing
        Me.lblDate = Nothing
        Me.lblName = Nothing
        Me.lblACHNumber = Nothing
        Me.lblID = Nothing
        Me.lblReleasedTo = Nothing
        Me.lblSiteName = Nothing
        Me.lblPage = Nothing
        Me.txtPageCount = Nothing
        Me.lblPrintDate = Nothing
        Me.Line1 = Nothing
        Me.lblTotalFTR = Nothing
        Me.lblResidentCount = Nothing
        Me.Label8 = Nothing
        Me.Line4 = Nothing

        'This call is required by the designer.
        InitializeComponent()
    End Sub

#Region "Report Body"
    Private Sub DebitReleases_DetailFormat(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' Visibility is restored for every row because rows with no usable card number hide the
        ' section.
        Detail.Visible = True

        If IsNothing(_DebitRelease) = True Then Exit Sub

        Dim fList As New FinancialEntityList
        Dim fEntity As FinancialEntity

        ' First, let's find our release
        lblDate.Text = CDate(_Transactions.Find(_DebitRelease.TransactionID).DatePosted)
        ' An ACH transaction ID of zero or less means there is no ACH transaction, so the ACH
        ' number stays blank.
        If _DebitRelease.ACHTransactionID > 0 Then
            lblACHNumber.Text = _Transactions.Find(_DebitRelease.ACHTransactionID).CheckNumber
        Else
            lblACHNumber.Text = ""
        End If


        ' Let's get our person
        fList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _DebitRelease.EntityID)

        If fList.Count > 0 Then
            fEntity = fList.Item(0)

            lblID.Text = fEntity.ResidentIDString
            lblName.Text = fEntity.Name
        End If

        ' A proxy name wins over a GUID, and a GUID wins over a stored card number. For example, a
        ' 13-character proxy ending in "8901" prints as "*8901".
        Dim sCardNumber As String = ""

        ' Do we have a card's name for the debit release?
        If _DebitRelease.ProxyName.Length > 0 Then
            ' ok, get the whole thing if 10 or less, otherwise the last 4 digits
            If _DebitRelease.ProxyName.Length <= 10 Then
                sCardNumber = "*" & _DebitRelease.ProxyName
            Else
                sCardNumber = "*" & _DebitRelease.ProxyName.Substring(_DebitRelease.ProxyName.Length - 4)
            End If
        Else
            ' See if we have a card GUID
            If _DebitRelease.CardGUID.Trim.Length > 0 AndAlso _DebitRelease.CardGUID.Trim <> "0.0" Then
                ' A GUID the lookup returned no digits for hides the row and exits before the row
                ' is counted or added to the total.
                If _CardGUIDs.Contains(_DebitRelease.CardGUID) Then
                    sCardNumber = "xxxx-xxxx-xxxx-" & _CardGUIDs(_DebitRelease.CardGUID)
                Else
                    Detail.Visible = False
                    Exit Sub
                End If
            Else
                If _DebitRelease.CardNumber IsNot Nothing AndAlso _DebitRelease.CardNumber.Length > 0 Then
                    If _DebitRelease.CardNumber.Length > 6 Then
                        ' The leading digits are swapped for a mask, and a dash is then inserted
                        ' at position 14. For example, "1234567890123456" becomes
                        ' "xxxx-xxxx-xx123456" and then "xxxx-xxxx-xx12-3456".
                        sCardNumber = _DebitRelease.CardNumber.Replace(_DebitRelease.CardNumber.Substring(0, _DebitRelease.CardNumber.Length - 6), "xxxx-xxxx-xx")

                        sCardNumber = sCardNumber.Insert(14, "-")
                    Else
                        ' A card number of six characters or fewer is shown whole, behind a "*".
                        sCardNumber = "*" & _DebitRelease.CardNumber
                    End If
                Else
                    ' Get out of here since this row is invalid
                    Detail.Visible = False
                    Exit Sub
                End If
            End If
        End If

        ' Set the output
        lblCardNumber.Text = sCardNumber

        ' A row that is not voided shows its cleared amount and adds it to the total.
        Dim oTrans As Transaction = _Transactions.Find(_DebitRelease.TransactionID)
        If oTrans.IsVoided Then
            lblAmount.Text = "VOID"
        Else
            lblAmount.Text = MoneyFormat(oTrans.ClrAmount)
        End If

        'Add to total
        If oTrans.IsVoided = False Then
            _GrandTotal += oTrans.ClrAmount
        Else
            ' A voided row adds nothing unless _ShowVoids is set. When it is set, a release found
            ' in both lists adds zero, one found only in _ReleaseList adds its write amount, and
            ' any other adds the negative. For example, a write amount of 25.00 found only in
            ' _VoidList shows and adds -25.00.
            If _ShowVoids Then
                If _ReleaseList.Find(_DebitRelease.DebitReleaseID) IsNot Nothing AndAlso _VoidList.Find(_DebitRelease.DebitReleaseID) IsNot Nothing Then
                    _GrandTotal += 0
                    lblAmount.Text = "VOID"
                ElseIf _ReleaseList.Find(_DebitRelease.DebitReleaseID) IsNot Nothing Then
                    _GrandTotal += oTrans.WriteAmount
                    lblAmount.Text = MoneyFormat(oTrans.WriteAmount)
                Else
                    _GrandTotal += (oTrans.WriteAmount) * -1
                    lblAmount.Text = MoneyFormat((oTrans.WriteAmount) * -1)
                End If
            End If
        End If

        ' For a disbursement contact the resident's own name is shown, provided an entity was
        ' found. Any other contact is shown as last name, first name, middle initial and surname.
        Dim oContact As Contact = _Contacts.Find(_DebitRelease.ReleaseToContactID)
        If Not IsNothing(oContact) Then
            If oContact.Type = Contact.ContactType.DisbursementContact AndAlso Not IsNothing(fEntity) Then
                lblReleasedTo.Text = fEntity.Name

            Else
                If oContact.MiddleName <> String.Empty Then
                    lblReleasedTo.Text = oContact.LastName & ", " & oContact.FirstName & " " & oContact.MiddleName.Substring(0, 1) & " " & oContact.SurName
                Else
                    lblReleasedTo.Text = oContact.LastName & ", " & oContact.FirstName & " " & oContact.SurName
                End If
            End If
        Else
            ' A release with no matching contact gets a blank released-to column.
            lblReleasedTo.Text = String.Empty
        End If

        ' Only rows that reach this point are counted, so hidden rows are excluded from the
        ' footer's card count.
        _ResidentCount += 1
    End Sub

    Private Sub DebitReleases_FetchData(ByVal sender As System.Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Setting EOF once the enumerator runs out ends the detail section.
        If _DebitReleasesEnumerator.MoveNext = True Then
            _DebitRelease = _DebitReleasesEnumerator.Current()
            eArgs.EOF = False
        Else
            eArgs.EOF = True
        End If

    End Sub

    Private Sub DebitReleases_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        ' Resets the page counter so that the first page header sees zero.
        _iPageNumber = 0

        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

    End Sub

    Private Sub DebitReleases_ReportFooter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        ' Runs after every detail row, so it shows the totals gathered by Detail.Format.
        lblTotalFTR.Text = MoneyFormat(_GrandTotal)
        lblResidentCount.Text = _ResidentCount & " card(s)"
    End Sub

#End Region

#Region "Page Footer"
    Private Sub PageFooter_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageFooter.Format

        ' The counter is raised in the footer, so while a page's header is formatted it still
        ' holds the number of earlier pages.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)

        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

#End Region

#Region "Page Header"
    Private Sub PageHeader_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle

        ' The header always shows on the first page. On later pages the user's
        ' ShowReportHeaderFooter option decides.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If

        ' From the second page on, the repeated title is made visible.
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If
    End Sub

#End Region

#Region "Report Header"

    Private Sub ReportHeader_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle


        ' An empty subtitle hides its label instead of leaving a blank line.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

    End Sub

#End Region

End Class
