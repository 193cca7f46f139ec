''' <summary>
''' Applies a semicolon-delimited credit file, one line at a time, to existing invoice details. Each
''' line is split into fields, its resident is looked up by ID string, and the detail list for its
''' invoice is loaded once per invoice reference and kept in Details. The detail matching the
''' resident and item code then has its pending credit raised by the amount CalculateCreditQty
''' returns, gets the configured automatic credit reason, and is saved. A missing resident or detail
''' is only written to the event log.
''' </summary>
Public Class TFCreditImport
   Inherits TFFileFromString

   ''' <summary>
   ''' Detail lists keyed by the invoice reference text from the file, kept for the life of the
   ''' object so later lines for the same invoice reuse one list instead of querying again.
   ''' </summary>
   Private Details As New Hashtable

   Private Enum TfCreditFormat
      WarehouseInvoiceNumber
      OrigInvoiceNumber
      InmateID
      ItemCode
      CreditQty
   End Enum

   Private Structure TfCreditLine
      Dim InvoiceNum As String
      Dim CreditRef As String
      Dim InmateID As String
      Dim ItemCode As String
      Dim CreditQty As Integer
   End Structure

   Protected Overrides Function ProcessImportLine(line As String, LineNumber As Integer) As String
      Dim sLog = New EventLog("CreditImport")
      Dim LineData = ParseImportLine(line)
      Dim frList = New FinancialEntityList
      Dim detailList As InvoiceDetailList
      Dim frResident As FinancialEntity
      frList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, LineData.InmateID)
      If frList.Count > 0 Then
         frResident = frList.Item(0)
         detailList = LoadDetailsForInvoice(LineData.InvoiceNum)
         detailList.ActivateFilter($"OrderEntityID = {frResident.EntityID} AND ProductOrderCode = {LineData.ItemCode}", "", DataViewRowState.CurrentRows)
         If detailList.Count > 0 Then
            Dim detail = detailList(0)
            ' The computed amount is added on top of what is already pending, so a repeated line
            ' raises it only by the increase.
            detail.QtyPendingCredit += CalculateCreditQty(LineData.CreditQty, detail)
            'Put in default credit reason, or nothing could actually get credited
            Dim crGuid As Guid

            Try
               ' An unset or malformed option makes the Guid constructor throw, and Guid.Empty is
               ' then used for the lookup.
               crGuid = New Guid(GlobalSettings.UserOptions.OrderCreditReasonDefaultIXVELIOAuto)
            Catch ex As Exception
               crGuid = Guid.Empty
            End Try
            Dim crList = New CreditReasonList
            crList.DBFind(True, CreditReasonList.DBFindEnum.AllCurrentByGuid, crGuid)
            Dim crCode As Integer

            If crList.Count > 0 Then
               crCode = crList.Item(0).CreditReasonID
            Else
               crCode = 0
            End If

            ' When no reason is found, the detail keeps whatever reason it already had.
            If crCode <> 0 Then
               detail.CreditReason = crCode
            End If
            modMisc.EventLogEntry(Me.GetType(), "TFCreditImport DBUpdate Called")
            modMisc.EventLogEntry(Me.GetType(), "TFCreditImport DBUpdate Called", EventLogType.Information)
            detail.DBUpdate()
            modMisc.EventLogEntry(Me.GetType(), "TFCreditImport DBUpdate Finished")
            modMisc.EventLogEntry(Me.GetType(), "TFCreditImport DBUpdate Finished", EventLogType.Information)
         Else
            modMisc.EventLogEntry(Me.GetType, "OrigInvoiceDetails Doesnt Exist " & LineData.ItemCode)
            modMisc.EventLogEntry(Me.GetType, "OrigInvoiceDetails Doesnt Exist " & LineData.ItemCode, EventLogType.Information)
         End If
         ' The filter is removed so the cached list is whole again for the next line of the same
         ' invoice.
         detailList.DeactivateFilter()
      Else
         modMisc.EventLogEntry(Me.GetType, "Resident Doesnt Exist: " & LineData.InmateID)
         modMisc.EventLogEntry(Me.GetType, "Resident Doesnt Exist: " & LineData.InmateID, EventLogType.Information)
      End If
   End Function

   Private Function LoadDetailsForInvoice(InvoiceReference As String) As InvoiceDetailList
      Dim filteredDetailList As InvoiceDetailList
      Dim invList = New InvoiceList
      If Not Details.ContainsKey(InvoiceReference) Then
         invList.DBFind(InvoiceList.DBFindEnum.ByReference, InvoiceReference)
         filteredDetailList = New InvoiceDetailList
         filteredDetailList.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, invList.Item(0).InvoiceID)
         Details.Add(InvoiceReference, filteredDetailList)
      Else
         filteredDetailList = Details(InvoiceReference)
      End If
      Return filteredDetailList
   End Function

   ''' <summary>
   ''' Treats the file quantity as a running total for the detail: what is already pending or
   ''' credited is subtracted, the rest is capped at what shipped and is not yet covered, and
   ''' negatives become 0. Example: pending 2, credited 1, shipped 4 and file quantity 5 give 5-3=2,
   ''' capped at 4-3=1, so 1 is added; a file quantity of 2 gives -1, returned as 0.
   ''' </summary>
   Private Function CalculateCreditQty(ByVal CreditQty As Integer, ByVal Detail As InvoiceDetail) As Integer
      Dim pendingCreditPlusQtyCredited = (Detail.QtyPendingCredit + Detail.QtyCredited)
      If pendingCreditPlusQtyCredited > 0 Then CreditQty -= pendingCreditPlusQtyCredited

      If CreditQty > Detail.QtyShipped - pendingCreditPlusQtyCredited Then CreditQty = (Detail.QtyShipped - pendingCreditPlusQtyCredited)

      If CreditQty < 0 Then CreditQty = 0
      Return CreditQty
   End Function

   Private Function ParseImportLine(Line As String) As TfCreditLine
      Dim CreditLine As TfCreditLine
      With CreditLine
         ' Fields are taken by position, so a line with fewer than five fields raises
         ' IndexOutOfRangeException, and quantity text that is not a whole number fails its
         ' implicit conversion.
         Dim striparray() As String = Line.Split(";")
         .InvoiceNum = striparray(TfCreditFormat.OrigInvoiceNumber)
         .CreditRef = striparray(TfCreditFormat.WarehouseInvoiceNumber)
         .InmateID = striparray(TfCreditFormat.InmateID)
         .ItemCode = striparray(TfCreditFormat.ItemCode)
         .CreditQty = striparray(TfCreditFormat.CreditQty)
      End With
      Return CreditLine
   End Function


End Class
