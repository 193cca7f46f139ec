' Prints one detail row per distinct customer across a set of transactions, with subtotal, tax and
' total, plus a photo when enabled. Setting Invoices loads the matching customer entities and
' inventory details, copies one entity per SSNString into _Residents, sorts them and creates the
' enumerator. FetchData then walks that enumerator one row at a time. Detail_Format totals the
' details of every entity that shares the current SSNString, and the report footer prints the
' running sums. Invoices must be set before the report runs, because FetchData reads the
' enumerator created there.
Imports libLockdown

Public Class rptINVCustBillofLading
	Inherits GrapeCity.ActiveReports.SectionReport
	Private _Residents As New CustomerEntityList
	Private _Resident As CustomerEntity
	Private _ResidentEnumerator As CustomerEntityList.CustomerEntitiesEnumerator
	Private _InvoiceDetails As New InventoryDetailList
	Private _PhotoResidents As New FinancialEntityList
	Private _Invoices As TransactionList
	''' <summary>
	''' Running sums for the report footer; cleared at ReportStart and added to for each visible
	''' detail row.
	''' </summary>
	Private _TotalAmount As Long
    Private _NumOrders As Long

    Private _CustomerEntities As New libLockdown.CustomerEntityList
    Public Property CustomerName As String

    Public Property Invoices As TransactionList
        Get
            Return (_Invoices)
        End Get
        Set(value As TransactionList)
            _Invoices = value
            Dim trans As Transaction
            Dim resident As CustomerEntity
            Dim iLast As Integer = 0

            ' The lists are cleared so that setting Invoices again does not keep rows from an
            ' earlier set.
            _Residents.Clear()
            _InvoiceDetails.Clear()
            _CustomerEntities.Clear()


            For Each trans In _Invoices
                _CustomerEntities.DBFind(False, CustomerEntityList.DBFindEnum.ByTransactionID, trans.TransactionID)
                _InvoiceDetails.DBFind(False, libLockdown.InventoryDetailList.DBFindEnum.ByTransactionID, trans.TransactionID)
                ' When the detail count still equals the count recorded after the previous
                ' transaction, the same query is issued once more; iLast then records the
                ' resulting count for the next comparison.
                If _InvoiceDetails.Count = iLast Then
                    _InvoiceDetails.DBFind(False, libLockdown.InventoryDetailList.DBFindEnum.ByTransactionID, trans.TransactionID)
                End If
                iLast = _InvoiceDetails.Count
            Next

            ' Only the first entity seen for each SSNString is copied, so two entities with the
            ' same SSNString produce a single report row.
            For Each resident In _CustomerEntities
                Dim foundResident As CustomerEntity = _Residents.Find(CustomerEntityList.FindEnum.BySSNString, resident.SSNString)
                If foundResident Is Nothing Then
                    _CustomerEntities.CopyInto(_Residents.BaseDataset, "CustomerEntityID = " & resident.CustomerEntityID, DataViewRowState.CurrentRows)
                End If
            Next

            ' The alphabetize option sorts by name only; otherwise rows are ordered by location
            ' first, which groups residents by Location1 and Location2.
            If Globals.GlobalSettings.UserOptions.ReportBillLadingAlpabetize("") = True Then
                _Residents.ActivateFilter("", "LastName ASC, FirstName ASC", DataViewRowState.CurrentRows)
            Else
                _Residents.ActivateFilter("", "Location1 ASC, Location2 ASC, LastName ASC, FirstName ASC", DataViewRowState.CurrentRows)
            End If


            ' The enumerator is taken after the filter so that FetchData sees residents in the
            ' chosen sort order.
            _ResidentEnumerator = _Residents.GetLockedEnumerator

        End Set
    End Property

    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
	Property Title() As String
		Get
			Return (_sTitle)
		End Get
		Set(ByVal value As String)
			_sTitle = value
			' The title also becomes the document name.
			Me.Document.Name = value
		End Set
	End Property
	Property SubTitle() As String

	Public Sub New()
		InitializeComponent()
	End Sub


