' Prints an ActiveReports list of outstanding checks, meaning transactions that are neither voided
' nor cleared and have type 2000. Assigning the Transactions property filters and sorts the list
' and creates the enumerator the report walks. Each FetchData call moves that enumerator to the
' next transaction, and Detail_Format writes that transaction into the detail labels and adds its
' write amount to a running total. The report footer prints that total. A page counter, raised in
' each page footer and reset at report start, decides how the page header is shown.
Option Explicit On
Option Strict On

Imports System.Drawing
Imports System.ComponentModel
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Public Class rptChecksOutstanding
    Inherits DataDynamics.ActiveReports.ActiveReport

#Region "Variables"

    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents ReportHeader As DataDynamics.ActiveReports.ReportHeader
    Private WithEvents ReportFooter As DataDynamics.ActiveReports.ReportFooter
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    ''' <summary>
    ''' Assigning this public field directly skips the filter and enumerator setup that the
    ''' Transactions setter performs, so FetchData has nothing to walk.
    ''' </summary>
    Public _Transactions As New libLockdown.TransactionList()
    Private _Transaction As libLockdown.Transaction
    Private _TransactionEnumerator As libLockdown.TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' Running sum of WriteAmount over the formatted detail rows; it is reset in ReportStart and
    ''' printed through MoneyFormat in the report footer.
    ''' </summary>
    Private _TotalAmount As Long
    Private _StartDate As Date
    Private _EndDate As Date
    ''' <summary>
    ''' Is 0 until the first page footer formats, so a page header reads the number of pages already
    ''' finished: 0 on page 1 and 1 on page 2.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""


    Private lblTitle As DataDynamics.ActiveReports.Label = Nothing
    Private lblSubTitle As DataDynamics.ActiveReports.Label = Nothing
    Private Shape2 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape3 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape4 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape5 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape8 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape11 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape12 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape13 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape1 As DataDynamics.ActiveReports.Shape = Nothing
    Private Shape14 As DataDynamics.ActiveReports.Shape = Nothing
    Private lblTitlePerPage As DataDynamics.ActiveReports.Label = Nothing
    Private Line2 As DataDynamics.ActiveReports.Line = Nothing
    Private Line3 As DataDynamics.ActiveReports.Line = Nothing
    Private lblNumber As DataDynamics.ActiveReports.Label = Nothing
    Private lblAmount As DataDynamics.ActiveReports.Label = Nothing
    Private txtComment As DataDynamics.ActiveReports.TextBox = Nothing
    Private lblDate As DataDynamics.ActiveReports.Label = Nothing
    Private lblSiteName As DataDynamics.ActiveReports.Label = Nothing
    Private Line1 As DataDynamics.ActiveReports.Line = Nothing
    Private lblPage As DataDynamics.ActiveReports.Label = Nothing
    Private txtPageCount As DataDynamics.ActiveReports.TextBox = Nothing
    Private lblPrintDate As DataDynamics.ActiveReports.Label = Nothing
    Private lblTotalAmount As DataDynamics.ActiveReports.Label = Nothing

#End Region

#Region "Properties"

    Public Property StartDate() As DateTime
        Get
            Return _StartDate
        End Get
        Set(ByVal Value As DateTime)
            _StartDate = Value
        End Set
    End Property

    Public Property EndDate() As DateTime
        Get
            Return _EndDate
        End Get
        Set(ByVal Value As DateTime)
            _EndDate = Value
        End Set
    End Property

    Public Property Transactions() As libLockdown.TransactionList
        Get
            Return (_Transactions)
        End Get
        Set(ByVal Value As libLockdown.TransactionList)
            _Transactions = Value

            ' Keeps only unvoided, uncleared rows of type 2000 in the current row state. Rows
            ' sharing a check number sort by posting date, then reissue number, so check 105
            ' posted earlier prints above its later reissue.
            _Transactions.ActivateFilter("(IsVoided = 0 And IsCleared = 0) AND TransactionType = 2000", _
                                        "CheckNumber ASC, DatePosted ASC, ReissueNumber ASC", DataViewRowState.CurrentRows)
            ' The enumerator is taken after the filter so it walks only the filtered view; the
            ' report must have this setter run before it starts, since only this line creates the
            ' enumerator that FetchData reads.
            _TransactionEnumerator = CType(_Transactions.GetEnumerator, libLockdown.TransactionList.TransactionsEnumerator)

        End Set
    End Property

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            ' The title is also copied into the document's name, so it follows the generated
            ' document as well as the header label.
            Me.Document.Name = Value
        End Set
    End Property

    Public Property SubTitle() As String
        Get
            Return Me._sSubTitle
        End Get
        Set(ByVal Value As String)
            Me._sSubTitle = Value
        End Set
    End Property

#End Region

#Region "Event Handlers"

    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeReport()
        ' Add any initialization after the InitializeReport() call.
    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Controls are mapped by position within each section, so the control order in the loaded
    ''' layout must match these indexes; reordering the layout would make a cast fail or bind a
    ''' field to the wrong control.
    ''' </summary>
    Public Sub InitializeReport()
        ' Load the XML layout.
        LoadLayout(Me.GetType(), "appLockdown.rptChecksOutstanding.rpx")

        ' Assign the sections.
        Me.ReportHeader = CType(Me.Sections("ReportHeader"), DataDynamics.ActiveReports.ReportHeader)
        Me.PageHeader = CType(Me.Sections("PageHeader"), DataDynamics.ActiveReports.PageHeader)
        Me.Detail = CType(Me.Sections("Detail"), DataDynamics.ActiveReports.Detail)
        Me.PageFooter = CType(Me.Sections("PageFooter"), DataDynamics.ActiveReports.PageFooter)
        Me.ReportFooter = CType(Me.Sections("ReportFooter"), DataDynamics.ActiveReports.ReportFooter)

        ' Map the Controls.
        Me.lblTitle = CType(Me.ReportHeader.Controls(0), DataDynamics.ActiveReports.Label)
        Me.lblSubTitle = CType(Me.ReportHeader.Controls(1), DataDynamics.ActiveReports.Label)
        Me.Shape2 = CType(Me.ReportHeader.Controls(2), DataDynamics.ActiveReports.Shape)
        Me.Shape3 = CType(Me.ReportHeader.Controls(3), DataDynamics.ActiveReports.Shape)
        Me.Shape4 = CType(Me.ReportHeader.Controls(4), DataDynamics.ActiveReports.Shape)
        Me.Shape5 = CType(Me.ReportHeader.Controls(5), DataDynamics.ActiveReports.Shape)
        Me.Shape8 = CType(Me.ReportHeader.Controls(6), DataDynamics.ActiveReports.Shape)
        Me.Shape11 = CType(Me.ReportHeader.Controls(7), DataDynamics.ActiveReports.Shape)
        Me.Shape12 = CType(Me.ReportHeader.Controls(8), DataDynamics.ActiveReports.Shape)
        Me.Shape13 = CType(Me.ReportHeader.Controls(9), DataDynamics.ActiveReports.Shape)
        Me.Shape1 = CType(Me.ReportHeader.Controls(10), DataDynamics.ActiveReports.Shape)
        Me.Shape14 = CType(Me.PageHeader.Controls(0), DataDynamics.ActiveReports.Shape)
        Me.lblTitlePerPage = CType(Me.PageHeader.Controls(1), DataDynamics.ActiveReports.Label)
        Me.Line2 = CType(Me.PageHeader.Controls(2), DataDynamics.ActiveReports.Line)
        Me.Line3 = CType(Me.PageHeader.Controls(3), DataDynamics.ActiveReports.Line)
        Me.lblNumber = CType(Me.Detail.Controls(0), DataDynamics.ActiveReports.Label)
        Me.lblAmount = CType(Me.Detail.Controls(1), DataDynamics.ActiveReports.Label)
        Me.txtComment = CType(Me.Detail.Controls(2), DataDynamics.ActiveReports.TextBox)
        Me.lblDate = CType(Me.Detail.Controls(3), DataDynamics.ActiveReports.Label)
        Me.lblSiteName = CType(Me.PageFooter.Controls(0), DataDynamics.ActiveReports.Label)
        Me.Line1 = CType(Me.PageFooter.Controls(1), DataDynamics.ActiveReports.Line)
        Me.lblPage = CType(Me.PageFooter.Controls(2), DataDynamics.ActiveReports.Label)
        Me.txtPageCount = CType(Me.PageFooter.Controls(3), DataDynamics.ActiveReports.TextBox)
        Me.lblPrintDate = CType(Me.PageFooter.Controls(4), DataDynamics.ActiveReports.Label)
        Me.lblTotalAmount = CType(Me.ReportFooter.Controls(0), DataDynamics.ActiveReports.Label)

    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        Dim GS As libLockdown.Globals = libLockdown.Globals.GlobalSettings
        ' The counter is raised here, at the end of each page, rather than in the page header,
        ' which is why the header sees the count of earlier pages.
        _iPageNumber += 1
        modPrinting.ReportFooterSettings(lblSiteName)
        ' Only the "Page n of " text is built here; txtPageCount is not set by this code.
        lblPage.Text = "Page " & CType(_iPageNumber, String) & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        'Initialized the page number
        _iPageNumber = 0
        ' The per-page title starts hidden so the first page shows only the report header title;
        ' PageHeader_Format turns it on from page 2.
        lblTitlePerPage.Visible = False
        ' Zeroing the page counter and the total here means running the report again starts at
        ' page 1 with an empty sum.
        _TotalAmount = 0

        ' Establish the shape and lines bacground colors
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle

        ' The first page header is always shown, while later pages follow the user's option for
        ' report headers and footers.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = libLockdown.Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If

        ' Once set visible it stays visible, so every page after the first repeats the title in
        ' its header.
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If

    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' An empty subtitle hides its label rather than leaving a blank line under the title.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' FetchData sets _Transaction to Nothing when the list is exhausted, so the labels are
        ' filled only while a current transaction exists.
        If _Transaction Is Nothing = False Then

            lblDate.Text = _Transaction.DatePosted.ToShortDateString()

            txtComment.Text = _Transaction.PayableTo

            lblNumber.Visible = True

            lblNumber.Text = _Transaction.DisplayCheckNumber

            ' The total grows as each row is formatted, so the footer sum covers exactly the rows
            ' that were formatted.
            Dim Amount As Long = _Transaction.WriteAmount
            _TotalAmount += Amount

            lblAmount.Text = MoneyFormat(Amount)
        End If
    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles MyBase.FetchData

        ' Each call supplies one record. With three filtered transactions, the first three calls
        ' set EOF False, and the fourth sets EOF True, which ends the detail section.
        If _TransactionEnumerator.MoveNext() Then
            eArgs.EOF = False
            _Transaction = _TransactionEnumerator.Current
        Else
            eArgs.EOF = True
            _Transaction = Nothing
        End If

    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        ' Runs after the last detail row, so _TotalAmount already holds the sum of every printed
        ' amount.
        lblTotalAmount.Text = MoneyFormat(_TotalAmount)
    End Sub

#End Region

End Class
