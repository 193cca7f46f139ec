' Reads rows of the arrests table whose final_rlse flag is false through the TrustFund ODBC data
' source, and either syncs them into resident entities or checks their balances. It also writes
' commissary totals from finalized invoices to commissary.csv. Import runs BeforeImport,
' ProcessImportLine for each row and AfterImport inside one database transaction, and rolls
' everything back if any step throws. Rows are read by position, so each SELECT column order must
' match EagleFormat. MaximumChanged and ProgressUpdate report the row count and then each row's
' index.
Option Explicit On

Imports System.Data.Odbc
Imports clDatabase

Public Class EagleIO
    Inherits TFFileFromString

    ''' <summary>
    ''' Collects the text returned by ProcessImportLine and AfterImport during Import; it is never
    ''' cleared, so a second Import on the same instance returns the earlier text too.
    ''' </summary>
    Private _Warnings As String
    ''' <summary>
    ''' Keyed by EntityID with one ExportObject per resident, so amounts from several invoices add
    ''' up into a single export line; it persists across export calls on the same instance.
    ''' </summary>
    Private _ExportHash As New Hashtable
    ''' <summary>
    ''' This and the fields below hold the current row's values and are overwritten by each
    ''' ProcessImportLine call.
    ''' </summary>
    Private _ID As String
    Private _BookingID As String
    Private _LastName As String
    Private _FirstName As String
    Private _MiddleName As String
    Private _Birthday As Date
    Private _Balance As Double
    Private _Location1 As String
    Private _Location2 As String

    ''' <summary>
    ''' Indexes into the SELECT column list; column 3 is so_no or other_id depending on
    ''' UseEagleSONumber.
    ''' </summary>
    Private Enum EagleFormat
        LastName = 0
        FirstName = 1
        MiddleName = 2
        ID = 3
        BookingID = 4
        Location1 = 5
        Location2 = 6
        Birthday = 7
        Balance = 8
    End Enum

    Public Function [Import]() As String
        Dim db As Database = GlobalSettings.Database
        Dim i As Integer, j As Integer
        Dim ImportOK As Boolean = False
        Dim ImportLine As Integer = 0
        Dim IsImporting As Boolean = True
        Dim ConnectionString As String = "DSN=TrustFund;SourceType=DBF;Exclusive=No"
        Dim cn As New OdbcConnection(ConnectionString)
        Dim cmd As OdbcCommand
        If GlobalSettings.UserOptions.UseEagleSONumber Then
            cmd = New OdbcCommand("SELECT lname, fname, mname, so_no, arrest_no,cell, bunk, birthdate, acct_bal FROM arrests WHERE final_rlse = .F.")
        Else
            cmd = New OdbcCommand("SELECT lname, fname, mname, other_id, arrest_no,cell, bunk, birthdate, acct_bal FROM arrests WHERE final_rlse = .F.")
        End If
        cmd.CommandTimeout = GlobalSettings.UserOptions.GoldenEagleSQLTimeOut
        cmd.Connection = cn
        cmd.CommandType = CommandType.Text
        Dim da As New OdbcDataAdapter(cmd)
        Dim ds As New DataSet
        Dim dr As DataRow
        Try
            cn.Open()
            da.Fill(ds)
            ' Sets the progress maximum to the row count; ProgressUpdate then reports 1 up to that
            ' count.
            RaiseEvent MaximumChanged(ds.Tables(0).Rows.Count)
            ImportOK = True
        Catch ex As Exception
            MsgBox(ex.Message)
            Try
                cn.Close()
            Catch ex2 As Exception

            End Try
        End Try
        If ImportOK Then
            Try
                ' BeforeImport, every row and AfterImport share this one transaction, so a failure
                ' on any row also undoes BeforeImport's deactivation.
                db.JoinTransaction()
                BeforeImport()
                i = 0
                For Each dr In ds.Tables(0).Rows
                    i += 1
                    j += 1
                    _Warnings &= ProcessImportLine(dr, i)
                    RaiseEvent ProgressUpdate(i)
                Next
                _Warnings &= AfterImport()
                db.CommitTransaction()
            Catch ex As Exception
                cn.Close()
                db.RollbackTransaction()
                Throw ex.GetBaseException
            End Try
        End If
        cn.Close()
        Return _Warnings
    End Function

    ''' <summary>
    ''' Walks the same rows as Import and returns False at the first row that fails
    ''' VerifyImportLine; it also returns False if the query fails.
    ''' </summary>
    Public Function VerifyEagleBalances(ByRef Errors As String) As Boolean
        Dim i As Integer
        Dim ImportOK As Boolean = False
        Dim Balancesok As Boolean = True
        Dim ConnectionString As String = "DSN=TrustFund;SourceType=DBF;Exclusive=No"
        Dim cn As New OdbcConnection(ConnectionString)
        Dim cmd As New OdbcCommand(If(GlobalSettings.UserOptions.UseEagleSONumber, "SELECT lname, fname, mname, so_no, arrest_no,cell, bunk, birthdate, acct_bal FROM arrests WHERE final_rlse = .F.", "SELECT lname, fname, mname, other_id, arrest_no,cell, bunk, birthdate, acct_bal FROM arrests WHERE final_rlse = .F."))
        cmd.Connection = cn
        cmd.CommandType = CommandType.Text
        Dim da As New OdbcDataAdapter(cmd)
        Dim ds As New DataSet
        Dim dr As DataRow
        Try
            cn.Open()
            da.Fill(ds)
            RaiseEvent MaximumChanged(ds.Tables(0).Rows.Count)
            ImportOK = True
        Catch ex As Exception
            MsgBox(ex.Message)
            Try
                cn.Close()
            Catch ex2 As Exception

            End Try
        End Try
        If Not ImportOK Then Return False
        Try
            i = 0
            For Each dr In ds.Tables(0).Rows
                i += 1
                RaiseEvent ProgressUpdate(i)
                ' Exit For ends the loop at the first failing row, so Errors gains at most one
                ' entry per call.
                If Not VerifyImportLine(dr, Errors) Then
                    Balancesok = False
                    Exit For
                End If
            Next
        Catch ex As Exception
            Balancesok = False
            Throw
        Finally
            cn.Close()
        End Try
        Return Balancesok
    End Function

    ''' <summary>
    ''' Picks the resident and booking IDs, copies the name, locations and birthday onto the matched
    ''' or new entity, and then aligns its primary balance with the row unless
    ''' GoldenEagleResidentsOnly is set. A row whose ID is blank after trimming changes nothing.
    ''' </summary>
    Protected Overloads Function ProcessImportLine(ByVal row As DataRow, ByVal LineNumber As Integer) As String
        Dim db As clDatabase.Database = GlobalSettings.Database
        Dim fel As New FinancialEntityList
        Dim fe As FinancialEntity
        Dim cl As New ContactList
        Dim c As Contact
        Dim Cents As Integer = 0
        Dim TotalDebits As Integer = 0
        Dim TotalCredits As Integer = 0
        Dim tl As New TransactionList

        ' With swapping on, arrest_no becomes the resident ID. Otherwise the ID column is used,
        ' and arrest_no is only a fallback when that column is empty.
        If GlobalSettings.UserOptions.SwapGoldenEagleIDs Then
            _ID = DBToString(row.Item(EagleFormat.BookingID))
            _BookingID = DBToString(row.Item(EagleFormat.ID))
        Else
            If DBToString(row.Item(EagleFormat.ID)).Length = 0 Then
                _ID = DBToString(row.Item(EagleFormat.BookingID))
            Else
                _ID = DBToString(row.Item(EagleFormat.ID))
            End If
            _BookingID = DBToString(row.Item(EagleFormat.BookingID))
        End If
        _LastName = DBToString(row.Item(EagleFormat.LastName))
        _FirstName = DBToString(row.Item(EagleFormat.FirstName))
        _MiddleName = DBToString(row.Item(EagleFormat.MiddleName))
        _Birthday = DBToDate(row.Item(EagleFormat.Birthday))
        _Balance = DBToDouble(row.Item(EagleFormat.Balance))
        _Location1 = DBToString(row.Item(EagleFormat.Location1))
        _Location2 = DBToString(row.Item(EagleFormat.Location2))
        If _ID.Trim.Length > 0 Then
            fel.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, _ID.Trim)
            If fel.Count < 1 Then
                fe = fel.NewEntity
            Else
                fe = fel.Item(0)
            End If
            fe.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            fe.FirstName = _FirstName.Trim
            fe.LastName = _LastName.Trim
            fe.MiddleName = _MiddleName.Trim
            ' Reactivates each resident present in the feed, undoing BeforeImport's deactivation
            ' for that resident.
            fe.IsActive = True
            fe.PrivilegeLevel = 5
            fe.Location1 = _Location1.Trim
            fe.Location2 = _Location2.Trim
            fe.ResidentIDString = _ID
            fe.BookingID = _BookingID
            ' Skips an empty birthday, so a stored birthday is kept.
            If _Birthday <> Nothing Then fe.Birthday = _Birthday
            If Not GlobalSettings.UserOptions.GoldenEagleResidentsOnly Then
                If IsNumeric(_Balance) Then
                    Cents = CInt(_Balance * 100)
                Else
                    Cents = 0
                End If
                If fe.IsNew Then
                    fe.OpenEntity(db, Cents, Transaction.AddTypeEnum.Import, "IMPORTED " & Date.Now, False, Date.Now, Date.Now, "", 0, 0, False)
                Else
                    fe.DBUpdate()
                    ' Posts only the difference. For example, a row balance of 20.00 gives 2000
                    ' cents; with a stored balance of 1500, dif is 500 and is posted as a cash
                    ' receipt. A lower row balance gives a negative dif.
                    Dim dif As Long = Cents - fe.GetPrimaryAccountBalance
                    If dif <> 0 Then
                        fe.CashReceipt(db, Nothing, dif, fe.Comment, Transaction.AddTypeEnum.Import, DateNow, DateNow, "", 0, 0, False, Nothing, "", 0, Nothing, 0)
                    End If
                End If
            Else
                ' In residents-only mode, new entities open with a zero balance and existing
                ' balances are never adjusted.
                If fe.IsNew Then
                    fe.OpenEntity(db, 0, Transaction.AddTypeEnum.Import, "IMPORTED " & Date.Now, False, Date.Now, Date.Now, "", 0, 0, False)
                Else
                    fe.DBUpdate()
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Picks the ID the same way ProcessImportLine does, then compares the entity's primary balance
    ''' in cents with the row balance times 100, so 1234 matches 12.34. A row with no matching
    ''' entity returns False and adds no text to Errors.
    ''' </summary>
    Private Function VerifyImportLine(ByVal row As DataRow, ByRef Errors As String) As Boolean
        Dim balancesok As Boolean = False
        Dim fel As New FinancialEntityList

        If GlobalSettings.UserOptions.SwapGoldenEagleIDs Then
            fel.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, CStr(row.Item(EagleFormat.BookingID)).Trim)
        Else
            Dim rowID As String = DBToString(row.Item(EagleFormat.ID))
            If rowID.Length = 0 Then rowID = DBToString(row.Item(EagleFormat.BookingID))
            fel.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, rowID.Trim)
        End If
        If fel.Count > 0 Then
            If fel.Item(0).GetPrimaryAccountBalance = row(EagleFormat.Balance) * 100 Then
                balancesok = True
            End If
            If balancesok = False Then
                Dim err As New System.Text.StringBuilder
                If fel.Count > 0 Then
                    err.Append(fel.Item(0).ResidentIDString)
                    err.Append(" ")
                    err.Append(fel.Item(0).LastName)
                    err.Append(" ")
                    err.Append(fel.Item(0).FirstName)
                    err.Append(" Lockdown: ")
                    ' Shows both balances in currency units, for example "ID LastName FirstName
                    ' Lockdown: 12.34 Eagle: 12.5".
                    err.Append(fel.Item(0).GetPrimaryAccountBalance / 100)
                    err.Append(" Eagle: ")
                    err.Append(row(EagleFormat.Balance))
                    err.Append(vbCrLf)
                Else
                    err.Append("Resident Not Found in Lockdown: ")
                    err.Append(row(EagleFormat.ID))
                    err.Append(" ")
                    err.Append(row(EagleFormat.LastName))
                    err.Append(" ")
                    err.Append(row(EagleFormat.FirstName))
                    err.Append(" ")
                    err.Append(row(EagleFormat.Balance))
                    err.Append(vbCrLf)
                End If
                Errors &= err.ToString
            End If
        Else

        End If
        Return balancesok
    End Function

    ''' <summary>
    ''' Finds the import transactions not yet counted for the current cash drawer; if there are any,
    ''' it closes the drawer over them with their total, then raises ImportComplete. Import calls
    ''' this and BeforeImport from within EagleIO, so these Shadows versions are the ones that run.
    ''' </summary>
    Protected Shadows Function AfterImport() As String
        Dim tl As New TransactionList
        tl.DBFind(True, TransactionList.DBFindEnum.UncountedImportsByDrawer, GlobalSettings.CashDrawer.CashDrawerID)
        If tl.Count > 0 Then
            GlobalSettings.CashDrawer.CloseDrawer(tl, tl.TotalCashDrawerAmount, "IMPORT " & DateNow, DateNow, DateNow, "")
        End If
        RaiseEvent ImportComplete()
    End Function

    Protected Shadows Function BeforeImport() As String
        ' Deactivates every resident first. ProcessImportLine reactivates only residents with a
        ' non-blank ID in the feed, so everyone else stays inactive with privilege level -1.
        If GlobalSettings.UserOptions.GoldenEagleDisableOnImport Then
            GlobalSettings.Database.SQLNonQuery("UPDATE Entities SET PrivilegeLevel = -1 WHERE EntityGroup = " & FinancialEntity.EntityGroupEnum.Resident)
            GlobalSettings.Database.SQLNonQuery("UPDATE Entities SET IsActive = 0 WHERE EntityGroup = " & FinancialEntity.EntityGroupEnum.Resident)
        End If
    End Function


    Public Event ImportComplete()
    Public Event MaximumChanged(ByVal Max As Long)
    Public Event ProgressUpdate(ByVal Value As Long)

    ''' <summary>
    ''' Exports the given list; the -1 InvoiceID is used only if Invoices is Nothing.
    ''' </summary>
    Public Function ExportLANDAVELFile(ByRef Invoices As InvoiceList, streamexport As System.IO.Stream)
        ExportLANDAVELFile(Invoices, streamexport, -1)
    End Function

    ''' <summary>
    ''' Exports one invoice, which the private overload loads by ID.
    ''' </summary>
    Public Function ExportLANDAVELFile(ByVal InvoiceID As Integer, StreamExport As System.IO.Stream)
        ExportLANDAVELFile(Nothing, StreamExport, InvoiceID)
    End Function

    ''' <summary>
    ''' Builds one line per resident who ordered on a finalized invoice, summing the TotalAmount of
    ''' that resident's invoice details; invoices that are not finalized are skipped. Lines are
    ''' written through a separate EagleIO instance whose contents AddExportLine fills.
    ''' </summary>
    Private Function ExportLANDAVELFile(ByRef Invoices As InvoiceList, StreamExport As System.IO.Stream, ByVal InvoiceID As Integer)
        Dim db As Database = GlobalSettings.Database
        Dim dl As New InvoiceDetailList
        Dim d As InvoiceDetail
        Dim el As New FinancialEntityList
        Dim e As FinancialEntity

        If Invoices Is Nothing Then
            Invoices = New InvoiceList
            Invoices.DBFind(InvoiceList.DBFindEnum.ByInvoiceID, InvoiceID)
            If Invoices.Count < 1 Then
                ' Thrown when no invoice matches the ID, before anything is written.
                Throw New Exception("Cannot find invoice to export commissary.csv")
            End If
        End If

        If Invoices.Count > 0 Then
            Dim Amount As Integer
            Dim exp As New EagleIO
            exp.FileName = System.IO.Path.Combine(GlobalSettings.UserOptions.ImportFolder, "commissary.csv")
            For Each i As Invoice In Invoices
                If i.IsFinalized Then
                    el.DBFind(True, FinancialEntityList.DBFindEnum.WithOrdersOnInvoice, i.InvoiceID)
                    dl.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, i.InvoiceID)
                    For Each e In el
                        ' Narrows the invoice details to this resident's orders; a resident with
                        ' no matching details throws and ends the export.
                        dl.ActivateFilter("OrderEntityID = " & e.EntityID)
                        Dim et As ExportObject

                        If _ExportHash.Contains(e.EntityID) Then
                            et = CType(_ExportHash.Item(e.EntityID), ExportObject)
                        Else
                            et = New ExportObject
                            et.EntityID = e.EntityID
                            If GlobalSettings.UserOptions.SwapGoldenEagleIDs Then
                                et.BookingID = e.ResidentIDString
                            Else
                                et.BookingID = e.BookingID.Trim
                            End If
                        End If
                        If dl.Count > 0 Then
                            For Each d In dl
                                Amount += d.TotalAmount
                            Next
                            ' For example, details of 500 and 750 add 1250 to the resident's
                            ' total, written later as 12.5. Amount is reset so the sum does not
                            ' carry into the next resident.
                            et.Total += Amount
                            Amount = 0
                        Else
                            Throw New Exception("Error exporting resident balances.  Invoice Detail not found")
                        End If
                        ' A resident on several invoices keeps the finalize date of the last one
                        ' processed.
                        et.DateOrdered = i.DateFinalized
                        If Not _ExportHash.Contains(et.EntityID) Then
                            _ExportHash.Add(et.EntityID, et)
                        End If
                    Next
                End If
            Next
            ' Hashtable enumeration order sets the line order in the file.
            For Each eo As ExportObject In _ExportHash.Values
                exp.AddExportLine(eo)
            Next
            exp.ExportFile(StreamExport)
        End If
    End Function

    ''' <summary>
    ''' Appends "BookingID,date,total" with the total converted from cents, so 1250 becomes 12.5.
    ''' </summary>
    Private Function AddExportLine(ByVal ExportResident As ExportObject)
        _FileContents.Append(ExportResident.BookingID.Trim & ",")
        _FileContents.Append(ExportResident.DateOrdered.ToShortDateString & ",")
        _FileContents.Append(CType(ExportResident.Total / 100, Double))
        _FileContents.Append(Environment.NewLine)
    End Function
End Class