#Region " Report Events "
	Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
		' The counter advances in the footer, so the page header of the first page still sees
		' zero.
		_iPageNumber += 1
		ReportFooterSettings(lblSiteName)
		lblPage.Text = "Page " & _iPageNumber & " of "
		lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
	End Sub

	Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ReportStart
		_NumOrders = 0
		_TotalAmount = 0
		_iPageNumber = 0
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
	End Sub

	Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format
		lblTitlePerPage.Text = _sTitle
		' The header always shows on the first page; on later pages the ShowReportHeaderFooter
		' option decides.
		If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
		End If

		If _iPageNumber > 0 Then
			lblTitlePerPage.Visible = True
		End If


	End Sub

	Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        lblCustomerName.Text = Me.CustomerName
        If Not String.IsNullOrEmpty(Me.SubTitle) Then
            lblSubTitle.Text = Me.SubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

    End Sub

	Private Sub LoadResidentPhoto()
		' Looks up financial entities by the current resident's SSNString and uses the first
		' match, if there is one.
		_PhotoResidents.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.ResidentIDString, _Resident.SSNString)
		Dim resident As FinancialEntity
		If _PhotoResidents.Count > 0 Then
			resident = _PhotoResidents.Item(0)
		End If
		Try
			If Not (resident Is Nothing) Then
				' With shared folders the image is read from the photo folder; otherwise it comes
				' from the SharedDocument table. In both cases the name is PhotoFile, or BookingID
				' plus ".jpg" when PhotoFile is empty.
				If Globals.GlobalSettings.StationConfig.AllowSharedFolders Then
					'Try to load a resident image if it exists
					If resident.PhotoFile.Length > 0 Then
						picResident.Image = New System.Drawing.Bitmap(System.IO.Path.Combine(Globals.GlobalSettings.UserOptions.PhotoFolder(""), resident.PhotoFile))
					Else
						picResident.Image = New System.Drawing.Bitmap(System.IO.Path.Combine(Globals.GlobalSettings.UserOptions.PhotoFolder(""), resident.BookingID & ".jpg"))
					End If
				Else
					'Can't access photos on shared network drive so must access them from SharedDocument table
					If resident.PhotoFile.Length > 0 Then
						picResident.Image = New System.Drawing.Bitmap(SharedDocument.GetDataByNameAndType(resident.PhotoFile, SharedDocument.FileTypes.PhotoFolder))
					Else
						picResident.Image = New System.Drawing.Bitmap(SharedDocument.GetDataByNameAndType(resident.BookingID & ".jpg", SharedDocument.FileTypes.PhotoFolder))
					End If
				End If
			Else
				picResident.Image = Nothing
			End If
		Catch ex As Exception
			' Any load failure leaves a 1x1 blank image and logs the error to both logs, so the
			' row still prints.
			picResident.Image = New System.Drawing.Bitmap(1, 1)
			Globals.GlobalSettings.Log.WriteEntry("Inventory Receipt Photo Error: " & ex.ToString)
			LogToLog4Net("Inventory Receipt Photo Error: " & ex.ToString, libLockdown.EventLogType.Error, New libLockdown.LogWrapper(Me.GetType))
		End Try
	End Sub

	Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
		Dim iSubtotal As Integer
		Dim iTax As Integer
        Dim iTotal As Integer
        Dim iCount As Integer
        Dim sCustomerEntityList As String = ""
        Dim resident As libLockdown.CustomerEntity

        If _Resident IsNot Nothing Then
            lblID.Text = _Resident.SSNString
            lblName.Text = _Resident.Name
            lblLocation.Text = _Resident.DisplayLocation
            ' Single quotes are doubled so that the SSNString stays a valid literal in the filter
            ' expression.
            _CustomerEntities.ActivateFilter("SSNString = '" & _Resident.SSNString.Replace("'", "''") & "'", "", DataViewRowState.CurrentRows)

            ' Builds an expression such as "CustomerEntityID = 5 OR CustomerEntityID = 9" that
            ' covers every entity sharing this SSNString.
            For Each resident In _CustomerEntities
                If sCustomerEntityList.Trim.Length < 1 Then
                    sCustomerEntityList = "CustomerEntityID = " & resident.CustomerEntityID
                Else
                    sCustomerEntityList &= " OR CustomerEntityID = " & resident.CustomerEntityID
                End If
            Next


            ' The subtotal, tax, total and count are read from these variables after the call.
            _InvoiceDetails.GetResidentTotals(sCustomerEntityList, iSubtotal, iTax, iTotal, iCount, True)

            lblSubtotal.Text = MoneyFormat(iSubtotal)
            lblTax.Text = MoneyFormat(iTax)
            lblTotal.Text = MoneyFormat(iTotal)
            ' Only visible detail rows add to the footer's total and order count.
            If Me.Detail.Visible = True Then
                _TotalAmount += iTotal
                _NumOrders += 1
            End If


            If Globals.GlobalSettings.UserOptions.ResidentPhotosEnabled("") Then LoadResidentPhoto()

            If Globals.GlobalSettings.UserOptions.UseCustomTaxLabel("") Then
                lblTaxLBL.Text = Globals.GlobalSettings.UserOptions.CustomTaxLabel("") & ":"
            End If

        End If
	End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' EOF is set once the sorted residents run out, which ends the report. Location2 is copied
        ' into the bound field for the group header.
        If _ResidentEnumerator.MoveNext Then
            eArgs.EOF = False
            _Resident = _ResidentEnumerator.Current
        Else
            eArgs.EOF = True
            _Resident = Nothing
        End If

        If Not _Resident Is Nothing Then
            Me.Fields("Location2").Value = _Resident.Location2
        Else
            ' The group header is hidden after the last resident.
            Me.gfLocation2.Visible = False
        End If

    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        lblTotalAmount.Text = MoneyFormat(_TotalAmount)
        lblNumResidents.Text = _NumOrders.ToString & " Resident Order(s)"
    End Sub

    Private Sub rptINVCustBillofLading_DataInitialize(sender As Object, e As System.EventArgs) Handles Me.DataInitialize
        ' The Location2 field is registered before any fetch. Showing gfLocation2 is controlled by
        ' the page-break-after-Location2 option.
        Me.Fields.Add("Location2")
        gfLocation2.Visible = Globals.GlobalSettings.UserOptions.ReportBillLadingPageBreakAfterLocation2("")

    End Sub

#End Region
End Class
