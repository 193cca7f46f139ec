' Prints a list of residents, one detail row each, and for any merged resident shows the ID, name
' and active state of the resident it points to. Assigning Residents creates the enumerator.
' FetchData then moves it one step per row into _Resident, and Detail_Format reads that resident
' and looks up its merge target through _tmpResidents. The page counter is reset at ReportStart
' and raised in each page footer, and the page header reads it to decide what to show. Residents
' must be assigned before the report runs, because only its setter creates the enumerator.
Imports libLockdown
Imports libLockdown.Globals

Public Class rptResidentMerges
    Inherits GrapeCity.ActiveReports.SectionReport
    ' Private variables
    Public _Residents As New FinancialEntityList
    Private _Resident As FinancialEntity
    Private _ResidentEnumerator As FinancialEntityList.EntityEnumerator
    ''' <summary>
    ''' Reused lookup list; each DBFind call refills it with the merge target of the current row.
    ''' </summary>
    Private _tmpResidents As New FinancialEntityList

    ''' <summary>
    ''' Counts the page footers formatted so far, so it is still 0 while the first page header
    ''' formats.
    ''' </summary>
    Dim _iPageNumber As Long = 0
    Dim _sTitle As String = ""
    Dim _sSubTitle As String = ""

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ' Public variables
    Public Property Residents As FinancialEntityList
        Get
            Return _Residents
        End Get
        Set(value As FinancialEntityList)
            _Residents = value
            ' Replacing the list starts a new enumeration from its first entry.
            _ResidentEnumerator = _Residents.GetEnumerator
        End Set
    End Property
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            Me.Document.Name = Value
        End Set
    End Property
    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get

        Set(ByVal Value As String)
            _sSubTitle = Value
        End Set
    End Property

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal eArgs As System.EventArgs) Handles PageFooter.Format
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal eArgs As System.EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
        'format the different sections
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

    End Sub
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal eArgs As System.EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The first page always shows its header; later pages follow the user's
        ' ShowReportHeaderFooter option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal eArgs As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub


    Private Sub Detail_Format(ByVal sender As Object, ByVal eArgs As System.EventArgs) Handles Detail.Format
        If Not _Resident Is Nothing Then
            With _Resident
                Detail.Visible = True
                lblID.Text = .ResidentIDString
                lblName.Text = .Name
                lblMergeID.Visible = False
                lblClosed.Visible = False
                ' A MergeEntityID of 0 or less means no merge, so the merge and closed labels stay
                ' hidden by the reset above.
                If .MergeEntityID > 0 Then
                    _tmpResidents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, .MergeEntityID)
                    If _tmpResidents.Count > 0 Then

                    With _tmpResidents(0)
                        lblMergeID.Visible = True
                        lblMergeID.Text = .ResidentIDString
                        ' The name is replaced by the merge target's name, so a merged row shows
                        ' the target's name next to the original resident ID.
                        lblName.Text = .Name
                        lblClosed.Visible = Not .IsActive
                    End With
                    End If
                End If

            End With
        End If

    End Sub

    Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        ' Setting EOF to True once the enumerator is exhausted ends the detail rows. Clearing
        ' _Resident stops Detail_Format from reusing the last entry.
        If _ResidentEnumerator.MoveNext Then
            eArgs.EOF = False
            _Resident = _ResidentEnumerator.Current
        Else
            eArgs.EOF = True
            _Resident = Nothing
        End If
    End Sub


End Class
