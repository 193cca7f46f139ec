' Builds a phone-time file for one invoice with fixed-width, comma-separated text. For each
' resident with orders on the invoice, it sums the positive line totals whose product code is in a
' configured list. Each resident with a nonzero sum gets one 80-character record, and the records
' sit between HEADER and FOOTER lines that carry the file name, the finalized time and the record
' count. ExportFolder must be set before Export; depending on the station's shared-folder setting,
' the text is either written straight to that folder or passed to PEGeneric.CreatePendingExport.
Imports System.IO

Public Class DRABEVOCommissaryPhoneTimeExport

	Private PhoneTimeFile As StreamWriter
	Private Enum PhoneTimeFormat
		RecordNumber
		InmateID
		Active
		Amount
	End Enum
	Private _Delimiter As String = ","

	''' <summary>
	''' Not reset inside Export, so a second call on the same instance continues the numbering, and
	''' its header count is cumulative.
	''' </summary>
	Private _RecordNumber As Integer = 0

	Private _ExportFolder As String
	Public Property ExportFolder() As String
		Get
			Return _ExportFolder
		End Get
		Set(ByVal value As String)
			' Setting the folder creates it if it does not exist.
			_ExportFolder = value
			Dim dirinfo As New DirectoryInfo(_ExportFolder)
			If dirinfo.Exists = False Then dirinfo.Create()
		End Set
	End Property

	Public Sub Export(ByVal InvoiceID As Int64)
		Dim details As New InvoiceDetailList
		Dim entities As New FinancialEntityList
		Dim invoices As New InvoiceList
		Dim inv As Invoice
		Dim phonetime As Integer
		Dim RecordText As String = ""
		Dim DestinationFileName As String

		Try
			invoices.DBFind(InvoiceList.DBFindEnum.ByInvoiceID, InvoiceID)
			entities.DBFind(True, FinancialEntityList.DBFindEnum.WithOrdersOnInvoice, InvoiceID)
			details.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, InvoiceID)

			inv = invoices(0)

			' The name is the configured header, then "_IDM_", then the 14-digit finalized
			' timestamp and ".TXT".
			DestinationFileName = Globals.GlobalSettings.UserOptions.DRABEVOFlatFileHeader() & "_IDM_" & inv.DateFinalized.ToString("yyyyMMddHHmmss") & ".TXT"

			For Each resident As FinancialEntity In entities
				' filter details to only current resident; this was giving some problems.
				' include the configured "filter definitions"
				details.ActivateFilter("ProductOrderCode IN (" & Globals.GlobalSettings.UserOptions.DRABEVOFlatFilePhoneTimeFilter() & ") AND OrderEntityID = " & resident.EntityID, "", DataViewRowState.CurrentRows)

				' sum up all Phone time Products
				phonetime = 0
				For Each detail As InvoiceDetail In details
					If detail.TotalAmount > 0 Then
						' On a credit invoice nothing accumulates, so no resident gets a record.
						If inv.IsCredit Then
							' Credits are to be exluced from phone time totals
						Else
							' Accumulate
							phonetime += detail.TotalAmount
						End If
					End If
				Next

				' write line
				If (phonetime > 0) Then
					_RecordNumber += 1
					' Layout: 9-digit sequence, ID padded to 8, "A", amount, then spaces to 80
					' characters. For example, record 1 for ID "1234" starts
					' "000000001,00001234,A,".
					RecordText &= String.Concat(
					_RecordNumber.ToString.PadLeft(9, "0"c), _Delimiter,
					resident.ResidentIDString.PadLeft(8, "0"c), _Delimiter,
					"A", _Delimiter,
					MoneyFormatShort(phonetime)).
					ToString.PadRight(80, " "c) & vbNewLine
				End If

			Next

			' detach filter.
			details.DeactivateFilter()

			' No file is produced when no resident had phone time.
			If (RecordText.Trim.Length > 0) Then
				If (Globals.GlobalSettings.StationConfig.AllowSharedFolders) Then
					TFFileIOBase.ReplaceSharedFolderKeysInFileName(_ExportFolder)
					' In this branch the file is written directly; in both branches the footer has
					' no trailing newline.
					PhoneTimeFile = New StreamWriter(System.IO.Path.Combine(_ExportFolder, DestinationFileName))
					' write file header - this has unknown format
					PhoneTimeFile.WriteLine(String.Concat(
					"HEADER,",
					DestinationFileName, ",",
					inv.DateFinalized.ToString("yyyy-MM-dd HH:mm:ss"), ",",
					_RecordNumber.ToString.PadLeft(4, "0"c)
					).ToString.PadRight(80, " "c))

					PhoneTimeFile.Write(RecordText)
					PhoneTimeFile.Write(String.Concat(
					"FOOTER,",
					DestinationFileName, ",",
					inv.DateFinalized.ToString("yyyy-MM-dd HH:mm:ss"), ",",
					_RecordNumber.ToString.PadLeft(4, "0"c)
					).ToString.PadRight(80, " "c))
				Else
					Dim HeaderText As String = String.Concat(
												"HEADER,",
												DestinationFileName, ",",
												inv.DateFinalized.ToString("yyyy-MM-dd HH:mm:ss"), ",",
												_RecordNumber.ToString.PadLeft(4, "0"c)
												).ToString.PadRight(80, " "c)
					Dim FooterText As String = String.Concat(
												"FOOTER,",
												DestinationFileName, ",",
												inv.DateFinalized.ToString("yyyy-MM-dd HH:mm:ss"), ",",
												_RecordNumber.ToString.PadLeft(4, "0"c)
												).ToString.PadRight(80, " "c)

					' The same header, records and footer are assembled in memory for the pending
					' export.
					RecordText = String.Concat(HeaderText, vbNewLine, RecordText, FooterText)
					Dim ns As IO.Stream = Nothing
					PEGeneric.CreatePendingExport(ns, RecordText, Path.Combine(_ExportFolder, DestinationFileName), False, "", False)
				End If
			End If
		Finally
			' The writer is closed even when an exception occurs, which flushes whatever was
			' written.
			If (PhoneTimeFile IsNot Nothing) Then PhoneTimeFile.Close()
		End Try

	End Sub

End Class
