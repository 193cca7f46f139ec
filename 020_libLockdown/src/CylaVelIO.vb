''' <summary>
''' Reads comma-separated resident rows (ID, names, location, DOB, gender, balance) into resident
''' records. It also writes a per-resident balance file for one invoice.
''' </summary>
Public Class CylaVelIO
    Inherits TFFileFromString

    Private Structure ImportLine

        Dim ID As String
        Dim LastName As String
        Dim FirstName As String
        Dim MiddleName As String
        Dim Location As String
        Dim DOB As Date
        Dim Gender As String
        Dim balance As Double

    End Structure

    ''' <summary>
    ''' Values are column indexes into the split line. DOB = 8 skips columns 5 to 7, so Gender is 9
    ''' and Balance is 10. A line therefore needs at least 11 fields or indexing throws.
    ''' </summary>
    Enum WiseImportFormat

        ID
        LastName
        FirstName
        MiddleName
        Location
        DOB = 8
        Gender
        Balance

    End Enum

    Public Delegate Sub ImportCompleteEventHandler()

    Public Event ImportComplete As ImportCompleteEventHandler

    ''' <summary>
    ''' Matches a resident on the ID string, creating one if none is found, and overwrites the
    ''' record fields from the file. It then brings the primary balance in line with the file
    ''' balance.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String

        Dim objDB As clDatabase.Database = GlobalSettings.Database
        Dim rLine As ImportLine
        Dim sScheduledActions As String
        Dim iBookingID As Integer
        Dim FinancialEntityList As New FinancialEntityList
        Dim thisResident As FinancialEntity

        rLine = ParseWiseImportLine(Line, LineNumber)
        ' Only the first match is used when several residents share the ID string.
        FinancialEntityList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, rLine.ID.Trim)
        'can't seem to do above lookup by bookingid

        If FinancialEntityList.Count < 1 Then
            thisResident = FinancialEntityList.NewEntity
        Else
            thisResident = FinancialEntityList(0)
        End If

        thisResident.ResidentIDString = rLine.ID
        thisResident.LastName = rLine.LastName
        thisResident.FirstName = rLine.FirstName
        thisResident.MiddleName = rLine.MiddleName

        thisResident.Location1 = rLine.Location
        thisResident.Gender = rLine.Gender
        thisResident.Birthday = rLine.DOB
        thisResident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident

        Dim dblBalance As Double = rLine.balance

        If thisResident.IsNew Then
            ' A new resident opens with the whole file balance in cents, e.g. 12.34 becomes 1234,
            ' posted as an import transaction.
            thisResident.OpenEntity(objDB, CLng(dblBalance * 100), Transaction.AddTypeEnum.Import, "IMPORTED BALANCE", False, Date.Now, Date.Now, "", 0, 0, False)
        Else
            If Not thisResident.IsActive Then
                ' Inactive residents are reopened before the record is saved.
                thisResident.ReopenEntity(False, False)
            End If
            thisResident.DBUpdate(Nothing)
            ' With this option set, existing residents get their record fields updated but no
            ' balance transaction.
            If Not GlobalSettings.UserOptions.DisableWiseInterfaceBalance("") Then
                ' Only the difference is posted, so the account ends at the file figure. With a
                ' file balance of 23.00 and an account at 1500, 800 is posted; with a file balance
                ' of 10.00, -500 is posted. Assigning the Double to a Long rounds to nearest, ties
                ' to even.
                Dim arPrimaryBalance As Long = dblBalance * 100 - thisResident.GetPrimaryAccountBalance
                If arPrimaryBalance <> 0 Then
                    thisResident.CashReceipt(objDB, Nothing, arPrimaryBalance, thisResident.Comment, Transaction.AddTypeEnum.Import, modMisc.DateNow, modMisc.DateNow, "", 0, 0, False, Nothing, "", 0, Nothing, 0)
                Else
                    'leave the balance alone
                End If
            End If
        End If

    End Function

    Private Function ParseWiseImportLine(Line As String, LineNumber As Integer) As ImportLine

        Dim rLine() As String

        ' Splits on commas outside double quotes: the lookahead requires an even number of quotes
        ' after the comma. So 1,"Smith, Jr",Bob gives three fields; the quotes stay and are
        ' trimmed per field below.
        Dim sCSV_split_by_commas_OK_with_quotes As String = ",(?=(?:[^""]*""[^""]*"")*(?![^""]*""))"

        Dim objregex As New System.Text.RegularExpressions.Regex(sCSV_split_by_commas_OK_with_quotes)

        rLine = objregex.Split(Line)
        With ParseWiseImportLine

            .ID = rLine(WiseImportFormat.ID).Trim(""""c).Trim
            .LastName = rLine(WiseImportFormat.LastName).Trim(""""c).Trim
            .FirstName = rLine(WiseImportFormat.FirstName).Trim(""""c).Trim
            .MiddleName = rLine(WiseImportFormat.MiddleName).Trim(""""c).Trim
            .Location = rLine(WiseImportFormat.Location).Trim(""""c).Trim

            'parse wise DOB 20170212 format 
            Dim wiseDOB As String = rLine(WiseImportFormat.DOB).Trim(""""c).Trim
            ' DOB is set only for exactly 8 characters in yyyyMMdd form, e.g. 20170212 becomes
            ' 12 February 2017. Otherwise it keeps the Date default. The date is built from the
            ' year, month and day parts directly, whatever the current culture's date order.
            If wiseDOB.Length = 8 Then
                Dim strMonth As String
                Dim strDay As String
                Dim strYear As String

                strYear = wiseDOB.Substring(0, 4)
                strMonth = wiseDOB.Substring(4, 2)
                strDay = wiseDOB.Substring(6, 2)
                .DOB = New Date(CInt(strYear), CInt(strMonth), CInt(strDay))
            End If

            .Gender = rLine(WiseImportFormat.Gender).Trim(""""c).Trim

            'parse the balance from the wise format string. e.g. "0.00-", "23.00-", "0.00"
            .balance = CDbl(rLine(WiseImportFormat.Balance).Trim(""""c).Trim)

        End With

    End Function

    Protected Overrides Function BeforeImport() As String

    End Function

    Protected Overrides Function AfterImport() As String

        ' Raised once after the whole file has been processed.
        RaiseEvent ImportComplete()

    End Function

    ''' <summary>
    ''' Writes only when the invoice, the residents with orders on it and its detail rows are all
    ''' found; otherwise nothing goes to StreamExport. The file name is today's MMddyy plus MA.txt,
    ''' e.g. 021217MA.txt.
    ''' </summary>
    Public Function ExportLANDAVELFile(InvoiceID As Long, StreamExport As IO.Stream)

        Dim objDB As clDatabase.Database = GlobalSettings.Database
        Dim thisEntity As FinancialEntity
        Dim thisFinancialEntityList As FinancialEntityList
        Dim thisInvoice As Invoice
        Dim thisInvoiceList As New InvoiceList
        Dim thisInvoiceDetailList As New InvoiceDetailList
        Dim thisInvoiceDetail As InvoiceDetail
        Dim arPrimaryBalance As Long
        Dim persbalance As Long
        Dim currbalance As Long
        Dim prevbalance As Long
        Dim overduebalance As Long
        Dim balanceafter As Long
        Dim fTotal As Double

        '****************************************************************************************************************
        'Purpose:   Export the file as required by the LANDAVEL                                                          *
        'Assumptions: invoice, orders and detail records have been created already
        '****************************************************************************************************************

        thisInvoiceList.DBFind(InvoiceList.DBFindEnum.ByInvoiceID, InvoiceID)
        thisFinancialEntityList = New FinancialEntityList
        thisFinancialEntityList.DBFind(True, FinancialEntityList.DBFindEnum.WithOrdersOnInvoice, InvoiceID)
        thisInvoiceDetailList.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, InvoiceID)
        '*** want to post orders and all invoice detail associated with the prime invoice (but 
        '*** not for any sub entities
        If thisInvoiceList.Count > 0 And thisFinancialEntityList.Count > 0 And thisInvoiceDetailList.Count > 0 Then
            thisInvoice = thisInvoiceList(0)
            ' A separate instance collects the lines, so this object's own buffer is not appended
            ' to.
            Dim wise As New CylaVelIO
            wise.FileName = IO.Path.Combine(GlobalSettings.UserOptions.ImportFolder(""), $"{Date.Now.ToString("MMddyy")}MA.txt")
            Try
                'write out  detail for each person
                For Each thisEntity In thisFinancialEntityList

                    'Can't use Current balance because the transactions for the period may not have been posted before the report
                    'is requested.

                    thisInvoiceDetailList.ActivateFilter("OrderEntityID = " & thisEntity.EntityID, "", DataViewRowState.CurrentRows)
                    ' The filter just applied narrows the detail list to this resident. GetTotals,
                    ' Count, item 0 and AddExportLine all read that filtered view.
                    thisInvoiceDetailList.GetTotals("OrderEntityID = " & thisEntity.EntityID, 0, persbalance, prevbalance, currbalance, overduebalance, True, False)

                    'balanceafter should be balance after for the last invoice detail record for any vouchers printed BEFORE this invoice
                    'run (whether or not posted) plus any charges that occurred BETWEEN then and now
                    If thisInvoiceDetailList.Count > 0 Then
                        balanceafter = thisInvoiceDetailList(0).BalanceAfter + currbalance
                    Else
                        balanceafter = 0
                    End If

                    wise.AddExportLine(thisEntity, thisInvoice, thisInvoiceDetailList)

                Next
            Finally

            End Try
            wise.ExportFile(StreamExport)

        End If

    End Function

    ''' <summary>
    ''' Appends "ResidentID,amount", where amount is the sum of TotalAmount over 100. For example,
    ''' rows 1250 and -300 give "A123,9.5" with no trailing zero. Throws when the resident has no
    ''' detail rows.
    ''' </summary>
    Private Function AddExportLine(Resident As FinancialEntity, invoice As Invoice, InvoiceDetails As InvoiceDetailList)
        'AddExportLine adds a single line to the export file for a single resident

        _FileContents.Append(Resident.ResidentIDString & ",")

        If InvoiceDetails.Count > 0 Then
            Dim Total_Balance As Integer
            For Each InvoiceDetail As InvoiceDetail In InvoiceDetails
                Total_Balance += InvoiceDetail.TotalAmount
            Next
            _FileContents.Append(Total_Balance / 100.0)
        Else
            Throw New Exception("Error exporting resident balances.  Invoice Details not found")
        End If


        _FileContents.Append(Environment.NewLine)

    End Function

End Class
