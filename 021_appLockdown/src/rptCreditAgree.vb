' Builds a one-page credit-card payment form as a GrapeCity ActiveReports section report. The
' constructor creates every control through InitializeComponent, and the public properties store
' their values in private fields. Three setters act on the layout as soon as they run. UserName
' switches between a single name box and the letter grids, Address shows or hides the City, State
' and ZIP boxes, and IsVoid reveals the VOID label. ReportHeader_Format later copies the stored
' fields, the global site name and code, and the amounts from modGeneral.MoneyFormat into labels.
' Whatever each field holds when the header formats is what prints.
Imports DDCssLib
Imports libLockdown

''' <summary>
''' Printable credit-card payment form. All content sits in ReportHeader, and the properties below
''' are only read when that section formats, so callers must set them before the report runs.
''' </summary>
Public Class rptCreditAgree
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Detail, PageHeader, PageFooter and ReportFooter are hidden with zero height, so the form
    ''' prints once from ReportHeader whatever data source is bound.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader = Nothing
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader = Nothing
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail = Nothing
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter = Nothing
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter = Nothing

    ''' <summary>
    ''' Gray bordered panel behind the cardholder block, from 1.25 down to 1.25 + 1.8125 = 3.0625
    ''' in. That is where Shape3 and Label62 begin, so the sections meet without a gap.
    ''' </summary>
    Private Label31 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' Rounded frame around the officer block, from 7.625 to 8.8125 in. It fits inside the 8.84375
    ''' in ReportHeader, so the whole form prints as one section.
    ''' </summary>
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    ''' <summary>
    ''' Rounded frame from 0.3125 to 1.25 in around the resident, site, account and amount labels,
    ''' ending where Label31 starts.
    ''' </summary>
    Private Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    ''' <summary>
    ''' Covers the last-name letter grid exactly, 3.625 to 7.125 across and 1.625 to 1.875 down.
    ''' UserName hides it together with that grid.
    ''' </summary>
    Private lblLastName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' Same rectangle as the first-name outline, 0.125 to 3.125 across. ReportHeader_Format writes
    ''' the single free-text name here.
    ''' </summary>
    Private lblFirstName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label1 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblAddress As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label12 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label17 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label18 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label19 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label21 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line194 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Label22 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line195 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblFirstNameHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' Line196 to Line249 draw the two name grids with vertical strokes 0.25 in apart. The
    ''' first-name box is 3.0 in wide, giving 3.0 / 0.25 = 12 cells. The last-name box is 3.5 in
    ''' wide, giving 14 cells. Some strokes sit at the same x, for example Line202 and Line205 at
    ''' 1.125.
    ''' </summary>
    Private Line196 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line197 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line198 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line199 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line200 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line201 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line202 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line248 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line249 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line205 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line206 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line207 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line208 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line209 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line210 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line213 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line217 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line218 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line219 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line220 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line221 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line222 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line223 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line224 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line225 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line226 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line227 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line228 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line229 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line230 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line231 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line232 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line233 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line234 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line235 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line236 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line237 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line238 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line239 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line240 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line241 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblLastNameHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line242 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line243 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblCity As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblState As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblZIP As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label28 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label30 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' Its text is replaced by ResidentName every time the header formats, so the designer string
    ''' never reaches the printed page.
    ''' </summary>
    Private lblResident As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label35 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label38 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label39 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label40 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label41 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line2440 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Label42 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line2450 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Label43 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label44 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label45 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' Overwritten at format with MoneyFormat of DepositAmount. lblFeeAmount and lblTotalAmount are
    ''' filled the same way from FeeAmount and from the sum of both amounts.
    ''' </summary>
    Private lblDepositAmount As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblFeeAmount As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' Filled at format as the site code and the resident entity ID joined by a hyphen, so the
    ''' designer text never prints.
    ''' </summary>
    Private lblAccount As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line246 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line247 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    ''' <summary>
    ''' Spans 4.5 to 7.5 in, inside Shape3, which runs to 7.5625 in. A longer agreement text would
    ''' have to fit this 3.0 in box.
    ''' </summary>
    Private txtCardholderAgreement As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    ''' <summary>
    ''' Label60, Label61, Label62 and Label63 are thin gray strips that frame the cardholder
    ''' signature band. Label62 at 3.0625 in and Label63 at 4.0625 in, each 0.125 in high, bound it
    ''' from 3.0625 to 4.1875 in, with the side strips at x 0.125 and 7.0625.
    ''' </summary>
    Private Label61 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label60 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label63 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label62 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' Starts hidden and sits over the address area at 2.125 in. Only the IsVoid setter makes it
    ''' visible.
    ''' </summary>
    Private lblVoid As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    ''' <summary>
    ''' The only control placed in PageHeader rather than ReportHeader. Because that section is
    ''' hidden, this label never prints.
    ''' </summary>
    Private Label33 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing

    ''' <summary>
    ''' Every control field is Nothing until InitializeComponent runs. The UserName, Address and
    ''' IsVoid setters dereference those controls, so they depend on this constructor having
    ''' finished.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ' NOTE: The following procedure is required by the ActiveReports Designer
    ' It can be modified using the ActiveReports Designer.
    ' Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptCreditAgree))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Label31 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblLastName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFirstName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAddress = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line194 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line195 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblFirstNameHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line196 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line197 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line198 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line199 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line200 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line201 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line202 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line248 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line249 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line205 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line206 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line207 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line208 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line209 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line210 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line213 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line217 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line218 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line219 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line220 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line221 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line222 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line223 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line224 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line225 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line226 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line227 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line228 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line229 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line230 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line231 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line232 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line233 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line234 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line235 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line236 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line237 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line238 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line239 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line240 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line241 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblLastNameHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line242 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line243 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblCity = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblState = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblZIP = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label28 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label30 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResident = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label35 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label38 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label39 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label40 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label41 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2440 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label42 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2450 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label43 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label44 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label45 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDepositAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFeeAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line246 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line247 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtCardholderAgreement = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label61 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label60 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label63 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label62 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblVoid = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label33 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFirstNameHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLastNameHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblZIP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResident, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDepositAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFeeAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCardholderAgreement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label60, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label63, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label62, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVoid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Height = 0.0!
        Me.Detail.Name = "Detail"
        Me.Detail.Visible = False
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label31, Me.Shape1, Me.Shape2, Me.lblLastName, Me.lblFirstName, Me.Label1, Me.lblAddress, Me.Label12, Me.Label13, Me.Label17, Me.Label18, Me.Label19, Me.Label21, Me.Line194, Me.Label22, Me.Line195, Me.lblFirstNameHDR, Me.Line196, Me.Line197, Me.Line198, Me.Line199, Me.Line200, Me.Line201, Me.Line202, Me.Line248, Me.Line249, Me.Line205, Me.Line206, Me.Line207, Me.Line208, Me.Line209, Me.Line210, Me.Line213, Me.Line217, Me.Line218, Me.Line219, Me.Line220, Me.Line221, Me.Line222, Me.Line223, Me.Line224, Me.Line225, Me.Line226, Me.Line227, Me.Line228, Me.Line229, Me.Line230, Me.Line231, Me.Line232, Me.Line233, Me.Line234, Me.Line235, Me.Line236, Me.Line237, Me.Line238, Me.Line239, Me.Line240, Me.Line241, Me.lblLastNameHDR, Me.Line242, Me.Line243, Me.lblCity, Me.lblState, Me.lblZIP, Me.Label28, Me.Label30, Me.lblResident, Me.Label35, Me.Label38, Me.Label39, Me.Label40, Me.Label41, Me.Line2440, Me.Label42, Me.Line2450, Me.Label43, Me.Label44, Me.Label45, Me.lblSiteName, Me.lblDepositAmount, Me.lblFeeAmount, Me.lblTotalAmount, Me.lblAccount, Me.Line246, Me.Line247, Me.txtCardholderAgreement, Me.Label61, Me.Label60, Me.Label63, Me.Label62, Me.lblVoid, Me.Shape3})
        Me.ReportHeader.Height = 8.84375!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0.0!
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.Visible = False
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label33})
        Me.PageHeader.Height = 0.0!
        Me.PageHeader.Name = "PageHeader"
        Me.PageHeader.Visible = False
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.0!
        Me.PageFooter.Name = "PageFooter"
        Me.PageFooter.Visible = False
        '
        'Label31
        '
        Me.Label31.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label31.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label31.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label31.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label31.Height = 1.8125!
        Me.Label31.HyperLink = Nothing
        Me.Label31.Left = 0.125!
        Me.Label31.Name = "Label31"
        Me.Label31.Style = "background-color: Gainsboro; font-size: 9pt; text-align: left; ddo-char-set: 0"
        Me.Label31.Text = ""
        Me.Label31.Top = 1.25!
        Me.Label31.Width = 7.0!
        '
        'Shape1
        '
        Me.Shape1.Height = 1.1875!
        Me.Shape1.Left = 0.125!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape1.Top = 7.625!
        Me.Shape1.Width = 7.0!
        '
        'Shape2
        '
        Me.Shape2.Height = 0.9375!
        Me.Shape2.Left = 0.125!
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape2.Top = 0.3125!
        Me.Shape2.Width = 7.0!
        '
        'lblLastName
        '
        Me.lblLastName.Height = 0.25!
        Me.lblLastName.HyperLink = Nothing
        Me.lblLastName.Left = 3.625!
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Style = "background-color: White; font-size: 15.75pt; text-align: left; ddo-char-set: 0"
        Me.lblLastName.Text = ""
        Me.lblLastName.Top = 1.625!
        Me.lblLastName.Width = 3.5!
        '
        'lblFirstName
        '
        Me.lblFirstName.Height = 0.25!
        Me.lblFirstName.HyperLink = Nothing
        Me.lblFirstName.Left = 0.125!
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Style = "background-color: White; font-size: 10pt; text-align: left; ddo-char-set: 1"
        Me.lblFirstName.Text = ""
        Me.lblFirstName.Top = 1.625!
        Me.lblFirstName.Width = 3.0!
        '
        'Label1
        '
        Me.Label1.Height = 0.2!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.1875!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 12pt; font-style: italic; font-weight: normal; text-align: left; ddo-" &
    "char-set: 1"
        Me.Label1.Text = "Payments and/or products will be processed for:"
        Me.Label1.Top = 0.375!
        Me.Label1.Width = 4.1875!
        '
        'lblAddress
        '
        Me.lblAddress.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblAddress.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblAddress.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblAddress.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblAddress.Height = 0.625!
        Me.lblAddress.HyperLink = Nothing
        Me.lblAddress.Left = 0.125!
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Style = "background-color: White; font-size: 9pt; text-align: left; ddo-char-set: 0"
        Me.lblAddress.Text = "Address:"
        Me.lblAddress.Top = 1.9375!
        Me.lblAddress.Width = 3.0!
        '
        'Label12
        '
        Me.Label12.Height = 0.3125!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 0.25!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "font-size: 12pt; font-weight: bold; text-align: center"
        Me.Label12.Text = "Officer: Sign this form and complete the transaction in the Lockdown software."
        Me.Label12.Top = 7.75!
        Me.Label12.Width = 6.75!
        '
        'Label13
        '
        Me.Label13.Height = 0.2000001!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 0.53125!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "font-weight: bold; text-align: center; ddo-char-set: 1"
        Me.Label13.Text = "CARDHOLDER INFORMATION"
        Me.Label13.Top = 1.25!
        Me.Label13.Width = 6.1875!
        '
        'Label17
        '
        Me.Label17.Height = 0.3125!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 0.25!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "font-size: 8.25pt; text-align: center"
        Me.Label17.Text = "I have positively identified the cardholder by driver's license, photo ID, or oth" &
    "er means."
        Me.Label17.Top = 8.125!
        Me.Label17.Width = 6.75!
        '
        'Label18
        '
        Me.Label18.Height = 0.3125!
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 0.125!
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "font-size: 15.75pt; text-align: left; ddo-char-set: 0"
        Me.Label18.Text = "CREDIT CARD PAYMENT"
        Me.Label18.Top = 0.0!
        Me.Label18.Width = 3.625!
        '
        'Label19
        '
        Me.Label19.Height = 0.3125!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 5.1875!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "color: DarkGray; font-size: 18pt; font-style: italic; font-weight: bold; text-ali" &
    "gn: right; text-decoration: none; ddo-char-set: 1"
        Me.Label19.Text = "AlvoZa.com"
        Me.Label19.Top = 0.0!
        Me.Label19.Width = 1.9375!
        '
        'Label21
        '
        Me.Label21.Height = 0.2!
        Me.Label21.HyperLink = Nothing
        Me.Label21.Left = 0.25!
        Me.Label21.Name = "Label21"
        Me.Label21.Style = "font-size: 12pt; font-weight: normal"
        Me.Label21.Text = "Officer Signature:"
        Me.Label21.Top = 8.5!
        Me.Label21.Width = 1.375!
        '
        'Line194
        '
        Me.Line194.Height = 0.0!
        Me.Line194.Left = 1.625!
        Me.Line194.LineWeight = 2.0!
        Me.Line194.Name = "Line194"
        Me.Line194.Top = 8.6875!
        Me.Line194.Width = 3.9375!
        Me.Line194.X1 = 1.625!
        Me.Line194.X2 = 5.5625!
        Me.Line194.Y1 = 8.6875!
        Me.Line194.Y2 = 8.6875!
        '
        'Label22
        '
        Me.Label22.Height = 0.2!
        Me.Label22.HyperLink = Nothing
        Me.Label22.Left = 5.625!
        Me.Label22.Name = "Label22"
        Me.Label22.Style = "font-size: 12pt; font-weight: normal"
        Me.Label22.Text = "Date:"
        Me.Label22.Top = 8.5!
        Me.Label22.Width = 0.5!
        '
        'Line195
        '
        Me.Line195.Height = 0.0!
        Me.Line195.Left = 6.0625!
        Me.Line195.LineWeight = 2.0!
        Me.Line195.Name = "Line195"
        Me.Line195.Top = 8.6875!
        Me.Line195.Width = 0.9375!
        Me.Line195.X1 = 6.0625!
        Me.Line195.X2 = 7.0!
        Me.Line195.Y1 = 8.6875!
        Me.Line195.Y2 = 8.6875!
        '
        'lblFirstNameHDR
        '
        Me.lblFirstNameHDR.Height = 0.2!
        Me.lblFirstNameHDR.HyperLink = Nothing
        Me.lblFirstNameHDR.Left = 0.125!
        Me.lblFirstNameHDR.Name = "lblFirstNameHDR"
        Me.lblFirstNameHDR.Style = "font-size: 12pt; font-weight: bold; text-align: center; ddo-char-set: 1"
        Me.lblFirstNameHDR.Text = "FIRST NAME"
        Me.lblFirstNameHDR.Top = 1.4375!
        Me.lblFirstNameHDR.Width = 2.5!
        '
        'Line196
        '
        Me.Line196.Height = 0.0!
        Me.Line196.Left = 0.125!
        Me.Line196.LineWeight = 1.0!
        Me.Line196.Name = "Line196"
        Me.Line196.Top = 1.625!
        Me.Line196.Width = 1.0!
        Me.Line196.X1 = 0.125!
        Me.Line196.X2 = 1.125!
        Me.Line196.Y1 = 1.625!
        Me.Line196.Y2 = 1.625!
        '
        'Line197
        '
        Me.Line197.Height = 0.0!
        Me.Line197.Left = 0.125!
        Me.Line197.LineWeight = 1.0!
        Me.Line197.Name = "Line197"
        Me.Line197.Top = 1.875!
        Me.Line197.Width = 1.0!
        Me.Line197.X1 = 0.125!
        Me.Line197.X2 = 1.125!
        Me.Line197.Y1 = 1.875!
        Me.Line197.Y2 = 1.875!
        '
        'Line198
        '
        Me.Line198.Height = 0.25!
        Me.Line198.Left = 0.125!
        Me.Line198.LineWeight = 1.0!
        Me.Line198.Name = "Line198"
        Me.Line198.Top = 1.625!
        Me.Line198.Width = 0.0!
        Me.Line198.X1 = 0.125!
        Me.Line198.X2 = 0.125!
        Me.Line198.Y1 = 1.875!
        Me.Line198.Y2 = 1.625!
        '
        'Line199
        '
        Me.Line199.Height = 0.25!
        Me.Line199.Left = 0.375!
        Me.Line199.LineWeight = 1.0!
        Me.Line199.Name = "Line199"
        Me.Line199.Top = 1.625!
        Me.Line199.Width = 0.0!
        Me.Line199.X1 = 0.375!
        Me.Line199.X2 = 0.375!
        Me.Line199.Y1 = 1.875!
        Me.Line199.Y2 = 1.625!
        '
        'Line200
        '
        Me.Line200.Height = 0.25!
        Me.Line200.Left = 0.625!
        Me.Line200.LineWeight = 1.0!
        Me.Line200.Name = "Line200"
        Me.Line200.Top = 1.625!
        Me.Line200.Width = 0.0!
        Me.Line200.X1 = 0.625!
        Me.Line200.X2 = 0.625!
        Me.Line200.Y1 = 1.875!
        Me.Line200.Y2 = 1.625!
        '
        'Line201
        '
        Me.Line201.Height = 0.25!
        Me.Line201.Left = 0.875!
        Me.Line201.LineWeight = 1.0!
        Me.Line201.Name = "Line201"
        Me.Line201.Top = 1.625!
        Me.Line201.Width = 0.0!
        Me.Line201.X1 = 0.875!
        Me.Line201.X2 = 0.875!
        Me.Line201.Y1 = 1.875!
        Me.Line201.Y2 = 1.625!
        '
        'Line202
        '
        Me.Line202.Height = 0.25!
        Me.Line202.Left = 1.125!
        Me.Line202.LineWeight = 1.0!
        Me.Line202.Name = "Line202"
        Me.Line202.Top = 1.625!
        Me.Line202.Width = 0.0!
        Me.Line202.X1 = 1.125!
        Me.Line202.X2 = 1.125!
        Me.Line202.Y1 = 1.875!
        Me.Line202.Y2 = 1.625!
        '
        'Line248
        '
        Me.Line248.Height = 0.0!
        Me.Line248.Left = 1.125!
        Me.Line248.LineWeight = 1.0!
        Me.Line248.Name = "Line248"
        Me.Line248.Top = 1.625!
        Me.Line248.Width = 2.0!
        Me.Line248.X1 = 1.125!
        Me.Line248.X2 = 3.125!
        Me.Line248.Y1 = 1.625!
        Me.Line248.Y2 = 1.625!
        '
        'Line249
        '
        Me.Line249.Height = 0.0!
        Me.Line249.Left = 1.125!
        Me.Line249.LineWeight = 1.0!
        Me.Line249.Name = "Line249"
        Me.Line249.Top = 1.875!
        Me.Line249.Width = 2.0!
        Me.Line249.X1 = 1.125!
        Me.Line249.X2 = 3.125!
        Me.Line249.Y1 = 1.875!
        Me.Line249.Y2 = 1.875!
        '
        'Line205
        '
        Me.Line205.Height = 0.25!
        Me.Line205.Left = 1.125!
        Me.Line205.LineWeight = 1.0!
        Me.Line205.Name = "Line205"
        Me.Line205.Top = 1.625!
        Me.Line205.Width = 0.0!
        Me.Line205.X1 = 1.125!
        Me.Line205.X2 = 1.125!
        Me.Line205.Y1 = 1.875!
        Me.Line205.Y2 = 1.625!
        '
        'Line206
        '
        Me.Line206.Height = 0.25!
        Me.Line206.Left = 1.375!
        Me.Line206.LineWeight = 1.0!
        Me.Line206.Name = "Line206"
        Me.Line206.Top = 1.625!
        Me.Line206.Width = 0.0!
        Me.Line206.X1 = 1.375!
        Me.Line206.X2 = 1.375!
        Me.Line206.Y1 = 1.875!
        Me.Line206.Y2 = 1.625!
        '
        'Line207
        '
        Me.Line207.Height = 0.25!
        Me.Line207.Left = 1.625!
        Me.Line207.LineWeight = 1.0!
        Me.Line207.Name = "Line207"
        Me.Line207.Top = 1.625!
        Me.Line207.Width = 0.0!
        Me.Line207.X1 = 1.625!
        Me.Line207.X2 = 1.625!
        Me.Line207.Y1 = 1.875!
        Me.Line207.Y2 = 1.625!
        '
        'Line208
        '
        Me.Line208.Height = 0.25!
        Me.Line208.Left = 1.875!
        Me.Line208.LineWeight = 1.0!
        Me.Line208.Name = "Line208"
        Me.Line208.Top = 1.625!
        Me.Line208.Width = 0.0!
        Me.Line208.X1 = 1.875!
        Me.Line208.X2 = 1.875!
        Me.Line208.Y1 = 1.875!
        Me.Line208.Y2 = 1.625!
        '
        'Line209
        '
        Me.Line209.Height = 0.25!
        Me.Line209.Left = 2.125!
        Me.Line209.LineWeight = 1.0!
        Me.Line209.Name = "Line209"
        Me.Line209.Top = 1.625!
        Me.Line209.Width = 0.0!
        Me.Line209.X1 = 2.125!
        Me.Line209.X2 = 2.125!
        Me.Line209.Y1 = 1.875!
        Me.Line209.Y2 = 1.625!
        '
        'Line210
        '
        Me.Line210.Height = 0.25!
        Me.Line210.Left = 2.375!
        Me.Line210.LineWeight = 1.0!
        Me.Line210.Name = "Line210"
        Me.Line210.Top = 1.625!
        Me.Line210.Width = 0.0!
        Me.Line210.X1 = 2.375!
        Me.Line210.X2 = 2.375!
        Me.Line210.Y1 = 1.875!
        Me.Line210.Y2 = 1.625!
        '
        'Line213
        '
        Me.Line213.Height = 0.25!
        Me.Line213.Left = 2.375!
        Me.Line213.LineWeight = 1.0!
        Me.Line213.Name = "Line213"
        Me.Line213.Top = 1.625!
        Me.Line213.Width = 0.0!
        Me.Line213.X1 = 2.375!
        Me.Line213.X2 = 2.375!
        Me.Line213.Y1 = 1.875!
        Me.Line213.Y2 = 1.625!
        '
        'Line217
        '
        Me.Line217.Height = 0.25!
        Me.Line217.Left = 3.625!
        Me.Line217.LineWeight = 1.0!
        Me.Line217.Name = "Line217"
        Me.Line217.Top = 1.625!
        Me.Line217.Width = 0.0!
        Me.Line217.X1 = 3.625!
        Me.Line217.X2 = 3.625!
        Me.Line217.Y1 = 1.875!
        Me.Line217.Y2 = 1.625!
        '
        'Line218
        '
        Me.Line218.Height = 0.0!
        Me.Line218.Left = 3.625!
        Me.Line218.LineWeight = 1.0!
        Me.Line218.Name = "Line218"
        Me.Line218.Top = 1.625!
        Me.Line218.Width = 1.25!
        Me.Line218.X1 = 3.625!
        Me.Line218.X2 = 4.875!
        Me.Line218.Y1 = 1.625!
        Me.Line218.Y2 = 1.625!
        '
        'Line219
        '
        Me.Line219.Height = 0.0!
        Me.Line219.Left = 3.625!
        Me.Line219.LineWeight = 1.0!
        Me.Line219.Name = "Line219"
        Me.Line219.Top = 1.875!
        Me.Line219.Width = 1.25!
        Me.Line219.X1 = 3.625!
        Me.Line219.X2 = 4.875!
        Me.Line219.Y1 = 1.875!
        Me.Line219.Y2 = 1.875!
        '
        'Line220
        '
        Me.Line220.Height = 0.25!
        Me.Line220.Left = 3.625!
        Me.Line220.LineWeight = 1.0!
        Me.Line220.Name = "Line220"
        Me.Line220.Top = 1.625!
        Me.Line220.Width = 0.0!
        Me.Line220.X1 = 3.625!
        Me.Line220.X2 = 3.625!
        Me.Line220.Y1 = 1.875!
        Me.Line220.Y2 = 1.625!
        '
        'Line221
        '
        Me.Line221.Height = 0.25!
        Me.Line221.Left = 3.875!
        Me.Line221.LineWeight = 1.0!
        Me.Line221.Name = "Line221"
        Me.Line221.Top = 1.625!
        Me.Line221.Width = 0.0!
        Me.Line221.X1 = 3.875!
        Me.Line221.X2 = 3.875!
        Me.Line221.Y1 = 1.875!
        Me.Line221.Y2 = 1.625!
        '
        'Line222
        '
        Me.Line222.Height = 0.25!
        Me.Line222.Left = 4.125!
        Me.Line222.LineWeight = 1.0!
        Me.Line222.Name = "Line222"
        Me.Line222.Top = 1.625!
        Me.Line222.Width = 0.0!
        Me.Line222.X1 = 4.125!
        Me.Line222.X2 = 4.125!
        Me.Line222.Y1 = 1.875!
        Me.Line222.Y2 = 1.625!
        '
        'Line223
        '
        Me.Line223.Height = 0.25!
        Me.Line223.Left = 4.375!
        Me.Line223.LineWeight = 1.0!
        Me.Line223.Name = "Line223"
        Me.Line223.Top = 1.625!
        Me.Line223.Width = 0.0!
        Me.Line223.X1 = 4.375!
        Me.Line223.X2 = 4.375!
        Me.Line223.Y1 = 1.875!
        Me.Line223.Y2 = 1.625!
        '
        'Line224
        '
        Me.Line224.Height = 0.25!
        Me.Line224.Left = 4.625!
        Me.Line224.LineWeight = 1.0!
        Me.Line224.Name = "Line224"
        Me.Line224.Top = 1.625!
        Me.Line224.Width = 0.0!
        Me.Line224.X1 = 4.625!
        Me.Line224.X2 = 4.625!
        Me.Line224.Y1 = 1.875!
        Me.Line224.Y2 = 1.625!
        '
        'Line225
        '
        Me.Line225.Height = 0.25!
        Me.Line225.Left = 4.875!
        Me.Line225.LineWeight = 1.0!
        Me.Line225.Name = "Line225"
        Me.Line225.Top = 1.625!
        Me.Line225.Width = 0.0!
        Me.Line225.X1 = 4.875!
        Me.Line225.X2 = 4.875!
        Me.Line225.Y1 = 1.875!
        Me.Line225.Y2 = 1.625!
        '
        'Line226
        '
        Me.Line226.Height = 0.0!
        Me.Line226.Left = 4.375!
        Me.Line226.LineWeight = 1.0!
        Me.Line226.Name = "Line226"
        Me.Line226.Top = 1.625!
        Me.Line226.Width = 1.0!
        Me.Line226.X1 = 4.375!
        Me.Line226.X2 = 5.375!
        Me.Line226.Y1 = 1.625!
        Me.Line226.Y2 = 1.625!
        '
        'Line227
        '
        Me.Line227.Height = 0.0!
        Me.Line227.Left = 4.375!
        Me.Line227.LineWeight = 1.0!
        Me.Line227.Name = "Line227"
        Me.Line227.Top = 1.875!
        Me.Line227.Width = 1.0!
        Me.Line227.X1 = 4.375!
        Me.Line227.X2 = 5.375!
        Me.Line227.Y1 = 1.875!
        Me.Line227.Y2 = 1.875!
        '
        'Line228
        '
        Me.Line228.Height = 0.25!
        Me.Line228.Left = 4.375!
        Me.Line228.LineWeight = 1.0!
        Me.Line228.Name = "Line228"
        Me.Line228.Top = 1.625!
        Me.Line228.Width = 0.0!
        Me.Line228.X1 = 4.375!
        Me.Line228.X2 = 4.375!
        Me.Line228.Y1 = 1.875!
        Me.Line228.Y2 = 1.625!
        '
        'Line229
        '
        Me.Line229.Height = 0.25!
        Me.Line229.Left = 4.625!
        Me.Line229.LineWeight = 1.0!
        Me.Line229.Name = "Line229"
        Me.Line229.Top = 1.625!
        Me.Line229.Width = 0.0!
        Me.Line229.X1 = 4.625!
        Me.Line229.X2 = 4.625!
        Me.Line229.Y1 = 1.875!
        Me.Line229.Y2 = 1.625!
        '
        'Line230
        '
        Me.Line230.Height = 0.25!
        Me.Line230.Left = 4.875!
        Me.Line230.LineWeight = 1.0!
        Me.Line230.Name = "Line230"
        Me.Line230.Top = 1.625!
        Me.Line230.Width = 0.0!
        Me.Line230.X1 = 4.875!
        Me.Line230.X2 = 4.875!
        Me.Line230.Y1 = 1.875!
        Me.Line230.Y2 = 1.625!
        '
        'Line231
        '
        Me.Line231.Height = 0.25!
        Me.Line231.Left = 5.125!
        Me.Line231.LineWeight = 1.0!
        Me.Line231.Name = "Line231"
        Me.Line231.Top = 1.625!
        Me.Line231.Width = 0.0!
        Me.Line231.X1 = 5.125!
        Me.Line231.X2 = 5.125!
        Me.Line231.Y1 = 1.875!
        Me.Line231.Y2 = 1.625!
        '
        'Line232
        '
        Me.Line232.Height = 0.25!
        Me.Line232.Left = 5.375!
        Me.Line232.LineWeight = 1.0!
        Me.Line232.Name = "Line232"
        Me.Line232.Top = 1.625!
        Me.Line232.Width = 0.0!
        Me.Line232.X1 = 5.375!
        Me.Line232.X2 = 5.375!
        Me.Line232.Y1 = 1.875!
        Me.Line232.Y2 = 1.625!
        '
        'Line233
        '
        Me.Line233.Height = 0.0!
        Me.Line233.Left = 5.375!
        Me.Line233.LineWeight = 1.0!
        Me.Line233.Name = "Line233"
        Me.Line233.Top = 1.625!
        Me.Line233.Width = 1.75!
        Me.Line233.X1 = 5.375!
        Me.Line233.X2 = 7.125!
        Me.Line233.Y1 = 1.625!
        Me.Line233.Y2 = 1.625!
        '
        'Line234
        '
        Me.Line234.Height = 0.0!
        Me.Line234.Left = 5.375!
        Me.Line234.LineWeight = 1.0!
        Me.Line234.Name = "Line234"
        Me.Line234.Top = 1.875!
        Me.Line234.Width = 1.75!
        Me.Line234.X1 = 5.375!
        Me.Line234.X2 = 7.125!
        Me.Line234.Y1 = 1.875!
        Me.Line234.Y2 = 1.875!
        '
        'Line235
        '
        Me.Line235.Height = 0.25!
        Me.Line235.Left = 5.375!
        Me.Line235.LineWeight = 1.0!
        Me.Line235.Name = "Line235"
        Me.Line235.Top = 1.625!
        Me.Line235.Width = 0.0!
        Me.Line235.X1 = 5.375!
        Me.Line235.X2 = 5.375!
        Me.Line235.Y1 = 1.875!
        Me.Line235.Y2 = 1.625!
        '
        'Line236
        '
        Me.Line236.Height = 0.25!
        Me.Line236.Left = 5.625!
        Me.Line236.LineWeight = 1.0!
        Me.Line236.Name = "Line236"
        Me.Line236.Top = 1.625!
        Me.Line236.Width = 0.0!
        Me.Line236.X1 = 5.625!
        Me.Line236.X2 = 5.625!
        Me.Line236.Y1 = 1.875!
        Me.Line236.Y2 = 1.625!
        '
        'Line237
        '
        Me.Line237.Height = 0.25!
        Me.Line237.Left = 5.875!
        Me.Line237.LineWeight = 1.0!
        Me.Line237.Name = "Line237"
        Me.Line237.Top = 1.625!
        Me.Line237.Width = 0.0!
        Me.Line237.X1 = 5.875!
        Me.Line237.X2 = 5.875!
        Me.Line237.Y1 = 1.875!
        Me.Line237.Y2 = 1.625!
        '
        'Line238
        '
        Me.Line238.Height = 0.25!
        Me.Line238.Left = 6.125!
        Me.Line238.LineWeight = 1.0!
        Me.Line238.Name = "Line238"
        Me.Line238.Top = 1.625!
        Me.Line238.Width = 0.0!
        Me.Line238.X1 = 6.125!
        Me.Line238.X2 = 6.125!
        Me.Line238.Y1 = 1.875!
        Me.Line238.Y2 = 1.625!
        '
        'Line239
        '
        Me.Line239.Height = 0.25!
        Me.Line239.Left = 6.375!
        Me.Line239.LineWeight = 1.0!
        Me.Line239.Name = "Line239"
        Me.Line239.Top = 1.625!
        Me.Line239.Width = 0.0!
        Me.Line239.X1 = 6.375!
        Me.Line239.X2 = 6.375!
        Me.Line239.Y1 = 1.875!
        Me.Line239.Y2 = 1.625!
        '
        'Line240
        '
        Me.Line240.Height = 0.25!
        Me.Line240.Left = 6.625!
        Me.Line240.LineWeight = 1.0!
        Me.Line240.Name = "Line240"
        Me.Line240.Top = 1.625!
        Me.Line240.Width = 0.0!
        Me.Line240.X1 = 6.625!
        Me.Line240.X2 = 6.625!
        Me.Line240.Y1 = 1.875!
        Me.Line240.Y2 = 1.625!
        '
        'Line241
        '
        Me.Line241.Height = 0.25!
        Me.Line241.Left = 2.625!
        Me.Line241.LineWeight = 1.0!
        Me.Line241.Name = "Line241"
        Me.Line241.Top = 1.625!
        Me.Line241.Width = 0.0!
        Me.Line241.X1 = 2.625!
        Me.Line241.X2 = 2.625!
        Me.Line241.Y1 = 1.875!
        Me.Line241.Y2 = 1.625!
        '
        'lblLastNameHDR
        '
        Me.lblLastNameHDR.Height = 0.2!
        Me.lblLastNameHDR.HyperLink = Nothing
        Me.lblLastNameHDR.Left = 3.625!
        Me.lblLastNameHDR.Name = "lblLastNameHDR"
        Me.lblLastNameHDR.Style = "font-size: 12pt; font-weight: bold; text-align: center; ddo-char-set: 1"
        Me.lblLastNameHDR.Text = "LAST NAME"
        Me.lblLastNameHDR.Top = 1.4375!
        Me.lblLastNameHDR.Width = 3.5!
        '
        'Line242
        '
        Me.Line242.Height = 0.25!
        Me.Line242.Left = 6.875!
        Me.Line242.LineWeight = 1.0!
        Me.Line242.Name = "Line242"
        Me.Line242.Top = 1.625!
        Me.Line242.Width = 0.0!
        Me.Line242.X1 = 6.875!
        Me.Line242.X2 = 6.875!
        Me.Line242.Y1 = 1.875!
        Me.Line242.Y2 = 1.625!
        '
        'Line243
        '
        Me.Line243.Height = 0.25!
        Me.Line243.Left = 7.125!
        Me.Line243.LineWeight = 1.0!
        Me.Line243.Name = "Line243"
        Me.Line243.Top = 1.625!
        Me.Line243.Width = 0.0!
        Me.Line243.X1 = 7.125!
        Me.Line243.X2 = 7.125!
        Me.Line243.Y1 = 1.875!
        Me.Line243.Y2 = 1.625!
        '
        'lblCity
        '
        Me.lblCity.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblCity.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblCity.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblCity.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblCity.Height = 0.25!
        Me.lblCity.HyperLink = Nothing
        Me.lblCity.Left = 0.125!
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Style = "background-color: White; font-size: 9pt; text-align: left; ddo-char-set: 0"
        Me.lblCity.Text = "City:"
        Me.lblCity.Top = 2.5625!
        Me.lblCity.Width = 3.0!
        '
        'lblState
        '
        Me.lblState.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblState.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblState.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblState.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblState.Height = 0.25!
        Me.lblState.HyperLink = Nothing
        Me.lblState.Left = 0.125!
        Me.lblState.Name = "lblState"
        Me.lblState.Style = "background-color: White; font-size: 9pt; text-align: left; ddo-char-set: 0"
        Me.lblState.Text = "State:"
        Me.lblState.Top = 2.8125!
        Me.lblState.Width = 1.5!
        '
        'lblZIP
        '
        Me.lblZIP.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblZIP.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblZIP.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblZIP.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblZIP.Height = 0.25!
        Me.lblZIP.HyperLink = Nothing
        Me.lblZIP.Left = 1.625!
        Me.lblZIP.Name = "lblZIP"
        Me.lblZIP.Style = "background-color: White; font-size: 9pt; text-align: left; ddo-char-set: 0"
        Me.lblZIP.Text = "ZIP:"
        Me.lblZIP.Top = 2.8125!
        Me.lblZIP.Width = 1.5!
        '
        'Label28
        '
        Me.Label28.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label28.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label28.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label28.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label28.Height = 0.25!
        Me.Label28.HyperLink = Nothing
        Me.Label28.Left = 4.1875!
        Me.Label28.Name = "Label28"
        Me.Label28.Style = "background-color: White; font-size: 9pt; text-align: left; ddo-char-set: 0"
        Me.Label28.Text = "Phone:"
        Me.Label28.Top = 1.9375!
        Me.Label28.Width = 2.9375!
        '
        'Label30
        '
        Me.Label30.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label30.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label30.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label30.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label30.Height = 0.25!
        Me.Label30.HyperLink = Nothing
        Me.Label30.Left = 4.1875!
        Me.Label30.Name = "Label30"
        Me.Label30.Style = "background-color: White; font-size: 9pt; text-align: left; ddo-char-set: 0"
        Me.Label30.Text = "Birthdate:"
        Me.Label30.Top = 2.4375!
        Me.Label30.Width = 2.9375!
        '
        'lblResident
        '
        Me.lblResident.Height = 0.2!
        Me.lblResident.HyperLink = Nothing
        Me.lblResident.Left = 0.1875!
        Me.lblResident.Name = "lblResident"
        Me.lblResident.Style = "font-size: 12pt; font-weight: bold; text-align: center; ddo-char-set: 1"
        Me.lblResident.Text = "13413: PUBLIC, JOHN Q"
        Me.lblResident.Top = 0.625!
        Me.lblResident.Width = 4.1875!
        '
        'Label35
        '
        Me.Label35.Height = 0.1875!
        Me.Label35.HyperLink = Nothing
        Me.Label35.Left = 0.125!
        Me.Label35.Name = "Label35"
        Me.Label35.Style = "font-size: 9.75pt; font-weight: bold; text-align: center; text-decoration: none; " &
    "ddo-char-set: 1"
        Me.Label35.Text = "CARDHOLDER AGREEMENT"
        Me.Label35.Top = 4.25!
        Me.Label35.Width = 7.0!
        '
        'Label38
        '
        Me.Label38.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label38.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label38.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label38.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label38.Height = 0.25!
        Me.Label38.HyperLink = Nothing
        Me.Label38.Left = 4.1875!
        Me.Label38.Name = "Label38"
        Me.Label38.Style = "background-color: White; font-size: 9pt; text-align: left; ddo-char-set: 0"
        Me.Label38.Text = "Work Phone:"
        Me.Label38.Top = 2.1875!
        Me.Label38.Width = 2.9375!
        '
        'Label39
        '
        Me.Label39.Height = 0.3125!
        Me.Label39.HyperLink = Nothing
        Me.Label39.Left = 0.25!
        Me.Label39.Name = "Label39"
        Me.Label39.Style = "font-family: Times New Roman; font-size: 9.75pt; font-weight: normal; text-align:" &
    " center"
        Me.Label39.Text = "I understand that a charge by AlvoZa.com will appear on my credit card statement" &
    " and I approve this NON-REFUNDABLE charge to my credit card."
        Me.Label39.Top = 3.25!
        Me.Label39.Width = 6.75!
        '
        'Label40
        '
        Me.Label40.Height = 0.1875!
        Me.Label40.HyperLink = Nothing
        Me.Label40.Left = 2.0!
        Me.Label40.Name = "Label40"
        Me.Label40.Style = "font-size: 8.25pt; font-style: italic; font-weight: normal; text-align: left; dd" &
    "o-char-set: 1"
        Me.Label40.Text = "I have read, fully understand and agree to the terms and conditions of this agreeme" &
    "nt.  "
        Me.Label40.Top = 3.875!
        Me.Label40.Width = 4.6875!
        '
        'Label41
        '
        Me.Label41.Height = 0.2!
        Me.Label41.HyperLink = Nothing
        Me.Label41.Left = 0.25!
        Me.Label41.Name = "Label41"
        Me.Label41.Style = "font-size: 12pt; font-weight: normal"
        Me.Label41.Text = "Cardholder Signature:"
        Me.Label41.Top = 3.625!
        Me.Label41.Width = 1.75!
        '
        'Line2440
        '
        Me.Line2440.Height = 0.0!
        Me.Line2440.Left = 2.0!
        Me.Line2440.LineWeight = 2.0!
        Me.Line2440.Name = "Line2440"
        Me.Line2440.Top = 3.8125!
        Me.Line2440.Width = 3.5625!
        Me.Line2440.X1 = 2.0!
        Me.Line2440.X2 = 5.5625!
        Me.Line2440.Y1 = 3.8125!
        Me.Line2440.Y2 = 3.8125!
        '
        'Label42
        '
        Me.Label42.Height = 0.2!
        Me.Label42.HyperLink = Nothing
        Me.Label42.Left = 5.625!
        Me.Label42.Name = "Label42"
        Me.Label42.Style = "font-size: 12pt; font-weight: normal"
        Me.Label42.Text = "Date:"
        Me.Label42.Top = 3.625!
        Me.Label42.Width = 0.5!
        '
        'Line2450
        '
        Me.Line2450.Height = 0.0!
        Me.Line2450.Left = 6.0625!
        Me.Line2450.LineWeight = 2.0!
        Me.Line2450.Name = "Line2450"
        Me.Line2450.Top = 3.8125!
        Me.Line2450.Width = 0.9375!
        Me.Line2450.X1 = 6.0625!
        Me.Line2450.X2 = 7.0!
        Me.Line2450.Y1 = 3.8125!
        Me.Line2450.Y2 = 3.8125!
        '
        'Label43
        '
        Me.Label43.Height = 0.2!
        Me.Label43.HyperLink = Nothing
        Me.Label43.Left = 4.5!
        Me.Label43.Name = "Label43"
        Me.Label43.Style = "font-size: 9.75pt; font-weight: normal; text-align: right; ddo-char-set: 1"
        Me.Label43.Text = "DEPOSIT AMOUNT"
        Me.Label43.Top = 0.5!
        Me.Label43.Width = 1.4375!
        '
        'Label44
        '
        Me.Label44.Height = 0.2!
        Me.Label44.HyperLink = Nothing
        Me.Label44.Left = 4.6875!
        Me.Label44.Name = "Label44"
        Me.Label44.Style = "font-size: 9.75pt; font-weight: normal; text-align: right; ddo-char-set: 1"
        Me.Label44.Text = "SERVICE FEE"
        Me.Label44.Top = 0.6875!
        Me.Label44.Width = 1.25!
        '
        'Label45
        '
        Me.Label45.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.Label45.Height = 0.25!
        Me.Label45.HyperLink = Nothing
        Me.Label45.Left = 4.9375!
        Me.Label45.Name = "Label45"
        Me.Label45.Style = "font-size: 12pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.Label45.Text = "TOTAL DUE"
        Me.Label45.Top = 0.9375!
        Me.Label45.Width = 1.0!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2000001!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 0.1875!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 9.75pt; font-weight: normal; text-align: center; ddo-char-set: 0"
        Me.lblSiteName.Text = "SAN DORRADEX COUNTY JAIL"
        Me.lblSiteName.Top = 1.0!
        Me.lblSiteName.Width = 4.1875!
        '
        'lblDepositAmount
        '
        Me.lblDepositAmount.Height = 0.2!
        Me.lblDepositAmount.HyperLink = Nothing
        Me.lblDepositAmount.Left = 6.0!
        Me.lblDepositAmount.Name = "lblDepositAmount"
        Me.lblDepositAmount.Style = "font-size: 9.75pt; font-weight: normal; text-align: right; ddo-char-set: 1"
        Me.lblDepositAmount.Text = "$ 25.00"
        Me.lblDepositAmount.Top = 0.5!
        Me.lblDepositAmount.Width = 0.875!
        '
        'lblFeeAmount
        '
        Me.lblFeeAmount.Height = 0.2!
        Me.lblFeeAmount.HyperLink = Nothing
        Me.lblFeeAmount.Left = 6.0!
        Me.lblFeeAmount.Name = "lblFeeAmount"
        Me.lblFeeAmount.Style = "font-size: 9.75pt; font-weight: normal; text-align: right; ddo-char-set: 1"
        Me.lblFeeAmount.Text = "$3.95"
        Me.lblFeeAmount.Top = 0.6875!
        Me.lblFeeAmount.Width = 0.875!
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblTotalAmount.Height = 0.25!
        Me.lblTotalAmount.HyperLink = Nothing
        Me.lblTotalAmount.Left = 5.9375!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "font-size: 14pt; font-weight: bold; text-align: right; ddo-char-set: 1"
        Me.lblTotalAmount.Text = "$28.95"
        Me.lblTotalAmount.Top = 0.9375!
        Me.lblTotalAmount.Width = 0.9375!
        '
        'lblAccount
        '
        Me.lblAccount.Height = 0.2000001!
        Me.lblAccount.HyperLink = Nothing
        Me.lblAccount.Left = 0.1875!
        Me.lblAccount.Name = "lblAccount"
        Me.lblAccount.Style = "text-align: center"
        Me.lblAccount.Text = "Account:  BRISALIX-3433"
        Me.lblAccount.Top = 0.8125!
        Me.lblAccount.Width = 4.1875!
        '
        'Line246
        '
        Me.Line246.Height = 0.25!
        Me.Line246.Left = 2.875!
        Me.Line246.LineWeight = 1.0!
        Me.Line246.Name = "Line246"
        Me.Line246.Top = 1.625!
        Me.Line246.Width = 0.0!
        Me.Line246.X1 = 2.875!
        Me.Line246.X2 = 2.875!
        Me.Line246.Y1 = 1.875!
        Me.Line246.Y2 = 1.625!
        '
        'Line247
        '
        Me.Line247.Height = 0.25!
        Me.Line247.Left = 3.125!
        Me.Line247.LineWeight = 1.0!
        Me.Line247.Name = "Line247"
        Me.Line247.Top = 1.625!
        Me.Line247.Width = 0.0!
        Me.Line247.X1 = 3.125!
        Me.Line247.X2 = 3.125!
        Me.Line247.Y1 = 1.875!
        Me.Line247.Y2 = 1.625!
        '
        'txtCardholderAgreement
        '
        Me.txtCardholderAgreement.Height = 3.0!
        Me.txtCardholderAgreement.Left = 0.1875!
        Me.txtCardholderAgreement.Name = "txtCardholderAgreement"
        Me.txtCardholderAgreement.Style = "font-family: Times New Roman; font-size: 8.25pt"
        Me.txtCardholderAgreement.Text = "Agreement"
        Me.txtCardholderAgreement.Top = 4.5!
        Me.txtCardholderAgreement.Width = 6.9375!
        '
        'Label61
        '
        Me.Label61.Height = 0.9325!
        Me.Label61.HyperLink = Nothing
        Me.Label61.Left = 7.0625!
        Me.Label61.Name = "Label61"
        Me.Label61.Style = "background-color: Gainsboro; font-size: 12pt; font-weight: normal"
        Me.Label61.Text = ""
        Me.Label61.Top = 3.1875!
        Me.Label61.Width = 0.063!
        '
        'Label60
        '
        Me.Label60.Height = 0.875!
        Me.Label60.HyperLink = Nothing
        Me.Label60.Left = 0.125!
        Me.Label60.Name = "Label60"
        Me.Label60.Style = "background-color: Gainsboro; font-size: 12pt; font-weight: normal"
        Me.Label60.Text = ""
        Me.Label60.Top = 3.1875!
        Me.Label60.Width = 0.0625!
        '
        'Label63
        '
        Me.Label63.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label63.Height = 0.125!
        Me.Label63.HyperLink = Nothing
        Me.Label63.Left = 0.125!
        Me.Label63.Name = "Label63"
        Me.Label63.Style = "background-color: Gainsboro; font-size: 12pt; font-weight: normal"
        Me.Label63.Text = ""
        Me.Label63.Top = 4.0625!
        Me.Label63.Width = 7.0!
        '
        'Label62
        '
        Me.Label62.Height = 0.125!
        Me.Label62.HyperLink = Nothing
        Me.Label62.Left = 0.125!
        Me.Label62.Name = "Label62"
        Me.Label62.Style = "background-color: Gainsboro; font-size: 12pt; font-weight: normal"
        Me.Label62.Text = ""
        Me.Label62.Top = 3.0625!
        Me.Label62.Width = 7.0!
        '
        'lblVoid
        '
        Me.lblVoid.Height = 0.3125!
        Me.lblVoid.HyperLink = Nothing
        Me.lblVoid.Left = 0.25!
        Me.lblVoid.Name = "lblVoid"
        Me.lblVoid.Style = "font-size: 15.75pt; text-align: left; ddo-char-set: 0"
        Me.lblVoid.Text = "VOID"
        Me.lblVoid.Top = 2.125!
        Me.lblVoid.Visible = False
        Me.lblVoid.Width = 3.625!
        '
        'Shape3
        '
        Me.Shape3.Height = 4.5!
        Me.Shape3.Left = 0.125!
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape3.Top = 3.0625!
        Me.Shape3.Width = 7.0!
        '
        'Label33
        '
        Me.Label33.Height = 0.2!
        Me.Label33.HyperLink = Nothing
        Me.Label33.Left = 9.9375!
        Me.Label33.Name = "Label33"
        Me.Label33.Style = "font-size: 12pt; font-weight: bold; text-align: right; ddo-char-set: 1"
        Me.Label33.Text = "DATE"
        Me.Label33.Top = 10.6875!
        Me.Label33.Width = 0.625!
        '
        'rptCreditAgree
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.229167!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold" &
            "; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLastName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFirstName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFirstNameHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLastNameHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblZIP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResident, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDepositAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFeeAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCardholderAgreement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label60, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label63, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label62, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVoid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub


    ''' <summary>
    ''' Defaults to "", so a report run without setting it prints a blank resident line. The setter
    ''' only stores the value, and the text reaches lblResident at format time.
    ''' </summary>
    Private _ResidentName As String = ""
    Public Property ResidentName As String
        Get
            Return _ResidentName
        End Get
        Set(value As String)
            _ResidentName = value

        End Set
    End Property

    ''' <summary>
    ''' Setting True shows the VOID label. Setting False does nothing, so once shown the label stays
    ''' visible on this instance.
    ''' </summary>
    Public WriteOnly Property IsVoid As Boolean
        Set(value As Boolean)
            ' Runs immediately, not at format. Showing the label before or after the other
            ' properties are set gives the same page.
            If value = True Then lblVoid.Visible = True
        End Set
    End Property

    ''' <summary>
    ''' Appended to the site code to build the account number, e.g. code "ABC" and ID 42 print
    ''' "Account: ABC-42". The default 0 prints "ABC-0".
    ''' </summary>
    Private _ResidentEntityID As Int32 = 0
    Public Property ResidentEntityID As Int32
        Get
            Return _ResidentEntityID
        End Get
        Set(value As Int32)
            _ResidentEntityID = value

        End Set
    End Property

    ''' <summary>
    ''' Passed as a whole Int32 to modGeneral.MoneyFormat and added to FeeAmount for the total due.
    ''' </summary>
    Private _DepositAmount As Int32 = 0
    Public Property DepositAmount As Int32
        Get
            Return _DepositAmount
        End Get
        Set(value As Int32)
            _DepositAmount = value

        End Set
    End Property

    ''' <summary>
    ''' ReportHeader_Format formats the fee unconditionally, so the default 0 still prints through
    ''' MoneyFormat. This differs from the name and address, which print only when non-empty.
    ''' </summary>
    Private _FeeAmount As Int32 = 0
    Public Property FeeAmount As Int32
        Get
            Return _FeeAmount
        End Get
        Set(value As Int32)
            _FeeAmount = value

        End Set
    End Property

    Private _ShowPreFilledFields As Boolean = False
    Public Property ShowPreFilledFields As Boolean
        Get
            Return _ShowPreFilledFields
        End Get
        Set(value As Boolean)
            _ShowPreFilledFields = value
            If _ShowPreFilledFields = True Then
            End If
        End Set
    End Property

    ''' <summary>
    ''' Setting the address changes the City/State/ZIP boxes at once, but the address text is only
    ''' copied to lblAddress at format time.
    ''' </summary>
    Private _Address As String
    Public Property Address As String
        Get
            Return _Address
        End Get
        Set(value As String)
            ' Stored without trimming. A string of spaces therefore has Length > 0, hides
            ' City/State/ZIP, and at format replaces the "Address:" caption with those spaces.
            _Address = value

            ' With a non-empty address the separate City, State and ZIP boxes are hidden. Nothing
            ' or "" shows them again, and lblAddress keeps its "Address:" caption.
            If Not _Address Is Nothing AndAlso _Address.Length > 0 Then
                lblCity.Visible = False
                lblState.Visible = False
                lblZIP.Visible = False
            Else
                lblCity.Visible = True
                lblState.Visible = True
                lblZIP.Visible = True
            End If

        End Set
    End Property

    ''' <summary>
    ''' Backing field for UserName. ReportHeader_Format reads it directly.
    ''' </summary>
    Private _Name As String
    ''' <summary>
    ''' The public name UserName differs from its backing field _Name. Each set recomputes all
    ''' visibility from scratch, so setting a name and then "" restores the grids and the last-name
    ''' fields.
    ''' </summary>
    Public Property UserName As String
        Get
            Return _Name
        End Get
        Set(value As String)
            _Name = value

            ' A non-empty name switches the form to a single free-text name field. Nothing or ""
            ' keeps the separate first/last letter grids.
            Dim IsName As Boolean = Not _Name Is Nothing AndAlso _Name.Length > 0
            ' Used for every visibility change below, so the grid lines and the last-name header
            ' and label always switch together.
            Dim IsStandardName As Boolean = Not IsName

            ' Visibility is keyed on control names, so renaming, adding or renumbering a "LineNNN"
            ' control changes what this hides.
            For Each ctl As GrapeCity.ActiveReports.SectionReportModel.ARControl In ReportHeader.Controls
                ' The prefix test is case-sensitive. Shapes, labels and the text box have names
                ' starting with Shape, Label, lbl or txt, so the loop skips them.
                If ctl.Name.StartsWith("Line") Then
                    ' Strips the four characters "Line", so "Line217" yields "217" and "Line2440"
                    ' yields "2440".
                    Dim lineindex As String = ctl.Name.Substring(4)
                    ' Guards the CInt calls below. A name such as "LineX" would fail IsNumeric and
                    ' be left as it is instead of raising a conversion error.
                    If IsNumeric(lineindex) Then
                        ' Only numbers 199 to 246 are toggled. Line196/197/198/247/248/249 stay,
                        ' and together they form the outline of the first-name box (0.125 to 3.125
                        ' across, 1.625 to 1.875 down). Line2440 and Line2450 parse as 2440 and
                        ' 2450, so the cardholder signature and date lines are never hidden.
                        If CInt(lineindex) >= 199 And CInt(lineindex) <= 246 Then
                            ' Example: with a name set, Line217 (217 is in range) is hidden along
                            ' with the whole last-name grid. Line196, at 196, keeps the first-name
                            ' outline visible.
                            ctl.Visible = IsStandardName
                        End If
                    End If
                End If
            Next

            If IsName Then
                ' Replaces the designer text "FIRST NAME" only when this setter runs. If UserName
                ' is never set, the original caption prints.
                lblFirstNameHDR.Text = "Name"
            Else
                lblFirstNameHDR.Text = "First Name"
            End If
            ' The last-name header, value and grid are hidden together so the single name uses
            ' only the first-name box.
            lblLastNameHDR.Visible = IsStandardName
            ' ReportHeader_Format never writes lblLastName. When it is visible it keeps its empty
            ' designer text, leaving the grid for handwriting.
            lblLastName.Visible = IsStandardName

        End Set
    End Property


    ''' <summary>
    ''' Runs each time ReportHeader formats and overwrites the designer placeholder values, so the
    ''' form always reflects the properties at that moment.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        ' The agreement text is set here rather than in the designer, replacing the "Agreement"
        ' placeholder. vbNewLine plus four leading spaces starts each paragraph.
        txtCardholderAgreement.Text = "    I approve this NON-REFUNDABLE charge to my credit card and agree to pay the total amount due according to the payment rules and regulations of the card issuer." & vbNewLine & "    I understand that any amounts received will be automatically applied to the account listed on this document.  I understand that once the payment is deposited into the account, the detention facility may deduct some or all the incoming funds to pay for services rendered by the facility.  In any event, the AlvoZa.com transaction will be considered complete, accepted and final.  In the case of a billing or accounting dispute with the detention facility, I agree that it is not the responsibility of LanlaLin, Inc. or the AlvoZa.com service and the AlvoZa.com transaction will not be reversed or refunded for any reason." & vbNewLine & "    I acknowledge that LanlaLin, Inc. shall not be liable for any damages of any kind arising out of or in connection with this agreement or the AlvoZa.com service.  I furthermore agree that any claim, dispute, or controversy between myself and LanlaLin, Inc. or the AlvoZa.com service shall be pursued under binding arbitration according to the Code of Procedures of the National Arbitration Forum and all hearings shall take place in the state of Arkansas under Arkansas State law.  I also agree, to the extent permitted by law, that I will not bring, join, or participate in any class action or multi-plaintiff action as to any claim, dispute, or controversy that I may have against LanlaLin, Inc., its affiliates, or the AlvoZa.com service." & vbNewLine & "    I understand that any non-payment of the transaction amount will be turned over to a collection agency and litigation procedures will begin.  I also understand that I am responsible for paying any AlvoZa.com charges arising from pursuing payment such as collection fees, court fees, attorney fees, etc." & vbNewLine & vbNewLine & "    THIS CONVENIENCE SERVICE IS PROVIDED BY LANLALIN, INC. ON AN 'AS IS' AND 'AS AVAILABLE' BASIS.  YOU AGREE THAT YOUR USE OF THE ALVOZA.COM SERVICE IS AT YOUR SOLE RISK.  LANLALIN, INC. AND ITS AFFILIATES, OFFICERS, EMPLOYEES, AND STOCKHOLDERS WILL NOT BE LIABLE FOR ANY DAMAGES OF ANY KIND ARISING FROM THE USE OF THE ALVOZA.COM SERVICE, FOR DISRUPTIONS IN SERVICE, OR FOR ERROR, DELAY, OR MISDELIVERY OF A PAYMENT, REGARDLESS OF THE CAUSE, INCLUDING (WITHOUT LIMITATION) DIRECT, INDIRECT, INCIDENTAL, PUNITIVE AND CONSEQUENTIAL DAMAGES."

        ' Read from the backing field when the header formats, so the value assigned last before
        ' the run is the one that prints.
        lblResident.Text = Me._ResidentName
        ' The site name and code come from Globals.GlobalSettings.Site, not from report
        ' properties, so each run prints the site current at that moment.
        lblSiteName.Text = Globals.GlobalSettings.Site.Name
        ' The site code and resident ID are joined with "-". String concatenation converts the
        ' Int32 ID to text.
        lblAccount.Text = "Account: " & Globals.GlobalSettings.Site.Code & "-" & _ResidentEntityID
        ' MoneyFormat receives the whole Int32 unchanged. What the printed amount looks like
        ' depends entirely on that helper.
        lblDepositAmount.Text = modGeneral.MoneyFormat(Me._DepositAmount)
        lblFeeAmount.Text = modGeneral.MoneyFormat(Me._FeeAmount)
        ' Example: deposit 25 and fee 4 pass 29 to MoneyFormat. VB checks integer overflow by
        ' default, so a sum past Int32.MaxValue raises OverflowException here.
        lblTotalAmount.Text = modGeneral.MoneyFormat(Me._DepositAmount + Me._FeeAmount)

        ' The name and address overwrite the designer text only when non-empty. Otherwise
        ' lblFirstName stays blank and lblAddress shows just its caption for handwriting.
        If Not Me._Name Is Nothing AndAlso _Name.Length > 0 Then lblFirstName.Text = Me._Name
        ' The only place lblAddress.Text is written. Together with the Address setter, which hid
        ' City/State/ZIP at set time, a non-empty address replaces the whole address block with
        ' this one box.
        If Not Me._Address Is Nothing AndAlso _Address.Length > 0 Then lblAddress.Text = Me._Address
    End Sub

End Class
