' Produces mail-merge letters as a section report, one group per resident taken from the Residents
' list, whose header and footer are RTF templates with named fields replaced by resident, contact,
' payment-plan, debt, court and bond data. FetchData advances the resident enumerator, blanks out
' residents that fail the debt or address filters, and loads the contact, payment plan and debt
' totals into shared fields. GroupHeader1_Format then builds the fund breakdown, loads and fills
' the header template, Detail_Format may attach a sub report of open bills, and
' GroupFooter1_Format fills the footer template. Templates are read once into memory streams and
' rewound after each load, so every resident starts from an unfilled copy. Callers set Residents,
' the templates and the option flags before the report runs.
Imports System.Text
Imports libLockdown
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export.Excel

Public Class rptMailMerge

#Region "Enumerations"
#End Region

#Region "Contructors"
    Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
#End Region

    ''' <summary>
    ''' Per-resident state shared between the report events: FetchData fills these for the current
    ''' record, and the format handlers read them when building that resident's letter.
    ''' </summary>
    Private _Residents As FinancialEntityList
    Private _Resident As FinancialEntity
    Private _FooterResident As FinancialEntity 'This is a separate resident entity for the letter footer because the actual
    ' resident entity will override any footer information
    Private _ResidentEnumerator As FinancialEntityList.EntityEnumerator

    Private _HeaderFile As String
    ''' <summary>
    ''' In-memory copy of the header template, read once and rewound after every load so each
    ''' resident's letter is built from the unfilled template.
    ''' </summary>
    Private _HeaderFileStream As IO.MemoryStream
    Private _FooterFile As String
    Private _FooterFileStream As IO.MemoryStream
    Private _ShowTransactions As Boolean = False
    ''' <summary>
    ''' Reused for every resident: FetchData runs a fresh lookup into this list and takes its first
    ''' entry as the current contact.
    ''' </summary>
    Private _Contacts As ContactList = New ContactList
    Private _Contact As Contact
    ''' <summary>
    ''' Set by the ResContact setter; while True, FetchData skips the per-resident contact lookup
    ''' and every letter uses the supplied contact.
    ''' </summary>
    Private _ExternalContact As Boolean = False
    Private _AltContact As Contact
    Private _PaymentPlans As PaymentPlanList = New PaymentPlanList
    Private _PaymentPlan As PaymentPlan
    Private _LastPayment As Transaction
    Private _DebtTransactions As TransactionList = New TransactionList()
    Private _CourtContacts As ContactList = New ContactList()
    Private _CourtContact As Contact
    Private _Bond As Transaction
    Private _BondDetail As TransactionDetail
    ''' <summary>
    ''' Set from the resident's total debt in GroupHeader1_Format and printed through the TotalDebt
    ''' field; it is separate from _DebtAmount, which is summed from _DebtTransactions.
    ''' </summary>
    Private _TotalDebt As Integer
    ''' <summary>
    ''' The next five amounts are reset and summed per resident in FetchData, except in the
    ''' trip-letter and payment-agreement cases where a value set through DebtAmount is kept.
    ''' </summary>
    Private _DebtAmount As Integer = 0
    Private _PastDueAmount As Integer = 0
    Private _CurrentDueAmount As Integer = 0
    Private _ActualDebtAmount As Integer = 0
    Private _ActualPastDueAmount As Integer = 0
    Public _DebtName As String = ""
    Private _DebtBreakdown As String
    Public _CurrentMonth As String = ""
    ''' <summary>
    ''' Period used only by the Detail sub report filter when IsPeriodDebtLetter is True; the
    ''' defaults cover everything posted up to the moment the report object was created.
    ''' </summary>
    Public _StartDate As Date = #1/1/1900#
    Public _EndDate As Date = Date.Now
    Private _IsPeriodLetter As Boolean
    ''' <summary>
    ''' When True, FetchData blanks out residents whose debt is zero or below the configured
    ''' minimum, and, if the address-only option is set, those without a street, city and ZIP.
    ''' </summary>
    Public DebtResidentsOnly As Boolean = False
    Private _UnclaimedFundLetters As Boolean = False
    Private _NewPageOnResident As Boolean = False
    ''' <summary>
    ''' Counts every record FetchData fetches, including residents it blanks out;
    ''' GroupHeader1_Format uses it to avoid a page break before the first group.
    ''' </summary>
    Private _ResidentCount As Integer = 0
    Private _TripLetter As Boolean = False
    Private _PaymentAgreementForm As Boolean = False
    ''' <summary>
    ''' Page counter kept by the report itself; ReportStart sets it to 0 and each page footer format
    ''' adds one.
    ''' </summary>
    Private _iPageNumber As Long = 0

    Public Property Residents() As FinancialEntityList
        Get
            Return _Residents
        End Get
        Set(value As FinancialEntityList)
            Me._Residents = value
            ' The enumerator is taken as soon as the list is assigned, so the list must be
            ' non-Nothing here, and assigning it again restarts the walk from the first resident.
            Me._ResidentEnumerator = Me._Residents.GetEnumerator()
        End Set
    End Property

    ''' <summary>
    ''' The value passed in is ignored; any assignment switches the report to the trip-letter layout
    ''' (narrower letter box, smaller margins, no report header, report footer or letter footer) and
    ''' marks it as a trip letter, which changes how FetchData resets the debt amounts.
    ''' </summary>
    Public WriteOnly Property TRIPSetup() As Object
        Set(value As Object)
            Me.rtxtLetter.Size = New SizeF(6, Me.rtxtLetter.Size.Height)
            Me.PageSettings.Margins.Top = 0.2
            Me.PageSettings.Margins.Left = 0.3
            Me.PageSettings.Margins.Right = 0.3
            Me.rtxtFooter.Visible = False
            Me.ReportHeader.Visible = False
            Me.ReportFooter.Visible = False
            _TripLetter = True

        End Set
    End Property

    Public Property Bond() As Transaction
        Get
            Return _Bond
        End Get
        Set(ByVal Value As Transaction)
            _Bond = Value
        End Set
    End Property

    Public Property BondDetail() As TransactionDetail
        Get
            Return _BondDetail
        End Get
        Set(ByVal Value As TransactionDetail)
            _BondDetail = Value
        End Set
    End Property

    Public Property HeaderFile() As String
        Get
            Return Me._HeaderFile
        End Get
        Set(value As String)
            Me._HeaderFile = value

            ' The file is copied into memory only while no stream exists yet; assigning a
            ' different name later changes the stored name but not the template content that is
            ' loaded.
            If Me._HeaderFile <> String.Empty AndAlso IsNothing(_HeaderFileStream) Then
                Using fs As New IO.FileStream(Me._HeaderFile, IO.FileMode.Open)
                    _HeaderFileStream = New IO.MemoryStream
                    fs.CopyTo(_HeaderFileStream)
                    ' Rewound so the first RichTextBox load reads from the start of the copy.
                    _HeaderFileStream.Position = 0
                End Using
            End If
        End Set
    End Property

    ''' <summary>
    ''' Loads the header template from the shared document store instead of the file system; as with
    ''' the HeaderFile setter, this happens only the first time a header stream is created.
    ''' </summary>
    Public Sub SetHeaderFile(ByVal name As String, ByVal type As SharedDocument.FileTypes, ByVal priority As clDatabase.Registry.Priority)
        Me._HeaderFile = name

        If IsNothing(_HeaderFileStream) Then
            Using fs As IO.Stream = SharedDocument.GetDataByNameAndTypeAndPriority(name, type, priority)
                _HeaderFileStream = New IO.MemoryStream
                fs.CopyTo(_HeaderFileStream)
                _HeaderFileStream.Position = 0
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Footer counterpart of HeaderFile: the file is read once into _FooterFileStream, and
    ''' GroupFooter1_Format loads it for each resident.
    ''' </summary>
    Public Property FooterFile() As String
        Get
            Return Me._FooterFile
        End Get
        Set(value As String)
            Me._FooterFile = value

            If Me._FooterFile <> String.Empty AndAlso IsNothing(_FooterFileStream) Then

                Using fs As New IO.FileStream(Me._FooterFile, IO.FileMode.Open)
                    _FooterFileStream = New IO.MemoryStream
                    fs.CopyTo(_FooterFileStream)
                    _FooterFileStream.Position = 0
                End Using
            End If
        End Set
    End Property

    Public Sub SetFooterFile(ByVal name As String, ByVal type As SharedDocument.FileTypes, ByVal priority As clDatabase.Registry.Priority)
        Me._FooterFile = name

        If IsNothing(_FooterFileStream) Then
            Using fs As IO.Stream = SharedDocument.GetDataByNameAndTypeAndPriority(name, type, priority)
                _FooterFileStream = New IO.MemoryStream
                fs.CopyTo(_FooterFileStream)
                _FooterFileStream.Position = 0
            End Using
        End If
    End Sub

    ''' <summary>
    ''' When True, Detail_Format attaches a sub report listing the resident's open bills; otherwise
    ''' the sub report is hidden.
    ''' </summary>
    Public Property ShowTransactions() As Boolean
        Get
            Return Me._ShowTransactions
        End Get
        Set(value As Boolean)
            Me._ShowTransactions = value
        End Set
    End Property
    Public Property UnclaimedFundLetters() As Boolean
        Get
            Return _UnclaimedFundLetters
        End Get
        Set(ByVal value As Boolean)
            _UnclaimedFundLetters = value
        End Set
    End Property
    Public Property IsPeriodDebtLetter() As Boolean
        Get
            Return _IsPeriodLetter
        End Get
        Set(ByVal Value As Boolean)
            Me._IsPeriodLetter = Value
        End Set
    End Property
    Public Property PaymentPlans() As PaymentPlanList
        Get
            Return Me._PaymentPlans
        End Get
        Set(value As PaymentPlanList)
            Me._PaymentPlans = value
        End Set
    End Property

    Public Property DebtTransactions() As TransactionList
        Get
            Return Me._DebtTransactions
        End Get
        Set(value As TransactionList)
            Me._DebtTransactions = value
        End Set
    End Property
    Public Property NewPageOnResident() As Boolean
        Get
            Return _NewPageOnResident
        End Get
        Set(ByVal value As Boolean)
            _NewPageOnResident = value
        End Set
    End Property
    ''' <summary>
    ''' Assigning a contact here also sets _ExternalContact, so FetchData stops looking up each
    ''' resident's primary contact.
    ''' </summary>
    Public Property ResContact() As Contact
        Get
            Return Me._Contact
        End Get
        Set(value As Contact)
            Me._Contact = value
            Me._ExternalContact = True
        End Set
    End Property
    Public Property ResAltContact() As Contact
        Get
            Return Me._AltContact
        End Get
        Set(value As Contact)
            Me._AltContact = value
        End Set
    End Property
    ''' <summary>
    ''' Used as the starting debt value in trip letters and payment agreement forms, where FetchData
    ''' keeps it; in other letters FetchData resets it to 0 and recomputes it from
    ''' _DebtTransactions.
    ''' </summary>
    Public Property DebtAmount() As Integer
        Get
            Return _DebtAmount
        End Get
        Set(ByVal value As Integer)
            _DebtAmount = value
        End Set
    End Property
    Public Property PaymentAgreementForm() As Boolean
        Get
            Return _PaymentAgreementForm
        End Get
        Set(ByVal value As Boolean)
            _PaymentAgreementForm = value
        End Set
    End Property
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
            ' The title also becomes the document name, which shows in viewers and export file
            ' names.
            Document.Name = value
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

    'PAGE FOOTER EVENT HANDLERS
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' Adds one each time a page footer is formatted, so the label shows the running page
        ' number followed by the text "of ".
        _iPageNumber += 1
        modPrinting.ReportFooterSettings(Me.lblSiteName)
        Me.lblPage.Text = "Page " & _iPageNumber & " of "
        Me.lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    'REPORT EVENT HANDLERS
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        ' Set the counter to zero
        _iPageNumber = 0

        ' Both rich text boxes start empty; each group's header and footer formatting loads its
        ' template again.
        Me.rtxtLetter.Text = ""
        Me.rtxtFooter.Text = ""

        ' Unclaimed-fund letters force a page break after every group header, so each resident's
        ' letter begins on its own page.
        If _UnclaimedFundLetters Then
            Me.GroupHeader1.NewPage = SectionReportModel.NewPage.After
            Me.PageSettings.Margins.Top = 0.2
            Me.PageSettings.Margins.Left = 0.25
        End If

    End Sub
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        Me.lblTitlePerPage.Text = _sTitle

        ' On the first page the counter is still 0, so the per-page title keeps its designed
        ' visibility; from the second page on it is always shown.
        If _iPageNumber > 0 Then
            Me.lblTitlePerPage.Visible = True
        End If
    End Sub


    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        Me.lblTitle.Text = _sTitle
        ' An empty subtitle hides the label so no blank line is left under the title.
        If _sSubTitle.Length > 0 Then
            Me.lblSubTitle.Text = _sSubTitle
            Me.lblSubTitle.Visible = True
        Else
            Me.lblSubTitle.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Replaces named merge fields in a loaded RTF template with values for the given resident and
    ''' the shared per-resident state (contact, alternate contact, plan, last payment, court, bond).
    ''' Fields of a section whose data is Nothing (plan, court, bond) are left as they are in the
    ''' template, while missing contacts get fill lines. It must run after the template is loaded,
    ''' because loading replaces the text.
    ''' </summary>
    Private Sub PerformFieldReplacements(ByVal Resident As FinancialEntity, ByRef RichTextControl As SectionReportModel.RichTextBox)


        ' Date fields are filled for every letter, even when no resident is set.
        RichTextControl.ReplaceField("Date", Today.Date.ToShortDateString)
        RichTextControl.ReplaceField("LongDate", Today.Date.ToLongDateString)
        RichTextControl.ReplaceField("TodayDay", Today.Date.Day)
        RichTextControl.ReplaceField("TodayMonth", Today.Date.Month)
        RichTextControl.ReplaceField("TodayMonthName", GetCurrentMonthString(Today.Date))
        RichTextControl.ReplaceField("TodayYear", Today.Date.Year)

        If Not Resident Is Nothing Then
            RichTextControl.ReplaceField("ResidentName", Resident.FirstName & " " & Resident.LastName.Trim)
            ' TotalDebt comes from _TotalDebt, set in GroupHeader1_Format just before this call,
            ' while DebtAmount, PastDue and CurrentDue come from the totals FetchData computed.
            RichTextControl.ReplaceField("TotalDebt", MoneyFormat(Me._TotalDebt))
            RichTextControl.ReplaceField("ResidentBirthday", Resident.Birthday.ToShortDateString)
            RichTextControl.ReplaceField("Balance", MoneyFormat(Resident.GetTotalBalance))
            RichTextControl.ReplaceField("ResidentID", Resident.ResidentIDString)
            RichTextControl.ReplaceField("ResidentSSN", Resident.SocialSecurityID)
            RichTextControl.ReplaceField("Location1", Resident.Location1)
            RichTextControl.ReplaceField("Location2", Resident.Location2)
            RichTextControl.ReplaceField("Location3", Resident.Location3)
            RichTextControl.ReplaceField("Location4", Resident.Location4)
            RichTextControl.ReplaceField("DebtAmount", MoneyFormat(Me._DebtAmount))
            RichTextControl.ReplaceField("ResLastName", Resident.LastName)
            RichTextControl.ReplaceField("ResFirstName", Resident.FirstName)
            ' FundSummary receives the breakdown built in GroupHeader1_Format, one line per fund
            ' with a positive balance, separated by carriage returns.
            RichTextControl.ReplaceField("FundSummary", Me._DebtBreakdown)
            RichTextControl.ReplaceField("PastDue", MoneyFormat(_PastDueAmount))
            RichTextControl.ReplaceField("CurrentDue", MoneyFormat(_CurrentDueAmount))
            RichTextControl.ReplaceField("CurrentMonth", _CurrentMonth)
            RichTextControl.ReplaceField("ActualDebtAmount", MoneyFormat(_ActualDebtAmount))
            RichTextControl.ReplaceField("ActualPastDue", MoneyFormat(_ActualPastDueAmount))

        End If 'Not Resident Is Nothing Then

        If Not Me._PaymentPlan Is Nothing Then
            RichTextControl.ReplaceField("PlanDate", Me._PaymentPlan.DatePlanStart.ToShortDateString)
            RichTextControl.ReplaceField("PlanPayment", MoneyFormat(Me._PaymentPlan.PaymentAmount))
            ' Appends an ordinal suffix to the plan's due day, giving for example the text "5"
            ' followed by the suffix GetNumberSuffix returns.
            RichTextControl.ReplaceField("DayOfMonth", Me._PaymentPlan.DayDue & GetNumberSuffix(Me._PaymentPlan.DayDue))
            RichTextControl.ReplaceField("PlanMonth", GetCurrentMonthString(Me._PaymentPlan.DatePlanStart))
            RichTextControl.ReplaceField("PlanYear", Me._PaymentPlan.DatePlanStart.Year)
            RichTextControl.ReplaceField("PlanPayment", MoneyFormat(Me._PaymentPlan.PaymentAmount))
            RichTextControl.ReplaceField("PlanMonthDuration", Me._PaymentPlan.GetTotalPlanMonths)
        End If

        If Not Me._LastPayment Is Nothing Then
            RichTextControl.ReplaceField("LastPayDate", Me._LastPayment.DatePosted.ToShortDateString)
        Else
            ' A resident with no payments on the plan, or with no plan at all, gets the text
            ' UNPAID.
            RichTextControl.ReplaceField("LastPayDate", "UNPAID")
        End If
        If Not _Contact Is Nothing Then
            RichTextControl.ReplaceField("ResidentStreet", _Contact.HomeStreet.Trim)
            RichTextControl.ReplaceField("ResidentCity", _Contact.HomeCity.Trim)
            RichTextControl.ReplaceField("ResidentState", _Contact.HomeState.Trim)
            RichTextControl.ReplaceField("ResidentZIP", _Contact.HomeZIP.Trim)
            RichTextControl.ReplaceField("ResidentPhone", _Contact.HomePhone.Trim)
            ' Pads the street to 78 characters with a fill string; for a 10-character street the
            ' fill is 68 characters, starting and ending with a dot and underscores between. A
            ' street longer than 77 characters gives a zero or negative length and no fill.
            RichTextControl.ReplaceField("ResidentAddress1", _Contact.HomeStreet.Trim & BuildFillString(78 - _Contact.HomeStreet.Trim.Length))
            ' The ", " and " " separators add 3 characters, so the fill of 75 minus the trimmed
            ' city, state and ZIP lengths brings the line to 78 characters when those values carry
            ' no surrounding spaces.
            RichTextControl.ReplaceField("ResidentAddress2", _Contact.HomeCity & ", " _
                                         & _Contact.HomeState & " " _
                                         & _Contact.HomeZIP _
                                         & BuildFillString(75 - _Contact.HomeCity.Trim.Length - _Contact.HomeState.Trim.Length - _Contact.HomeZIP.Trim.Length))
            RichTextControl.ReplaceField("ResPhoneFormatted", FormatPhoneNumber(_Contact.HomePhone.Trim))

        Else
            ' With no contact, each address field becomes a dotted fill line of a fixed width so
            ' the recipient can write the value in by hand.
            RichTextControl.ReplaceField("ResidentStreet", BuildFillString(78))
            RichTextControl.ReplaceField("ResidentCity", BuildFillString(41))
            RichTextControl.ReplaceField("ResidentState", BuildFillString(32))
            RichTextControl.ReplaceField("ResidentZIP", BuildFillString(5))
            RichTextControl.ReplaceField("ResidentPhone", BuildFillString(10))
            RichTextControl.ReplaceField("ResidentAddress1", BuildFillString(78))
            RichTextControl.ReplaceField("ResidentAddress2", BuildFillString(78))
            ' A 10-character fill is formatted like a phone number, giving "(.__)___-___.".
            RichTextControl.ReplaceField("ResPhoneFormatted", FormatPhoneNumber(BuildFillString(10)))
        End If

        If Not _AltContact Is Nothing Then

            RichTextControl.ReplaceField("ResidentAltStreet", _AltContact.HomeStreet.Trim)
            RichTextControl.ReplaceField("ResidentAltCity", _AltContact.HomeCity.Trim)
            RichTextControl.ReplaceField("ResidentAltState", _AltContact.HomeState.Trim)
            RichTextControl.ReplaceField("ResidentAltZIP", _AltContact.HomeZIP.Trim)
            RichTextControl.ReplaceField("ResidentAltPhone", _AltContact.HomePhone.Trim)
            RichTextControl.ReplaceField("ResidentAltAddress1", _AltContact.HomeStreet.Trim & BuildFillString(78 - _AltContact.HomeStreet.Trim.Length))
            RichTextControl.ReplaceField("ResidentAltAddress2", _AltContact.HomeCity & ", " _
                                            & _AltContact.HomeState & " " _
                                            & _AltContact.HomeZIP _
                                            & BuildFillString(75 - _AltContact.HomeCity.Trim.Length - _AltContact.HomeState.Trim.Length - _AltContact.HomeZIP.Trim.Length))

            RichTextControl.ReplaceField("ResAltPhoneFormatted", FormatPhoneNumber(_AltContact.HomePhone.Trim))

        Else
            ' The alternate contact is optional; without one its fields get the same blank fill
            ' lines as a missing primary contact.
            RichTextControl.ReplaceField("ResidentAltStreet", BuildFillString(78))
            RichTextControl.ReplaceField("ResidentAltCity", BuildFillString(41))
            RichTextControl.ReplaceField("ResidentAltState", BuildFillString(32))
            RichTextControl.ReplaceField("ResidentAltZIP", BuildFillString(5))
            RichTextControl.ReplaceField("ResidentAltPhone", BuildFillString(10))
            RichTextControl.ReplaceField("ResidentAltAddress1", BuildFillString(78))
            RichTextControl.ReplaceField("ResidentAltAddress2", BuildFillString(78))

            RichTextControl.ReplaceField("ResAltPhoneFormatted", FormatPhoneNumber(BuildFillString(10)))
        End If


        If Not Me._CourtContact Is Nothing Then
            ' The court's name is read from the contact's first name field, and its address from
            ' the business address fields.
            RichTextControl.ReplaceField("CourtName", Me._CourtContact.FirstName)
            RichTextControl.ReplaceField("CourtStreet", Me._CourtContact.BusinessStreet)
            RichTextControl.ReplaceField("CourtCity", Me._CourtContact.BusinessCity.Trim)
            RichTextControl.ReplaceField("CourtState", Me._CourtContact.BusinessState.Trim)
            RichTextControl.ReplaceField("CourtZIP", Me._CourtContact.BusinessZIP.Trim)
        End If

        If Not Me._Bond Is Nothing Then
            RichTextControl.ReplaceField("BondAmount", MoneyFormat(Me._Bond.WriteAmount))
            ' A bond that is not cleared shows UNPAID in place of a clear date.
            If Me._Bond.IsCleared Then
                RichTextControl.ReplaceField("BondClearDate", Me._Bond.DateCleared)
            Else
                RichTextControl.ReplaceField("BondClearDate", "UNPAID")
            End If
        End If

        If Not _BondDetail Is Nothing Then
            RichTextControl.ReplaceField("BondCaseNumber", _BondDetail.CaseNumber)
            RichTextControl.ReplaceField("BondCourtDate", _BondDetail.CourtDateTime.ToShortDateString)
            RichTextControl.ReplaceField("BondCourtTime", _BondDetail.CourtDateTime.ToShortTimeString)

            ' A condition checkbox is printed only when that condition's text is configured in the
            ' user options; otherwise its field is emptied, so an unused condition leaves no empty
            ' box.
            If GlobalSettings.UserOptions.BondCondition1.Trim.Length > 0 Then
                If _BondDetail.Condition1 Then
                    RichTextControl.ReplaceField("BondCond1X", "[X]")
                Else
                    RichTextControl.ReplaceField("BondCond1X", "[ ]")
                End If
            Else
                RichTextControl.ReplaceField("BondCond1X", "")
            End If

            If GlobalSettings.UserOptions.BondCondition2.Trim.Length > 0 Then
                If Me._BondDetail.Condition2 Then
                    RichTextControl.ReplaceField("BondCond2X", "[X]")
                Else
                    RichTextControl.ReplaceField("BondCond2X", "[ ]")
                End If
            Else
                RichTextControl.ReplaceField("BondCond2X", "")
            End If

            If GlobalSettings.UserOptions.BondCondition3.Trim.Length > 0 Then
                If Me._BondDetail.Condition3 Then
                    RichTextControl.ReplaceField("BondCond3X", "[X]")
                Else
                    RichTextControl.ReplaceField("BondCond3X", "[ ]")
                End If
            Else
                RichTextControl.ReplaceField("BondCond3X", " ")
            End If

            ' The Other box is ticked whenever the bond has any custom condition text, which is
            ' then printed through BondCondNote.
            If Me._BondDetail.CustomCondition.Trim.Length > 0 Then
                RichTextControl.ReplaceField("OtherX", "[X]")
            Else
                RichTextControl.ReplaceField("OtherX", "[ ]")
            End If
            RichTextControl.ReplaceField("BondCondNote", Me._BondDetail.CustomCondition.Trim)
        End If


        ' The condition texts and debt name are replaced for every letter, whether or not bond
        ' data is present.
        RichTextControl.ReplaceField("BondCond1", GlobalSettings.UserOptions.BondCondition1.Trim)
        RichTextControl.ReplaceField("BondCond2", GlobalSettings.UserOptions.BondCondition2.Trim)
        RichTextControl.ReplaceField("BondCond3", GlobalSettings.UserOptions.BondCondition3.Trim)
        RichTextControl.ReplaceField("DebtName", _DebtName.Trim)

    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' The resident is saved for the footer here because the footer is formatted after the
        ' detail, and GroupFooter1_Format fills its template from this saved entity.
        Me._FooterResident = _Resident
        If Not Me._Resident Is Nothing Then

            ' Detail visibility was set by GroupHeader1_Format: it is hidden when the resident has
            ' a payment plan or no resident is current.
            If Detail.Visible Then
                Try
                    If Me._ShowTransactions Then

                        Dim ResidentDebtMailMerge As New rptResDebtMailMerge
                        Dim TempTransactions As New TransactionList
                        ' Loads the resident's active bills from the database; the filter below
                        ' then keeps only unvoided type-4000 transactions that are not fully
                        ' cleared (write amount above cleared amount).
                        TempTransactions.DBFind(True, TransactionList.DBFindEnum.ActiveBillsByEntity, Me._Resident.EntityID)

                        If Not IsPeriodDebtLetter Then
                            TempTransactions.ActivateFilter( _
                                "PrimaryEntityID = " & Me._Resident.EntityID & " AND " _
                                & "TransactionType = " & (4000L).ToString & " AND " _
                                & "WriteAmount > ClrAmount AND IsVoided = 0", "", DataViewRowState.CurrentRows)
                        ElseIf IsPeriodDebtLetter Then
                            ' Period letters also limit the bills to those posted between
                            ' _StartDate and _EndDate inclusive.
                            TempTransactions.ActivateFilter( _
                                "PrimaryEntityId = " & Me._Resident.EntityID & " AND " _
                                & "TransactionType = " & (4000L).ToString & " AND " _
                                & "WriteAmount > ClrAmount AND IsVoided = 0 AND DatePosted >= '" & Me._StartDate & "'" & " AND DatePosted <= '" & Me._EndDate & "'", "", DataViewRowState.CurrentRows)
                        End If

                        ResidentDebtMailMerge.Transactions = TempTransactions
                        ResidentDebtMailMerge.Resident = Me._Resident
                        ' A new sub report instance is attached for each resident, so each letter
                        ' lists only that resident's bills.
                        Me.SubReport1.Report = ResidentDebtMailMerge
                    Else
                        Me.SubReport1.Visible = False
                    End If
                Catch ep As Exception
                    ' Errors building the sub report are shown to the user and the letter
                    ' continues without it.
                    MsgBox(ep.Message)
                End Try
            Else
                Detail.Visible = False
            End If
        Else
            Detail.Visible = False

        End If

    End Sub
    ''' <summary>
    ''' Called once per record: advances to the next resident, decides whether the resident gets a
    ''' letter, and loads the contact, payment plan and debt totals that the format events and field
    ''' replacements read. A blanked-out resident still produces a record, but GroupHeader1_Format
    ''' hides all of its sections.
    ''' </summary>
    Private Sub rptGeneric_FetchData(ByVal sender As Object, ByVal eArgs As SectionReport.FetchEventArgs) Handles MyBase.FetchData
        ' Determine if we are at the end of the recordset and save data to report controls

        If Not Me._ResidentEnumerator Is Nothing Then

            If Me._ResidentEnumerator.MoveNext() Then
                eArgs.EOF = False
                ' Setting EOF to False before any filtering means a filtered-out resident still
                ' yields a record, with _Resident set to Nothing.
                Me._Resident = Me._ResidentEnumerator.Current()

                If DebtResidentsOnly Then
                    Dim TmpDebt As Integer = _Resident.GetTotalDebt
                    ' For example, with a configured minimum of 2500, a resident whose total debt
                    ' is 1000 is blanked out and the record's EntityID is set to 0.
                    If TmpDebt = 0 OrElse TmpDebt < GlobalSettings.UserOptions.DebtLetterMinDebtBalance Then
                        Me._Resident = Nothing
                        Me.Fields("EntityID").Value = 0
                    End If
                End If
                If Me._Resident Is Nothing = False Then

                    Me.Fields("EntityID").Value = Me._Resident.EntityID

                    'Get the contact
                    If Not Me._ExternalContact Then
                        ' Looks up the resident's primary contact; with none on file, a new
                        ' contact from the list is used so the address fields still have an object
                        ' to read.
                        Me._Contacts.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, _Resident.EntityID, Contact.ContactType.Primary)
                        If Me._Contacts.Count > 0 Then
                            Me._Contact = Me._Contacts(0)
                            'Old way had multiple contacts inthe list at once. Can't do that if the list is defined as a property. It must be selfcontained. This normally wouldn;t be a problem because you wouldn;t need more than one contact,,,
                            'but when you are dealing with lettters that send lists of data to external parties (courts, DOC, etc..), then you need to be able to go through the list and send the data.
                            'Because the Contact property is being exposed from the underlying classes, when you print one letter for multiple residents, the last resident to get fillded in will be added for all address alements of the letter.
                        Else
                            Me._Contact = Me._Contacts.NewContact
                        End If

                    End If

                    If DebtResidentsOnly Then
                        If GlobalSettings.UserOptions.DebtLetterPrintWithAddressOnly Then
                            ' When letters may only go to residents with a mailing address, a
                            ' missing street, city or ZIP also blanks out the resident.
                            If _Contact Is Nothing OrElse (_Contact.HomeStreet.Length = 0 Or _Contact.HomeCity.Length = 0 Or _Contact.HomeZIP.Length = 0) Then
                                Me._Resident = Nothing
                            End If
                        End If
                    End If

                    If Not Me._Resident Is Nothing Then
                        'Get the payment plan
                        'Old way had multiple plans in the list at once. Can't do that if the list is defined as a property. It must be selfcontained. This normally wouldn;t be a problem because 
                        'you wouldn;t need more than one plan per resident,,,
                        'but when trying to print multiple residents, the program will try to fill all address fields of the letter with data from the last resident to be printed,
                        'and that will be added for all address alements of the letter for every resident.
                        ' The previous resident's filter is cleared first, so the count is of the
                        ' whole list.
                        Me._PaymentPlans.DeactivateFilter()
                        ' A resident's plan is the first plan in PaymentPlans whose EntityID
                        ' matches; with no plans loaded, or none for this resident, _PaymentPlan
                        ' is Nothing.
                        If Me._PaymentPlans.Count > 0 Then
                            Me._PaymentPlans.ActivateFilter("EntityID = " & Me._Resident.EntityID, "", DataViewRowState.CurrentRows)
                            If Me._PaymentPlans.Count > 0 Then
                                Me._PaymentPlan = Me._PaymentPlans(0)
                            Else
                                Me._PaymentPlan = Nothing
                            End If
                        Else
                            Me._PaymentPlan = Nothing
                        End If

                        'Verify Debt Amount
                        ' As for the plans, the previous resident's filter is cleared before the
                        ' counts below.
                        Me._DebtTransactions.DeactivateFilter()
                        ' Amounts are cleared before summing unless this is a payment agreement
                        ' form, or a trip letter with no debt transactions; in those cases the
                        ' values from the previous resident, or from the DebtAmount property, are
                        ' carried over.
                        If (_TripLetter = False OrElse Me._DebtTransactions.Count > 0) AndAlso _PaymentAgreementForm = False Then
                            'Reset values to load new resident values...do NOT do this when dealing with the trip letters 
                            Me._DebtAmount = 0
                            Me._PastDueAmount = 0
                            Me._CurrentDueAmount = 0
                            Me._ActualDebtAmount = 0
                            Me._ActualPastDueAmount = 0
                        End If

                        'this is all for figuring the debt amount & debt breakdown taking payment plans info and letter periods into consideration
                        If Me._DebtTransactions.Count > 0 Then ' Populate totals if transaction list contains results.

                            ' Sums only this resident's transactions: DebtAmount adds the full
                            ' write amounts, while ActualDebtAmount adds only the uncleared
                            ' remainder of each.
                            Me._DebtTransactions.ActivateFilter("PrimaryEntityID = " & Me._Resident.EntityID, "", DataViewRowState.CurrentRows)

                            'gets total debt
                            For Each Transaction As Transaction In Me._DebtTransactions
                                Me._DebtAmount += Transaction.WriteAmount
                                Me._ActualDebtAmount += (Transaction.WriteAmount - Transaction.ClrAmount)
                            Next

                            '------------------------------------------------------


                            Dim ReportTransactions As New TransactionList
                            ' The resident's rows are copied into a separate list so the
                            ' current-month filter does not disturb the filter on
                            ' _DebtTransactions.
                            Me._DebtTransactions.CopyInto(ReportTransactions.BaseDataset, "PrimaryEntityID = " & Me._Resident.EntityID, DataViewRowState.CurrentRows)

                            Dim TempStartDate As Date = GetCurrentMonth(DateToday)
                            Dim StartDate As Date = TempStartDate.Date
                            Dim EndDate As Date = MaxDayDate(DateNow)
                            ' Current due is the uncleared remainder of transactions posted from
                            ' the date GetCurrentMonth returns for today through the date
                            ' MaxDayDate returns for now.
                            ReportTransactions.ActivateFilter("DatePosted >= '" & StartDate.Date & "' AND DatePosted <= '" & EndDate & "'", "", DataViewRowState.CurrentRows)

                            For Each Transaction As Transaction In ReportTransactions
                                Me._CurrentDueAmount += Transaction.WriteAmount - Transaction.ClrAmount
                            Next
                            ' Example: a bill of 100 with 40 cleared posted last month and an
                            ' uncleared bill of 50 posted this month give DebtAmount 150,
                            ' ActualDebtAmount 110, CurrentDue 50, PastDue 100 and ActualPastDue
                            ' 60.
                            Me._PastDueAmount = Me._DebtAmount - Me._CurrentDueAmount
                            Me._ActualPastDueAmount = Me._ActualDebtAmount - Me._CurrentDueAmount
                        End If
                        '------------------------------------------------------
                    End If
                End If

                'Set resident count
                _ResidentCount += 1

            Else
                ' At the end of the list the resident and plan are cleared so the format events
                ' see no current resident.
                eArgs.EOF = True
                Me._Resident = Nothing
                Me._PaymentPlan = Nothing
            End If
        End If
    End Sub

    Private Sub rptMailMerge_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
        ' Registers the EntityID field that FetchData sets for every record; blanked-out residents
        ' get 0.
        Me.Fields.Add("EntityID")
    End Sub

    ''' <summary>
    ''' Builds the letter body for the current resident: chooses page breaks, computes the fund
    ''' breakdown, loads the header template, finds the court contact and last plan payment, then
    ''' fills the merge fields. With no current resident, all three sections are hidden so nothing
    ''' prints for that record.
    ''' </summary>
    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
        If Not Me._Resident Is Nothing Then

            ' The first resident gets no page break before it; once a later resident sets the
            ' break, the setting stays on for all following groups.
            If _ResidentCount > 1 AndAlso _NewPageOnResident Then
                Me.GroupHeader1.NewPage = SectionReportModel.NewPage.Before
            End If

            '--------------------------------------------------------
            '----- Insert debt-related info into report here.

            Dim Account As Account
            Dim SiteFund As FinancialEntity
            Me._TotalDebt = Me._Resident.GetTotalDebt
            Me._DebtBreakdown = String.Empty
            ' Each site fund whose debt account for this resident has a positive balance adds a
            ' line such as the fund's name followed by " - " and the formatted balance, ending in
            ' a carriage return.
            For Each SiteFund In GlobalSettings.SiteFunds
                Account = Me._Resident.GetDebtAccount(SiteFund)
                If Not Account Is Nothing AndAlso Account.Balance > 0 Then
                    Dim TempVar As Double = SiteFund.Name.Length / 12
                    Me._DebtBreakdown = Me._DebtBreakdown & SiteFund.Name & " - " & MoneyFormat(Account.Balance) & vbCr
                End If
            Next

            ' The sections are made visible again here because a previous blanked-out record may
            ' have hidden them.
            Me.GroupHeader1.Visible = True
            Me.GroupFooter1.Visible = True
            Me.Detail.Visible = True

            'Add this page's header
            If Not Me._HeaderFile Is Nothing AndAlso Me._HeaderFile.Trim.Length > 0 Then
                ' Load file here.                
                Try
                    ' Loading replaces the box's text with the unfilled template; the stream is
                    ' rewound so the next resident can load it again.
                    Me.rtxtLetter.Load(Me._HeaderFileStream, SectionReportModel.RichTextType.Rtf)
                    Me._HeaderFileStream.Position = 0
                Catch ex As Exception
                    MsgBox("Error loading merge file from " & Me._HeaderFile, MsgBoxStyle.Critical)
                    ' A failed template load cancels the whole report after the error message.
                    Me.Cancel()
                End Try
            Else
                ' Without a header template, the letter box and the group header are hidden for
                ' this resident.
                Me.rtxtLetter.Text = ""
                Me.rtxtLetter.Visible = False
                Me.GroupHeader1.Visible = False

            End If

            If Me._BondDetail Is Nothing = False Then
                ' The court contact is looked up by the ID stored on the bond detail; if it is not
                ' found, a new empty contact stands in so the court fields still receive values.
                Me._CourtContacts.DBFind(ContactList.DBFindEnum.ByID, Me._BondDetail.CourtContactID)
                If Me._CourtContacts.Count > 0 Then
                    Me._CourtContact = Me._CourtContacts(0)
                Else
                    Me._CourtContact = Me._Contacts.NewContact
                End If
            End If

            'Verify Payment Plan exists
            Me._LastPayment = Nothing
            If Me._PaymentPlan Is Nothing = False Then
                Dim PlanPayments As New TransactionList
                ' The last payment is the first row the plan-payment lookup returns and feeds the
                ' LastPayDate field.
                PlanPayments.DBFind(True, TransactionList.DBFindEnum.BillPaymentsByPaymentPlanID, Me._PaymentPlan.PaymentPlanID)
                If PlanPayments.Count > 0 Then
                    Me._LastPayment = PlanPayments(0)
                End If
                ' Residents with a payment plan get no detail section, so no open-bill sub report
                ' is printed for them.
                Me.Detail.Visible = False
            End If

            ' Fields are replaced only after every value above is set, since the replacement reads
            ' them from the shared state.
            PerformFieldReplacements(Me._Resident, Me.rtxtLetter)
        Else
            Me.GroupHeader1.Visible = False
            Me.GroupFooter1.Visible = False
            Me.Detail.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Loads and fills the footer template for the resident saved in Detail_Format; if the group
    ''' header hid this footer, nothing is done.
    ''' </summary>
    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        If Me.GroupFooter1.Visible Then
            If Not Me._FooterFile Is Nothing AndAlso Me._FooterFile.Trim.Length > 0 Then
                ' Load file here.
                Try
                    Me.rtxtFooter.Load(Me._FooterFileStream, SectionReportModel.RichTextType.Rtf)
                    Me._FooterFileStream.Position = 0
                Catch ex As Exception
                    MsgBox("Error loading merge file from " & Me._FooterFile, MsgBoxStyle.Critical)
                    Me.Cancel()
                End Try
                ' The footer is filled from _FooterResident rather than _Resident, as noted at
                ' that field.
                PerformFieldReplacements(Me._FooterResident, Me.rtxtFooter)

            Else
                ' Without a footer template, the footer box and the group footer are hidden.
                Me.rtxtFooter.Text = ""
                Me.rtxtFooter.Visible = False
                Me.GroupFooter1.Visible = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Builds a write-in line of the given length: a dot at each end and underscores between, for
    ''' example 5 gives ".___.". A length of 1 gives ".", 2 gives "..", and zero or negative gives
    ''' an empty string.
    ''' </summary>
    Private Function BuildFillString(ByVal Length As Integer) As String
        Dim Fill As New StringBuilder

        For Counter As Integer = 0 To Length - 1

            If Counter = 0 Then
                Fill.Append(".")
            ElseIf Counter = Length - 1 Then
                Fill.Append(".")
            Else
                Fill.Append("_")
            End If

        Next Counter

        Return Fill.ToString
    End Function

    ''' <summary>
    ''' Inserts phone punctuation by character position: 10 characters such as "1234567890" become
    ''' "(123)456-7890", and 11 characters such as "11234567890" become "1(123)456-7890". Strings of
    ''' any other length are returned unchanged, and no digit checks are made.
    ''' </summary>
    Private Function FormatPhoneNumber(ByVal PhoneNumber As String) As String
        Dim results As New StringBuilder
        Dim index As Integer = 0

        For Each Character As Char In PhoneNumber
            ' VB evaluates And and AndAlso before OrElse, so each test here is read as (length 10
            ' and position A) or (length 11 and position A plus 1).
            If PhoneNumber.Length = 10 AndAlso index = 0 OrElse PhoneNumber.Length = 11 And index = 1 Then  ' Check for the opening '(' required in phone format.
                results.Append("(")
                results.Append(Character)
            ElseIf PhoneNumber.Length = 10 AndAlso index = 2 OrElse PhoneNumber.Length = 11 AndAlso index = 3 Then  ' Check for the closing ')' required in phone format.
                results.Append(Character)
                results.Append(")")
            ElseIf PhoneNumber.Length = 10 AndAlso index = 5 OrElse PhoneNumber.Length = 11 AndAlso index = 6 Then  ' Check for the required '-' required in phone format.
                results.Append(Character)
                results.Append("-")
            Else
                results.Append(Character)
            End If

            index += 1

        Next

        Return results.ToString
    End Function

End Class 'rptMailMerge
