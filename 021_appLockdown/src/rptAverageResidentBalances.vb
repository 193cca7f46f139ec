' Builds a paged report of each financial entity's average daily balance, average cleared deposit
' and current balance over a date range. The caller sets Entities, and optionally StartDate,
' EndDate and UseDateRange, before the report runs. FetchData then moves to one entity per detail
' row, and Detail_Format reads that current entity to fill the row's labels. When UseDateRange is
' False, each row works out its own range from the entity's open and close dates. The page header
' and footer events fill in the title, subtitle, page counter and print time.
Option Strict Off
Option Explicit On
Imports libLockdown

Partial Public Class rptAverageResidentBalances

    ''' <summary>
    ''' Counts formatted page footers. ReportStart resets it to zero, so a rerun starts again at
    ''' page 1.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""
    Public Property Title() As String
        Get
            Title = _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value

            ' The title also becomes the document name.
            Me.Document.Name = Value
        End Set
    End Property

    Public Property SubTitle() As String
        Get
            SubTitle = _sSubTitle
        End Get
        Set(ByVal Value As String)
            _sSubTitle = Value
        End Set
    End Property

    Public Sub New()

        InitializeComponent()

    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format

        _iPageNumber += 1
        Call ReportFooterSettings(Me.lblSiteName)
        Me.lblPage.Text = "Page " & _iPageNumber & " of "
        Me.lblPrintDate.Text = "Printed " & Date.Now
    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart

        _iPageNumber = 0


        'This is to make the page footer stretch to the width of the report
        'so the line will actually stretch all the way not matter what width
        'the report is
        Call FormatPageFooter(Me.PageFooter)
        Call FormatPageHeader(Me.PageHeader)

    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format

        Me.PageHeader.Visible = True

        Me.lblTitle.Text = _sTitle
        ' An empty subtitle hides its label, so no blank line is shown under the title.
        If _sSubTitle.Length > 0 Then
            Me.lblSubTitle.Text = _sSubTitle
            Me.lblSubTitle.Visible = True
        Else
            Me.lblSubTitle.Visible = False
        End If

    End Sub

    Private _CurrentEntity As FinancialEntity
    Private _Entities As FinancialEntityList
    Private _ResidentEnumerator As FinancialEntityList.EntityEnumerator

    Public Property Entities() As FinancialEntityList
        Set(ByVal value As FinancialEntityList)
            _Entities = value
            ' Entities must be set before the report runs, because FetchData calls MoveNext on the
            ' enumerator taken here. Assigning Entities again restarts the enumeration from the
            ' first entity.
            _ResidentEnumerator = _Entities.GetEnumerator()
        End Set
        Get
            Return _Entities
        End Get
    End Property

    Private Sub AverageResidentBalances_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData

        ' Each MoveNext yields one detail row. When the list runs out, EOF ends the report and the
        ' current entity is cleared so Detail_Format skips that pass.
        If _ResidentEnumerator.MoveNext Then
            _CurrentEntity = _ResidentEnumerator.Current
            eArgs.EOF = False
        Else
            eArgs.EOF = True
            _CurrentEntity = Nothing
        End If

    End Sub

    Private _StartDate As Date = DefaultDate
    Public Property StartDate() As Date
        Get
            Return _StartDate
        End Get
        Set(ByVal value As Date)
            _StartDate = value
        End Set
    End Property

    Private _EndDate As Date = DefaultDate
    Public Property EndDate() As Date
        Get
            Return _EndDate
        End Get
        Set(ByVal value As Date)
            _EndDate = value
        End Set
    End Property

    Private _UseDateRange As Boolean
    Public Shadows Property UseDateRange() As Boolean
        Get
            Return _UseDateRange
        End Get
        Set(ByVal value As Boolean)
            _UseDateRange = value
        End Set
    End Property

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format


        If _CurrentEntity IsNot Nothing Then

            Dim oAccount As Account = _CurrentEntity.GetPrimaryAccount

            ' Without a fixed range, the public StartDate and EndDate are overwritten per row.
            ' After the run they hold the last entity's values. An inactive entity ends at its
            ' close date only when it closed after it opened; otherwise the range ends today.
            If _UseDateRange = False Then
                Me.StartDate = _CurrentEntity.DateOpened
                Me.EndDate = Date.Today
                If Not _CurrentEntity.IsActive Then
                    If _CurrentEntity.DateClosed > StartDate Then
                        EndDate = _CurrentEntity.DateClosed
                    End If
                End If
            End If
            'Get Average Balance
            'Get Average Deposit
            Dim oTransactionList As New TransactionList()
            oTransactionList.DBFind(True, TransactionList.DBFindEnum.ByEntityID_ALL, _CurrentEntity.EntityID, Nothing, Nothing, StartDate, EndDate)
            Dim lAvgDeposits As Int64 = oTransactionList.AvgClrAmount
            ' EndDate's time part is dropped here, but StartDate is passed as it stands.
            Dim lAvgBalance As Int64 = oAccount.GetAverageDailyBalance(StartDate, EndDate.Date)
            ' The count includes both ends. A range that starts and ends on the same day gives 0 +
            ' 1 = 1, and a range with ten days between the dates gives 11. Option Strict Off lets
            ' the Double from Ceiling be assigned to an Integer.
            Dim iTotalDays As Integer = Math.Ceiling(EndDate.Date.Subtract(StartDate.Date).TotalDays + 1)


            Me.lblResidentID.Text = _CurrentEntity.ResidentIDString
            Me.lblResidentName.Text = _CurrentEntity.Name
            Me.lblTotalDays.Text = iTotalDays
            Me.lblBalAverage.Text = MoneyFormat(lAvgBalance)
            Me.lblDepAverage.Text = MoneyFormat(lAvgDeposits)
            Me.lblCurrentBalance.Text = MoneyFormat(oAccount.Balance)

        End If


    End Sub

End Class
