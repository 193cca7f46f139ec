' Prints a listing of voided checks from a caller-supplied list, one detail row per record.
' Assigning Data creates the enumerator that FetchData advances, placing each record in
' _CurrentCheck for Detail_Format to write out. Detail_Format also adds to a running check count
' and amount total; ReportStart zeroes both and the report footer prints them. A page counter,
' raised in each page footer, controls how page headers appear, and detail rows alternate
' background colour.
Imports libLockdown

Public Class rptVoidedCheckListing
	''' <summary>
	''' Flipped after every detail row, so the first row is white, the second Gainsboro, and so on.
	''' </summary>
	Dim _Shade As Boolean = False

#Region " Class Level Vars "

	Private _Data As List(Of VoidCheckListingData)
    Public Property Data() As List(Of VoidCheckListingData)
		Get
			Return _Data
		End Get
		Set(value As List(Of VoidCheckListingData))
			_Data = value
			' List enumerators are structures, so it is kept in this field and MoveNext advances
			' the stored copy; assigning Data again restarts from the first record.
			_DataEnum = _Data.GetEnumerator
		End Set
    End Property

	''' <summary>
	''' Only changes the ID column heading; the column still shows ResidentID.
	''' </summary>
	Public Property UseBookingID As Boolean = False
	Private _DataEnum As List(Of VoidCheckListingData).Enumerator
	Private _CheckCount As Int64
	Private _CurrentCheck As VoidCheckListingData
	''' <summary>
	''' Sum of every detailed row's Amount, cleared at ReportStart.
	''' </summary>
	Private _TotalAmount As Int64

	Private _iPageNumber As Int64 = 0
	Private _sTitle As String = ""
	Private _sSubTitle As String = ""
	Private _isResidentDebtBilling As Boolean = False
#End Region

    Private WithEvents txtDateTime As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents lblIDLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtCheckNo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblDateTimeHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txCheckNumheader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblPayToTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtResidentId As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblCommentTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAmountTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblCheckCount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtPayTo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtComment As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtVoidDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtVoidComment As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtVoidedBy As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' The title also becomes the name of the generated document.
            Me.Document.Name = value
        End Set
    End Property

    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(value As String)
            _sSubTitle = value
        End Set
    End Property

    ''' <summary>
    ''' Held as a Boolean but exposed as text; the setter's CBool accepts strings such as "True" or
    ''' "False" and throws InvalidCastException on other text.
    ''' </summary>
    Public Property ResidentDebtBilling() As String
        Get
            Return CStr(_isResidentDebtBilling)
        End Get
        Set(value As String)
            _isResidentDebtBilling = CBool(value)
        End Set
    End Property

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' Raised when each footer formats, so it equals the current page number here and, in the
        ' page header, the number of pages already finished.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & CStr(_iPageNumber) & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString()
    End Sub

    Private Sub rptResidents_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        _CheckCount = 0
        _TotalAmount = 0
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        If UseBookingID Then
            lblIDLabel.Text = "Booking ID"
        Else
            lblIDLabel.Text = "Resident ID"
        End If
        ' No footer has formatted before the first header, so the counter is 0 and page one always
        ' shows its header; later pages follow the user option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If
        ' From the second page on the title is shown in the page header; nothing shown hides it
        ' again.
        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True
    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' An empty subtitle hides the label rather than leaving a blank line.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        txtDateTime.Text = _CurrentCheck.DateTime.ToString()
        txtCheckNo.Text = _CurrentCheck.CheckNumber
        txtResidentId.Text = _CurrentCheck.ResidentID
        txtPayTo.Text = _CurrentCheck.PayTo
        txtComment.Text = _CurrentCheck.Comment
        lblAmount.Text = MoneyFormat(_CurrentCheck.Amount)
        ' Totals build up as rows are formatted, so the footer sees the full sum once all rows are
        ' done.
        _TotalAmount += _CurrentCheck.Amount
        txtVoidDate.Text = _CurrentCheck.VoidedDateTime.ToString()
        txtVoidedBy.Text = _CurrentCheck.VoidedBy
        txtVoidComment.Text = _CurrentCheck.VoidComment
        ' With a non-empty list, each formatted row counts once; three records give a count of 3.
        If Data.Count > 0 Then
            _CheckCount += 1
        End If
        If _Shade Then
            Detail.BackColor = Color.Gainsboro
        Else
            Detail.BackColor = Color.White
        End If
        _Shade = Not _Shade
    End Sub

    Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' When MoveNext returns False the list is exhausted, EOF ends the detail section and the
        ' report moves on to its footer.
        If _DataEnum.MoveNext() Then
            eArgs.EOF = False
            _CurrentCheck = _DataEnum.Current
        Else
            eArgs.EOF = True
            _CurrentCheck = Nothing
        End If
    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' N0 adds digit grouping and no decimals, e.g. 1234 prints as "1,234" under a US culture.
        lblCheckCount.Text = "Number of Checks: " & _CheckCount.ToString("N0")
        lblTotalAmount.Text = MoneyFormat(_TotalAmount)
    End Sub
End Class
