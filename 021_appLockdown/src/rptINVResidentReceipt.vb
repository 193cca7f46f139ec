' Prints commissary receipts, one per resident and finalized date, by feeding detail rows to an
' ActiveReports section report one at a time through FetchData instead of a bound data source. The
' caller sets Residents, InvoiceDetails and Invoice, and may set Sort, before running it.
' ReportStart orders the residents. Each FetchData call then walks them in that order, filters
' InvoiceDetails to the current resident and hands over the next detail with a resident-and-date
' group key. GroupHeader1 prints the heading and records the resident, Detail prints each line and
' adds it to the group totals, and GroupFooter1 prints and clears those totals before a forced
' page break. A flag set in the group header and cleared after the footer prints lets the page
' header appear only on a receipt's continuation pages.
Option Explicit On

Imports GrapeCity.ActiveReports
Imports libLockdown
''' <summary>
''' Summary description for rptINVResidentReceipt.
''' </summary>
Public Class rptINVResidentReceipt
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Set by the caller before the run. FetchData reapplies its filter and sort for each resident,
    ''' so the list's active view changes throughout the report.
    ''' </summary>
    Public InvoiceDetails As InvoiceDetailList
    ''' <summary>
    ''' Stays Nothing until the first FetchData, which uses that to know it must pick the first
    ''' resident. It is replaced each time a new resident is selected.
    ''' </summary>
    Private _InvoiceDetailEnumerator As InvoiceDetailList.InvoiceDetailsEnumerator
    ''' <summary>
    ''' The row handed over by the latest FetchData, which Detail_Format then reads.
    ''' </summary>
    Private _InvoiceDetail As InvoiceDetail

    Private _Residents As FinancialEntityList
    ''' <summary>
    ''' Advanced only by FetchData, so the report passes over the residents once, in a single
    ''' forward walk.
    ''' </summary>
    Private _ResidentEnumerator As FinancialEntityList.EntityEnumerator
    ''' <summary>
    ''' The resident whose details are being fetched. Detail_Format prints nothing while it is
    ''' Nothing.
    ''' </summary>
    Private _Resident As FinancialEntity
    ''' <summary>
    ''' Set by the caller. Both headers take their date and reference from it, so every receipt in
    ''' one run shows the same date and reference.
    ''' </summary>
    Public Invoice As Invoice

    ''' <summary>
    ''' The last credit invoice looked up in Detail_Format, kept between details as a one-entry
    ''' cache keyed by InvoiceID.
    ''' </summary>
    Private _CreditInvoice As New Invoice
    ''' <summary>
    ''' Reused for each credit lookup; DBFind refills it.
    ''' </summary>
    Private _CreditInvoiceList As New InvoiceList


    ''' <summary>
    ''' Running sums for the receipt being printed. Detail_Format adds to them, and
    ''' GroupFooter1_Format clears them after display.
    ''' </summary>
    Private _GroupSubtotal As Int64
    Private _GroupTaxes As Int64
    Private _GroupTotal As Int64
    ''' <summary>
    ''' Each detail replaces this value and it is never cleared, so it holds the value of the last
    ''' detail formatted.
    ''' </summary>
    Private _GroupBalanceAfter As Int64

    ''' <summary>
    ''' True from GroupHeader1_Format until GroupFooter1 has printed.
    ''' </summary>
    Private _ProcessingResident As Boolean = False
    ''' <summary>
    ''' EntityID of the resident whose receipt is open, or 0 when none is. It is set in
    ''' GroupHeader1_Format and cleared in GroupFooter1_AfterPrint.
    ''' </summary>
    Private _ProcessingResidentEntityID As Int32 = 0

    ''' <summary>
    ''' Heading controls of GroupHeader1, printed at the top of each receipt's first page.
    ''' PageHeader has a matching set for continuation pages.
    ''' </summary>
    Private WithEvents lblGHCode As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblGHProduct As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblGHExtend As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents lblGHSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblGHQty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblGHPrice As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblGHDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblGHName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents lblGHLocation As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblGHReference As GrapeCity.ActiveReports.SectionReportModel.Label

    ''' <summary>
    ''' Values compared against _Sort in ReportStart; the Sort property takes the same integers.
    ''' </summary>
    Private Enum SortOrder As Integer
        ByID = 0
        ByName = 1
        ByHousing = 2
    End Enum

    ''' <summary>
    ''' Defaults to sorting by housing location, then name.
    ''' </summary>
    Private _Sort As Integer = SortOrder.ByHousing

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader = Nothing
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader = Nothing
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader = Nothing
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail = Nothing
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter = Nothing
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter = Nothing
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter = Nothing
    ''' <summary>
    ''' Controls of PageHeader, which holds the copy of the heading used on continuation pages.
    ''' </summary>
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label10 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblLocation As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblReference As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' Controls of the Detail section, filled for each row in Detail_Format.
    ''' </summary>
    Private txtProduct As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblCode As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblQty As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblPrice As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblExtendedPrice As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' Controls of GroupFooter1, which shows the totals, the optional balance, a signature line and
    ''' the disclaimer.
    ''' </summary>
    Private lblSubtotal As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTaxes As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTotal As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label12 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label14 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblBalanceAfter As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblEndBalancelbl As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Label21 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtDisclaimer As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing

    ''' <summary>
    ''' Builds the section layout only. The data properties are set by the caller afterwards.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        '
        ' Required for Windows Form Designer support
        '
        InitializeComponent()

    End Sub

	'NOTE: The following procedure is required by the ActiveReports Designer
	'It can be modified using the ActiveReports Designer.
	'Do not modify it using the code editor.
	Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVResidentReceipt))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtProduct = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPrice = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblExtendedPrice = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblLocation = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblReference = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.lblGHCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGHProduct = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGHExtend = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblGHSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGHQty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGHPrice = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGHDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGHName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblGHLocation = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGHReference = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.lblSubtotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTaxes = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBalanceAfter = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblEndBalancelbl = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtDisclaimer = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.txtProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblExtendedPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReference, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGHCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGHProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGHExtend, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGHSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGHQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGHPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGHDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGHName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGHLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGHReference, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubtotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBalanceAfter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEndBalancelbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDisclaimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtProduct, Me.lblCode, Me.lblQty, Me.lblPrice, Me.lblExtendedPrice})
        Me.Detail.Height = 0.1979167!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'txtProduct
        '
        Me.txtProduct.Height = 0.2!
        Me.txtProduct.Left = 0.6875!
        Me.txtProduct.Name = "txtProduct"
        Me.txtProduct.Style = "font-size: 10pt; vertical-align: top; ddo-char-set: 1"
        Me.txtProduct.Text = "Comment"
        Me.txtProduct.Top = 0!
        Me.txtProduct.Width = 2.8125!
        '
        'lblCode
        '
        Me.lblCode.Height = 0.2!
        Me.lblCode.HyperLink = Nothing
        Me.lblCode.Left = 0.07291666!
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Style = "font-size: 12pt; font-weight: bold; text-align: right; vertical-align: top; whit" &
    "e-space: nowrap"
        Me.lblCode.Text = "Code"
        Me.lblCode.Top = 0!
        Me.lblCode.Width = 0.5!
        '
        'lblQty
        '
        Me.lblQty.Height = 0.2!
        Me.lblQty.HyperLink = Nothing
        Me.lblQty.Left = 3.489583!
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Style = "text-align: right; vertical-align: top; white-space: nowrap"
        Me.lblQty.Text = "Qty"
        Me.lblQty.Top = 0!
        Me.lblQty.Width = 0.3125!
        '
        'lblPrice
        '
        Me.lblPrice.Height = 0.2!
        Me.lblPrice.HyperLink = Nothing
        Me.lblPrice.Left = 3.802083!
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.Style = "text-align: right; vertical-align: top; white-space: nowrap"
        Me.lblPrice.Text = "Res. Price"
        Me.lblPrice.Top = 0!
        Me.lblPrice.Width = 0.5!
        '
        'lblExtendedPrice
        '
        Me.lblExtendedPrice.Height = 0.2!
        Me.lblExtendedPrice.HyperLink = Nothing
        Me.lblExtendedPrice.Left = 4.3125!
        Me.lblExtendedPrice.Name = "lblExtendedPrice"
        Me.lblExtendedPrice.Style = "text-align: right; vertical-align: top; white-space: nowrap"
        Me.lblExtendedPrice.Text = "Ext. Price"
        Me.lblExtendedPrice.Top = 0!
        Me.lblExtendedPrice.Width = 0.5!
        '
        'ReportHeader
        '
        Me.ReportHeader.Height = 0!
        Me.ReportHeader.Name = "ReportHeader"
        Me.ReportHeader.Visible = False
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0!
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.Visible = False
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label6, Me.Label8, Me.Label9, Me.Line2, Me.lblSiteName, Me.Label10, Me.Label11, Me.lblDate, Me.lblName, Me.Line3, Me.lblLocation, Me.lblReference})
        Me.PageHeader.Height = 1.53125!
        Me.PageHeader.Name = "PageHeader"
        Me.PageHeader.Visible = False
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.0625!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: right"
        Me.Label6.Text = "Code"
        Me.Label6.Top = 1.25!
        Me.Label6.Width = 0.5!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0.6875!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = ""
        Me.Label8.Text = "Product"
        Me.Label8.Top = 1.25!
        Me.Label8.Width = 2.0625!
        '
        'Label9
        '
        Me.Label9.Height = 0.1875!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 4.3125!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "text-align: right"
        Me.Label9.Text = "Extend"
        Me.Label9.Top = 1.25!
        Me.Label9.Width = 0.5625!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 1.5!
        Me.Line2.Width = 4.8125!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 4.875!
        Me.Line2.Y1 = 1.5!
        Me.Line2.Y2 = 1.5!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.25!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 0.0625!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 12pt; text-align: left; white-space: nowrap"
        Me.lblSiteName.Text = "COUNTY JAIL"
        Me.lblSiteName.Top = 0.625!
        Me.lblSiteName.Width = 2.8125!
        '
        'Label10
        '
        Me.Label10.Height = 0.2!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 3.5!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "text-align: right"
        Me.Label10.Text = "Qty"
        Me.Label10.Top = 1.25!
        Me.Label10.Width = 0.3125!
        '
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 3.875!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "text-align: right"
        Me.Label11.Text = "Price"
        Me.Label11.Top = 1.25!
        Me.Label11.Width = 0.4375!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.25!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 2.875!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "font-size: 12pt; text-align: center; white-space: nowrap"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0.625!
        Me.lblDate.Width = 0.9375!
        '
        'lblName
        '
        Me.lblName.Height = 0.3125!
        Me.lblName.HyperLink = Nothing
        Me.lblName.Left = 0.0625!
        Me.lblName.Name = "lblName"
        Me.lblName.Style = "font-size: 15.75pt; text-align: left; white-space: nowrap"
        Me.lblName.Text = "Inmate, John Doe"
        Me.lblName.Top = 0.0625!
        Me.lblName.Width = 4.8125!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 1.1875!
        Me.Line3.Width = 4.8125!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 4.875!
        Me.Line3.Y1 = 1.1875!
        Me.Line3.Y2 = 1.1875!
        '
        'lblLocation
        '
        Me.lblLocation.Height = 0.25!
        Me.lblLocation.HyperLink = Nothing
        Me.lblLocation.Left = 0.0625!
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Style = "font-size: 12pt; text-align: left; white-space: nowrap"
        Me.lblLocation.Text = "Location: UNIT 1 POD A CELL 3"
        Me.lblLocation.Top = 0.375!
        Me.lblLocation.Width = 4.8125!
        '
        'lblReference
        '
        Me.lblReference.Height = 0.25!
        Me.lblReference.HyperLink = Nothing
        Me.lblReference.Left = 2.0!
        Me.lblReference.Name = "lblReference"
        Me.lblReference.Style = "font-size: 12pt; text-align: right; white-space: nowrap"
        Me.lblReference.Text = "Reference"
        Me.lblReference.Top = 0.875!
        Me.lblReference.Width = 2.875!
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0!
        Me.PageFooter.Name = "PageFooter"
        Me.PageFooter.Visible = False
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblGHCode, Me.lblGHProduct, Me.lblGHExtend, Me.Line1, Me.lblGHSiteName, Me.lblGHQty, Me.lblGHPrice, Me.lblGHDate, Me.lblGHName, Me.Line5, Me.lblGHLocation, Me.lblGHReference})
        Me.GroupHeader1.DataField = "DateFinalized"
        Me.GroupHeader1.Height = 1.465278!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'lblGHCode
        '
        Me.lblGHCode.Height = 0.2!
        Me.lblGHCode.HyperLink = Nothing
        Me.lblGHCode.Left = 0.0625!
        Me.lblGHCode.Name = "lblGHCode"
        Me.lblGHCode.Style = "text-align: right"
        Me.lblGHCode.Text = "Code"
        Me.lblGHCode.Top = 1.1875!
        Me.lblGHCode.Width = 0.5!
        '
        'lblGHProduct
        '
        Me.lblGHProduct.Height = 0.2!
        Me.lblGHProduct.HyperLink = Nothing
        Me.lblGHProduct.Left = 0.6875!
        Me.lblGHProduct.Name = "lblGHProduct"
        Me.lblGHProduct.Style = ""
        Me.lblGHProduct.Text = "Product"
        Me.lblGHProduct.Top = 1.1875!
        Me.lblGHProduct.Width = 2.0625!
        '
        'lblGHExtend
        '
        Me.lblGHExtend.Height = 0.1875!
        Me.lblGHExtend.HyperLink = Nothing
        Me.lblGHExtend.Left = 4.3125!
        Me.lblGHExtend.Name = "lblGHExtend"
        Me.lblGHExtend.Style = "text-align: right"
        Me.lblGHExtend.Text = "Extend"
        Me.lblGHExtend.Top = 1.1875!
        Me.lblGHExtend.Width = 0.5625!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0.0625!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 1.4375!
        Me.Line1.Width = 4.8125!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 4.875!
        Me.Line1.Y1 = 1.4375!
        Me.Line1.Y2 = 1.4375!
        '
        'lblGHSiteName
        '
        Me.lblGHSiteName.Height = 0.25!
        Me.lblGHSiteName.HyperLink = Nothing
        Me.lblGHSiteName.Left = 0.0625!
        Me.lblGHSiteName.Name = "lblGHSiteName"
        Me.lblGHSiteName.Style = "font-size: 12pt; text-align: left; white-space: nowrap"
        Me.lblGHSiteName.Text = "COUNTY JAIL"
        Me.lblGHSiteName.Top = 0.5625!
        Me.lblGHSiteName.Width = 2.8125!
        '
        'lblGHQty
        '
        Me.lblGHQty.Height = 0.2!
        Me.lblGHQty.HyperLink = Nothing
        Me.lblGHQty.Left = 3.5!
        Me.lblGHQty.Name = "lblGHQty"
        Me.lblGHQty.Style = "text-align: right"
        Me.lblGHQty.Text = "Qty"
        Me.lblGHQty.Top = 1.1875!
        Me.lblGHQty.Width = 0.3125!
        '
        'lblGHPrice
        '
        Me.lblGHPrice.Height = 0.2!
        Me.lblGHPrice.HyperLink = Nothing
        Me.lblGHPrice.Left = 3.875!
        Me.lblGHPrice.Name = "lblGHPrice"
        Me.lblGHPrice.Style = "text-align: right"
        Me.lblGHPrice.Text = "Price"
        Me.lblGHPrice.Top = 1.1875!
        Me.lblGHPrice.Width = 0.4375!
        '
        'lblGHDate
        '
        Me.lblGHDate.Height = 0.25!
        Me.lblGHDate.HyperLink = Nothing
        Me.lblGHDate.Left = 2.875!
        Me.lblGHDate.Name = "lblGHDate"
        Me.lblGHDate.Style = "font-size: 12pt; text-align: center; white-space: nowrap"
        Me.lblGHDate.Text = "Date"
        Me.lblGHDate.Top = 0.5625!
        Me.lblGHDate.Width = 0.9375!
        '
        'lblGHName
        '
        Me.lblGHName.Height = 0.3125!
        Me.lblGHName.HyperLink = Nothing
        Me.lblGHName.Left = 0.0625!
        Me.lblGHName.Name = "lblGHName"
        Me.lblGHName.Style = "font-size: 15.75pt; text-align: left; white-space: nowrap"
        Me.lblGHName.Text = "Inmate, John Doe"
        Me.lblGHName.Top = 0!
        Me.lblGHName.Width = 4.8125!
        '
        'Line5
        '
        Me.Line5.Height = 0!
        Me.Line5.Left = 0.0625!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 1.125!
        Me.Line5.Width = 4.8125!
        Me.Line5.X1 = 0.0625!
        Me.Line5.X2 = 4.875!
        Me.Line5.Y1 = 1.125!
        Me.Line5.Y2 = 1.125!
        '
        'lblGHLocation
        '
        Me.lblGHLocation.Height = 0.25!
        Me.lblGHLocation.HyperLink = Nothing
        Me.lblGHLocation.Left = 0.0625!
        Me.lblGHLocation.Name = "lblGHLocation"
        Me.lblGHLocation.Style = "font-size: 12pt; text-align: left; white-space: nowrap"
        Me.lblGHLocation.Text = "Location: UNIT 1 POD A CELL 3"
        Me.lblGHLocation.Top = 0.3125!
        Me.lblGHLocation.Width = 4.8125!
        '
        'lblGHReference
        '
        Me.lblGHReference.Height = 0.25!
        Me.lblGHReference.HyperLink = Nothing
        Me.lblGHReference.Left = 2.0!
        Me.lblGHReference.Name = "lblGHReference"
        Me.lblGHReference.Style = "font-size: 12pt; text-align: right; white-space: nowrap"
        Me.lblGHReference.Text = "Reference"
        Me.lblGHReference.Top = 0.8125!
        Me.lblGHReference.Width = 2.875!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubtotal, Me.lblTaxes, Me.lblTotal, Me.Label12, Me.Label13, Me.Label14, Me.lblBalanceAfter, Me.lblEndBalancelbl, Me.Line4, Me.Label21, Me.txtDisclaimer})
        Me.GroupFooter1.Height = 0.9791667!
        Me.GroupFooter1.Name = "GroupFooter1"
        Me.GroupFooter1.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.After
        '
        'lblSubtotal
        '
        Me.lblSubtotal.Height = 0.2!
        Me.lblSubtotal.HyperLink = Nothing
        Me.lblSubtotal.Left = 3.9375!
        Me.lblSubtotal.Name = "lblSubtotal"
        Me.lblSubtotal.Style = "text-align: right; white-space: nowrap"
        Me.lblSubtotal.Text = "Subtotal"
        Me.lblSubtotal.Top = 0.125!
        Me.lblSubtotal.Width = 0.875!
        '
        'lblTaxes
        '
        Me.lblTaxes.Height = 0.2!
        Me.lblTaxes.HyperLink = Nothing
        Me.lblTaxes.Left = 3.9375!
        Me.lblTaxes.Name = "lblTaxes"
        Me.lblTaxes.Style = "text-align: right; white-space: nowrap"
        Me.lblTaxes.Text = "Taxes"
        Me.lblTaxes.Top = 0.3125!
        Me.lblTaxes.Width = 0.875!
        '
        'lblTotal
        '
        Me.lblTotal.Height = 0.2!
        Me.lblTotal.HyperLink = Nothing
        Me.lblTotal.Left = 3.9375!
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Style = "text-align: right; white-space: nowrap"
        Me.lblTotal.Text = "Total"
        Me.lblTotal.Top = 0.5!
        Me.lblTotal.Width = 0.875!
        '
        'Label12
        '
        Me.Label12.Height = 0.2!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 3.0625!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "text-align: right"
        Me.Label12.Text = "Subtotal:"
        Me.Label12.Top = 0.125!
        Me.Label12.Width = 0.875!
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 3.0625!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "text-align: right"
        Me.Label13.Text = "Taxes:"
        Me.Label13.Top = 0.3125!
        Me.Label13.Width = 0.875!
        '
        'Label14
        '
        Me.Label14.Height = 0.2!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 3.0625!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "text-align: right"
        Me.Label14.Text = "Total:"
        Me.Label14.Top = 0.5!
        Me.Label14.Width = 0.875!
        '
        'lblBalanceAfter
        '
        Me.lblBalanceAfter.Height = 0.2!
        Me.lblBalanceAfter.HyperLink = Nothing
        Me.lblBalanceAfter.Left = 1.375!
        Me.lblBalanceAfter.Name = "lblBalanceAfter"
        Me.lblBalanceAfter.Style = "text-align: right; white-space: nowrap"
        Me.lblBalanceAfter.Text = "BalAfter"
        Me.lblBalanceAfter.Top = 0.125!
        Me.lblBalanceAfter.Width = 0.875!
        '
        'lblEndBalancelbl
        '
        Me.lblEndBalancelbl.Height = 0.2!
        Me.lblEndBalancelbl.HyperLink = Nothing
        Me.lblEndBalancelbl.Left = 0.0625!
        Me.lblEndBalancelbl.Name = "lblEndBalancelbl"
        Me.lblEndBalancelbl.Style = "text-align: right; white-space: nowrap"
        Me.lblEndBalancelbl.Text = "Balance After:"
        Me.lblEndBalancelbl.Top = 0.125!
        Me.lblEndBalancelbl.Width = 1.25!
        '
        'Line4
        '
        Me.Line4.Height = 0!
        Me.Line4.Left = 0.0625!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.0625!
        Me.Line4.Width = 4.8125!
        Me.Line4.X1 = 0.0625!
        Me.Line4.X2 = 4.875!
        Me.Line4.Y1 = 0.0625!
        Me.Line4.Y2 = 0.0625!
        '
        'Label21
        '
        Me.Label21.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label21.Height = 0.2!
        Me.Label21.HyperLink = Nothing
        Me.Label21.Left = 0.0625!
        Me.Label21.Name = "Label21"
        Me.Label21.Style = "text-align: left"
        Me.Label21.Text = "Sign:"
        Me.Label21.Top = 0.5!
        Me.Label21.Width = 3.0!
        '
        'txtDisclaimer
        '
        Me.txtDisclaimer.Height = 0.2!
        Me.txtDisclaimer.Left = 0.0625!
        Me.txtDisclaimer.Name = "txtDisclaimer"
        Me.txtDisclaimer.Style = "font-size: 8pt; text-align: left; vertical-align: middle; white-space: inherit; " &
    "ddo-char-set: 1"
        Me.txtDisclaimer.Text = "Disclaimer"
        Me.txtDisclaimer.Top = 0.75!
        Me.txtDisclaimer.Width = 4.8125!
        '
        'rptINVResidentReceipt
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 4.9375!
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; " &
            "font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" &
            "-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.txtProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblExtendedPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGHCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGHProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGHExtend, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGHSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGHQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGHPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGHDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGHName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGHLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGHReference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubtotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBalanceAfter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEndBalancelbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDisclaimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' The residents who can receive receipts. FetchData reads them in the order set by
    ''' ReportStart, and both headers look residents up in this list by EntityID.
    ''' </summary>
    Public Property Residents() As FinancialEntityList
        Get
            Return _Residents
        End Get
        Set(value As FinancialEntityList)
            _Residents = value
            ' The enumerator is created when the list is assigned. Residents must be set before
            ' the report runs, or FetchData has no enumerator to advance.
            _ResidentEnumerator = _Residents.GetEnumerator
        End Set
    End Property

    ''' <summary>
    ''' Read only in ReportStart, so a change made after the report starts has no effect on that
    ''' run.
    ''' </summary>
    Public Property Sort() As Integer
        Get
            Return _Sort
        End Get
        Set(value As Integer)
            _Sort = value
        End Set
    End Property

    ''' <summary>
    ''' Runs once per row supplied by FetchData. It both prints the line and adds it into the group
    ''' totals, so the totals cover exactly the rows printed in the group.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        If _Resident IsNot Nothing Then
            If _InvoiceDetail IsNot Nothing Then

                Me.lblCode.Text = _InvoiceDetail.ProductOrderCode
                ' Codes longer than five characters switch to a smaller bold font to fit the
                ' half-inch column.
                If _InvoiceDetail.ProductOrderCode.Length > 5 Then
                    lblCode.Font = New Drawing.Font("Arial", 10, Drawing.FontStyle.Bold)
                Else
                    lblCode.Font = New Drawing.Font("Arial", 12, Drawing.FontStyle.Bold)
                End If

                '>>> Product
                Dim TempProduct As Product = GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByProductID, _InvoiceDetail.ProductID)
                ' Only the short description is shown; any credit note is appended below it.
                Me.txtProduct.Text = TempProduct.ShortDescription

                ' A positive CreditInvoiceID marks a detail tied to a credit invoice, which is
                ' shown as an extra line under the product.
                If _InvoiceDetail.CreditInvoiceID > 0 Then
                    ' Consecutive details often point to the same credit invoice, so the last one
                    ' found is kept to avoid another database lookup.
                    If _CreditInvoice.InvoiceID = _InvoiceDetail.CreditInvoiceID Then
                        'do nothing
                    Else
                        _CreditInvoiceList.DBFind(InvoiceList.DBFindEnum.ByInvoiceID, _InvoiceDetail.CreditInvoiceID)
                        ' With no match the cache is reset to a new Invoice, so no credit line is
                        ' added. Example: details with credit IDs 7, 7 and 9 do one lookup for 7,
                        ' reuse it for the second detail, then look up 9.
                        If _CreditInvoiceList.Count > 0 Then _CreditInvoice = _CreditInvoiceList(0) Else _CreditInvoice = New Invoice
                    End If
                    ' The credit line is added only when the lookup found an invoice with a
                    ' positive ID.
                    If _CreditInvoice.InvoiceID > 0 Then Me.txtProduct.Text &= ControlChars.NewLine & "Credit from " & _CreditInvoice.DateFinalized.ToShortDateString & " REF: " & _CreditInvoice.Reference

                End If

                Me.lblQty.Text = _InvoiceDetail.QtyShipped
                Me.lblPrice.Text = MoneyFormatShort(_InvoiceDetail.ResidentPrice)
                ' Ext. Price is computed here from price times quantity. The subtotal instead sums
                ' SubTotalAmount from each detail.
                Me.lblExtendedPrice.Text = MoneyFormatShort(_InvoiceDetail.ResidentPrice * _InvoiceDetail.QtyShipped)

                ' The balance is overwritten, not summed, so the footer shows BalanceAfter of the
                ' last detail in the group in date and product code order.
                _GroupBalanceAfter = _InvoiceDetail.BalanceAfter
                _GroupSubtotal += _InvoiceDetail.SubTotalAmount
                ' All four tax amounts go into the one Taxes figure.
                _GroupTaxes += _InvoiceDetail.TaxAmount + _InvoiceDetail.TaxAmount2 + _InvoiceDetail.TaxAmount3 + _InvoiceDetail.TaxAmount4
                ' Total is likewise taken from each detail's stored TotalAmount, not rebuilt from
                ' the printed figures.
                _GroupTotal += _InvoiceDetail.TotalAmount

            End If

        End If

    End Sub

    ''' <summary>
    ''' ActiveReports calls this for each row, and setting EOF to True ends the data and the report.
    ''' Each call that returns with EOF False delivers exactly one detail.
    ''' </summary>
    Private Sub rptTransactions_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        ' On the first fetch there is no detail enumerator yet, so we move to the first resident.
        ' With no residents the report ends empty.
        If _InvoiceDetailEnumerator Is Nothing Then
            ' Needs Residents set beforehand, because the enumerator is created in its setter.
            If _ResidentEnumerator.MoveNext = True Then
                _Resident = _ResidentEnumerator.Current
            Else
                eArgs.EOF = True
                Exit Sub
            End If
            ' The group break depends on this order. Rows with the same resident and date must be
            ' adjacent, so keep DateFinalized as the first sort key.
            InvoiceDetails.ActivateFilter("OrderEntityID = " & _Resident.EntityID,
                                          "DateFinalized ASC, ProductOrderCode ASC", DataViewRowState.CurrentRows)
            ' Enumerates only the filtered view, so the report sees just this resident's rows, in
            ' date and then code order.
            _InvoiceDetailEnumerator = InvoiceDetails.GetEnumerator
        End If

        If _InvoiceDetailEnumerator.MoveNext = True Then
            _InvoiceDetail = _InvoiceDetailEnumerator.Current
        Else
            ' When the current resident's details run out, we move on to the next resident that
            ' has details and take that resident's first detail in the same fetch.
            Dim FoundDetail As Boolean = False
            ' Residents with no matching details are passed over and get no receipt. Example:
            ' residents A with two details, B with none and C with one yield A1, A2, C1, then EOF.
            Do While _ResidentEnumerator.MoveNext = True
                _Resident = _ResidentEnumerator.Current
                InvoiceDetails.ActivateFilter("OrderEntityID = " & _Resident.EntityID,
                                              "DateFinalized ASC, ProductOrderCode ASC", DataViewRowState.CurrentRows)
                _InvoiceDetailEnumerator = InvoiceDetails.GetEnumerator
                If _InvoiceDetailEnumerator.MoveNext = True Then
                    _InvoiceDetail = _InvoiceDetailEnumerator.Current
                    FoundDetail = True
                    Exit Do
                End If
            Loop
            ' Reached when every remaining resident had no details, which ends the report.
            If FoundDetail = False Then
                eArgs.EOF = True
                Exit Sub
            End If
        End If

        eArgs.EOF = False

        ' GroupHeader1 and PageHeader read this field to find the resident in Residents.
        Me.Fields("EntityID").Value = _InvoiceDetail.OrderEntityID
        ' The group key joins the resident's EntityID and the finalized date, for example "42;"
        ' plus the date. GroupHeader1 breaks on DateFinalized, so two residents whose orders share
        ' a date still get separate receipts, and one resident with two dates gets two.
        Me.Fields("DateFinalized").Value = CStr(_InvoiceDetail.OrderEntityID) & ";" & CStr(_InvoiceDetail.DateFinalized)

    End Sub

    ''' <summary>
    ''' Runs once at the end of each receipt group, after all of that group's Detail_Format calls.
    ''' </summary>
    Private Sub GroupFooter1_Format(sender As Object, e As EventArgs) Handles GroupFooter1.Format

        Me.lblTotal.Text = MoneyFormat(_GroupTotal)
        Me.lblSubtotal.Text = MoneyFormat(_GroupSubtotal)
        Me.lblTaxes.Text = MoneyFormat(_GroupTaxes)

        ' The balance and its caption are shown only when the user option is on.
        If GlobalSettings.UserOptions.ShowCommissaryReceiptBalance() = True Then
            Me.lblBalanceAfter.Visible = True
            Me.lblEndBalancelbl.Visible = True
            Me.lblBalanceAfter.Text = MoneyFormat(_GroupBalanceAfter)
        Else
            Me.lblBalanceAfter.Visible = False
            Me.lblEndBalancelbl.Visible = False
        End If

        ' An empty disclaimer hides the text box.
        Me.txtDisclaimer.Text = GlobalSettings.UserOptions.TransactionReceiptDisclaimer
        If GlobalSettings.UserOptions.TransactionReceiptDisclaimer.Length > 0 Then
            Me.txtDisclaimer.Visible = True
        Else
            Me.txtDisclaimer.Visible = False
        End If


        ' Reset the totals only after the labels above are filled, so the next group starts at
        ' zero. The balance is not reset here because each detail replaces it.
        _GroupTotal = 0
        _GroupSubtotal = 0
        _GroupTaxes = 0

    End Sub

    ''' <summary>
    ''' ActiveReports raises this before the first FetchData.
    ''' </summary>
    Private Sub rptINVProductList_DataInitialize(sender As Object, e As EventArgs) Handles Me.DataInitialize

        ' These fields must exist before FetchData writes to them.
        Me.Fields.Add("EntityID")
        Me.Fields.Add("DateFinalized")

    End Sub

    ''' <summary>
    ''' Runs at the top of every page, and the flag decides whether the heading prints.
    ''' </summary>
    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        ' The page header shows only between a group header and its footer's AfterPrint. That is
        ' on continuation pages of a receipt that runs past one page, because the group header
        ' already prints the name on the first page.
        If _ProcessingResident = False Then
            Me.PageHeader.Visible = False
        Else
            Me.PageHeader.Visible = True
            ' With an empty list, the name and location labels keep their last text.
            If Residents.Count > 0 Then
                Dim x As FinancialEntity
                ' Prefer the ID saved in GroupHeader1_Format. It names the resident whose receipt
                ' continues on this page, whatever row the fields hold now.
                If _ProcessingResidentEntityID > 0 Then
                    x = Residents.Find(_ProcessingResidentEntityID)
                Else
                    ' Falls back to the current row's EntityID when no receipt ID was recorded.
                    x = Residents.Find(Me.Fields("EntityID").Value)
                End If
                Me.lblLocation.Text = "Location: " & x.Location1 & " " & x.Location2 & " " & x.Location3 & " " & x.Location4
                Me.lblName.Text = x.ReceiptName
            End If
        End If
        ' Site name, date and reference are refreshed on every page, whether the header shows or
        ' not.
        Me.lblSiteName.Text = GlobalSettings.Site.Name
        ' The date and reference come from the single Invoice property, not from the detail rows,
        ' so Invoice must be set before the report runs.
        Me.lblDate.Text = Invoice.DateFinalized.ToShortDateString
        Me.lblReference.Text = Invoice.Reference
    End Sub

    ''' <summary>
    ''' Runs before any FetchData, so the resident order is in place before the first resident is
    ''' taken.
    ''' </summary>
    Private Sub rptINVResidentReceipt_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' Orders residents by the chosen Sort. A value outside the enum leaves the list unsorted.
        If _Sort = SortOrder.ByID Then
            _Residents.ActivateFilter("", "SSNPrefix ASC, SSN ASC", DataViewRowState.CurrentRows)
        ElseIf _Sort = SortOrder.ByName Then
            _Residents.ActivateFilter("", "LastName ASC, FirstName ASC", DataViewRowState.CurrentRows)
        ElseIf _Sort = SortOrder.ByHousing Then
            _Residents.ActivateFilter("", "Location1 ASC, Location2 ASC, Location3 ASC, Location4 ASC, LastName ASC, FirstName ASC", DataViewRowState.CurrentRows)
        End If
    End Sub

    Private Sub rptINVResidentReceipt_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd
        ' Removes the sort filter applied in ReportStart.
        Residents.DeactivateFilter()
    End Sub

    ''' <summary>
    ''' Runs at the start of each receipt, when the DateFinalized group key changes between rows.
    ''' </summary>
    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format
        _ProcessingResident = True
        _ProcessingResidentEntityID = 0
        If Residents.Count > 0 Then
            ' Looks up the resident by the EntityID of the row that started the group.
            Dim x As FinancialEntity = Residents.Find(Me.Fields("EntityID").Value)
            ' Recording the ID here lets PageHeader_Format name this resident on later pages, even
            ' after the fields have moved on to other rows.
            _ProcessingResidentEntityID = x.EntityID
            Me.lblGHLocation.Text = "Location: " & x.Location1 & " " & x.Location2 & " " & x.Location3 & " " & x.Location4
            Me.lblGHName.Text = x.ReceiptName
        End If
        Me.lblGHSiteName.Text = GlobalSettings.Site.Name
        ' Uses the same Invoice values as the page header, so both headings match.
        Me.lblGHDate.Text = Invoice.DateFinalized.ToShortDateString
        Me.lblGHReference.Text = Invoice.Reference
    End Sub

    ''' <summary>
    ''' GroupFooter1 forces a new page after it. Clearing the flag here keeps the page header hidden
    ''' at the top of the next receipt.
    ''' </summary>
    Private Sub GroupFooter1_AfterPrint(sender As Object, e As EventArgs) Handles GroupFooter1.AfterPrint
        _ProcessingResident = False
        _ProcessingResidentEntityID = 0
    End Sub

End Class
