' Fills an ActiveReports section report that prints a resident's name, location and six-digit
' phone passcode, plus signature lines. For a single printout the caller sets Resident before
' running the report. With FullList true, FetchData steps through the enumerator created when
' Residents is assigned, setting Resident for each detail pass until the list runs out.
' DataInitialize registers the ResidentID field that FetchData fills for each record.
Imports libLockdown

Public Class rptPinPrintoutCalbemexThermal

    Public Property Resident As FinancialEntity

	Private _Residents As FinancialEntityList
    ''' <summary>
    ''' Assigning the list also creates a fresh enumerator, so Residents must be set before a
    ''' FullList run, because FetchData reads that enumerator.
    ''' </summary>
    Public Property Residents As FinancialEntityList
		Get
			Return _Residents
		End Get
		Set(value As FinancialEntityList)
			_Residents = value
			_ResidentEnum = CType(_Residents.GetEnumerator(), FinancialEntityList.EntityEnumerator)
		End Set
	End Property

    Public Property FullList As Boolean = False

	Private _ResidentEnum As FinancialEntityList.EntityEnumerator
	Private _iPageNumber As Long = 0


	Private Sub rptTransactions_ReportStart(sender As Object, e As System.EventArgs) Handles Me.ReportStart
		_iPageNumber = 0
	End Sub

	Private Sub PageHeader_Format(sender As Object, e As System.EventArgs) Handles PageHeader.Format
	End Sub

	Private Sub Detail_Format(sender As Object, e As System.EventArgs) Handles Detail.Format

		If _Resident IsNot Nothing Then
			lblResidentName.Text = ResidentName()
			lblResidentLocation.Text = _Resident.DisplayLocation
			txtPinNumber.Text = FormatPhonePassword()
			txtSigDate.Text = DateNow.ToShortDateString
			txtSigName.Text = _Resident.DisplayNameID
			txtSigPin.Text = FormatPhonePassword()
			txtSigNamePrinted1.Text = ResidentName()
			txtSigNamePrinted2.Text = ResidentName()
		ElseIf Me.FullList = False Then
			Throw(New Exception("You need to have an inmate selected to continue"))
		End If

    End Sub

	Private Sub rptPinPrintoutCalbemexThermal_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
		If (Me.FullList = True) Then
			' When MoveNext returns false, Resident is cleared and setting EOF ends the report.
			If _ResidentEnum.MoveNext Then
				Me.Resident = _ResidentEnum.Current
				eArgs.EOF = False
			Else
				Me.Resident = Nothing
				eArgs.EOF = True
			End If
		End If

		' If we are not at the end of the report, then set data
		If (eArgs.EOF = False) Then
			Me.Fields("ResidentID").Value = Me.Resident.ResidentIDString
		End If


	End Sub

	Private Sub rptPinPrintoutCalbemexThermal_DataInitialize(sender As Object, e As EventArgs) Handles Me.DataInitialize
		Me.Fields.Add("ResidentID")
	End Sub
	Private Function FormatPhonePassword() As String

		' Zero means no passcode is set; any other value is padded to six digits, so 4321 prints
		' as "004321".
		If Me._Resident.PhonePassword = 0 Then
			Return ("No Passcode Set")
		End If

		Return (_Resident.PhonePassword.ToString.PadLeft(6, "0"c))

	End Function


	Private Function ResidentName() As String

		Dim lRetVal As String = ""

		' Builds "LastName SurName, FirstName MiddleName", for example "Smith Jones, Ann Lee",
		' prefixed with "ID : " when the option is on. A blank surname or middle name drops its
		' space.
		If Globals.GlobalSettings.UserOptions.PrintResidentIDOnPinReport() Then
			lRetVal = _Resident.PhoneInterfaceResidentID + " : "
		End If

		lRetVal = lRetVal & _Resident.LastName.Trim

		If _Resident.SurName.Trim.Length > 0 Then
			lRetVal = lRetVal + " " + _Resident.SurName.Trim + ", "
		Else
			lRetVal = lRetVal + ", "
		End If

		lRetVal = lRetVal + _Resident.FirstName.Trim

		If _Resident.MiddleName.Trim.Length > 0 Then
			lRetVal = lRetVal + " " + _Resident.MiddleName.Trim
		End If

		Return (lRetVal)
	End Function
End Class
