' Prints a resident's name, location and phone PIN, plus a signature block. It prints either for
' one resident assigned through Resident or, with FullList set, for each resident in Residents,
' each group starting on a new page. In full-list mode FetchData walks an enumerator that is
' created when Residents is assigned, so Residents must be set before the report runs.
' ResidentName and FormatPhonePassword supply the text that both the detail and group-header
' sections display.
Imports libLockdown

Public Class rptPinPrintoutCalbemex

    Private _Resident As FinancialEntity

    Public Property Resident() As FinancialEntity
        Get
            Return _Resident
        End Get
        Set(ByVal Value As FinancialEntity)
            _Resident = Value

        End Set
    End Property

    Private _Residents As FinancialEntityList
    Public Property Residents() As FinancialEntityList
        Get
            Return _Residents
        End Get
        Set(ByVal Value As FinancialEntityList)
            _Residents = Value
            ' The enumerator is rebuilt on every assignment, so setting Residents again restarts
            ' iteration from the first entry.
            _ResidentEnum = _Residents.GetEnumerator
        End Set
    End Property


    Private _FullList As Boolean = False
    Public Property FullList() As Boolean
        Get
            Return _FullList
        End Get
        Set(ByVal value As Boolean)
            _FullList = value
        End Set
    End Property

    Private _ResidentEnum As FinancialEntityList.EntityEnumerator
    Private _iPageNumber As Long = 0

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' Each footer format adds one to the counter, and ReportStart resets it to zero so a rerun
        ' numbers pages from 1 again.
        _iPageNumber += 1

        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Now

    End Sub

    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format

    End Sub


    ''' <summary>
    ''' The result is "ID : Last Sur, First Middle". Empty surname or middle name parts are dropped;
    ''' for example, last "L", first "F" and no others gives "L, F". The ID prefix appears only when
    ''' the user option is on.
    ''' </summary>
    Private Function ResidentName() As String
        Dim sName As String
        sName = ""
        If libLockdown.Globals.GlobalSettings.UserOptions.PrintResidentIDOnPinReport Then
            sName = _Resident.PhoneInterfaceResidentID & " : "
        End If

        sName = sName & _Resident.LastName.Trim
        If _Resident.SurName.Trim.Length > 0 Then
            sName = sName & " " & _Resident.SurName.Trim & ", "
        Else
            sName = sName & ", "
        End If
        sName = sName & _Resident.FirstName.Trim
        If _Resident.MiddleName.Trim.Length > 0 Then
            sName = sName & " " & _Resident.MiddleName.Trim
        End If
        Return sName
    End Function

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format

        If Not _Resident Is Nothing Then
            lblResidentName.Text = ResidentName()
            lblResidentLocation.Text = _Resident.DisplayLocation

            txtPinNumber.Text = FormatPhonePassword()

        Else
            ' Only single mode throws here. In full-list mode Resident becomes Nothing after the
            ' last entry, which is expected.
            If Not FullList Then Throw New Exception("You need to have an inmate selected to continue")
        End If
    End Sub

    Private Sub rptPinPrintoutCalbemex_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        If FullList Then
            ' Each successful MoveNext yields one row and forces a page break before the group
            ' header. Exhaustion sets EOF to end the report.
            If _ResidentEnum.MoveNext Then
                Resident = _ResidentEnum.Current
                Me.GroupHeader1.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.Before
                eArgs.EOF = False
            Else
                Resident = Nothing
                eArgs.EOF = True
            End If
        End If
        If eArgs.EOF = False Then
            ' The ResidentID field registered in DataInitialize receives the current resident's ID
            ' for each row produced.
            Fields("ResidentID").Value = Resident.ResidentIDString
        End If

    End Sub

    Private Sub GroupFooter1_Format(sender As Object, e As EventArgs) Handles GroupFooter1.Format

    End Sub

    Private Sub rptPinPrintoutCalbemex_DataInitialize(sender As Object, e As EventArgs) Handles Me.DataInitialize
        Fields.Add("ResidentID")
    End Sub

    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format
        ' The signature block is filled only while a resident is current.
        If Not _Resident Is Nothing Then
            txtSigDate.Text = modMisc.DateNow
            txtSigName.Text = _Resident.DisplayNameID
            txtSigPin.Text = FormatPhonePassword()
            txtSigNamePrinted1.Text = ResidentName()
            txtSigNamePrinted2.Text = ResidentName()

        End If
    End Sub

    Private Function FormatPhonePassword() As String
        Dim FormattedPinNumber As String

        ' A zero password means none is set. Other values are left-padded to six digits, so 4217
        ' becomes "004217", while longer values stay unchanged.
        If _Resident.PhonePassword = 0 Then
            FormattedPinNumber = "No Passcode Set"
        Else
            FormattedPinNumber = _Resident.PhonePassword.ToString().PadLeft(6, "0"c)
        End If

        Return FormattedPinNumber
    End Function

End Class
