''' <summary>
''' Synchronises residents and their balances from a fixed-width 59-character file, and writes
''' per-resident invoice totals back out as fixed-width lines. BeforeImport demotes every
''' Resident-group entity to privilege level -1. ProcessImportLine parses each line through
''' ParseJalvevoImportLine and gives the matching resident level 5 and the file's balance, so
''' residents missing from a file processed after BeforeImport keep level -1. AfterImport closes the
''' current cash drawer over any uncounted import transactions, then raises ImportComplete.
''' ExportLANDAVELFile filters one invoice's details per resident and feeds them to AddExportLine on
''' a fresh instance, whose inherited _FileContents collects every line before ExportFile writes
''' them to the stream.
''' </summary>
Public Class JalvevoJMSIO
    Inherits TFFileFromString


    ''' <summary>
    ''' Holds one parsed record. For the 99999999 marker line only ID is filled, and the other
    ''' fields keep their defaults.
    ''' </summary>
    Private Structure ImportLine
        Public ID As String
        Public LastName As String
        Public MiddleName As String
        Public FirstName As String
        Public Suffix As String
        Public Location As String
        Public Balance As Integer
        Public Birthday As Date
    End Structure

    ''' <summary>
    ''' Each Start is the previous Start plus its Length (8+30=38, 38+8=46, 46+8=54, 54+4=58,
    ''' 58+1=59). The layout therefore ends exactly at the 59 characters both import methods
    ''' require. The single End character is never read.
    ''' </summary>
    Enum JalvevoImportFormat As Integer
        ID_Start = 0
        ID_Lendth = 8
        Name_Start = 8
        Name_Length = 30
        Balance_Start = 38
        Balance_Length = 8
        Birthday_Start = 46
        Birthday_Length = 8
        Location_Start = 54
        Location_Length = 4
        End_Start = 58
        End_Length = 1
    End Enum

    Enum JalvevoExportLengths As Integer
        ID = 8
        Quantity = 3
        Total = 6
    End Enum


    ''' <summary>
    ''' Only a 59-character line that is not the marker updates anything. A new resident is opened
    ''' with the file balance. An existing one is saved and then receives a cash receipt for the
    ''' difference, so its primary balance ends equal to the file value.
    ''' </summary>
    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        Dim CurrentLine As ImportLine, CurrentResident As FinancialEntity
        Dim ResidentList As FinancialEntityList = New FinancialEntityList

        ' Lines of any other length are skipped silently here, so the throw in
        ' ParseJalvevoImportLine is not reached from this path.
        If Line.Length = 59 Then

            With Globals.GlobalSettings
                Dim NewBalance As Long

                CurrentLine = ParseJalvevoImportLine(Line, LineNumber)

                ' ParseJalvevoImportLine fills only ID for this marker value, so the whole update
                ' is skipped for it.
                If CurrentLine.ID <> "99999999" Then

                    ResidentList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, CurrentLine.ID.Trim)
                    If ResidentList.Count < 1 Then
                        CurrentResident = ResidentList.NewEntity
                    Else
                        ' When several residents share the ID, only the first one returned is
                        ' updated.
                        CurrentResident = ResidentList(0)

                    End If

                    CurrentResident.ResidentIDString = CurrentLine.ID
                    CurrentResident.LastName = CurrentLine.LastName
                    CurrentResident.FirstName = CurrentLine.FirstName
                    CurrentResident.MiddleName = CurrentLine.MiddleName
                    CurrentResident.SurName = CurrentLine.Suffix
                    CurrentResident.Location1 = CurrentLine.Location
                    CurrentResident.Birthday = CurrentLine.Birthday
                    ' Level 5 restores a resident that BeforeImport set to -1.
                    CurrentResident.PrivilegeLevel = 5

                    CurrentResident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident

                    NewBalance = CurrentLine.Balance

                    If CurrentResident.IsNew Then
                        CurrentResident.OpenEntity(.Database, NewBalance, Transaction.AddTypeEnum.Import, "IMPORTED BALANCE")
                    Else
                        CurrentResident.DBUpdate()
                        ' Turns the target balance into the adjustment. A file balance of 1500
                        ' against a current 1200 gives a 300 receipt, and 1000 against 1200 gives
                        ' -200.
                        NewBalance = NewBalance - CurrentResident.GetPrimaryAccountBalance

                        ' An equal balance gives zero, so no receipt is posted.
                        If NewBalance <> 0 Then
                            CurrentResident.CashReceipt(.Database, Nothing, NewBalance, CurrentResident.Comment, Transaction.AddTypeEnum.Import, DateNow, DateNow)
                        End If
                    End If

                End If

            End With
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Any length other than 59 throws. The name field is split on single spaces into last name,
    ''' first name, then a middle name or suffix.
    ''' </summary>
    Private Function ParseJalvevoImportLine(Line As String, LineNumber As Integer) As ImportLine
        Dim Result As New ImportLine

        If Line.Length = 59 Then

            Result.ID = Line.Substring(JalvevoImportFormat.ID_Start, JalvevoImportFormat.ID_Lendth).Trim

            If Result.ID <> "99999999" Then

                Dim ResultFirstName As String = ""
                Dim ResultMiddleName As String = ""
                Dim ResultSuffix As String = ""
                Dim ResultLastName As String = ""
                Dim sName() As String
                Dim sNameLine As String
                Dim sBirth As String
                Dim sYear As String, sDay As String, sMonth As String

                ' The 30-character field keeps its padding, so splitting yields trailing empty
                ' elements. A doubled space inserts an empty element that shifts later parts up
                ' one index.
                sNameLine = Line.Substring(JalvevoImportFormat.Name_Start, JalvevoImportFormat.Name_Length)

                Dim TrimChars() As Char = {" "c, ","c}

                sName = sNameLine.Split(" "c)

                If sName.Length > 0 Then
                    ' Drops the comma after the surname, so SMITH, becomes SMITH.
                    ResultLastName = sName(0).Trim(","c)
                End If
                If sName.Length > 1 Then
                    ResultFirstName = sName(1)
                End If
                If sName.Length > 2 Then

                    ' Upper-casing and trimming spaces and commas serve only the comparison. The
                    ' stored suffix keeps its original text, so Jr, is recognised but saved as
                    ' Jr,.
                    Select Case sName(2).ToUpper.Trim(TrimChars)
                        Case "JR", "JR.", "SR.", "SR", "II", "III", "IV", "V"
                            ResultSuffix = sName(2)
                        Case Else
                            ResultMiddleName = sName(2)
                    End Select

                End If

                'FullName must be formated as lastname firstname middle suffix.
                If sName.Length > 3 Then
                    ' Elements 3 to 7 each overwrite the suffix when non-empty, so the last
                    ' non-empty one wins and anything past element 7 is ignored. For SMITH, JOHN A
                    ' JR the result is last SMITH, first JOHN, middle A, suffix JR.
                    If sName(3).Length > 0 Then ResultSuffix = sName(3)
                End If
                If sName.Length > 4 Then
                    If sName(4).Length > 0 Then ResultSuffix = sName(4)
                End If
                If sName.Length > 5 Then
                    If sName(5).Length > 0 Then ResultSuffix = sName(5)
                End If
                If sName.Length > 6 Then
                    If sName(6).Length > 0 Then ResultSuffix = sName(6)
                End If
                If sName.Length > 7 Then
                    If sName(7).Length > 0 Then ResultSuffix = sName(7)
                End If

                Result.LastName = ResultLastName
                Result.FirstName = ResultFirstName
                Result.MiddleName = ResultMiddleName
                Result.Suffix = ResultSuffix

                ' Relies on implicit String-to-Integer conversion of the 8-character field. Text
                ' that is not a number makes the conversion throw.
                Result.Balance = Line.Substring(JalvevoImportFormat.Balance_Start, JalvevoImportFormat.Balance_Length)
                Result.Location = Line.Substring(JalvevoImportFormat.Location_Start, JalvevoImportFormat.Location_Length)

                sBirth = Line.Substring(JalvevoImportFormat.Birthday_Start, JalvevoImportFormat.Birthday_Length)
                ' Always true because Substring returns exactly 8 characters. The yyyyMMdd text is
                ' split into year, month and day parts that build the Date.
                If sBirth.Length = 8 Then
                    sYear = sBirth.Substring(0, 4)
                    sMonth = sBirth.Substring(4, 2)
                    sDay = sBirth.Substring(6, 2)

                    ' CInt throws on non-digits, and an out-of-range month or day, such as month
                    ' 13, makes the Date constructor throw.
                    Result.Birthday = New Date(CInt(sYear), CInt(sMonth), CInt(sDay))
                End If
            End If


        Else
            Throw New Exception("Import failure.  Line " & LineNumber & " does not contain enough data.")
        End If

        Return Result
    End Function

    ''' <summary>
    ''' Raised at the end of AfterImport whether or not a drawer was closed.
    ''' </summary>
    Public Event ImportComplete()


    ''' <summary>
    ''' Closes the drawer only when uncounted import transactions exist for it. The closing uses
    ''' their total and is labelled IMPORT plus the current date.
    ''' </summary>
    Protected Overrides Function AfterImport() As String
        Dim CurrentTransactions As New TransactionList

        CurrentTransactions.DBFind(True, TransactionList.DBFindEnum.UncountedImportsByDrawer, Globals.GlobalSettings.CashDrawer.CashDrawerID)


        'see if there are any transactions that werent' counted
        If CurrentTransactions.Count > 0 Then
            'close the drawer with any transactions with count = 0.
            Globals.GlobalSettings.CashDrawer.CloseDrawer(CurrentTransactions, CurrentTransactions.TotalCashDrawerAmount, "IMPORT " & DateNow, DateNow(), DateNow(), "")
        End If


        RaiseEvent ImportComplete()

        Return Nothing
    End Function

    ''' <summary>
    ''' Demotes all residents in one statement, with the enum's numeric value concatenated into the
    ''' SQL. Each resident in the file gets level 5 again from ProcessImportLine.
    ''' </summary>
    Protected Overrides Function BeforeImport() As String
        'This looks for residents in the system that aren't on the LANDAVEL balance sheet

        'Sets to a negative one privilege level which excluds the resident from 
        'reports, visitation, and internet dropdowns
        Globals.GlobalSettings.Database.SQLNonQuery("UPDATE Entities SET PrivilegeLevel = -1 WHERE EntityGroup = " & FinancialEntity.EntityGroupEnum.Resident)


        Return Nothing
    End Function

    ''' <summary>
    ''' Writes nothing unless the invoice, at least one resident with orders on it, and its details
    ''' all exist. The lines go to a new JalvevoJMSIO instance, one per resident.
    ''' </summary>
    Public Function ExportLANDAVELFile(InvoiceID As Long, StreamExport As System.IO.Stream)
        Dim DB As clDatabase.Database = Globals.GlobalSettings.Database
        Dim InvoiceDetails As InvoiceDetailList = New InvoiceDetailList
        Dim CurrentInvoiceDetail As InvoiceDetail
        Dim Residents As FinancialEntityList = New FinancialEntityList
        Dim CurrentResident As FinancialEntity
        Dim CurrentInvoice As Invoice
        Dim Invoices As InvoiceList = New InvoiceList
        Dim Balance As Long, NetChange As Long, AvailableCredit As Long
        Dim Amount As Long, Change As Long

        Invoices.DBFind(InvoiceList.DBFindEnum.ByInvoiceID, InvoiceID)
        Residents.DBFind(True, FinancialEntityList.DBFindEnum.WithOrdersOnInvoice, InvoiceID)
        InvoiceDetails.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, InvoiceID)

        If Invoices.Count > 0 And Residents.Count > 0 And InvoiceDetails.Count > 0 Then

            CurrentInvoice = Invoices(0)

            ' A separate instance collects the lines in its own _FileContents, so this object's
            ' buffer is not used.
            Dim Export As New JalvevoJMSIO


            Export.FileName = IO.Path.Combine(GlobalSettings.UserOptions.ImportFolder, "COMMTRAN.TXT")


            'loop through each resident on the invoice
            For Each CurrentResident In Residents
                'activate the filter to just get the invoice details for this resident
                InvoiceDetails.ActivateFilter("OrderEntityID = " & CurrentResident.EntityID)
                'put totals in to balance and netchnage variables
                InvoiceDetails.GetTotals("OrderEntityID = " & CurrentResident.EntityID, 0, Amount, Change, Balance, NetChange)

                If InvoiceDetails.Count > 0 Then
                    AvailableCredit = InvoiceDetails(0).BalanceAfter + NetChange
                Else
                    AvailableCredit = 0
                End If

                ' The active filter limits AddExportLine to this resident's details. If the filter
                ' leaves none, AddExportLine throws and ExportFile is never reached.
                Export.AddExportLine(CurrentResident, CurrentInvoice, InvoiceDetails)

            Next

            ' Writes all accumulated lines once every resident is done.
            Export.ExportFile(StreamExport)

        End If

    End Function

    ''' <summary>
    ''' Record layout: the ID is zero-padded to 8, then an 11-character yyMMddHH:mm stamp with a
    ''' literal colon. After that come the quantity padded to 3 and the total padded to 6, then C or
    ''' D. PadLeft never truncates, so longer values widen the line.
    ''' </summary>
    Private Function AddExportLine(Resident As FinancialEntity, invoice As Invoice, InvoiceDetails As InvoiceDetailList)
        Dim CurrentDetail As InvoiceDetail
        Dim iTotal As Int32, iQty As Int32

        ' An ID of 1234 becomes 00001234.
        _FileContents.Append(Resident.ResidentIDString.PadLeft(JalvevoExportLengths.ID, "0"))

        _FileContents.Append(String.Format("{0:yyMMddHH':'mm}", DateTime.Now))

        If InvoiceDetails.Count > 0 Then


            For Each CurrentDetail In InvoiceDetails
                ' TotalAmount is summed in hundredths and divided by 100 for output. Totals of
                ' 1250 and 375 give 1625, which is formatted as 16.25 and padded to 016.25.
                iTotal = iTotal + CurrentDetail.TotalAmount
                iQty = iQty + CurrentDetail.QtyOrdered
            Next CurrentDetail

            _FileContents.Append(iQty.ToString.PadLeft(JalvevoExportLengths.Quantity, "0"))
            _FileContents.Append(FormatNumber(iTotal / 100, 2).ToString.PadLeft(JalvevoExportLengths.Total, "0"))

        Else
            Throw New Exception("Error exporting resident balances.  Invoice Details not found")
        End If

        ' One trailing letter marks the record as credit or debit.
        If invoice.IsCredit Then
            _FileContents.Append("C")
        Else
            _FileContents.Append("D")
        End If

        _FileContents.Append(System.Environment.NewLine)
    End Function

End Class
