' Prints a landscape list or receipt of resident property items as an unbound ActiveReports
' section report. A caller assigns ResidentPropertyList and sets the Show, Signature and mode
' members, many of which switch control visibility at once, and then runs the report. ReportStart
' clears batch tracking and reapplies the second-signature option. FetchData then advances the
' list's enumerator, keeping the current item in _ResidentProperty and its mode date in the "Date"
' field that GroupHeader1 breaks on. GroupHeader_Format, Detail_Format and ReportFooter_Format all
' read that shared current item, and Detail_Format also counts visible rows and records the batch
' GUID the footer uses for its total and signature image.
Imports libLockdown
Imports appLockdown.modGeneral

''' <summary>
''' Section report driven by FetchData over a ResidentPropertyList. The _ReleaseReport,
''' _RetiredReport and _ReturnedReport fields choose which date, staff member and batch each row
''' uses. With none set, the receiving ones are used.
''' </summary>
Public Class rptResidentProperty
    Inherits GrapeCity.ActiveReports.SectionReport

    Private _PropertyGroup As PropertyGroup
    ''' <summary>
    ''' Every property group, loaded once in the constructor. Detail_Format turns each item's
    ''' PropertyGroupID into a group name through this list.
    ''' </summary>
    Private _PropertyGroups As New PropertyGroupList

    Private _ResidentProperty As ResidentProperty
    ''' <summary>
    ''' The setter replaces this list, so the New instance here is only what the getter returns
    ''' before any assignment.
    ''' </summary>
    Private _ResidentPropertyList As New ResidentPropertyList
    ''' <summary>
    ''' Advanced by FetchData once per row. It is created only in the ResidentPropertyList setter
    ''' and not for the initial empty list.
    ''' </summary>
    Private _ResidentPropertyEnumerator As ResidentPropertyList.ResidentPropertyEnumerator

    ''' <summary>
    ''' Staff member for the row being formatted. Detail_Format looks it up from the user ID that
    ''' matches the report mode.
    ''' </summary>
    Private _User As User
    ''' <summary>
    ''' Every user, loaded once in the constructor. Both the row's By User column and the footer's
    ''' staff name resolve IDs through this list.
    ''' </summary>
    Private _Users As New UserList

    Private _Resident As FinancialEntity
    ''' <summary>
    ''' Active residents, loaded once in the constructor. Detail_Format and ReportFooter_Format look
    ''' items up here by EntityID, but only when that ID is above 0.
    ''' </summary>
    Private _Residents As New FinancialEntityList

    Private _sTitle As String = ""
    Private _sSubTitle As String = ""
    ''' <summary>
    ''' PageFooter_Format adds 1 for each page footer, so starting at 0 makes the first page read 1.
    ''' </summary>
    Private _iPageNumber As Integer = 0
    ''' <summary>
    ''' Count of detail rows still visible after every hiding rule. Detail_Format keeps it and
    ''' ReportFooter_Format prints it.
    ''' </summary>
    Private _PropertyTotal As Integer = 0
    ''' <summary>
    ''' Mirrors IndividualItemTracking. While it is True, Detail_Format hides rows that have no item
    ''' number.
    ''' </summary>
    Private _IndividualItemTracking As Boolean = False

    ''' <summary>
    ''' Public mode flags that are read at every fetch and format, so set them before the report
    ''' runs and leave them unchanged until it ends.
    ''' </summary>
    Public _ReleaseReport As Boolean = False
    Public _RetiredReport As Boolean = False
    Public _ReturnedReport As Boolean = False

    Private _SignatureRelease As Boolean = False
    Private _SignatureIntake As Boolean = False
    ''' <summary>
    ''' When False, GroupHeader_Format hides every date header. Rows are still grouped and printed
    ''' as before.
    ''' </summary>
    Private _ShowDateGroup As Boolean = True
    Private _ShowItemNumber As Boolean = True
    ''' <summary>
    ''' When False, Detail_Format hides rows whose location column text is blank after trimming.
    ''' </summary>
    Private _ShowBlankLocationRecords = True
    Private _ShowLocation As Boolean = True
    Private _ShowUser As Boolean = True
    Private _ShowValue As Boolean = True
    ''' <summary>
    ''' ReportFooter_Format loads the signature image stored under this batch GUID.
    ''' </summary>
    Private _SignatureGUID As Guid = Guid.Empty
    ''' <summary>
    ''' Cleared in ReportStart and set only by Detail_Format.
    ''' </summary>
    Private _MultipleSignatures As Boolean = False
    Private _ShowOrigValue As Boolean = False
    Private _ShowResidentInfo As Boolean = True
    ''' <summary>
    ''' Caller text for the first disclaimer. If it is blank or only whitespace, ReportFooter_Format
    ''' uses the configured disclaimer instead.
    ''' </summary>
    Private _Disclaimer As String = ""
    Private _Disclaimer2 As String = ""

    ''' <summary>
    ''' Mirrors SignatureLine2Enabled. ReportFooter_Format reads it to decide whether the second
    ''' disclaimer is appended to the first.
    ''' </summary>
    Private _SecondSignatureEnabled As Boolean = False

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private Shape22 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape15 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape16 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape17 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape18 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape19 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape20 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape21 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Label16 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblUserHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblLocationHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblItemNumberHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblValueHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblResidentHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblIDHdr As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label22 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label20 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblLocation As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblValue As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblUser As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblGroup As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResident As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblID As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblItemNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCondition As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblProduct As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private PicSignature As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private lblReleasedTo As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSignDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblUserName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPropertyTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblReleasedHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lnReleased As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPrint As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSignatureHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lnSignature As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblTakenIn As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblReleasedFrom As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSignatureDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lineSignatureDate As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblOfficer As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lineOfficer As GrapeCity.ActiveReports.SectionReportModel.Line
    Private txtDisclaimer As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDisclaimer2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private picSignature2 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private lblSignDate2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblUserName2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSignatureHDR2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lnSignature2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblSignatureDate2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lnDate2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblOfficer2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lnUserName2 As GrapeCity.ActiveReports.SectionReportModel.Line

    Public Property ResidentPropertyList As ResidentPropertyList
        Get
            Return _ResidentPropertyList
        End Get
        Set(value As ResidentPropertyList)
            ' Assigning a list also restarts reading from its first item.
            _ResidentPropertyList = value
            'Set up the lists for passing values
            _ResidentPropertyEnumerator = _ResidentPropertyList.GetEnumerator()
        End Set
    End Property

    ''' <summary>
    ''' ReportHeader_Format copies this into lblTitle, even when it is empty.
    ''' </summary>
    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
        End Set
    End Property

    ''' <summary>
    ''' A non-empty value makes ReportHeader_Format show lblSubTitle, which the designer hides.
    ''' </summary>
    Public Property Subtitle As String
        Get
            Return _sSubTitle
        End Get
        Set(value As String)
            _sSubTitle = value
        End Set
    End Property

    Public Property ShowDateGroup As Boolean
        Get
            Return _ShowDateGroup
        End Get
        Set(value As Boolean)
            _ShowDateGroup = value
        End Set
    End Property

    ''' <summary>
    ''' Changes visibility at once. Detail_Format never touches the visibility of these two
    ''' controls, so the choice holds for the whole run.
    ''' </summary>
    Public Property ShowItemNumber As Boolean
        Get
            Return _ShowItemNumber
        End Get
        Set(value As Boolean)
            _ShowItemNumber = value
            'place the proper values in Show Item Number flag
            If _ShowItemNumber = True Then
                lblItemNumberHDR.Visible = True
                lblItemNumber.Visible = True
            Else
                lblItemNumberHDR.Visible = False
                lblItemNumber.Visible = False
            End If
        End Set
    End Property
    ''' <summary>
    ''' IndividualItemTracking and SignatureRelease write the same two controls, so whichever of
    ''' these setters runs last decides whether the location column shows.
    ''' </summary>
    Public Property ShowLocation As Boolean
        Get
            Return _ShowLocation
        End Get
        Set(value As Boolean)
            _ShowLocation = value
            lblLocationHDR.Visible = value
            lblLocation.Visible = value
        End Set
    End Property
    ''' <summary>
    ''' The default is True, so rows with a blank location print unless a caller turns this off.
    ''' </summary>
    Public Property ShowBlankLocationRecords As Boolean
        Get
            Return _ShowBlankLocationRecords
        End Get
        Set(value As Boolean)
            _ShowBlankLocationRecords = value
        End Set
    End Property
    ''' <summary>
    ''' SignatureRelease also writes these two controls, setting them to the opposite of its own
    ''' value, so the order of the calls matters.
    ''' </summary>
    Public Property ShowUser As Boolean
        Get
            Return _ShowUser
        End Get
        Set(value As Boolean)
            _ShowUser = value
            lblUser.Visible = value
            lblUserHDR.Visible = value
        End Set
    End Property
    ''' <summary>
    ''' On release reports PageHeader_Format hides the resident name column again on every page,
    ''' whatever this was set to.
    ''' </summary>
    Public Property ShowResidentInfo As Boolean
        Get
            Return _ShowResidentInfo
        End Get
        Set(value As Boolean)
            _ShowResidentInfo = value
            lblIDHdr.Visible = value
            lblID.Visible = value
            lblResidentHDR.Visible = value
            lblResident.Visible = value
        End Set
    End Property
    Public Property ShowValue As Boolean
        Get
            Return _ShowValue
        End Get
        Set(value As Boolean)
            _ShowValue = value
            lblValue.Visible = value
            lblValueHDR.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' Flag to indicate whether to show the resident's original property value
    ''' or the current property value
    ''' </summary>
    Public Property ShowOrigValue As Boolean
        Get
            Return _ShowOrigValue
        End Get
        Set(ByVal value As Boolean)
            ' Turning original values on also shows the value column, and turning them off hides
            ' it.
            ShowValue = value
            _ShowOrigValue = value
        End Set
    End Property

    Public Property IndividualItemTracking As Boolean
        Get
            Return _IndividualItemTracking
        End Get
        Set(value As Boolean)
            _IndividualItemTracking = value
            ' Only True changes the columns. Setting False later leaves the location column hidden
            ' and the value column shown.
            If value = True Then
                lblLocation.Visible = Not (value)
                lblLocationHDR.Visible = Not (value)
                lblValueHDR.Visible = value
                lblValue.Visible = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' lblLocationHDR.Text becomes Comment whatever value is given, so setting False afterwards
    ''' leaves that heading in place.
    ''' </summary>
    Public Property SignatureRelease As Boolean
        Get
            Return _SignatureRelease
        End Get
        Set(value As Boolean)
            _SignatureRelease = value
            lnSignature.Visible = value
            lblSignatureHDR.Visible = value
            ' The location column is reused for the item comment here. Detail_Format does not
            ' write locations into it while SignatureRelease is on.
            lblLocation.Visible = value
            lblLocationHDR.Visible = value
            lblLocationHDR.Text = "Comment"
            lblValueHDR.Visible = Not value
            lblValue.Visible = Not value
            lblUserHDR.Visible = Not value
            lblUser.Visible = Not value
            lineSignatureDate.Visible = value
            lblPrint.Visible = value
            lblReleasedTo.Visible = value
            lnReleased.Visible = value
            lblReleasedHDR.Visible = value
            lblSignatureDate.Visible = value
        End Set
    End Property
    ''' <summary>
    ''' The getter reports lblSignatureHDR.Visible. ReportFooter_Format tests the same control
    ''' before loading a signature image, so hiding this line also drops the image and, unless the
    ''' officer line shows, both disclaimers.
    ''' </summary>
    Public Property ResidentSignatureLineVisible As Boolean
        Get
            Return lblSignatureHDR.Visible
        End Get
        Set(value As Boolean)
            lnSignature.Visible = value
            lblSignatureHDR.Visible = value
            lineSignatureDate.Visible = value
            lblSignatureDate.Visible = value
        End Set
    End Property
    ''' <summary>
    ''' The getter reports lblOfficer.Visible. ReportFooter_Format tests it alongside the resident
    ''' line to decide whether the disclaimers print.
    ''' </summary>
    Public Property OfficerSignatureLineVisible As Boolean
        Get
            Return lblOfficer.Visible
        End Get
        Set(value As Boolean)
            lblOfficer.Visible = value
            lineOfficer.Visible = value
            lblUserName.Visible = value
            ' Defaults to the logged-in user. ReportFooter_Format replaces it with the staff
            ' member recorded on the item when there is one.
            lblUserName.Text = GlobalSettings.CurrentUser.UserName
        End Set
    End Property

    Public Property SignatureLine2Enabled As Boolean
        Get
            Return _SecondSignatureEnabled
        End Get
        Set(value As Boolean)
            _SecondSignatureEnabled = value
            txtDisclaimer2.Visible = value
            lblSignatureHDR2.Visible = value
            ' picSignature2 stays hidden whatever value is, and nothing in this class loads an
            ' image into it.
            picSignature2.Visible = False
            lnSignature2.Visible = value
            lblSignatureDate2.Visible = value
            lblSignDate2.Visible = value
            lnDate2.Visible = value
            lblOfficer2.Visible = value
            lnUserName2.Visible = value
            lblUserName2.Visible = value
            lblUserName2.Text = GlobalSettings.CurrentUser.UserName
            ' Both officer labels are relabelled Staff: whichever value is given, replacing the
            ' designer's Officer: text.
            lblOfficer2.Text = "Staff:"
            lblOfficer.Text = "Staff:"


            ' Heights are in inches. 2.927 keeps the second block, whose lowest line lnUserName2
            ' sits at 2.875. 1.813 ends just below lineOfficer at 1.75, which cuts off
            ' txtDisclaimer2 at 1.9375 and everything after it.
            If value Then
                ReportFooter.Height = 2.927
            Else
                ReportFooter.Height = 1.813
            End If

        End Set
    End Property

    ''' <summary>
    ''' GroupHeader_Format also reads this value and hides the date header while intake signing is
    ''' on. ReportFooter_Format puts the resident's name into lblReleasedFrom.
    ''' </summary>
    Public Property Signatureintake As Boolean
        Get
            Return _SignatureIntake
        End Get
        Set(value As Boolean)
            _SignatureIntake = value
            lnSignature.Visible = value
            lblSignatureHDR.Visible = value
            ' lblTakenIn becomes visible even when value is False.
            lblTakenIn.Visible = True
            lblReleasedFrom.Visible = value
        End Set
    End Property
    Public Property Disclaimer1 As String
        Get
            Return _Disclaimer
        End Get
        Set(value As String)
            _Disclaimer = value
        End Set
    End Property
    ''' <summary>
    ''' Blank or whitespace-only text means ReportFooter_Format falls back to the configured second
    ''' disclaimer.
    ''' </summary>
    Public Property Disclaimer2 As String
        Get
            Return _Disclaimer2
        End Get
        Set(value As String)
            _Disclaimer2 = value
        End Set
    End Property
    ''' <summary>
    ''' Each instance queries the database three times here, before any property can be set.
    ''' </summary>
    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Residents, users and property groups are loaded once here. Every row resolves its IDs
        ' against these lists as they stood at construction.
        _Residents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        _Users.DBFind(UserList.DBFindEnum.AllUsers, 0)
        _PropertyGroups.DBFind(PropertyGroupList.DBFindEnum.All, 0)
        ' Registers the unbound field that FetchData fills and GroupHeader1 groups on. The name
        ' must match the DataField "Date".
        MyBase.Fields.Add("Date")

    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptResidentProperty))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.Shape22 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblSubTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape15 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape16 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape17 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape18 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape19 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape20 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape21 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUserHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblLocationHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblItemNumberHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblValueHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblResidentHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblIDHdr = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label20 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblLocation = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblValue = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUser = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGroup = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResident = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblItemNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCondition = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblProduct = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PicSignature = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.lblReleasedTo = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSignDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUserName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPropertyTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblReleasedHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lnReleased = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPrint = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSignatureHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lnSignature = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblTakenIn = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblReleasedFrom = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSignatureDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lineSignatureDate = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblOfficer = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lineOfficer = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtDisclaimer = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDisclaimer2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.picSignature2 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.lblSignDate2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUserName2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSignatureHDR2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lnSignature2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblSignatureDate2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lnDate2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblOfficer2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lnUserName2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUserHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLocationHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblItemNumberHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblValueHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblIDHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResident, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblItemNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCondition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSignature, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReleasedTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSignDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUserName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPropertyTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReleasedHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSignatureHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTakenIn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReleasedFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSignatureDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOfficer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDisclaimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDisclaimer2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSignature2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSignDate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUserName2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSignatureHDR2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSignatureDate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOfficer2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblLocation, Me.lblValue, Me.lblUser, Me.lblGroup, Me.lblResident, Me.lblID, Me.lblItemNumber, Me.txtCondition, Me.lblProduct})
        Me.Detail.Height = 0.40625!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape22, Me.lblSubTitle, Me.lblTitle, Me.Shape14, Me.Shape15, Me.Shape16, Me.Shape17, Me.Shape18, Me.Shape19, Me.Shape20, Me.Shape21})
        Me.ReportHeader.Height = 1.15625!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.CanShrink = True
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.PicSignature, Me.lblReleasedTo, Me.lblSignDate, Me.lblUserName, Me.Line4, Me.lblPropertyTotal, Me.lblReleasedHDR, Me.lnReleased, Me.lblPrint, Me.lblSignatureHDR, Me.lnSignature, Me.lblTakenIn, Me.lblReleasedFrom, Me.lblSignatureDate, Me.lineSignatureDate, Me.lblOfficer, Me.lineOfficer, Me.txtDisclaimer, Me.txtDisclaimer2, Me.picSignature2, Me.lblSignDate2, Me.lblUserName2, Me.lblSignatureHDR2, Me.lnSignature2, Me.lblSignatureDate2, Me.lnDate2, Me.lblOfficer2, Me.lnUserName2})
        Me.ReportFooter.Height = 2.926389!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label16, Me.lblUserHDR, Me.lblLocationHDR, Me.lblItemNumberHDR, Me.Label10, Me.lblValueHDR, Me.Line2, Me.Line3, Me.lblResidentHDR, Me.lblIDHdr, Me.Label22})
        Me.PageHeader.Height = 0.2291667!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2909722!
        Me.PageFooter.Name = "PageFooter"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDate, Me.Label20, Me.Line5})
        Me.GroupHeader1.DataField = "Date"
        Me.GroupHeader1.Height = 0.1979167!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'Shape22
        '
        Me.Shape22.Height = 0.5!
        Me.Shape22.Left = 0.0625!
        Me.Shape22.Name = "Shape22"
        Me.Shape22.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape22.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape22.Top = 0.0625!
        Me.Shape22.Width = 8.875!
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.5625!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 1.78125!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.5625!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 5.5!
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 1.125!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.0625!
        Me.lblTitle.Width = 6.8125!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape14.Height = 0.075!
        Me.Shape14.Left = 0.125!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape14.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape14.Top = 0.125!
        Me.Shape14.Width = 0.0625!
        '
        'Shape15
        '
        Me.Shape15.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape15.Height = 0.075!
        Me.Shape15.Left = 0.125!
        Me.Shape15.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape15.Name = "Shape15"
        Me.Shape15.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape15.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape15.Top = 0.25!
        Me.Shape15.Width = 0.0625!
        '
        'Shape16
        '
        Me.Shape16.Height = 0.075!
        Me.Shape16.Left = 0.25!
        Me.Shape16.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape16.Name = "Shape16"
        Me.Shape16.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape16.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape16.Top = 0.25!
        Me.Shape16.Width = 0.0625!
        '
        'Shape17
        '
        Me.Shape17.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape17.Height = 0.075!
        Me.Shape17.Left = 0.125!
        Me.Shape17.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape17.Name = "Shape17"
        Me.Shape17.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape17.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape17.Top = 0.375!
        Me.Shape17.Width = 0.0625!
        '
        'Shape18
        '
        Me.Shape18.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape18.Height = 0.0625!
        Me.Shape18.Left = 8.8125!
        Me.Shape18.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape18.Name = "Shape18"
        Me.Shape18.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape18.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape18.Top = 0.375!
        Me.Shape18.Width = 0.0625!
        '
        'Shape19
        '
        Me.Shape19.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape19.Height = 0.0625!
        Me.Shape19.Left = 8.8125!
        Me.Shape19.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape19.Name = "Shape19"
        Me.Shape19.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape19.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape19.Top = 0.25!
        Me.Shape19.Width = 0.0625!
        '
        'Shape20
        '
        Me.Shape20.Height = 0.0625!
        Me.Shape20.Left = 8.6875!
        Me.Shape20.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape20.Name = "Shape20"
        Me.Shape20.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape20.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape20.Top = 0.25!
        Me.Shape20.Width = 0.0625!
        '
        'Shape21
        '
        Me.Shape21.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape21.Height = 0.075!
        Me.Shape21.Left = 8.8125!
        Me.Shape21.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape21.Name = "Shape21"
        Me.Shape21.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape21.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape21.Top = 0.125!
        Me.Shape21.Width = 0.0625!
        '
        'Label16
        '
        Me.Label16.Height = 0.1875!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 0.0625!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "background-color: WhiteSmoke"
        Me.Label16.Text = ""
        Me.Label16.Top = 0!
        Me.Label16.Width = 8.875!
        '
        'lblUserHDR
        '
        Me.lblUserHDR.Height = 0.1875!
        Me.lblUserHDR.HyperLink = Nothing
        Me.lblUserHDR.Left = 6.875!
        Me.lblUserHDR.Name = "lblUserHDR"
        Me.lblUserHDR.Style = "text-align: center"
        Me.lblUserHDR.Text = "By User"
        Me.lblUserHDR.Top = 0!
        Me.lblUserHDR.Width = 1.1875!
        '
        'lblLocationHDR
        '
        Me.lblLocationHDR.Height = 0.1875!
        Me.lblLocationHDR.HyperLink = Nothing
        Me.lblLocationHDR.Left = 7.0625!
        Me.lblLocationHDR.Name = "lblLocationHDR"
        Me.lblLocationHDR.Style = "text-align: center"
        Me.lblLocationHDR.Text = "Location"
        Me.lblLocationHDR.Top = 0!
        Me.lblLocationHDR.Width = 1.875!
        '
        'lblItemNumberHDR
        '
        Me.lblItemNumberHDR.Height = 0.1875!
        Me.lblItemNumberHDR.HyperLink = Nothing
        Me.lblItemNumberHDR.Left = 4.8125!
        Me.lblItemNumberHDR.Name = "lblItemNumberHDR"
        Me.lblItemNumberHDR.Style = "text-align: center"
        Me.lblItemNumberHDR.Text = "Item #"
        Me.lblItemNumberHDR.Top = 0!
        Me.lblItemNumberHDR.Width = 1.25!
        '
        'Label10
        '
        Me.Label10.Height = 0.1875!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 0.0625!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = ""
        Me.Label10.Text = "Group"
        Me.Label10.Top = 0!
        Me.Label10.Width = 1.125!
        '
        'lblValueHDR
        '
        Me.lblValueHDR.Height = 0.1875!
        Me.lblValueHDR.HyperLink = Nothing
        Me.lblValueHDR.Left = 8.125!
        Me.lblValueHDR.Name = "lblValueHDR"
        Me.lblValueHDR.Style = "text-align: right"
        Me.lblValueHDR.Text = "Value"
        Me.lblValueHDR.Top = 0!
        Me.lblValueHDR.Width = 0.8125!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.1875!
        Me.Line2.Width = 8.875!
        Me.Line2.X1 = 8.9375!
        Me.Line2.X2 = 0.0625!
        Me.Line2.Y1 = 0.1875!
        Me.Line2.Y2 = 0.1875!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0!
        Me.Line3.Width = 8.875!
        Me.Line3.X1 = 8.9375!
        Me.Line3.X2 = 0.0625!
        Me.Line3.Y1 = 0!
        Me.Line3.Y2 = 0!
        '
        'lblResidentHDR
        '
        Me.lblResidentHDR.Height = 0.1875!
        Me.lblResidentHDR.HyperLink = Nothing
        Me.lblResidentHDR.Left = 2.25!
        Me.lblResidentHDR.Name = "lblResidentHDR"
        Me.lblResidentHDR.Style = ""
        Me.lblResidentHDR.Text = "Resident"
        Me.lblResidentHDR.Top = 0!
        Me.lblResidentHDR.Width = 1.4375!
        '
        'lblIDHdr
        '
        Me.lblIDHdr.Height = 0.1875!
        Me.lblIDHdr.HyperLink = Nothing
        Me.lblIDHdr.Left = 1.5!
        Me.lblIDHdr.Name = "lblIDHdr"
        Me.lblIDHdr.Style = "text-align: center"
        Me.lblIDHdr.Text = "ID"
        Me.lblIDHdr.Top = 0!
        Me.lblIDHdr.Width = 0.75!
        '
        'Label22
        '
        Me.Label22.Height = 0.1875!
        Me.Label22.HyperLink = Nothing
        Me.Label22.Left = 6.0625!
        Me.Label22.Name = "Label22"
        Me.Label22.Style = "text-align: center"
        Me.Label22.Text = "Condition"
        Me.Label22.Top = 0!
        Me.Label22.Width = 1!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.1875!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 1.125!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "text-align: right"
        Me.lblDate.Text = ""
        Me.lblDate.Top = 0!
        Me.lblDate.Width = 0.75!
        '
        'Label20
        '
        Me.Label20.Height = 0.1875!
        Me.Label20.HyperLink = Nothing
        Me.Label20.Left = 0.0625!
        Me.Label20.Name = "Label20"
        Me.Label20.Style = ""
        Me.Label20.Text = "Date Received:"
        Me.Label20.Top = 0!
        Me.Label20.Width = 1.0625!
        '
        'Line5
        '
        Me.Line5.Height = 0!
        Me.Line5.Left = 0.0625!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0.1875!
        Me.Line5.Width = 1.8125!
        Me.Line5.X1 = 1.875!
        Me.Line5.X2 = 0.0625!
        Me.Line5.Y1 = 0.1875!
        Me.Line5.Y2 = 0.1875!
        '
        'lblLocation
        '
        Me.lblLocation.Height = 0.1875!
        Me.lblLocation.HyperLink = Nothing
        Me.lblLocation.Left = 7.0625!
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Style = "text-align: center"
        Me.lblLocation.Text = "Location"
        Me.lblLocation.Top = 0!
        Me.lblLocation.Width = 1.875!
        '
        'lblValue
        '
        Me.lblValue.Height = 0.1875!
        Me.lblValue.HyperLink = Nothing
        Me.lblValue.Left = 8.125!
        Me.lblValue.Name = "lblValue"
        Me.lblValue.Style = "text-align: right"
        Me.lblValue.Text = "Value"
        Me.lblValue.Top = 0!
        Me.lblValue.Width = 0.8229167!
        '
        'lblUser
        '
        Me.lblUser.Height = 0.1875!
        Me.lblUser.HyperLink = Nothing
        Me.lblUser.Left = 6.875!
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Style = "text-align: center"
        Me.lblUser.Text = "By User"
        Me.lblUser.Top = 0!
        Me.lblUser.Width = 1.1875!
        '
        'lblGroup
        '
        Me.lblGroup.Height = 0.1875!
        Me.lblGroup.HyperLink = Nothing
        Me.lblGroup.Left = 0.0625!
        Me.lblGroup.Name = "lblGroup"
        Me.lblGroup.Style = ""
        Me.lblGroup.Text = "Group"
        Me.lblGroup.Top = 0!
        Me.lblGroup.Width = 1.4375!
        '
        'lblResident
        '
        Me.lblResident.Height = 0.1875!
        Me.lblResident.HyperLink = Nothing
        Me.lblResident.Left = 2.25!
        Me.lblResident.Name = "lblResident"
        Me.lblResident.Style = ""
        Me.lblResident.Text = "Resident"
        Me.lblResident.Top = 0!
        Me.lblResident.Width = 1.5!
        '
        'lblID
        '
        Me.lblID.Height = 0.1875!
        Me.lblID.HyperLink = Nothing
        Me.lblID.Left = 1.5!
        Me.lblID.Name = "lblID"
        Me.lblID.Style = "text-align: center"
        Me.lblID.Text = "ID"
        Me.lblID.Top = 0!
        Me.lblID.Width = 0.75!
        '
        'lblItemNumber
        '
        Me.lblItemNumber.Height = 0.1875!
        Me.lblItemNumber.Left = 4.8125!
        Me.lblItemNumber.Name = "lblItemNumber"
        Me.lblItemNumber.Style = "text-align: center"
        Me.lblItemNumber.Top = 0!
        Me.lblItemNumber.Width = 1.25!
        '
        'txtCondition
        '
        Me.txtCondition.Height = 0.1875!
        Me.txtCondition.Left = 6.072917!
        Me.txtCondition.Name = "txtCondition"
        Me.txtCondition.Style = "text-align: center"
        Me.txtCondition.Text = "Condition"
        Me.txtCondition.Top = 0!
        Me.txtCondition.Width = 0.9895833!
        '
        'lblProduct
        '
        Me.lblProduct.Height = 0.2!
        Me.lblProduct.Left = 0.3125!
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Style = "font-style: italic"
        Me.lblProduct.Text = "Description"
        Me.lblProduct.Top = 0.1875!
        Me.lblProduct.Width = 8.625!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 2.6875!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.0625!
        Me.lblSiteName.Width = 4.0!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0.0625!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0625!
        Me.Line1.Width = 8.875!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 8.9375!
        Me.Line1.Y1 = 0.0625!
        Me.Line1.Y2 = 0.0625!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 7.9375!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.0625!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 8.625!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "font-size: 8.25pt"
        Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPageCount.Top = 0.0625!
        Me.txtPageCount.Width = 0.3125!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.2!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 0.0625!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018"
        Me.lblPrintDate.Top = 0.0625!
        Me.lblPrintDate.Width = 1.125!
        '
        'PicSignature
        '
        Me.PicSignature.Height = 0.376!
        Me.PicSignature.ImageData = Nothing
        Me.PicSignature.Left = 0.8125!
        Me.PicSignature.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PicSignature.Name = "PicSignature"
        Me.PicSignature.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Stretch
        Me.PicSignature.Top = 1.0625!
        Me.PicSignature.Width = 2.625!
        '
        'lblReleasedTo
        '
        Me.lblReleasedTo.Height = 0.1875!
        Me.lblReleasedTo.HyperLink = Nothing
        Me.lblReleasedTo.Left = 1.5625!
        Me.lblReleasedTo.Name = "lblReleasedTo"
        Me.lblReleasedTo.Style = ""
        Me.lblReleasedTo.Text = "Resident"
        Me.lblReleasedTo.Top = 0.875!
        Me.lblReleasedTo.Visible = False
        Me.lblReleasedTo.Width = 2.125!
        '
        'lblSignDate
        '
        Me.lblSignDate.Height = 0.1875!
        Me.lblSignDate.HyperLink = Nothing
        Me.lblSignDate.Left = 6.0!
        Me.lblSignDate.Name = "lblSignDate"
        Me.lblSignDate.Style = ""
        Me.lblSignDate.Text = ""
        Me.lblSignDate.Top = 1.25!
        Me.lblSignDate.Visible = False
        Me.lblSignDate.Width = 1.5625!
        '
        'lblUserName
        '
        Me.lblUserName.Height = 0.1875!
        Me.lblUserName.HyperLink = Nothing
        Me.lblUserName.Left = 0.8125!
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Style = ""
        Me.lblUserName.Text = "Officer:"
        Me.lblUserName.Top = 1.5625!
        Me.lblUserName.Visible = False
        Me.lblUserName.Width = 2.625!
        '
        'Line4
        '
        Me.Line4.Height = 0!
        Me.Line4.Left = 0.0625!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0!
        Me.Line4.Width = 8.875!
        Me.Line4.X1 = 0.0625!
        Me.Line4.X2 = 8.9375!
        Me.Line4.Y1 = 0!
        Me.Line4.Y2 = 0!
        '
        'lblPropertyTotal
        '
        Me.lblPropertyTotal.Height = 0.1875!
        Me.lblPropertyTotal.HyperLink = Nothing
        Me.lblPropertyTotal.Left = 0.0625!
        Me.lblPropertyTotal.Name = "lblPropertyTotal"
        Me.lblPropertyTotal.Style = ""
        Me.lblPropertyTotal.Text = ""
        Me.lblPropertyTotal.Top = 0!
        Me.lblPropertyTotal.Width = 1.822917!
        '
        'lblReleasedHDR
        '
        Me.lblReleasedHDR.Height = 0.1875!
        Me.lblReleasedHDR.HyperLink = Nothing
        Me.lblReleasedHDR.Left = 0.0625!
        Me.lblReleasedHDR.Name = "lblReleasedHDR"
        Me.lblReleasedHDR.Style = ""
        Me.lblReleasedHDR.Text = "Property Released To:"
        Me.lblReleasedHDR.Top = 0.875!
        Me.lblReleasedHDR.Visible = False
        Me.lblReleasedHDR.Width = 1.4375!
        '
        'lnReleased
        '
        Me.lnReleased.Height = 0!
        Me.lnReleased.Left = 1.5625!
        Me.lnReleased.LineWeight = 1.0!
        Me.lnReleased.Name = "lnReleased"
        Me.lnReleased.Top = 1.0625!
        Me.lnReleased.Visible = False
        Me.lnReleased.Width = 3.4375!
        Me.lnReleased.X1 = 1.5625!
        Me.lnReleased.X2 = 5.0!
        Me.lnReleased.Y1 = 1.0625!
        Me.lnReleased.Y2 = 1.0625!
        '
        'lblPrint
        '
        Me.lblPrint.Height = 0.1875!
        Me.lblPrint.HyperLink = Nothing
        Me.lblPrint.Left = 5.125!
        Me.lblPrint.Name = "lblPrint"
        Me.lblPrint.Style = ""
        Me.lblPrint.Text = "(Print)"
        Me.lblPrint.Top = 0.875!
        Me.lblPrint.Visible = False
        Me.lblPrint.Width = 0.5!
        '
        'lblSignatureHDR
        '
        Me.lblSignatureHDR.Height = 0.1875!
        Me.lblSignatureHDR.HyperLink = Nothing
        Me.lblSignatureHDR.Left = 0.0625!
        Me.lblSignatureHDR.Name = "lblSignatureHDR"
        Me.lblSignatureHDR.Style = ""
        Me.lblSignatureHDR.Text = "Signature:"
        Me.lblSignatureHDR.Top = 1.25!
        Me.lblSignatureHDR.Visible = False
        Me.lblSignatureHDR.Width = 0.6875!
        '
        'lnSignature
        '
        Me.lnSignature.Height = 0!
        Me.lnSignature.Left = 0.8125!
        Me.lnSignature.LineWeight = 1.0!
        Me.lnSignature.Name = "lnSignature"
        Me.lnSignature.Top = 1.4375!
        Me.lnSignature.Visible = False
        Me.lnSignature.Width = 4.1875!
        Me.lnSignature.X1 = 0.8125!
        Me.lnSignature.X2 = 5.0!
        Me.lnSignature.Y1 = 1.4375!
        Me.lnSignature.Y2 = 1.4375!
        '
        'lblTakenIn
        '
        Me.lblTakenIn.Height = 0.1875!
        Me.lblTakenIn.HyperLink = Nothing
        Me.lblTakenIn.Left = 0.0625!
        Me.lblTakenIn.Name = "lblTakenIn"
        Me.lblTakenIn.Style = ""
        Me.lblTakenIn.Text = "Property Held For Acct:"
        Me.lblTakenIn.Top = 0.5625!
        Me.lblTakenIn.Visible = False
        Me.lblTakenIn.Width = 1.625!
        '
        'lblReleasedFrom
        '
        Me.lblReleasedFrom.Height = 0.1875!
        Me.lblReleasedFrom.HyperLink = Nothing
        Me.lblReleasedFrom.Left = 1.625!
        Me.lblReleasedFrom.Name = "lblReleasedFrom"
        Me.lblReleasedFrom.Style = ""
        Me.lblReleasedFrom.Text = "Resident"
        Me.lblReleasedFrom.Top = 0.5625!
        Me.lblReleasedFrom.Visible = False
        Me.lblReleasedFrom.Width = 2.125!
        '
        'lblSignatureDate
        '
        Me.lblSignatureDate.Height = 0.1875!
        Me.lblSignatureDate.HyperLink = Nothing
        Me.lblSignatureDate.Left = 5.375!
        Me.lblSignatureDate.Name = "lblSignatureDate"
        Me.lblSignatureDate.Style = ""
        Me.lblSignatureDate.Text = "Date:"
        Me.lblSignatureDate.Top = 1.25!
        Me.lblSignatureDate.Visible = False
        Me.lblSignatureDate.Width = 0.5!
        '
        'lineSignatureDate
        '
        Me.lineSignatureDate.Height = 0!
        Me.lineSignatureDate.Left = 5.9375!
        Me.lineSignatureDate.LineWeight = 1.0!
        Me.lineSignatureDate.Name = "lineSignatureDate"
        Me.lineSignatureDate.Top = 1.4375!
        Me.lineSignatureDate.Visible = False
        Me.lineSignatureDate.Width = 2.5625!
        Me.lineSignatureDate.X1 = 5.9375!
        Me.lineSignatureDate.X2 = 8.5!
        Me.lineSignatureDate.Y1 = 1.4375!
        Me.lineSignatureDate.Y2 = 1.4375!
        '
        'lblOfficer
        '
        Me.lblOfficer.Height = 0.1875!
        Me.lblOfficer.HyperLink = Nothing
        Me.lblOfficer.Left = 0.0625!
        Me.lblOfficer.Name = "lblOfficer"
        Me.lblOfficer.Style = ""
        Me.lblOfficer.Text = "Officer:"
        Me.lblOfficer.Top = 1.5625!
        Me.lblOfficer.Visible = False
        Me.lblOfficer.Width = 0.6875!
        '
        'lineOfficer
        '
        Me.lineOfficer.Height = 0!
        Me.lineOfficer.Left = 0.8125!
        Me.lineOfficer.LineWeight = 1.0!
        Me.lineOfficer.Name = "lineOfficer"
        Me.lineOfficer.Top = 1.75!
        Me.lineOfficer.Visible = False
        Me.lineOfficer.Width = 4.1875!
        Me.lineOfficer.X1 = 0.8125!
        Me.lineOfficer.X2 = 5.0!
        Me.lineOfficer.Y1 = 1.75!
        Me.lineOfficer.Y2 = 1.75!
        '
        'txtDisclaimer
        '
        Me.txtDisclaimer.Height = 0.2!
        Me.txtDisclaimer.Left = 0.0625!
        Me.txtDisclaimer.Name = "txtDisclaimer"
        Me.txtDisclaimer.Top = 0.25!
        Me.txtDisclaimer.Visible = False
        Me.txtDisclaimer.Width = 8.8125!
        '
        'txtDisclaimer2
        '
        Me.txtDisclaimer2.Height = 0.2!
        Me.txtDisclaimer2.Left = 0.0625!
        Me.txtDisclaimer2.Name = "txtDisclaimer2"
        Me.txtDisclaimer2.Top = 1.9375!
        Me.txtDisclaimer2.Visible = False
        Me.txtDisclaimer2.Width = 8.8125!
        '
        'picSignature2
        '
        Me.picSignature2.Height = 0.376!
        Me.picSignature2.ImageData = Nothing
        Me.picSignature2.Left = 0.8125!
        Me.picSignature2.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picSignature2.Name = "picSignature2"
        Me.picSignature2.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Stretch
        Me.picSignature2.Top = 2.1875!
        Me.picSignature2.Visible = False
        Me.picSignature2.Width = 2.625!
        '
        'lblSignDate2
        '
        Me.lblSignDate2.Height = 0.1875!
        Me.lblSignDate2.HyperLink = Nothing
        Me.lblSignDate2.Left = 6.0!
        Me.lblSignDate2.Name = "lblSignDate2"
        Me.lblSignDate2.Style = ""
        Me.lblSignDate2.Text = ""
        Me.lblSignDate2.Top = 2.375!
        Me.lblSignDate2.Visible = False
        Me.lblSignDate2.Width = 1.5625!
        '
        'lblUserName2
        '
        Me.lblUserName2.Height = 0.1875!
        Me.lblUserName2.HyperLink = Nothing
        Me.lblUserName2.Left = 0.8125!
        Me.lblUserName2.Name = "lblUserName2"
        Me.lblUserName2.Style = ""
        Me.lblUserName2.Text = "Officer:"
        Me.lblUserName2.Top = 2.6875!
        Me.lblUserName2.Visible = False
        Me.lblUserName2.Width = 2.625!
        '
        'lblSignatureHDR2
        '
        Me.lblSignatureHDR2.Height = 0.1875!
        Me.lblSignatureHDR2.HyperLink = Nothing
        Me.lblSignatureHDR2.Left = 0.0625!
        Me.lblSignatureHDR2.Name = "lblSignatureHDR2"
        Me.lblSignatureHDR2.Style = ""
        Me.lblSignatureHDR2.Text = "Signature:"
        Me.lblSignatureHDR2.Top = 2.375!
        Me.lblSignatureHDR2.Visible = False
        Me.lblSignatureHDR2.Width = 0.6875!
        '
        'lnSignature2
        '
        Me.lnSignature2.Height = 0!
        Me.lnSignature2.Left = 0.8125!
        Me.lnSignature2.LineWeight = 1.0!
        Me.lnSignature2.Name = "lnSignature2"
        Me.lnSignature2.Top = 2.5625!
        Me.lnSignature2.Visible = False
        Me.lnSignature2.Width = 4.1875!
        Me.lnSignature2.X1 = 0.8125!
        Me.lnSignature2.X2 = 5.0!
        Me.lnSignature2.Y1 = 2.5625!
        Me.lnSignature2.Y2 = 2.5625!
        '
        'lblSignatureDate2
        '
        Me.lblSignatureDate2.Height = 0.1875!
        Me.lblSignatureDate2.HyperLink = Nothing
        Me.lblSignatureDate2.Left = 5.375!
        Me.lblSignatureDate2.Name = "lblSignatureDate2"
        Me.lblSignatureDate2.Style = ""
        Me.lblSignatureDate2.Text = "Date:"
        Me.lblSignatureDate2.Top = 2.375!
        Me.lblSignatureDate2.Visible = False
        Me.lblSignatureDate2.Width = 0.5!
        '
        'lnDate2
        '
        Me.lnDate2.Height = 0!
        Me.lnDate2.Left = 5.9375!
        Me.lnDate2.LineWeight = 1.0!
        Me.lnDate2.Name = "lnDate2"
        Me.lnDate2.Top = 2.5625!
        Me.lnDate2.Visible = False
        Me.lnDate2.Width = 2.5625!
        Me.lnDate2.X1 = 5.9375!
        Me.lnDate2.X2 = 8.5!
        Me.lnDate2.Y1 = 2.5625!
        Me.lnDate2.Y2 = 2.5625!
        '
        'lblOfficer2
        '
        Me.lblOfficer2.Height = 0.1875!
        Me.lblOfficer2.HyperLink = Nothing
        Me.lblOfficer2.Left = 0.0625!
        Me.lblOfficer2.Name = "lblOfficer2"
        Me.lblOfficer2.Style = ""
        Me.lblOfficer2.Text = "Officer:"
        Me.lblOfficer2.Top = 2.6875!
        Me.lblOfficer2.Visible = False
        Me.lblOfficer2.Width = 0.6875!
        '
        'lnUserName2
        '
        Me.lnUserName2.Height = 0!
        Me.lnUserName2.Left = 0.8125!
        Me.lnUserName2.LineWeight = 1.0!
        Me.lnUserName2.Name = "lnUserName2"
        Me.lnUserName2.Top = 2.875!
        Me.lnUserName2.Visible = False
        Me.lnUserName2.Width = 4.1875!
        Me.lnUserName2.X1 = 0.8125!
        Me.lnUserName2.X2 = 5.0!
        Me.lnUserName2.Y1 = 2.875!
        Me.lnUserName2.Y2 = 2.875!
        '
        'rptResidentProperty
        '
        Me.MasterReport = False
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.989583!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" &
            "-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold;" &
            " font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" &
            "-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUserHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLocationHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblItemNumberHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblValueHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblIDHdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResident, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblItemNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCondition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSignature, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReleasedTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSignDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUserName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPropertyTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReleasedHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSignatureHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTakenIn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReleasedFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSignatureDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOfficer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDisclaimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDisclaimer2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSignature2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSignDate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUserName2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSignatureHDR2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSignatureDate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOfficer2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' Fires when the Date field changes between rows, after FetchData has loaded the row that
    ''' starts the new group. Label20 keeps its designer caption unless a mode flag replaces it.
    ''' </summary>
    Private Sub GroupHeader_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format

        ' The checks run in order, so if several mode flags are set the label follows the last one
        ' while the dates elsewhere follow the first. Set at most one.
        If _ReleaseReport Then
            Label20.Text = "Date Released:"
        End If
        If _RetiredReport Then
            Label20.Text = "Date Retired:"
        End If
        If _ReturnedReport Then
            Label20.Text = "Date Returned:"
        End If

        'Dont show the group header if we only want to show a single records properties
        If IndividualItemTracking = True Or SignatureRelease = True Or Signatureintake = True Then
            ' Single-item, release-signature and intake-signature receipts never show the date
            ' header, whatever ShowDateGroup says.
            GroupHeader1.Visible = False
            ' Leaving early never writes lblDate, and the hidden header prints nothing for any
            ' group.
            Exit Sub
        End If
        'Also don't show it if the option is set
        If _ShowDateGroup = False Then
            GroupHeader1.Visible = False
            Exit Sub
        End If

        ' The row just fetched is the first of the new group, so its date matches the Date value
        ' that started the group.
        If _ResidentProperty IsNot Nothing Then
            ' This branch order matches FetchData and Detail_Format, so the printed date is the
            ' one the group was keyed on. Change all three together.
            If _ReleaseReport = True Then
                lblDate.Text = _ResidentProperty.DateReleased.ToShortDateString
            ElseIf _RetiredReport = True Then
                lblDate.Text = _ResidentProperty.DateRetired.ToShortDateString
            ElseIf _ReturnedReport = True Then
                lblDate.Text = _ResidentProperty.DateReturned.ToShortDateString
            Else
                lblDate.Text = _ResidentProperty.DateReceived.ToShortDateString
            End If

            lblDate.Visible = True
            GroupHeader1.Visible = True
        Else
            ' _ResidentProperty is Nothing only before the first fetch has returned an item.
            GroupHeader1.Visible = False
            lblDate.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Formats once, after the last row. By then _PropertyTotal counts only visible rows, so 6
    ''' fetched items with 2 hidden print "4 property items."
    ''' </summary>
    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        'Set the property total
        lblPropertyTotal.Text = CStr(_PropertyTotal) & " property items."

        ' The footer reads the last item fetched, so when the list spans several residents only
        ' that item's resident and staff member are named.
        If _ResidentProperty IsNot Nothing AndAlso _ResidentProperty.EntityID > 0 Then
            ' The footer prints the resident's full Name, whereas Detail_Format builds Last, First
            ' from the same record. lblReleasedTo takes the item's ReleasedTo text as stored.
            lblReleasedFrom.Text = _Residents.Find(_ResidentProperty.EntityID).Name
            lblReleasedTo.Text = _ResidentProperty.ReleasedTo

            ' Uses the staff ID for the current mode and falls back to the receiving staff member
            ' when that ID is 0. For example, a release with UserIDReleased = 0 and UserIDReceived
            ' = 7 prints user 7. When every ID is 0, lblUserName keeps whatever text it already
            ' had.
            If _ReleaseReport = True AndAlso _ResidentProperty.UserIDReleased > 0 Then
                lblUserName.Text = _Users.Find(_ResidentProperty.UserIDReleased).UserName
            ElseIf _RetiredReport = True AndAlso _ResidentProperty.UserIDRetired > 0 Then
                lblUserName.Text = _Users.Find(_ResidentProperty.UserIDRetired).UserName
            ElseIf _ReturnedReport = True AndAlso _ResidentProperty.UserIDReturned > 0 Then
                lblUserName.Text = _Users.Find(_ResidentProperty.UserIDReturned).UserName
            ElseIf _ResidentProperty.UserIDReceived > 0 Then
                lblUserName.Text = _Users.Find(_ResidentProperty.UserIDReceived).UserName
            End If
        End If

        'Handles the situation where there are multiple signatures
        If lblSignatureHDR.Visible = True And _MultipleSignatures = False Then
            ' The date starts at a placeholder. lblSignDate is shown only when the date after
            ' loading is later than 1/1/2000, so a date left at the placeholder prints nothing.
            Dim dtSignatureDate As Date = "1/1/1900"
            ' dtSignatureDate is passed ByRef, and LoadSignatureImage overwrites it only when it
            ' finds a stored signature. PicSignature receives Nothing when no signature is found.
            PicSignature.Image = LoadSignatureImage(_SignatureGUID, dtSignatureDate)
            If dtSignatureDate > "1/1/2000" Then
                lblSignDate.Text = dtSignatureDate.ToString
                lblSignDate.Visible = True
            End If
        Else
            ' With no resident signature line, or with items from more than one batch, no
            ' signature image is printed.
            PicSignature.Visible = False
        End If
        ' Disclaimers print only alongside a resident or officer signature line.
        If lblSignatureHDR.Visible = True Or lblOfficer.Visible = True Then
            ' The designer hides txtDisclaimer, so this is the only place it is turned on. The
            ' branches below may turn it off again.
            txtDisclaimer.Visible = True
            If _Disclaimer.Trim.Length > 0 Then
                txtDisclaimer.Text = _Disclaimer
            Else
                ' With no caller text, the configured options decide. When the first configured
                ' disclaimer is off, the box is hidden and the second disclaimer is not appended
                ' either.
                If GlobalSettings.UserOptions.PropertyReceiptDisclaimerEnabled("") Then
                    txtDisclaimer.Text = GlobalSettings.UserOptions.PropertyReceiptDisclaimer("").Trim
                    ' Caller text in _Disclaimer replaces the configured disclaimer completely.
                    ' The second disclaimer is appended only on the configured path and only while
                    ' the second signature block is off, because txtDisclaimer2 belongs to that
                    ' block and is hidden with it.
                    If _Disclaimer2.Trim.Length > 0 AndAlso Not _SecondSignatureEnabled Then
                        txtDisclaimer.Text &= vbCrLf & vbCrLf & _Disclaimer2.Trim
                    ElseIf GlobalSettings.UserOptions.PropertyReceiptDisclaimer2Enabled("") AndAlso Not _SecondSignatureEnabled Then
                        txtDisclaimer.Text &= vbCrLf & vbCrLf & GlobalSettings.UserOptions.PropertyReceiptDisclaimer2("").Trim
                    End If
                Else
                    txtDisclaimer.Visible = False
                End If
            End If
            ' Fills txtDisclaimer2 even when the second signature block is off. Its visibility
            ' stays as SignatureLine2Enabled left it, and this branch can only hide it further.
            If _Disclaimer2.Trim.Length > 0 Then
                ' Caller text goes in here exactly as given, whereas the copy appended to
                ' txtDisclaimer is trimmed.
                txtDisclaimer2.Text = _Disclaimer2
            Else
                If GlobalSettings.UserOptions.PropertyReceiptDisclaimer2Enabled("") Then
                    txtDisclaimer2.Text = GlobalSettings.UserOptions.PropertyReceiptDisclaimer2("")
                Else
                    txtDisclaimer2.Visible = False
                End If
            End If
        Else
            ' Neither signature line is showing, so neither disclaimer prints.
            txtDisclaimer.Visible = False
            txtDisclaimer2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Runs once for the report header. A subtitle made only of spaces still has a length above 0
    ''' and so still shows.
    ''' </summary>
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' Counts footer formats to number the pages. The total after "of " comes from
        ' txtPageCount's PageCount summary, e.g. "Page 2 of " followed by 5.
        _iPageNumber += 1
        'Apply any necessary footer settings
        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' Uses the day the footer is formatted, replacing the placeholder text set in the
        ' designer.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    ''' <summary>
    ''' Formats the row that FetchData just stored. The same Detail controls are reused for every
    ''' row, so a label written in only some branches keeps the previous row's text in the others.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format

        'Populate the current user
        If _ResidentProperty IsNot Nothing Then
            ' Batch GUID for the current mode, taken in the same branch as the staff member.
            Dim _guidBatch As Guid
            If _ReleaseReport Then
                _User = _Users.Find(_ResidentProperty.UserIDReleased)
                _guidBatch = New Guid(_ResidentProperty.GUIDReleaseBatch)

            ElseIf _RetiredReport Then
                _User = _Users.Find(_ResidentProperty.UserIDRetired)
                _guidBatch = New Guid(_ResidentProperty.GUIDRetireBatch)
            ElseIf _ReturnedReport Then
                _User = _Users.Find(_ResidentProperty.UserIDReturned)
                _guidBatch = New Guid(_ResidentProperty.GUIDReturnBatch)
            Else
                _User = _Users.Find(_ResidentProperty.UserIDReceived)
                _guidBatch = New Guid(_ResidentProperty.GUIDReceiveBatch)
            End If
            ' The first batch GUID seen becomes the signature batch. Any later row from a
            ' different batch sets _MultipleSignatures, and the footer then prints no signature
            ' image. Rows from batches A, A, A keep the image; A, A, B drop it.
            If _SignatureGUID.ToString = Guid.Empty.ToString Then
                _SignatureGUID = _guidBatch
            ElseIf _SignatureGUID.ToString <> _guidBatch.ToString Then
                _MultipleSignatures = True
            End If

            ' Find may return Nothing. In that case lblUser is not written for this row.
            If _User IsNot Nothing Then
                lblUser.Text = _User.DisplayName
            End If

            ' ShowOrigValue picks which amount is printed, and MoneyFormat formats either one the
            ' same way.
            If _ShowOrigValue = True Then
                lblValue.Text = MoneyFormat(_ResidentProperty.OriginalValue)
            Else
                lblValue.Text = MoneyFormat(_ResidentProperty.Amount)
            End If
            ' This option decides value column visibility on every row, replacing whatever
            ' ShowValue, ShowOrigValue or IndividualItemTracking set before the run.
            If GlobalSettings.UserOptions.ShowValueOnPropertyReceipts("") Then
                lblValue.Visible = True
                lblValueHDR.Visible = True
            Else
                lblValue.Visible = False
                lblValueHDR.Visible = False
            End If

            lblProduct.Text = _ResidentProperty.ItemDescription
            txtCondition.Text = _ResidentProperty.GetConditionName()

            'Populate the group, resident and resident id fields
            If _PropertyGroups.Find(_ResidentProperty.PropertyGroupID) Is Nothing Then
                ' Items whose group is no longer in the list still print, under a placeholder
                ' name.
                lblGroup.Text = "<Group Deleted>"
            Else

                lblGroup.Text = _PropertyGroups.Find(_ResidentProperty.PropertyGroupID).GroupName

            End If
            ' Items with an EntityID of 0 or below have no resident, so the name and ID columns
            ' are blanked instead of looked up.
            If _ResidentProperty.EntityID > 0 Then

                'Formats the name as Last, First
                lblResident.Text = _Residents.Find(_ResidentProperty.EntityID).LastName & ", " & _Residents.Find(_ResidentProperty.EntityID).FirstName

                lblID.Text = _Residents.Find(_ResidentProperty.EntityID).ResidentIDString
            Else
                lblResident.Text = ""
                lblID.Text = ""
            End If

            'Show the releases specific fields
            If _ReleaseReport Then
                lblLocation.Text = _ResidentProperty.Comment
                lblItemNumber.Text = _ResidentProperty.ItemNumber
                ' Release reports reuse the ID column for the received date. PageHeader_Format
                ' retitles it "Received" and hides the resident columns to match.
                lblID.Text = _ResidentProperty.DateReceived.ToShortDateString

                'It will also check to see if this is a release from the phone card group.  If so, it won't display it.
                Dim MyGroup As New PropertyGroupList
                ' Queries the database by group ID for every row instead of using _PropertyGroups,
                ' so each row in these modes costs one extra lookup.
                MyGroup.DBFind(PropertyGroupList.DBFindEnum.ByID, _ResidentProperty.PropertyGroupID)

                If MyGroup.Count > 0 Then
                    If MyGroup(0).GroupName.Trim = GlobalSettings.UserOptions.PhoneCardGroup("").Trim Then
                        ' Hides rows from the group named by the PhoneCardGroup option, comparing
                        ' both names after trimming. When the group lookup finds nothing,
                        ' Detail.Visible stays as the previous row left it.
                        Detail.Visible = False
                    Else
                        Detail.Visible = True
                    End If
                End If

            ElseIf _RetiredReport Or _ReturnedReport Then
                ' Retire and return rows get the same Comment and phone-card handling as releases,
                ' but the ID column keeps the resident ID set above.
                lblLocation.Text = _ResidentProperty.Comment
                lblItemNumber.Text = _ResidentProperty.ItemNumber

                'It will also check to see if this is a release from the phone card group.  If so, it won't display it.
                Dim MyGroup As New PropertyGroupList
                MyGroup.DBFind(PropertyGroupList.DBFindEnum.ByID, _ResidentProperty.PropertyGroupID)

                If MyGroup.Count > 0 Then
                    If MyGroup(0).GroupName.Trim = GlobalSettings.UserOptions.PhoneCardGroup("").Trim Then
                        Detail.Visible = False
                    Else
                        Detail.Visible = True
                    End If
                End If

            Else

                'Populate the batch number
                lblItemNumber.Text = ""
                ' Joins the batch and item numbers with one space. For example, batch "B7" and
                ' item " 0042 " give "B7 0042", and a blank batch gives "0042".
                If _ResidentProperty.BatchNumber.Trim <> "" Then
                    lblItemNumber.Text = _ResidentProperty.BatchNumber.Trim & " "
                End If
                lblItemNumber.Text += _ResidentProperty.ItemNumber.Trim
            End If

            If Not _SignatureRelease Then
                ' Unless SignatureRelease is on, this overwrites the Comment set above for
                ' release, retire and return reports. Blank parts keep their spaces: "", "", ""
                ' gives "  ", which the blank-location check below treats as empty after Trim.
                lblLocation.Text = _ResidentProperty.Location1 & " " & _ResidentProperty.Location2 & " " & _ResidentProperty.Location3
            End If

            ' Under individual item tracking, only rows with an item number print. Rows without
            ' one are hidden and not counted.
            If _IndividualItemTracking = True And _ResidentProperty.ItemNumber.Trim = "" Then
                Detail.Visible = False
            ElseIf _IndividualItemTracking = True And _ResidentProperty.ItemNumber.Trim <> "" Then
                Detail.Visible = True
            End If

            'At this point, we need to determine if we are showing records where the Location's are blank
            If _ShowBlankLocationRecords = False Then
                ' Detail.Visible keeps the value left by the previous row. Each check here and
                ' above sets it only when its own condition applies, so the last check that
                ' applies decides. A row adds to _PropertyTotal only when it ends up visible.
                If lblLocation.Text.Trim.Length > 0 Then
                    Detail.Visible = True
                Else
                    Detail.Visible = False
                End If
            End If

            'Update the property total
            If Detail.Visible = True Then _PropertyTotal += 1


        End If

    End Sub

    ''' <summary>
    ''' Feeds the report one item per call from the enumerator made by the ResidentPropertyList
    ''' setter, so that list must be assigned before the report runs. GroupHeader1 starts a new
    ''' group whenever the "Date" value differs from the previous row's, so items must arrive
    ''' ordered by the date for the current mode or one date prints under several headers.
    ''' </summary>
    Private Sub rptResidentProperty_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        'Set results to object so the values can be extracted
        If _ResidentPropertyEnumerator.MoveNext() Then

            ' The fetched item stays in _ResidentProperty until the next fetch. The footer formats
            ' after the last fetch, so it sees the final item.
            _ResidentProperty = _ResidentPropertyEnumerator.Current()
            ' EOF False tells the report that this call produced a row to format.
            eArgs.EOF = False

            'Bind the date data for the Grouping
            If _ReleaseReport Then
                ' The Date field holds a short-date string, so grouping compares calendar days as
                ' text. Items released at 09:00 and 17:00 on the same day share one header.
                Fields("Date").Value = _ResidentProperty.DateReleased.ToShortDateString
            ElseIf _RetiredReport Then
                Fields("Date").Value = _ResidentProperty.DateRetired.ToShortDateString
            ElseIf _ReturnedReport Then
                Fields("Date").Value = _ResidentProperty.DateReturned.ToShortDateString
            Else
                Fields("Date").Value = _ResidentProperty.DateReceived.ToShortDateString
            End If
        Else
            ' No items remain, so the report stops fetching and moves on to its footers.
            eArgs.EOF = True
        End If

    End Sub

    ''' <summary>
    ''' Runs before any data is fetched. SignatureLine2Enabled is reapplied here from the user
    ''' options, which replaces any value a caller set beforehand and resizes the report footer.
    ''' </summary>
    Private Sub rptResidentProperty_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart

        ' Starts the run assuming a single batch. Detail_Format sets this once a row from a second
        ' batch appears.
        _MultipleSignatures = False

        'Set the formatting for the reports
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

        'This flag is set in the UI
        SignatureLine2Enabled = GlobalSettings.UserOptions.EnableSecondPropertySignature("")

    End Sub

    ''' <summary>
    ''' Runs on every page, so the release layout is reapplied each time.
    ''' </summary>
    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format

        ' Only release reports change the page header, and other modes keep the designer's ID and
        ' Resident headings. Because this runs on each page, it also hides resident columns that
        ' ShowResidentInfo may have turned on.
        If (_ReleaseReport = True) Then
            lblIDHdr.Text = "Received"
            lblID.Alignment = GrapeCity.ActiveReports.Document.Section.TextAlignment.Center
            lblResidentHDR.Visible = False
            lblResident.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Loads the signature saved by frmSignature as "&lt;guid&gt;.dat": from the shared signature
    ''' folder (serialized text) when shared folders are on, else from the document store.
    ''' SignatureDate gets the time it was saved; with no signature it is left as passed and
    ''' Nothing is returned.
    ''' </summary>
    Private Function LoadSignatureImage(ByVal SignatureGUID As Guid, ByRef SignatureDate As Date) As Image
        ' Guid.ToString gives the hyphenated 36-character form, so the file or document name is
        ' that text followed by .dat.
        Dim FileName As String = SignatureGUID.ToString() & ".dat"
        If Globals.GlobalSettings.StationConfig.AllowSharedFolders Then
            Dim SignatureFile As New IO.FileInfo(IO.Path.Combine(Globals.GlobalSettings.StationConfig.SharedSignatureFolder, FileName))
            ' A missing file returns at once and leaves SignatureDate as the caller passed it.
            If Not SignatureFile.Exists Then Return Nothing
            ' LastWriteTime is already local time, matching the ToLocalTime conversion used for
            ' the document store below.
            SignatureDate = SignatureFile.LastWriteTime
            ' The file holds base64 text that rptTransReceipt.DeserializeBase64 turns back into an
            ' object. The CType fails if that object is not an Image.
            Return CType(rptTransReceipt.DeserializeBase64(IO.File.ReadAllText(SignatureFile.FullName)), Image)
        End If
        Dim Documents As New SharedDocumentList
        ' Without shared folders, the signature is looked up in the document store by the same
        ' file name and the Signature file type.
        Documents.DBFindByNameAndType(FileName, SharedDocument.FileTypes.Signature)
        If Documents.Count = 0 Then Return Nothing
        ' When several documents share the name, only the first match is used, for both the date
        ' and the image.
        SignatureDate = Documents.Item(0).LastUpdated.ToLocalTime()
        Return Image.FromStream(Documents.Item(0).Data)
    End Function
End Class
