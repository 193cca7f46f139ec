' Fills a fixed one-page authorization layout from two objects the caller sets before the report
' runs: Resident supplies the name used in the message sentences, and AuthorizedContact supplies
' the representative box. InitializeComponent builds the sections and controls with placeholder
' text, and the format events replace that text in report order. At ReportStart FormatHeader is
' applied; the header then writes the title, and the detail splices the resident and facility
' names into the "_" markers and fills the contact fields. The footer shows or hides a submit-to
' block, based on a user option and the site's primary contact.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Document
Imports appLockdown.modReports

Imports libLockdown

''' <summary>
''' This is a one-page authorization form that fills in a resident's name, the facility name and a
''' representative's contact details.
''' </summary>
Public Class rptAuthorizeForm
    Inherits SectionReport

    ''' <summary>
    ''' Auto-implemented, so Detail_Format reads its backing field _Resident directly rather than
    ''' going through the property.
    ''' </summary>
    Public Property Resident As FinancialEntity
    ''' <summary>
    ''' Backing store for AuthorizedContact, read directly by Detail_Format; the property does no
    ''' checks, so Nothing is accepted here.
    ''' </summary>
    Private _Contact As Contact
    Public Property AuthorizedContact As Contact
        Get
            Return _Contact
        End Get
        Set(ByVal value As Contact)
            _Contact = value
        End Set
    End Property
    ''' <summary>
    ''' Incremented once per page footer format on this instance and never reset.
    ''' </summary>
    Private _iPageNumber As Long = 0
    ''' <summary>
    ''' Starts empty, so a report run without setting Title replaces the designer's "TITLE"
    ''' placeholder with a blank header.
    ''' </summary>
    Private _sTitle As String = ""
    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
            ' This keeps the document name in step with the title.
            Document.Name = value
        End Set
    End Property

    ''' <summary>
    ''' Only builds the layout; Resident, AuthorizedContact and Title are set afterwards, before the
    ''' report runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The sections are declared WithEvents so the Format handlers below can bind to them with
    ''' Handles.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private txtTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtMessage1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line7 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' These txt-prefixed fields are Labels that start empty in the designer and are filled only in
    ''' Detail_Format.
    ''' </summary>
    Private txtFullName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtDOB As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtRelationship As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtAddress1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtAddress2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPhoneNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtCellPhoneNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Like txtMessage1, these hold template sentences whose "_" markers Detail_Format splits on
    ''' and replaces.
    ''' </summary>
    Private txtMessage2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtMessage3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line8 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line9 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line10 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line11 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line12 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private txtSubmitTo As GrapeCity.ActiveReports.SectionReportModel.TextBox

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptAuthorizeForm))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.txtTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtMessage1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtFullName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtDOB = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtRelationship = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtAddress1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtAddress2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPhoneNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtCellPhoneNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtMessage2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtMessage3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line10 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtSubmitTo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.txtTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMessage1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFullName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDOB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRelationship, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhoneNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCellPhoneNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMessage2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMessage3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubmitTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtMessage1, Me.Shape1, Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Label7, Me.Line1, Me.Line2, Me.Line3, Me.Line4, Me.Line5, Me.Line6, Me.Line7, Me.txtFullName, Me.txtDOB, Me.txtRelationship, Me.txtAddress1, Me.txtAddress2, Me.txtPhoneNumber, Me.txtCellPhoneNumber, Me.txtMessage2, Me.txtMessage3, Me.Label8, Me.Label9, Me.Label10, Me.Label11, Me.Label12, Me.Line8, Me.Line9, Me.Line10, Me.Line11, Me.Line12})
        Me.Detail.Height = 4.083333!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtTitle})
        Me.ReportHeader.Height = 0.71875!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtSubmitTo})
        Me.ReportFooter.Height = 0.375!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0.25!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.25!
        Me.PageFooter.Name = "PageFooter"
        '
        'txtTitle
        '
        Me.txtTitle.Height = 0.4375!
        Me.txtTitle.HyperLink = Nothing
        Me.txtTitle.Left = 0.5!
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Style = "font-family: Arial Black; font-size: 18pt; font-weight: bold; text-align: center"
        Me.txtTitle.Text = "TITLE"
        Me.txtTitle.Top = 0.125!
        Me.txtTitle.Width = 5.5!
        '
        'txtMessage1
        '
        Me.txtMessage1.Height = 0.1875!
        Me.txtMessage1.Left = 0.0625!
        Me.txtMessage1.Name = "txtMessage1"
        Me.txtMessage1.Text = "I, _._, hereby authorize the _._ and its employees to discuss the debts I have inc" &
    "urred during my incarceration(s) in the _._ with:"
        Me.txtMessage1.Top = 0.0625!
        Me.txtMessage1.Width = 6.375!
        '
        'Shape1
        '
        Me.Shape1.Height = 1.875!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape1.Top = 0.4375!
        Me.Shape1.Width = 6.375!
        '
        'Label1
        '
        Me.Label1.Height = 0.2!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.125!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = ""
        Me.Label1.Text = "Full Name"
        Me.Label1.Top = 0.75!
        Me.Label1.Width = 1.0!
        '
        'Label2
        '
        Me.Label2.Height = 0.2!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.125!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = ""
        Me.Label2.Text = "Relationship"
        Me.Label2.Top = 1.0!
        Me.Label2.Width = 1.0!
        '
        'Label3
        '
        Me.Label3.Height = 0.2!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 0.125!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = ""
        Me.Label3.Text = "Address"
        Me.Label3.Top = 1.25!
        Me.Label3.Width = 1.0!
        '
        'Label4
        '
        Me.Label4.Height = 0.2!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 0.125!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = ""
        Me.Label4.Text = "Phone Number"
        Me.Label4.Top = 1.75!
        Me.Label4.Width = 1.0!
        '
        'Label5
        '
        Me.Label5.Height = 0.2!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 0.125!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = ""
        Me.Label5.Text = "Cell Phone #"
        Me.Label5.Top = 2.0!
        Me.Label5.Width = 1.0!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 4.125!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = ""
        Me.Label6.Text = "DOB"
        Me.Label6.Top = 0.75!
        Me.Label6.Width = 0.4375!
        '
        'Label7
        '
        Me.Label7.Height = 0.2!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 1.375!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "font-size: 12pt; font-weight: bold; text-align: center"
        Me.Label7.Text = "Representative Contact Information:"
        Me.Label7.Top = 0.5!
        Me.Label7.Width = 3.625!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 1.125!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.9375!
        Me.Line1.Width = 2.9375!
        Me.Line1.X1 = 1.125!
        Me.Line1.X2 = 4.0625!
        Me.Line1.Y1 = 0.9375!
        Me.Line1.Y2 = 0.9375!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 1.125!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 1.1875!
        Me.Line2.Width = 5.1875!
        Me.Line2.X1 = 1.125!
        Me.Line2.X2 = 6.3125!
        Me.Line2.Y1 = 1.1875!
        Me.Line2.Y2 = 1.1875!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 4.5625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.9375!
        Me.Line3.Width = 1.75!
        Me.Line3.X1 = 4.5625!
        Me.Line3.X2 = 6.3125!
        Me.Line3.Y1 = 0.9375!
        Me.Line3.Y2 = 0.9375!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 1.125!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 1.4375!
        Me.Line4.Width = 5.1875!
        Me.Line4.X1 = 1.125!
        Me.Line4.X2 = 6.3125!
        Me.Line4.Y1 = 1.4375!
        Me.Line4.Y2 = 1.4375!
        '
        'Line5
        '
        Me.Line5.Height = 0.0!
        Me.Line5.Left = 1.125!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 1.6875!
        Me.Line5.Width = 5.1875!
        Me.Line5.X1 = 1.125!
        Me.Line5.X2 = 6.3125!
        Me.Line5.Y1 = 1.6875!
        Me.Line5.Y2 = 1.6875!
        '
        'Line6
        '
        Me.Line6.Height = 0.0!
        Me.Line6.Left = 1.125!
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 1.9375!
        Me.Line6.Width = 5.1875!
        Me.Line6.X1 = 1.125!
        Me.Line6.X2 = 6.3125!
        Me.Line6.Y1 = 1.9375!
        Me.Line6.Y2 = 1.9375!
        '
        'Line7
        '
        Me.Line7.Height = 0.0!
        Me.Line7.Left = 1.125!
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 2.1875!
        Me.Line7.Width = 5.1875!
        Me.Line7.X1 = 1.125!
        Me.Line7.X2 = 6.3125!
        Me.Line7.Y1 = 2.1875!
        Me.Line7.Y2 = 2.1875!
        '
        'txtFullName
        '
        Me.txtFullName.Height = 0.2!
        Me.txtFullName.HyperLink = Nothing
        Me.txtFullName.Left = 1.125!
        Me.txtFullName.Name = "txtFullName"
        Me.txtFullName.Style = ""
        Me.txtFullName.Text = ""
        Me.txtFullName.Top = 0.75!
        Me.txtFullName.Width = 2.9375!
        '
        'txtDOB
        '
        Me.txtDOB.Height = 0.2!
        Me.txtDOB.HyperLink = Nothing
        Me.txtDOB.Left = 4.5625!
        Me.txtDOB.Name = "txtDOB"
        Me.txtDOB.Style = ""
        Me.txtDOB.Text = ""
        Me.txtDOB.Top = 0.75!
        Me.txtDOB.Width = 1.75!
        '
        'txtRelationship
        '
        Me.txtRelationship.Height = 0.2!
        Me.txtRelationship.HyperLink = Nothing
        Me.txtRelationship.Left = 1.125!
        Me.txtRelationship.Name = "txtRelationship"
        Me.txtRelationship.Style = ""
        Me.txtRelationship.Text = ""
        Me.txtRelationship.Top = 1.0!
        Me.txtRelationship.Width = 5.1875!
        '
        'txtAddress1
        '
        Me.txtAddress1.Height = 0.2!
        Me.txtAddress1.HyperLink = Nothing
        Me.txtAddress1.Left = 1.125!
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Style = ""
        Me.txtAddress1.Text = ""
        Me.txtAddress1.Top = 1.25!
        Me.txtAddress1.Width = 5.1875!
        '
        'txtAddress2
        '
        Me.txtAddress2.Height = 0.2!
        Me.txtAddress2.HyperLink = Nothing
        Me.txtAddress2.Left = 1.125!
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Style = ""
        Me.txtAddress2.Text = ""
        Me.txtAddress2.Top = 1.5!
        Me.txtAddress2.Width = 5.1875!
        '
        'txtPhoneNumber
        '
        Me.txtPhoneNumber.Height = 0.2!
        Me.txtPhoneNumber.HyperLink = Nothing
        Me.txtPhoneNumber.Left = 1.125!
        Me.txtPhoneNumber.Name = "txtPhoneNumber"
        Me.txtPhoneNumber.Style = ""
        Me.txtPhoneNumber.Text = ""
        Me.txtPhoneNumber.Top = 1.75!
        Me.txtPhoneNumber.Width = 5.1875!
        '
        'txtCellPhoneNumber
        '
        Me.txtCellPhoneNumber.Height = 0.2!
        Me.txtCellPhoneNumber.HyperLink = Nothing
        Me.txtCellPhoneNumber.Left = 1.125!
        Me.txtCellPhoneNumber.Name = "txtCellPhoneNumber"
        Me.txtCellPhoneNumber.Style = ""
        Me.txtCellPhoneNumber.Text = ""
        Me.txtCellPhoneNumber.Top = 2.0!
        Me.txtCellPhoneNumber.Width = 5.1875!
        '
        'txtMessage2
        '
        Me.txtMessage2.Height = 0.1875!
        Me.txtMessage2.Left = 0.0625!
        Me.txtMessage2.Name = "txtMessage2"
        Me.txtMessage2.Text = "I, _._, understand any information disclosed is of a confidential nature and that " &
    "the _._ and its employees shall not release or discuss any information with unau" &
    "thorized parties."
        Me.txtMessage2.Top = 2.4375!
        Me.txtMessage2.Width = 6.375!
        '
        'txtMessage3
        '
        Me.txtMessage3.Height = 0.1875!
        Me.txtMessage3.Left = 0.0625!
        Me.txtMessage3.Name = "txtMessage3"
        Me.txtMessage3.Text = resources.GetString("txtMessage3.Text")
        Me.txtMessage3.Top = 2.75!
        Me.txtMessage3.Width = 6.375!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0.0625!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = ""
        Me.Label8.Text = "Signature"
        Me.Label8.Top = 3.1875!
        Me.Label8.Width = 0.6875!
        '
        'Label9
        '
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 0.0625!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = ""
        Me.Label9.Text = "SSN"
        Me.Label9.Top = 3.5!
        Me.Label9.Width = 0.4375!
        '
        'Label10
        '
        Me.Label10.Height = 0.2!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 0.0625!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = ""
        Me.Label10.Text = "Dated this"
        Me.Label10.Top = 3.8125!
        Me.Label10.Width = 0.75!
        '
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 2.0!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = ""
        Me.Label11.Text = "day of"
        Me.Label11.Top = 3.8125!
        Me.Label11.Width = 0.5!
        '
        'Label12
        '
        Me.Label12.Height = 0.2!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 5.0!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = ""
        Me.Label12.Text = ", 20"
        Me.Label12.Top = 3.8125!
        Me.Label12.Width = 0.3125!
        '
        'Line8
        '
        Me.Line8.Height = 0.0!
        Me.Line8.Left = 0.8125!
        Me.Line8.LineWeight = 1.0!
        Me.Line8.Name = "Line8"
        Me.Line8.Top = 3.6875!
        Me.Line8.Width = 5.625!
        Me.Line8.X1 = 0.8125!
        Me.Line8.X2 = 6.4375!
        Me.Line8.Y1 = 3.6875!
        Me.Line8.Y2 = 3.6875!
        '
        'Line9
        '
        Me.Line9.Height = 0.0!
        Me.Line9.Left = 2.5!
        Me.Line9.LineWeight = 1.0!
        Me.Line9.Name = "Line9"
        Me.Line9.Top = 4.0!
        Me.Line9.Width = 2.5!
        Me.Line9.X1 = 2.5!
        Me.Line9.X2 = 5.0!
        Me.Line9.Y1 = 4.0!
        Me.Line9.Y2 = 4.0!
        '
        'Line10
        '
        Me.Line10.Height = 0.0!
        Me.Line10.Left = 0.8125!
        Me.Line10.LineWeight = 1.0!
        Me.Line10.Name = "Line10"
        Me.Line10.Top = 3.375!
        Me.Line10.Width = 5.625!
        Me.Line10.X1 = 0.8125!
        Me.Line10.X2 = 6.4375!
        Me.Line10.Y1 = 3.375!
        Me.Line10.Y2 = 3.375!
        '
        'Line11
        '
        Me.Line11.Height = 0.0!
        Me.Line11.Left = 0.8125!
        Me.Line11.LineWeight = 1.0!
        Me.Line11.Name = "Line11"
        Me.Line11.Top = 4.0!
        Me.Line11.Width = 1.1875!
        Me.Line11.X1 = 0.8125!
        Me.Line11.X2 = 2.0!
        Me.Line11.Y1 = 4.0!
        Me.Line11.Y2 = 4.0!
        '
        'Line12
        '
        Me.Line12.Height = 0.0!
        Me.Line12.Left = 5.3125!
        Me.Line12.LineWeight = 1.0!
        Me.Line12.Name = "Line12"
        Me.Line12.Top = 4.0!
        Me.Line12.Width = 1.125!
        Me.Line12.X1 = 5.3125!
        Me.Line12.X2 = 6.4375!
        Me.Line12.Y1 = 4.0!
        Me.Line12.Y2 = 4.0!
        '
        'txtSubmitTo
        '
        Me.txtSubmitTo.Height = 0.2!
        Me.txtSubmitTo.Left = 0.0625!
        Me.txtSubmitTo.Name = "txtSubmitTo"
        Me.txtSubmitTo.Text = "Submit Completed form to:"
        Me.txtSubmitTo.Top = 0.0625!
        Me.txtSubmitTo.Width = 6.375!
        '
        'rptAuthorizeForm
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fon" &
            "t-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bol" &
            "d; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fon" &
            "t-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.txtTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMessage1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFullName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDOB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRelationship, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhoneNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCellPhoneNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMessage2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMessage3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubmitTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
        _iPageNumber += 1
    End Sub

    ''' <summary>
    ''' Runs before any section formats, so whatever FormatHeader applies to ReportHeader is in
    ''' place before ReportHeader_Format sets the title text.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        FormatHeader(ReportHeader)
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
        ' The title is read only when the header formats, so it must be set before the report
        ' runs.
        txtTitle.Text = _sTitle
    End Sub

    ''' <summary>
    ''' Resident and AuthorizedContact must both be set before the report runs. Every name part is
    ''' dereferenced, so a Nothing part throws here.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        ' The first name is used as given, with no blank check, so "", "", "Lee", "" gives " Lee"
        ' with a leading space.
        Dim sName As String = _Resident.FirstName
        ' A blank middle name or surname is skipped rather than leaving a double space. For
        ' example, "Ann", "", "Lee", "" gives "Ann Lee".
        If _Resident.MiddleName.Trim().Length > 0 Then
            sName = sName + " " + _Resident.MiddleName
        End If
        ' The last name is appended unconditionally, so a blank one leaves a trailing space.
        sName = sName + " " + _Resident.LastName
        If _Resident.SurName.Trim().Length > 0 Then
            sName = sName + " " + _Resident.SurName
        End If
        Dim sNewText As String
        Dim PrimaryContact As Contact = GlobalSettings.Site.GetPrimaryContact()
        ' With no primary contact the facility becomes empty, and every facility slot in the three
        ' messages prints as nothing.
        Dim sFacility As String = If(PrimaryContact Is Nothing, "", PrimaryContact.DisplayName.Trim())
        ' The template reads "I, _._, hereby authorize the _._ ...", so splitting on "_" gives
        ' seven pieces whose odd indices are the "." between markers. Pieces 0, 2, 4 and 6 are
        ' kept, and the name and facility take the place of 1, 3 and 5.
        Dim theWords() As String = txtMessage1.Text.Split("_"c)
        ' For example, name "Ann Lee" and facility "Oak County" give "I, Ann Lee, hereby authorize
        ' the Oak County and its employees ... in the Oak County with:".
        sNewText = theWords(0) + sName + theWords(2) + sFacility + theWords(4) + sFacility + theWords(6)
        ' Writing back removes the markers, so a second Format of this instance would find fewer
        ' pieces and index past the end.
        txtMessage1.Text = sNewText


        sNewText = ""
        Dim theWords2() As String = txtMessage2.Text.Split("_"c)
        ' This template has two marker pairs, so the split yields five pieces and index 4 is the
        ' closing text.
        sNewText = theWords2(0) + sName + theWords2(2) + sFacility + theWords2(4)
        txtMessage2.Text = sNewText

        sNewText = ""
        ' The resource text for txtMessage3 must hold at least four "_" so that index 4 exists.
        Dim theWords3() As String = txtMessage3.Text.Split("_"c)
        ' Only the facility is spliced in here; any text after a fifth "_" in the resource string
        ' is dropped.
        sNewText = theWords3(0) + sFacility + theWords3(2) + sFacility + theWords3(4)
        txtMessage3.Text = sNewText

        ' The "Full Name" line in the representative box shows the contact's name, while the
        ' resident's name appears only in the message sentences.
        txtFullName.Text = _Contact.DisplayName
        txtAddress1.Text = _Contact.HomeStreet
        ' A blank city still prints the ", " separator.
        txtAddress2.Text = _Contact.HomeCity & ", " & _Contact.HomeState & " " & _Contact.HomeZIP
        ' The date follows the current culture's short date pattern.
        txtDOB.Text = _Contact.Birthday.ToShortDateString()
        ' The contact's Title is printed beside the "Relationship" label.
        txtRelationship.Text = _Contact.Title
        txtPhoneNumber.Text = _Contact.HomePhone
        txtCellPhoneNumber.Text = _Contact.MobilePhone
    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter.Format
        ' Visibility is set on every footer format, so the user option decides each run.
        If GlobalSettings.UserOptions.ShowSubmitLineOnAuthForms() Then
            ReportFooter.Visible = True
            If GlobalSettings.Site.GetPrimaryContact() Is Nothing Then
                ' The footer band itself stays visible, so a blank footer prints when the site has
                ' no primary contact.
                txtSubmitTo.Visible = False
            Else
                ' This replaces the designer text; the block is a heading, then the facility name,
                ' a fixed attention line and the multi-line business address, each separated by CR
                ' LF.
                Dim sSubmitBlock As String = "Submit completed form to:" + ControlChars.CrLf
                sSubmitBlock = sSubmitBlock + GlobalSettings.Site.GetPrimaryContact().DisplayName.Trim() + ControlChars.CrLf
                sSubmitBlock = sSubmitBlock + "Attn: Bookkeeper" + ControlChars.CrLf
                sSubmitBlock = sSubmitBlock + GlobalSettings.Site.GetPrimaryContact().DisplayMultiLineBusAddr(False, False, False)
                txtSubmitTo.Text = sSubmitBlock
            End If
        Else
            'hide report footer
            ReportFooter.Visible = False
        End If
    End Sub
End Class
