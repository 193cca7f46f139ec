' Reads a fixed-width resident file and writes a fixed-width sales file. On import, BeforeImport
' first marks every resident inactive with privilege -1. ProcessImportLine then updates or creates
' one resident per line and books the difference to the balance in the file. AfterImport closes
' the cash drawer over the import transactions. On export, per-resident totals for finalized
' invoices are gathered in three shared collections, sorted, and written by a separate SelridexIO
' instance through AddExportLine.
Imports clDatabase
Imports System.IO

Public Class SelridexIO
    Inherits libLockdown.TFFileFromString

    ''' <summary>
    ''' Each field's offset in MelledexImportFormat is the sum of the widths before it, e.g. Balance
    ''' starts at 17 = 7 + 6 + 4; ProcessImportLine uses these numbers as literals.
    ''' </summary>
    Enum MelledexImportLengths
        ID_Length = 7
        ExportDate_Length = 6
        ExportTime_Length = 4
        Balance_Length = 7
        Unknown_Length = 1
        Name_Length = 35
    End Enum

    Enum MelledexImportFormat
        ID = 0
        ExportDate = 7
        ExportTime = 13
        Balance = 17
        Unknown = 24
        Name = 25
        Privilege = 60
    End Enum

    ''' <summary>
    ''' Widths for the export record built in AddExportLine; only ID_Length and Order_Length are
    ''' used there.
    ''' </summary>
    Enum MelledexExportLengths
        ID_Length = 7
        DateTime_Length = 10
        Order_Length = 5
        OrderDate_Length = 8
    End Enum

    ''' <summary>
    ''' Maps "EntityID|Reference" to its ExportObject, so one resident on several invoices with the
    ''' same Reference gets a single summed line. None of these three collections is cleared here,
    ''' so they grow over calls on one instance.
    ''' </summary>
    Dim _ExportHash As New Hashtable
    Dim _ExportList As New ArrayList
    Dim _ExportInvoices As New Hashtable

    ''' <summary>
    ''' Lines shorter than 60 characters are skipped without any change.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim NewLine As String
        Dim Name As String
        Dim FirstName As String = "null"
        Dim LastName As String = "null"
        Dim MiddleName As String
        Dim SurName As String
        Dim ResidentID As String
        Dim NewBalance As Double
        Dim ImportDateString As String
        Dim ImportDate As Date
        Dim EntityList As FinancialEntityList
        Dim Entity As FinancialEntity
        Dim DB As Database
        Dim PrivilegeString As String = ""

        If Line.Length >= 60 Then
            DB = GlobalSettings.Database

            ' Leading zeros are removed, so "0001234" is looked up as "1234".
            ResidentID = Line.Substring(0, 7).Trim().TrimStart("0")
            NewBalance = CType(Line.Substring(17, 7).Trim(), Double)
            Name = Line.Substring(25, 35).Trim()

            PrivilegeString = Line.Substring(60, Line.Length - 60).Trim()

            ' Splitting on both space and comma leaves an empty term after "," so "SMITH, JOHN A"
            ' gives SMITH, "", JOHN, A: last name at 0, first name at 2.
            Dim ListOfTerms() As String = Name.Split(CType(" ,", Char()))
            If ListOfTerms.Length > 0 Then
                LastName = ListOfTerms(0)
            End If
            If ListOfTerms.Length > 2 Then
                FirstName = ListOfTerms(2)
            End If
            If ListOfTerms.Length > 3 Then
                ' A fourth term is stored as a suffix when it matches a generational marker and as
                ' a middle name otherwise; a fifth term is always taken as the suffix.
                Select Case ListOfTerms(3).ToUpper.Trim
                    Case "JR", "SR", "II", "III", "IV", "V"
                        SurName = ListOfTerms(3)
                    Case Else
                        MiddleName = ListOfTerms(3)
                End Select

            End If
            If ListOfTerms.Length > 4 Then
                SurName = ListOfTerms(4)
            End If

            ' Covers the date and time fields together, e.g. "2403151430" for 15 Mar 2024 14:30;
            ' if it does not parse, the current time is used.
            ImportDateString = Line.Substring(7, 10)
            Try
                ImportDate = DateTime.ParseExact(ImportDateString, "yyMMddHHmm", System.Globalization.DateTimeFormatInfo.InvariantInfo)
            Catch ex As Exception
                ImportDate = Now()
            End Try

            EntityList = New FinancialEntityList
            EntityList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, ResidentID.Trim)
            ' The first resident with this ID is reused; otherwise a new one is created.
            If EntityList.Count >= 1 Then
                Entity = EntityList.Item(0)
            Else
                Entity = EntityList.NewEntity
            End If
            Entity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            Entity.Comment = "IMPORTED " & DateNow.ToLongDateString & " from file exported on " & ImportDate
            Entity.FirstName = FirstName
            Entity.LastName = LastName

            ' Only the exact word ORDERLY, in any case, gives level 9; every other value, blank
            ' included, gives 1.
            If PrivilegeString.Trim.ToUpper = "ORDERLY" Then
                Entity.PrivilegeLevel = 9
            Else
                Entity.PrivilegeLevel = 1
            End If

            If MiddleName IsNot Nothing Then Entity.MiddleName = MiddleName
            If SurName IsNot Nothing Then Entity.SurName = SurName
            Entity.IsActive = True
            Entity.ResidentIDString = ResidentID
            ' The file balance is in currency units and becomes cents. A new resident opens with
            ' it. An existing one receives the difference, e.g. file 12.34 against 1000 cents
            ' gives a receipt of 234; a lower file value gives a negative amount.
            If Entity.IsNew Then
                Entity.OpenEntity(DB, CType((NewBalance * 100), Long), Transaction.AddTypeEnum.Import, "IMPORTED BALANCE", False, Date.Now(), Date.Now(), "", 0, 0, False)
            Else
                Entity.DBUpdate(Nothing)
                Dim AmountToAdjust As Long = CType((NewBalance * 100) - Entity.GetPrimaryAccountBalance(), Long)
                If AmountToAdjust <> 0 Then
                    Entity.CashReceipt(DB, Nothing, AmountToAdjust, Entity.Comment, Transaction.AddTypeEnum.Import, DateNow(), DateNow(), "", 0, 0, False, Nothing, "", 0, Nothing, 0)
                End If
            End If

        End If
    End Function

    ''' <summary>
    ''' Residents that ProcessImportLine never reaches keep the inactive state and -1 level set
    ''' here, because each processed line sets IsActive and PrivilegeLevel again.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String
        Dim DB As Database = GlobalSettings.Database

        DB.SQLNonQuery("UPDATE Entities SET PrivilegeLevel = -1 WHERE EntityGroup = " & FinancialEntity.EntityGroupEnum.Resident)
        DB.SQLNonQueryNoTimeout("UPDATE Entities SET IsActive = 0 Where EntityGroup = " & FinancialEntity.EntityGroupEnum.Resident)
    End Function

    ''' <summary>
    ''' All uncounted import transactions for the current drawer are closed in one step, at their
    ''' combined drawer amount.
    ''' </summary>
    Protected Overrides Function AfterImport() As String
        Dim ImportTransactionList As New TransactionList

        ImportTransactionList.DBFind(True, TransactionList.DBFindEnum.UncountedImportsByDrawer, GlobalSettings.CashDrawer.CashDrawerID)
        If ImportTransactionList.Count > 0 Then
            GlobalSettings.CashDrawer.CloseDrawer(ImportTransactionList, ImportTransactionList.TotalCashDrawerAmount, "IMPORT " & DateNow, DateNow, DateNow, "")
        End If
    End Function

    ''' <summary>
    ''' The -1 ID is ignored because a list is supplied.
    ''' </summary>
    Public Function ExportLANDAVELFile(ByRef Invoices As InvoiceList, ByVal streamexport As Stream)
        ExportLANDAVELFile(Invoices, streamexport, -1)
    End Function

    Public Function ExportLANDAVELFile(ByVal InvoiceID As Integer, ByVal StreamExport As Stream)
        ExportLANDAVELFile(Nothing, StreamExport, InvoiceID)
    End Function
    Private Function ExportLANDAVELFile(ByRef Invoices As InvoiceList, ByVal StreamExport As Stream, ByVal InvoiceID As Integer)
        Dim DB As Database
        Dim InvoiceDetails As New InvoiceDetailList
        Dim InvoiceDetail As InvoiceDetail
        Dim EntityList As New FinancialEntityList
        Dim Invoice As Invoice
        Dim Entity As FinancialEntity

        DB = GlobalSettings.Database

        ' With no list, the invoice is loaded by ID and must exist.
        If Invoices Is Nothing Then
            Invoices = New InvoiceList
            Invoices.DBFind(InvoiceList.DBFindEnum.ByInvoiceID, InvoiceID)
            If Invoices.Count < 1 Then Throw New Exception("Cannot find invoice to export TCSALES.TXT")
        End If
        If Invoices.Count > 0 Then

            Dim ExportResidents As New SelridexIO
            ' A separate instance holds the output text, while the collections gathered below
            ' belong to this instance.
            ExportResidents.FileName = IO.Path.Combine(GlobalSettings.UserOptions.ImportFolder(""), "TCSALES.TXT")

            Dim ResidentExport As TFFileIOBase.ExportObject

            For Each Invoice In Invoices
                ' Invoices that are not finalized add nothing.
                If Invoice.IsFinalized Then

                    EntityList.DBFind(True, FinancialEntityList.DBFindEnum.WithOrdersOnInvoice, Invoice.InvoiceID)
                    InvoiceDetails.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, Invoice.InvoiceID)

                    ' Residents on each invoice are processed in SSN order.
                    EntityList.ActivateFilter("", "SSN ASC", DataViewRowState.CurrentRows)
                    For Each Entity In EntityList
                        InvoiceDetails.ActivateFilter("OrderEntityID = " & Entity.EntityID, "", DataViewRowState.CurrentRows)

                        If _ExportHash.Contains(Entity.EntityID & "|" & Invoice.Reference) Then
                            ResidentExport = CType(_ExportHash(Entity.EntityID & "|" & Invoice.Reference), TFFileIOBase.ExportObject)
                        Else
                            ResidentExport = New TFFileIOBase.ExportObject
                            ResidentExport.EntityID = Entity.EntityID
                            ResidentExport.BookingID = Entity.ResidentIDString
                        End If
                        If InvoiceDetails.Count > 0 Then
                            ' In VB a variable declared in a loop keeps its value between passes,
                            ' which is why the totals are reset to 0 after each resident.
                            Dim TaxAmount As Integer
                            Dim TotalAmount As Integer
                            Dim ItemTax As Integer
                            Dim ItemAmount As Integer
                            For Each InvoiceDetail In InvoiceDetails

                                ' Tax per item is price × qty × rate / 100000, rounded. For
                                ' example, price 250, qty 2 and rate 7000 give 35, so 535 is added
                                ' to the total.
                                ItemTax = CType(MoneyRounding(CType(InvoiceDetail.ResidentPrice * InvoiceDetail.QtyShipped * InvoiceDetail.TaxRate / 100000, Double)), Integer)
                                ItemAmount = InvoiceDetail.ResidentPrice * InvoiceDetail.QtyShipped
                                TaxAmount += ItemTax
                                TotalAmount += ItemAmount + ItemTax
                                ' The last detail's finalize date is the one that remains.
                                ResidentExport.DateOrdered = InvoiceDetail.DateFinalized
                            Next
                            ResidentExport.Total += TotalAmount
                            TaxAmount = 0
                            TotalAmount = 0
                        Else
                            ' A resident listed as having orders on the invoice must have matching
                            ' details.
                            Throw New Exception("Error exporting resident balances.  Invoice Detail not found")
                        End If

                        If Not _ExportHash.Contains(ResidentExport.EntityID & "|" & Invoice.Reference) Then
                            _ExportHash.Add(ResidentExport.EntityID & "|" & Invoice.Reference, ResidentExport)
                            _ExportList.Add(ResidentExport)
                            ' Each export object is linked to the first invoice that created it,
                            ' and that invoice's date is the one written.
                            _ExportInvoices.Add(ResidentExport, Invoice)
                        End If
                    Next
                End If
            Next
            Dim RE As TFFileIOBase.ExportObject

            ' The order comes from the comparison defined by ExportObject.
            _ExportList.Sort()
            For Each RE In _ExportList
                ExportResidents.AddExportLine(CType(_ExportInvoices(RE), Invoice), RE)
            Next
            ExportResidents.ExportFile(StreamExport)
        End If


    End Function

    Private Sub AddExportLine(ByVal invoice As Invoice, ByVal ExportResident As ExportObject)
        Dim BalanceDate As Date

        ' The booking ID is padded to 7 with zeros, e.g. "1234" becomes "0001234".
        _FileContents.Append(ExportResident.BookingID.PadLeft(CInt(MelledexExportLengths.ID_Length), CChar("0")))
        ' "HH" gives 24-hour time and "ss" two digits, so the 12-character text is cut to 11 to
        ' keep the field width fixed.
        _FileContents.Append(ExportResident.DateOrdered.ToString("yyMMddHHmmss").Substring(0, 11))
        _FileContents.Append("   ")
        ' Cents are written as currency with two decimals and zero-padded to 5, e.g. 535 becomes
        ' "05.35". Longer text is not truncated, and FormatNumber may add group separators.
        _FileContents.Append(FormatNumber((CType(ExportResident.Total, Double) / 100), 2).ToString.PadLeft(CInt(MelledexExportLengths.Order_Length), "0"))
        _FileContents.Append(invoice.DateFinalized.ToString("yyyyMMdd"))
        _FileContents.Append(vbCrLf)
    End Sub
End Class
