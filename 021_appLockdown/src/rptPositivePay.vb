' Prints one row per check from the TransactionList set through Checks. FetchData pulls checks one
' at a time from a locked enumerator, and the Detail format handler fills the row labels and adds
' each check to a running count and amount total that the report footer prints. ReportStart resets
' the page number, count and total, and takes a new enumerator when a previous run has used the
' old one, so one instance can run more than once. The page header shows the bank account number
' and the print date, and the page footer numbers pages from its own counter. Checks must be
' assigned before the report runs.
Imports DDCssLib
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel
Imports System.ComponentModel
Imports libLockdown

Public Class rptPositivePay
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Always reports on the first configured bank account, read when the report is constructed.
    ''' </summary>
    Private _BankAccount As BankAccount = Globals.GlobalSettings.BankAccounts(0)
    Private _Checks As New TransactionList
    ''' <summary>
    ''' Stays Nothing until FetchData yields the first check, and the Detail handler skips the row
    ''' while it is Nothing.
    ''' </summary>
    Dim _Check As Transaction
    Dim _ChecksEnumerator As TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' Tells ReportStart whether the current enumerator has been read from. An enumerator the
    ''' Checks setter created and nothing has read yet is kept, and one that FetchData has read is
    ''' replaced.
    ''' </summary>
    Dim _ChecksEnumeratorUsed As Boolean = False
    Dim _Count As Integer = 0
    ''' <summary>
    ''' Sum of WriteAmount over every detail row formatted in this run. It is formatted by
    ''' MoneyFormatShort only in the report footer.
    ''' </summary>
    Dim _FileTotal As Long = 0

    ''' <summary>
    ''' Counts page footers formatted so far. The page header reads it before the footer of the same
    ''' page increments it.
    ''' </summary>
    Private _iPageNumber As Int64 = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

#Region "Properties"

    Public Property Checks() As TransactionList
        Get
            Return _Checks
        End Get
        Set(ByVal value As TransactionList)
            _Checks = value
            ' The sort runs before the enumerator is taken, so rows print in ascending
            ' check-number order. CurrentRows leaves out deleted rows.
            _Checks.ActivateFilter("", "CheckNumber ASC", DataViewRowState.CurrentRows)
            _ChecksEnumerator = _Checks.GetLockedEnumerator
        End Set
    End Property

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
            ' The document takes the same name as the title shown on the page.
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

