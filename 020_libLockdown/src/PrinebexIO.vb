' Imports resident balances from a fixed-width file, and exports finalized invoice totals per
' resident as a fixed-width sales file. The base class drives the import. BeforeImport records
' which residents are active and then marks every resident inactive with privilege -1.
' ProcessImportLine then reactivates, renames and rebalances each resident named in the file, so
' residents missing from the file stay inactive. AfterImport closes the cash drawer over the
' import transactions. For export, both public overloads lead to one private method that groups
' invoice detail by resident and invoice reference in three instance tables, sorts the groups and
' writes one line per group to the given stream through a fresh PrinebexIO.
Imports System.Data.SqlClient
Imports System.IO
Imports clDatabase.Database
Imports System.Globalization

Public Class PrinebexIO
    Inherits TFFileFromString
    ''' <summary>
    ''' Start offsets of each field. They pair with MelledexImportLengths: ID 0-6, date 7-12, time
    ''' 13-16, balance 17-23, one character at 24, and name 25-59.
    ''' </summary>
    Public Enum MelledexImportFormat
        ID = 0
        ExportDate = 7
        ExportTime = 13
        Balance = 17
        Unknown = 24
        Name = 25
    End Enum

    ''' <summary>
    ''' These widths add up to 60, the shortest line ProcessImportLine will read; any shorter line
    ''' is skipped and the method returns Nothing.
    ''' </summary>
    Public Enum MelledexImportLengths
        ID_Length = 7
        ExportDate_Length = 6
        ExportTime_Length = 4
        Balance_Length = 7
        Unknown_Length = 1
        Name_Length = 35
    End Enum

    ''' <summary>
    ''' Export widths are derived from the import ones: ID 7, date and time 6 + 4 = 10, order amount
    ''' 7 - 2 = 5, and an 8-character order date.
    ''' </summary>
    Public Enum MelledexExportLengths
        ID_Length = MelledexImportLengths.ID_Length
        DateTime_Length = MelledexImportLengths.ExportDate_Length + MelledexImportLengths.ExportTime_Length
        Order_Length = MelledexImportLengths.Balance_Length - 2
        OrderDate_Length = 8
    End Enum
    ''' <summary>
    ''' Keyed by "EntityID|Reference", so one resident's orders on invoices that share a reference
    ''' collect in one ExportObject. None of the three tables is cleared in this class, so entries
    ''' last as long as the object.
    ''' </summary>
    Private _ExportHash As New Hashtable
    ''' <summary>
    ''' Holds the same ExportObjects as the hash, in a form that can be sorted before writing.
    ''' </summary>
    Private _ExportList As New ArrayList
    ''' <summary>
    ''' Maps each ExportObject to the invoice that first created it; that invoice supplies the
    ''' finalization date on the line.
    ''' </summary>
    Private _ExportInvoices As New Hashtable
    ''' <summary>
    ''' Holds the residents that were active before BeforeImport reset them all; ProcessImportLine
    ''' reopens only residents not in this list.
    ''' </summary>
    Private _ActiveResidents As New FinancialEntityList
    ''' <summary>
    ''' Finds the resident by ID or creates one, overwrites names and status, then either opens a
    ''' new account with the file balance or posts the difference from the stored balance.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim rid As String
        Dim _Balance As Double
        Dim rNFirst As String
        Dim rNMI As String
        Dim SurName As String
        Dim x As clDatabase.Database
        Dim ExportDate As DateTime
        Dim rNLast As String
        Dim tempString As String
        Dim temp As String
        Dim SplitName() As String

        If Line.Length < (MelledexImportLengths.ID_Length _
                  + MelledexImportLengths.ExportDate_Length _
                  + MelledexImportLengths.ExportTime_Length _
                  + MelledexImportLengths.Balance_Length _
                  + MelledexImportLengths.Unknown_Length _
                  + MelledexImportLengths.Name_Length) Then
            Exit Function
        End If

        ' The literal text "null" stays as the name when the name field holds no words.
        rNFirst = "null"
        rNLast = "null"
        x = Globals.GlobalSettings.Database
        ' get RNumber
        rid = Line.Substring(MelledexImportFormat.ID, _
                                   MelledexImportLengths.ID_Length).Trim()

        ' The balance text goes through CDbl, so "0012.50" gives 12.5, which is later scaled by
        ' 100 to 1250.
        _Balance = CDbl(Line.Substring(MelledexImportFormat.Balance, _
                                        MelledexImportLengths.Balance_Length).Trim())
        Temp = Line.Substring(MelledexImportFormat.Name, _
                                   MelledexImportLengths.Name_Length).Trim()

        ' Splitting on spaces and commas with empty entries removed turns "SMITH, JOHN A JR" into
        ' SMITH, JOHN, A, JR. That gives last name SMITH and first name JOHN; A is not a suffix,
        ' so it becomes the middle name, and JR at index 3 becomes SurName. In "SMITH, JOHN JR"
        ' the third word is a suffix, so it goes to SurName instead.
        SplitName = Temp.Split(New Char() {CChar(" "), CChar(",")}, StringSplitOptions.RemoveEmptyEntries)
        If SplitName.Length > 0 Then
            rNLast = SplitName(0)
        End If
        If SplitName.Length > 1 Then
            rNFirst = SplitName(1)
        End If
        If SplitName.Length > 2 Then
            Select Case SplitName(2).ToUpper.Trim
                Case "JR", "SR", "II", "III", "IV", "V"
                    SurName = SplitName(2)
                Case Else
                    rNMI = SplitName(2)
            End Select

        End If
        If SplitName.Length > 3 Then
            SurName = SplitName(3)
        End If
        ' Date and time sit next to each other, so one 10-character slice from offset 7 covers
        ' both for the yyMMddHHmm pattern.
        tempString = Line.Substring(MelledexImportFormat.ExportDate, _
                                                       MelledexImportLengths.ExportDate_Length + MelledexImportLengths.ExportTime_Length)

        Try
            ' "HH" accepts hours 00-23. Any text that fails to parse falls back to Now.
            ExportDate = Date.ParseExact(tempString, "yyMMddHHmm", DateTimeFormatInfo.InvariantInfo)
        Catch ex As Exception
            ExportDate = Now
        End Try

        Dim use_r As New FinancialEntityList
        Dim r As FinancialEntity
        ' The lookup uses the trimmed ID; an empty result yields a new entity, otherwise the first
        ' match is updated.
        use_r.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, rid.Trim())
        If use_r.Count < 1 Then
            r = use_r.NewEntity
        Else
            r = use_r.Item(0)
        End If
        r.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
        r.Comment = "IMPORTED " & DateNow.ToLongDateString & " from file exported on " & ExportDate
        r.FirstName = rNFirst
        r.LastName = rNLast
        ' Middle name and suffix are written only when the name had those words, so values already
        ' stored survive a shorter name.
        If rNMI IsNot Nothing Then
            r.MiddleName = rNMI
        End If
        If SurName IsNot Nothing Then
            r.SurName = SurName
        End If
        ' Undoes, for this resident alone, the IsActive 0 and PrivilegeLevel -1 that BeforeImport
        ' set on every resident.
        r.IsActive = True
        r.PrivilegeLevel = 5
        r.ResidentIDString = rid

        If r.IsNew Then
            ' A new resident starts with the file balance in hundredths, so 12.5 becomes 1250.
            r.OpenEntity(x, CType(_Balance * 100, Long), Transaction.AddTypeEnum.Import, _
            "IMPORTED BALANCE", False, _
            Now, Now, "", 0, 0, False)
        Else
            r.DBUpdate()
            ' Reopening is limited to residents that were inactive before this import, as recorded
            ' by BeforeImport.
            If IsNothing(_ActiveResidents.Find(r.EntityID)) Then
                r.ReopenEntity(False, False)
            End If
            ''write balance
            Dim i As Long
            ' Only the difference is posted: a file balance of 12.50 against a stored 1000 gives
            ' 1250 - 1000 = 250, and a zero difference posts nothing.
            i = CLng(_Balance * 100 - r.GetPrimaryAccountBalance)
            If i <> 0 Then
                r.CashReceipt(x, Nothing, i, _
                    r.Comment, Transaction.AddTypeEnum.Import, _
                  DateNow, DateNow, "", _
                  0, 0, False, Nothing, "", 0, Nothing, 0)
            End If
        End If

    End Function

    ''' <summary>
    ''' The active residents must be captured before the two updates below deactivate them all;
    ''' otherwise ProcessImportLine would treat every resident as previously inactive and reopen it.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String
        _ActiveResidents.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident, Nothing)

        GlobalSettings.Database.SQLNonQuery("UPDATE Entities SET PrivilegeLevel = -1 WHERE EntityGroup = " & CType(FinancialEntity.entitygroupenum.resident, Integer))

        ' Residents absent from the file keep these values after the import.
        GlobalSettings.Database.SQLNonQueryNoTimeout("UPDATE Entities SET IsActive = 0 Where EntityGroup = " & CType(FinancialEntity.EntityGroupEnum.Resident, Integer))
    End Function
    ''' <summary>
    ''' Gathers this drawer's import transactions that are not yet counted and, when any exist,
    ''' closes the drawer with their total.
    ''' </summary>
    Protected Overrides Function AfterImport() As String
        Dim tl As New TransactionList
        tl.DBFind(True, TransactionList.DBFindEnum.UncountedImportsByDrawer, GlobalSettings.CashDrawer.CashDrawerID)
        If tl.Count > 0 Then
            GlobalSettings.CashDrawer.CloseDrawer(tl, tl.TotalCashDrawerAmount, "IMPORT " & DateNow(), DateNow, DateNow(), "")
        End If
    End Function
    ''' <summary>
    ''' Passes -1 as the ID, which the private method does not use because the list is not Nothing.
    ''' </summary>
    Public Function ExportLANDAVELFile(ByRef Invoices As InvoiceList, ByVal streamexport As Stream)
        ExportLANDAVELFile(Invoices, streamexport, -1)
    End Function
    ''' <summary>
    ''' Passes no list, so the private method loads the invoice by this ID and throws if it is
    ''' missing.
    ''' </summary>
    Public Function ExportLANDAVELFile(ByVal InvoiceID As Integer, ByVal StreamExport As Stream)
        ExportLANDAVELFile(Nothing, StreamExport, InvoiceID)
    End Function
    ''' <summary>
    ''' Builds one export record per resident and invoice reference, from finalized invoices only.
    ''' It then writes all records, sorted, through a separate PrinebexIO whose FileName is
    ''' TCSALES.TXT in the import folder.
    ''' </summary>
    Private Function ExportLANDAVELFile(ByRef Invoices As InvoiceList, ByVal StreamExport As Stream, ByVal InvoiceID As Integer)
        Dim sw As StreamWriter
        Dim x As clDatabase.Database = GlobalSettings.Database
        Dim InvoiceDetail As InvoiceDetailList = New InvoiceDetailList
        Dim detail As InvoiceDetail
        Dim entities As New FinancialEntityList
        Dim e As FinancialEntity
        If Invoices Is Nothing Then
            Invoices = New InvoiceList()
            Invoices.DBFind(InvoiceList.DBFindEnum.ByInvoiceID, InvoiceID)
            If Invoices.Count < 1 Then
                Throw New System.Exception("Cannot find invoice to export TCSALES.TXT")
            End If
        End If
        If Invoices.Count > 0 Then
            Dim Invoice As Invoice
            Dim exportobject As ExportObject
            Dim tio As New PrinebexIO
            tio.FileName = IO.Path.Combine(GlobalSettings.UserOptions.ImportFolder(), "TCSALES.TXT")

            For Each Invoice In Invoices

                If Invoice.IsFinalized = True Then
                    ' Residents with orders on this invoice are loaded and sorted by SSN, and the
                    ' detail list is then filtered to each resident in turn.
                    entities.DBFind(True, FinancialEntityList.DBFindEnum.WithOrdersOnInvoice, Invoice.InvoiceID)
                    InvoiceDetail.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, Invoice.InvoiceID)

                    entities.ActivateFilter(vbNullString, _
                                           "SSN ASC", DataViewRowState.CurrentRows)

                    For Each e In entities
                        InvoiceDetail.ActivateFilter("OrderEntityID = " & CStr(e.EntityID), _
                            vbNullString, DataViewRowState.CurrentRows)
                        ' Reuses the record from an earlier invoice with the same reference, so
                        ' its Total keeps accumulating.
                        If _ExportHash.Contains(CStr(e.EntityID) & "|" & Invoice.Reference) Then
                            exportobject = CType(_ExportHash(CStr(e.EntityID) & "|" & Invoice.Reference), ExportObject)
                        Else
                            exportobject = New ExportObject()
                            exportobject.EntityID = e.EntityID
                            exportobject.BookingID = e.ResidentIDString
                        End If

                        Dim CurrentCanteenTotal As Integer
                        Dim TaxTotal As Integer
                        Dim SubTotal As Integer
                        If InvoiceDetail.Count > 0 Then
                            For Each detail In InvoiceDetail
                                ' Worked example: price 250, quantity 2 and TaxRate 7000 give
                                ' 250*2*7000/100000 = 35 before MoneyRounding, plus a subtotal of
                                ' 500, adding 535 to the record.
                                TaxTotal = MoneyRounding(detail.ResidentPrice * detail.QtyShipped * detail.TaxRate / 100000)
                                SubTotal = detail.ResidentPrice * detail.QtyShipped
                                CurrentCanteenTotal = CurrentCanteenTotal + (TaxTotal + SubTotal)
                                ' DateOrdered ends up as the DateFinalized of the last detail row
                                ' visited.
                                exportobject.DateOrdered = detail.DateFinalized()
                            Next
                            exportobject.Total += CurrentCanteenTotal
                            CurrentCanteenTotal = 0
                        Else        ''no detail records
                            ' A resident with orders but no matching detail aborts the whole
                            ' export before anything is written to the stream.
                            Throw New System.Exception("Error exporting resident balances.  Invoice Detail not found")
                        End If

                        ' Only a newly created record is registered, so the invoice mapped to it
                        ' is the first one seen for that key.
                        If Not _ExportHash.Contains(CStr(exportobject.EntityID) & "|" & Invoice.Reference) Then
                            _ExportHash.Add(CStr(exportobject.EntityID) & "|" & Invoice.Reference, exportobject)
                            _ExportList.Add(exportobject)
                            _ExportInvoices.Add(exportobject, Invoice)
                        End If

                    Next
                End If
            Next
            ' Sorting uses ExportObject's own comparison, which sets the line order in the file.
            _ExportList.Sort()

            For Each o As ExportObject In _ExportList
                tio.AddExportLine(CType(_ExportInvoices(o), Invoice), o)
            Next

            tio.ExportFile(StreamExport)
        End If

        Return Nothing
    End Function
    ''' <summary>
    ''' Appends one CRLF-terminated line: a zero-padded 7-character booking ID, 11 date characters,
    ''' three spaces, the total, and the invoice's finalization date as yyyyMMdd.
    ''' </summary>
    Private Sub AddExportLine(ByVal invoice As Invoice, ByVal ExportResident As ExportObject)

        _FileContents.Append(ExportResident.BookingID.PadLeft(7, CChar("0")))
        ' "HH" gives 24-hour time and "ss" two digits, so the 12-character text is cut to 11.
        _FileContents.Append(ExportResident.DateOrdered.ToString("yyMMddHHmmss").Substring(0, 11))
        _FileContents.Append("   ")
        ' Total is in hundredths, so 550 becomes 5.5, is formatted as "5.50" and padded to
        ' "05.50"; totals of 100.00 and up produce more than five characters.
        _FileContents.Append(FormatNumber(ExportResident.Total / 100, 2).ToString.PadLeft(5, CChar("0")))
        _FileContents.Append(invoice.DateFinalized.ToString("yyyyMMdd"))
        _FileContents.Append(vbCrLf)

    End Sub

End Class
