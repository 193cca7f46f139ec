' Lists duplicate residents in a report, one detail row per FinancialEntity taken from the
' assigned list. Assigning DuplicateResidents resets an enumerator and a row counter. FetchData
' then advances both and keeps the current resident. Detail_Format fills the name, ID, SSN and
' birthday fields from that resident. The list must be assigned before the report runs, because
' FetchData reads the enumerator.
Imports GrapeCity.ActiveReports
Imports libLockdown

Public Class srptDuplicateResidents

    Private _DuplicateResidents As List(Of FinancialEntity)
    Public Property DuplicateResidents As List(Of FinancialEntity)
        Get
            Return _DuplicateResidents
        End Get
        Set(ByVal value As List(Of FinancialEntity))
            _DuplicateResidents = value
            ' Each assignment restarts enumeration at the first entry; assigning Nothing throws
            ' here.
            _ResidentEnumerator = _DuplicateResidents.GetEnumerator()
            _Index = 0
        End Set
    End Property

    Private _CurrentResident As FinancialEntity

    Private _ResidentEnumerator As IEnumerator(Of FinancialEntity)

    Private _Index As Integer = 0
    Public sShowMerged As Boolean

    Public sResidentBookingID As FinancialEntity.ResidentIDTypes

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        If IsNothing(_CurrentResident) = True Then Exit Sub
        Me.Detail.Visible = True
        If sShowMerged = True Then
            ' A MergeEntityID above zero marks a merged record, which gets a leading asterisk.
            If _CurrentResident.MergeEntityID > 0 Then
                Me.txtResidentName.Text = "*" & _CurrentResident.LastName.Trim & ", " & _CurrentResident.FirstName.Trim
            Else
                Me.txtResidentName.Text = _CurrentResident.LastName.Trim & ", " & _CurrentResident.FirstName.Trim
            End If
        Else
            If _CurrentResident.MergeEntityID > 0 Then
                ' Without sShowMerged, merged records are hidden rather than skipped, so they
                ' still count toward _Index.
                Me.Detail.Visible = False
            Else
                Me.txtResidentName.Text = _CurrentResident.LastName.Trim & ", " & _CurrentResident.FirstName.Trim
            End If
        End If

        If sResidentBookingID = FinancialEntity.ResidentIDTypes.ResidentIDString Then
            Me.txtBookingID.Text = _CurrentResident.ResidentIDString
        Else
            Me.txtBookingID.Text = _CurrentResident.BookingID
        End If
        Me.txtSSN.Text = _CurrentResident.SocialSecurityID
        Me.txtBirthday.Text = _CurrentResident.Birthday

        ' _Index counts fetched rows, so it equals Count only on the last row. With 3 residents,
        ' the third fetch sets _Index to 3 and the separator line is hidden.
        If _Index = _DuplicateResidents.Count Then
            Me.Line1.Visible = False
        Else
            Me.Line1.Visible = True
        End If

    End Sub

    Private Sub srptDebtPayments_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Setting EOF to False requests another detail row; once the enumerator is exhausted, True
        ' ends the report.
        If _ResidentEnumerator.MoveNext Then
            eArgs.EOF = False
            _CurrentResident = _ResidentEnumerator.Current
            _Index += 1
        Else
            eArgs.EOF = True
        End If
    End Sub


End Class