#End Region

    Sub New()

        InitializeComponent()

    End Sub

    Private Sub PageFooter_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' Incremented before the label is built, so the first footer reads "Page 1 of" and the
        ' header of page two sees 1.
        _iPageNumber += 1
        modPrinting.ReportFooterSettings(Me.lblSiteName)
        ' The total after "of" comes from txtPageCount, a PageCount summary.
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & DateTime.Now
    End Sub

    Private Sub CommAdj_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Resets the counters so a rerun numbers its pages from 1 and prints every check again.
        _iPageNumber = 0
        _Count = 0
        _FileTotal = 0
        ' A first run keeps the enumerator from the Checks setter, and a rerun needs a new one
        ' because the old one is at its end.
        If _ChecksEnumeratorUsed Then
            _ChecksEnumerator = _Checks.GetLockedEnumerator
            _ChecksEnumeratorUsed = False
        End If
        ' These run after the counters are cleared and before any section formats, so the shared
        ' section settings apply from the first page.
        FormatHeader(Me.ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        Me.lblTitlePerPage.Text = _sTitle
        ' The page header formats before the page footer increments the counter, so 0 means the
        ' first page. That page always shows its header, and later pages follow the user option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If
        ' From the second page on the title is repeated here, because page one has it in the
        ' report header.
        If _iPageNumber > 0 Then
            ' The label is hidden by the designer settings, and nothing in this class hides it
            ' again.
            Me.lblTitlePerPage.Visible = True
        End If
        ' Every page shows the same account, the one fixed when the report was constructed.
        lblAccountNum.Text = _BankAccount.AccountNumber
        ' The file date is the print date, not a check date.
        lblFileDate.Text = DateTime.Now.ToShortDateString()
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle

        ' An empty subtitle hides the label, so the designer placeholder text "Subtitle" never
        ' prints.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        ' The footer formats after the last detail row, so the total covers every check. For
        ' example, checks of 100, 250 and 50 give a count of 3 and a total of 400 passed to
        ' MoneyFormatShort.
        lblGrandTotal.Text = MoneyFormatShort(_FileTotal)
        ' The Integer count is converted implicitly to text.
        lblCountFTR.Text = _Count
    End Sub

    ''' <summary>
    ''' Each formatted row adds to the file total and count shown in the report footer. Voided
    ''' checks are included in both.
    ''' </summary>
    Public Sub PRITANIXViewSummary_DetailFormat(ByVal Sender As Object, ByVal e As EventArgs) Handles Detail.Format
        Dim _FinancialEntities As FinancialEntityList
        Dim _FinancialEntity As FinancialEntity

        'FieldName and Data for a Checking Account Transaction.  The resulting did not set field names just give End User data
        If Not _Check Is Nothing Then

            _FinancialEntities = New FinancialEntityList
            ' A new list and a database lookup are made for each check row, using the check's
            ' PrimaryEntityID as the EntityID.
            _FinancialEntities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Check.PrimaryEntityID)
            ' Expects the lookup by PrimaryEntityID to return at least one entity.
            _FinancialEntity = _FinancialEntities.Item(0)

            ' Resident payees show their resident ID, and every other group shows the entity name.
            If _FinancialEntity.EntityGroup <> FinancialEntity.EntityGroupEnum.Resident Then
                lblAccount.Text = _FinancialEntity.Name
            Else
                lblAccount.Text = _FinancialEntity.ResidentIDString
            End If

            lblCheckNum.Text = _Check.CheckNumber
            lblCheckDate.Text = _Check.DatePosted.ToShortDateString
            lblCheckAmount.Text = MoneyFormatShort(_Check.WriteAmount)
            ' Voided checks still print, marked "Y" in the Void column. Other checks leave it
            ' blank.
            If _Check.IsVoided = True Then
                lblIsVoid.Text = "Y"
            Else
                lblIsVoid.Text = ""
            End If
            lblPayee.Text = _Check.PayableTo

            ' The totals grow only inside the Nothing check, so a row formatted with no fetched
            ' check adds nothing.
            _FileTotal += _Check.WriteAmount
            _Count += 1
        End If
    End Sub

    ''' <summary>
    ''' ActiveReports calls this once per detail row. EOF is set to False only while the enumerator
    ''' yields a check, so leaving it untouched after the last check ends the rows. Checks must be
    ''' assigned first, because the enumerator is first created in that setter.
    ''' </summary>
    Public Sub PRITANIXViewSummary_FetchData(ByVal Sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData
        ' Set on every call, including the last call that finds no check, so any run that fetched
        ' marks the enumerator as used.
        _ChecksEnumeratorUsed = True
        ' If MoveNext returns False, _Check keeps the last check and EOF is not changed, which
        ' ends the rows.
        If _ChecksEnumerator.MoveNext = True Then
            _Check = _ChecksEnumerator.Current
            eArgs.EOF = False
        End If
    End Sub

    ''' <summary>
    ''' The sections are declared WithEvents so the Handles clauses above can attach the Format
    ''' handlers.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private Shape1 As Shape
    Private lblTitle As Label
    Private Shape2 As Shape
    Private Shape3 As Shape
    Private Shape4 As Shape
    Private Shape5 As Shape
    Private Shape8 As Shape
    Private Shape11 As Shape
    Private Shape12 As Shape
    Private Shape13 As Shape
    Private lblSubTitle As Label
    Private Shape15 As Shape
    Private lblTitlePerPage As Label
    Private lblAccountHDR As Label
    Private lblCheckNumHDR As Label
    Private lblCheckDateHDR As Label
    Private lblPayeeHDR As Label
    Private lblVoidHDR As Label
    Private lblCheckAmountHDR As Label
    Private Line5 As Line
    Private Line6 As Line
    Private lblAccountNumHDR As Label
    Private lblFileDateHDR As Label
    Private lblFileDate As Label
    Private lblAccountNum As Label
    Private lblAccount As Label
    Private lblCheckNum As Label
    Private lblCheckDate As Label
    Private lblCheckAmount As Label
    Private lblIsVoid As Label
    ''' <summary>
    ''' Unlike the other detail fields, the payee is a TextBox. Its designer text is replaced for
    ''' each row.
    ''' </summary>
    Private lblPayee As TextBox
    Private lblSiteName As Label
    Private Line1 As Line
    Private lblPage As Label
    ''' <summary>
    ''' Its PageCount summary supplies the total page count that follows the "of" in lblPage.
    ''' </summary>
    Private txtPageCount As TextBox
    Private lblPrintDate As Label
    Private lblGrandTTLFTR As Label
    Private lblGrandTotal As Label
    Private Line7 As Line
    Private lblCountFTR As Label
    Private Label2 As Label
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptPositivePay))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape5 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape8 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape11 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape12 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape13 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblSubTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape15 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccountHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCheckNumHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCheckDateHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPayeeHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblVoidHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCheckAmountHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblAccountNumHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFileDateHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFileDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccountNum = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCheckNum = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCheckDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCheckAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblIsVoid = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPayee = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGrandTTLFTR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGrandTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblCountFTR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCheckNumHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCheckDateHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayeeHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVoidHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCheckAmountHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountNumHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFileDateHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFileDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCheckNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCheckDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCheckAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblIsVoid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrandTTLFTR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrandTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCountFTR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblAccount, Me.lblCheckNum, Me.lblCheckDate, Me.lblCheckAmount, Me.lblIsVoid, Me.lblPayee})
        Me.Detail.Height = 0.2076389!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape1, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.lblSubTitle})
        Me.ReportHeader.Height = 1.075!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblGrandTTLFTR, Me.lblGrandTotal, Me.Line7, Me.lblCountFTR, Me.Label2})
        Me.ReportFooter.Height = 0.2597222!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape15, Me.lblTitlePerPage, Me.lblAccountHDR, Me.lblCheckNumHDR, Me.lblCheckDateHDR, Me.lblPayeeHDR, Me.lblVoidHDR, Me.lblCheckAmountHDR, Me.Line5, Me.Line6, Me.lblAccountNumHDR, Me.lblFileDateHDR, Me.lblFileDate, Me.lblAccountNum})
        Me.PageHeader.Height = 0.8229167!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.25!
        Me.PageFooter.Name = "PageFooter"
        '
        'Shape1
        '
        Me.Shape1.Height = 0.625!
        Me.Shape1.Left = 0.5!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0!
        Me.Shape1.Width = 6.3125!
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.375!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 0.9375!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.0625!
        Me.lblTitle.Width = 5.5!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 0.5625!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.125!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 0.5625!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.25!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 0.6875!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.25!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 0.5625!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.375!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 6.6875!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.375!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 6.6875!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.25!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 6.5625!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.25!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 6.6875!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 0.9375!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "font-size: 9.75pt; text-align: center; vertical-align: middle"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.625!
        Me.lblSubTitle.Width = 5.5!
        '
        'Shape15
        '
        Me.Shape15.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape15.Height = 0.4375!
        Me.Shape15.Left = 0.125!
        Me.Shape15.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape15.Name = "Shape15"
        Me.Shape15.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape15.Top = 0.375!
        Me.Shape15.Width = 7.125!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 0.9375!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0.0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'lblAccountHDR
        '
        Me.lblAccountHDR.Height = 0.2!
        Me.lblAccountHDR.HyperLink = Nothing
        Me.lblAccountHDR.Left = 0.125!
        Me.lblAccountHDR.Name = "lblAccountHDR"
        Me.lblAccountHDR.Style = "text-align: left"
        Me.lblAccountHDR.Text = "Account"
        Me.lblAccountHDR.Top = 0.375!
        Me.lblAccountHDR.Width = 0.9375!
        '
        'lblCheckNumHDR
        '
        Me.lblCheckNumHDR.Height = 0.2!
        Me.lblCheckNumHDR.HyperLink = Nothing
        Me.lblCheckNumHDR.Left = 1.125!
        Me.lblCheckNumHDR.Name = "lblCheckNumHDR"
        Me.lblCheckNumHDR.Style = "text-align: left"
        Me.lblCheckNumHDR.Text = "Check #"
        Me.lblCheckNumHDR.Top = 0.375!
        Me.lblCheckNumHDR.Width = 0.625!
        '
        'lblCheckDateHDR
        '
        Me.lblCheckDateHDR.Height = 0.2!
        Me.lblCheckDateHDR.HyperLink = Nothing
        Me.lblCheckDateHDR.Left = 1.8125!
        Me.lblCheckDateHDR.Name = "lblCheckDateHDR"
        Me.lblCheckDateHDR.Style = "text-align: right"
        Me.lblCheckDateHDR.Text = "Check Date"
        Me.lblCheckDateHDR.Top = 0.375!
        Me.lblCheckDateHDR.Width = 0.90625!
        '
        'lblPayeeHDR
        '
        Me.lblPayeeHDR.Height = 0.2!
        Me.lblPayeeHDR.HyperLink = Nothing
        Me.lblPayeeHDR.Left = 4.0625!
        Me.lblPayeeHDR.Name = "lblPayeeHDR"
        Me.lblPayeeHDR.Style = "text-align: left"
        Me.lblPayeeHDR.Text = "Payee"
        Me.lblPayeeHDR.Top = 0.375!
        Me.lblPayeeHDR.Width = 3.1875!
        '
        'lblVoidHDR
        '
        Me.lblVoidHDR.Height = 0.2!
        Me.lblVoidHDR.HyperLink = Nothing
        Me.lblVoidHDR.Left = 3.625!
        Me.lblVoidHDR.Name = "lblVoidHDR"
        Me.lblVoidHDR.Style = "text-align: left"
        Me.lblVoidHDR.Text = "Void"
        Me.lblVoidHDR.Top = 0.375!
        Me.lblVoidHDR.Width = 0.375!
        '
        'lblCheckAmountHDR
        '
        Me.lblCheckAmountHDR.Height = 0.2!
        Me.lblCheckAmountHDR.HyperLink = Nothing
        Me.lblCheckAmountHDR.Left = 2.8125!
        Me.lblCheckAmountHDR.Name = "lblCheckAmountHDR"
        Me.lblCheckAmountHDR.Style = "text-align: right"
        Me.lblCheckAmountHDR.Text = "Check Amt"
        Me.lblCheckAmountHDR.Top = 0.375!
        Me.lblCheckAmountHDR.Width = 0.75!
        '
        'Line5
        '
        Me.Line5.Height = 0.0!
        Me.Line5.Left = 0.125!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0.375!
        Me.Line5.Width = 7.125!
        Me.Line5.X1 = 0.125!
        Me.Line5.X2 = 7.25!
        Me.Line5.Y1 = 0.375!
        Me.Line5.Y2 = 0.375!
        '
        'Line6
        '
        Me.Line6.Height = 0.0!
        Me.Line6.Left = 0.125!
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 0.8125!
        Me.Line6.Width = 7.125!
        Me.Line6.X1 = 0.125!
        Me.Line6.X2 = 7.25!
        Me.Line6.Y1 = 0.8125!
        Me.Line6.Y2 = 0.8125!
        '
        'lblAccountNumHDR
        '
        Me.lblAccountNumHDR.Height = 0.2!
        Me.lblAccountNumHDR.HyperLink = Nothing
        Me.lblAccountNumHDR.Left = 0.9375!
        Me.lblAccountNumHDR.Name = "lblAccountNumHDR"
        Me.lblAccountNumHDR.Style = "text-align: right"
        Me.lblAccountNumHDR.Text = "Account #:"
        Me.lblAccountNumHDR.Top = 0.625!
        Me.lblAccountNumHDR.Width = 0.9375!
        '
        'lblFileDateHDR
        '
        Me.lblFileDateHDR.Height = 0.2!
        Me.lblFileDateHDR.HyperLink = Nothing
        Me.lblFileDateHDR.Left = 3.6875!
        Me.lblFileDateHDR.Name = "lblFileDateHDR"
        Me.lblFileDateHDR.Style = "text-align: right"
        Me.lblFileDateHDR.Text = "File Date:"
        Me.lblFileDateHDR.Top = 0.625!
        Me.lblFileDateHDR.Width = 0.9375!
        '
        'lblFileDate
        '
        Me.lblFileDate.Height = 0.2!
        Me.lblFileDate.HyperLink = Nothing
        Me.lblFileDate.Left = 4.625!
        Me.lblFileDate.Name = "lblFileDate"
        Me.lblFileDate.Style = "text-align: right"
        Me.lblFileDate.Text = ""
        Me.lblFileDate.Top = 0.625!
        Me.lblFileDate.Width = 0.9375!
        '
        'lblAccountNum
        '
        Me.lblAccountNum.Height = 0.2!
        Me.lblAccountNum.HyperLink = Nothing
        Me.lblAccountNum.Left = 1.875!
        Me.lblAccountNum.Name = "lblAccountNum"
        Me.lblAccountNum.Style = "text-align: right"
        Me.lblAccountNum.Text = ""
        Me.lblAccountNum.Top = 0.625!
        Me.lblAccountNum.Width = 0.875!
        '
        'lblAccount
        '
        Me.lblAccount.Height = 0.2!
        Me.lblAccount.HyperLink = Nothing
        Me.lblAccount.Left = 0.125!
        Me.lblAccount.Name = "lblAccount"
        Me.lblAccount.Style = "text-align: left"
        Me.lblAccount.Text = ""
        Me.lblAccount.Top = 0.0!
        Me.lblAccount.Width = 0.9375!
        '
        'lblCheckNum
        '
        Me.lblCheckNum.Height = 0.2!
        Me.lblCheckNum.HyperLink = Nothing
        Me.lblCheckNum.Left = 1.125!
        Me.lblCheckNum.Name = "lblCheckNum"
        Me.lblCheckNum.Style = "text-align: right"
        Me.lblCheckNum.Text = ""
        Me.lblCheckNum.Top = 0.0!
        Me.lblCheckNum.Width = 0.625!
        '
        'lblCheckDate
        '
        Me.lblCheckDate.Height = 0.2!
        Me.lblCheckDate.HyperLink = Nothing
        Me.lblCheckDate.Left = 1.8125!
        Me.lblCheckDate.Name = "lblCheckDate"
        Me.lblCheckDate.Style = "text-align: right"
        Me.lblCheckDate.Text = ""
        Me.lblCheckDate.Top = 0.0!
        Me.lblCheckDate.Width = 0.90625!
        '
        'lblCheckAmount
        '
        Me.lblCheckAmount.Height = 0.2!
        Me.lblCheckAmount.HyperLink = Nothing
        Me.lblCheckAmount.Left = 2.8125!
        Me.lblCheckAmount.Name = "lblCheckAmount"
        Me.lblCheckAmount.Style = "text-align: right"
        Me.lblCheckAmount.Text = ""
        Me.lblCheckAmount.Top = 0.0!
        Me.lblCheckAmount.Width = 0.75!
        '
        'lblIsVoid
        '
        Me.lblIsVoid.Height = 0.2!
        Me.lblIsVoid.HyperLink = Nothing
        Me.lblIsVoid.Left = 3.625!
        Me.lblIsVoid.Name = "lblIsVoid"
        Me.lblIsVoid.Style = "text-align: left"
        Me.lblIsVoid.Text = ""
        Me.lblIsVoid.Top = 0.0!
        Me.lblIsVoid.Width = 0.375!
        '
        'lblPayee
        '
        Me.lblPayee.Height = 0.1875!
        Me.lblPayee.Left = 4.0625!
        Me.lblPayee.Name = "lblPayee"
        Me.lblPayee.Text = "Officer"
        Me.lblPayee.Top = 0.0!
        Me.lblPayee.Width = 3.1875!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 2.1875!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.0!
        Me.lblSiteName.Width = 3.1875!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.5!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0!
        Me.Line1.Width = 6.3125!
        Me.Line1.X1 = 0.5!
        Me.Line1.X2 = 6.8125!
        Me.Line1.Y1 = 0.0!
        Me.Line1.Y2 = 0.0!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 5.8125!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.0!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 6.5!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "font-size: 8.25pt"
        Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPageCount.Top = 0.0!
        Me.txtPageCount.Width = 0.3125!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.2!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 0.5!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018"
        Me.lblPrintDate.Top = 0.0!
        Me.lblPrintDate.Width = 1.625!
        '
        'lblGrandTTLFTR
        '
        Me.lblGrandTTLFTR.Height = 0.2!
        Me.lblGrandTTLFTR.HyperLink = Nothing
        Me.lblGrandTTLFTR.Left = 5.4375!
        Me.lblGrandTTLFTR.Name = "lblGrandTTLFTR"
        Me.lblGrandTTLFTR.Style = "font-weight: bold; text-align: right"
        Me.lblGrandTTLFTR.Text = "File Total:"
        Me.lblGrandTTLFTR.Top = 0.0!
        Me.lblGrandTTLFTR.Width = 0.84375!
        '
        'lblGrandTotal
        '
        Me.lblGrandTotal.Height = 0.2!
        Me.lblGrandTotal.HyperLink = Nothing
        Me.lblGrandTotal.Left = 6.3125!
        Me.lblGrandTotal.Name = "lblGrandTotal"
        Me.lblGrandTotal.Style = "font-weight: normal; text-align: right"
        Me.lblGrandTotal.Text = "54,232.73"
        Me.lblGrandTotal.Top = 0.0!
        Me.lblGrandTotal.Width = 0.9375!
        '
        'Line7
        '
        Me.Line7.Height = 0.0!
        Me.Line7.Left = 0.125!
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 0.0!
        Me.Line7.Width = 7.125!
        Me.Line7.X1 = 0.125!
        Me.Line7.X2 = 7.25!
        Me.Line7.Y1 = 0.0!
        Me.Line7.Y2 = 0.0!
        '
        'lblCountFTR
        '
        Me.lblCountFTR.Height = 0.2!
        Me.lblCountFTR.HyperLink = Nothing
        Me.lblCountFTR.Left = 2.5!
        Me.lblCountFTR.Name = "lblCountFTR"
        Me.lblCountFTR.Style = "font-weight: normal; text-align: left"
        Me.lblCountFTR.Text = "Amount"
        Me.lblCountFTR.Top = 0.0!
        Me.lblCountFTR.Width = 0.7604167!
        '
        'Label2
        '
        Me.Label2.Height = 0.2!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 1.875!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-weight: bold; text-align: right"
        Me.Label2.Text = "COUNT:"
        Me.Label2.Top = 0.0!
        Me.Label2.Width = 0.625!
        '
        'rptPositivePay
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.322917!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" &
                        "-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; " &
                        "font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" &
                        "-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCheckNumHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCheckDateHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayeeHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVoidHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCheckAmountHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountNumHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFileDateHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFileDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCheckNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCheckDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCheckAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblIsVoid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrandTTLFTR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrandTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCountFTR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
