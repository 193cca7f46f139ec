' Prints one or more residents' phone PINs, one resident per detail section. In single mode the
' caller sets Resident; with FullList on, FetchData walks the enumerator taken from Residents and
' loads each entry into Resident before Detail_Format lays it out. Detail_Format reads the backing
' field _Resident, so both paths feed the same labels.
Imports libLockdown

Public Class rptPinPrintoutThermal

	Public Property Resident As FinancialEntity

    Private _Residents As FinancialEntityList
	''' <summary>
	''' Residents must be assigned before a FullList run, because its setter is the only place the
	''' enumerator is created, and reassigning it restarts enumeration from the beginning.
	''' </summary>
	Public Property Residents As FinancialEntityList
		Get
			Return _Residents
		End Get
		Set(value As FinancialEntityList)
			_Residents = value
			_ResidentEnum = _Residents.GetEnumerator
		End Set
	End Property

	Public Property FullList As Boolean = False
	Private _ResidentEnum As FinancialEntityList.EntityEnumerator

	Private _iPageNumber As Long = 0

	Public Sub New()
		InitializeComponent()
	End Sub

	Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
		_iPageNumber = 0
	End Sub

	Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format

	End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        If IsNothing(_Resident) = False Then
            If libLockdown.Globals.GlobalSettings.UserOptions.PrintResidentIDOnPinReport("") = True Then
                lblResidentID.Visible = True
                lblResidentID.Text = _Resident.PhoneInterfaceResidentID
            Else
                lblResidentID.Visible = False
            End If

            Dim sName As String = ""
            ' Builds "Last [Sur], First [Middle]", e.g. Smith, Jr, John, Lee gives "Smith Jr, John
            ' Lee"; an empty surname gives "Smith, John Lee".
            sName = _Resident.LastName.Trim
            If _Resident.SurName.Trim.Length > 0 Then
                sName &= " " & _Resident.SurName.Trim & ", "
            Else
                sName &= ", "
            End If
            sName &= _Resident.FirstName.Trim
            If _Resident.MiddleName.Trim.Length > 0 Then
                sName &= " " & _Resident.MiddleName.Trim
            End If

            lblResidentName.Text = sName

            lblResidentLocation.Text = _Resident.DisplayLocation


            ' A zero password means no passcode; otherwise 42 pads to "0042".
            If _Resident.PhonePassword = 0 Then
                txtPinNumber.Text = "No Passcode Set"
            Else
                txtPinNumber.Text = _Resident.PhonePassword.ToString.PadLeft(4, "0"c)
            End If

            If libLockdown.Globals.GlobalSettings.UserOptions.PinReportComment1Enabled("") = True Then
                txtDisclaimer1.Text = libLockdown.Globals.GlobalSettings.UserOptions.PinReportComment1("")
                txtDisclaimer1.Visible = True
                ' The second comment is checked only after the first is enabled, so it never shows
                ' alone.
                If libLockdown.Globals.GlobalSettings.UserOptions.PinReportComment2Enabled("") = True Then
                    txtDisclaimer2.Text = libLockdown.Globals.GlobalSettings.UserOptions.PinReportComment2("")
                    txtDisclaimer2.Visible = True
                End If
            End If

        Else
            ' In FullList mode a missing resident is expected once the list is exhausted, so only
            ' single mode throws.
            If FullList = False Then
                Throw New Exception("You need to have an inmate selected to continue")
            End If
        End If


    End Sub

    Private Sub rptPinPrintoutThermal_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        If FullList Then
			' Each resident starts on a new page, and EOF ends the report after the last one.
			If _ResidentEnum.MoveNext Then
				Me.Resident = _ResidentEnum.Current
				Me.Detail.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.Before
				eArgs.EOF = False
			Else
				Me.Resident = Nothing
				eArgs.EOF = True
			End If
		End If
	End Sub

End Class
