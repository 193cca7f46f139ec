' Reads resident rows from the arrests table of an ODBC DBF source and either loads them into the
' financial entity store (Import) or checks stored balances against them (VerifyEagleBalances).
' Import fills a DataSet, raises MaximumChanged with the row count, then in one database
' transaction runs BeforeImport, ProcessImportLine for each row and AfterImport before committing,
' so any failure rolls back every change. ProcessImportLine parses each row into class-level
' fields that the next row overwrites. Listeners see MaximumChanged first, then ProgressUpdate per
' row, then ImportComplete from AfterImport.
Imports System.Data.Odbc
Imports clDatabase

Public Class InitialEagleImport
    
    ''' <summary>
    ''' Text returned by Import; it is only ever appended to, so it keeps earlier text across
    ''' repeated calls on the same instance.
    ''' </summary>
    Private _Warnings As String

    ''' <summary>
    ''' Fund that negative balances of newly created residents are billed against; while it is
    ''' Nothing, those debts are not recorded.
    ''' </summary>
    Private _DebtFund As FinancialEntity
    Property DebtFund As FinancialEntity
        Get
            Return _DebtFund
        End Get
        Set(value As FinancialEntity)
            _DebtFund = value
        End Set
    End Property


    ''' <summary>
    ''' Returns the accumulated warning text; an open or read failure of the source shows a message
    ''' box and returns without touching the database.
    ''' </summary>
    Public Function Import() As String
        Dim db As Database = GlobalSettings.Database
        Dim SuccessOpen As Boolean = False
        Dim Count As Integer
        Dim i As Integer = 0
        ' Open connection
        Dim Server As String = "DSN=TrustFund;SourceType=DBF;Exclusive=No"
        Dim Conn As New OdbcConnection(Server)
        ' Rows are read by position through EagleFormat, so the column order here must match that
        ' enum, with Final_Rlse at index 9 for Released.
        Dim Comm As New OdbcCommand("SELECT lname, fname, mname, other_id, arrest_no,cell, bunk, birthdate, acct_bal, Final_Rlse FROM arrests")
        Comm.Connection = Conn
        Comm.CommandType = CommandType.Text
        Dim EagleAdapter As New OdbcDataAdapter(Comm)
        Dim EagleData As New DataSet
        Try
            Conn.Open()
            EagleAdapter.Fill(EagleData)
            ' Raised before any ProgressUpdate so a listener can size its progress range to the
            ' row count.
            RaiseEvent MaximumChanged(EagleData.Tables(0).Rows.Count)
            SuccessOpen = True
        Catch ex As Exception
            MsgBox(ex.Message)
            Try
                Conn.Close()
            Catch ex2 As Exception
                ' We don't care about this exception
            End Try
        End Try
        If SuccessOpen Then   ' If the import file was opened...
            ' BeforeImport, every row and AfterImport share this transaction, so the mass
            ' deactivation in BeforeImport is undone if any row fails.
            Try
                db.JoinTransaction()
                ' Do some database prep work before the import operation
                Me.BeforeImport()
                Count = 0
                For Each Row As DataRow In EagleData.Tables(0).Rows
                    Count += 1
                    i += 1
                    ' Count is a 1-based row number passed as the line number.
                    _Warnings &= ProcessImportLine(Row, Count)
                    RaiseEvent ProgressUpdate(Count)
                Next Row
                _Warnings &= Me.AfterImport()
                db.CommitTransaction()
            Catch ex As Exception
                Conn.Close()
                db.RollbackTransaction()
                ' Rethrows the innermost exception after the ODBC connection is closed and the
                ' transaction rolled back.
                Throw ex.GetBaseException

            End Try
        End If
        ' Also reached after a failed open, when the connection was already closed; closing an
        ' ADO.NET connection again does not throw.
        Conn.Close()
        Return _Warnings
    End Function

    ''' <summary>
    ''' Returns True only when every row's resident is found and matches its balance (an empty table
    ''' gives True); stops at the first mismatch, so ProgressUpdate may end below the maximum.
    ''' </summary>
    Public Function VerifyEagleBalances() As Boolean
        Dim result As Boolean = True
        Dim SuccessOpen As Boolean = False
        ' Open connection
        Dim Server As String = "DSN=TrustFund;SourceType=DBF;Exclusive=No"
        Dim Conn As New OdbcConnection(Server)
        ' Same query without Final_Rlse, since verification never reads the Released column.
        Dim Comm As New OdbcCommand("SELECT lname, fname, mname, other_id, arrest_no,cell, bunk, birthdate, acct_bal FROM arrests")
        Comm.Connection = Conn
        Comm.CommandType = CommandType.Text
        Dim EagleAdapter As New OdbcDataAdapter(Comm)
        Dim EagleData As New DataSet
        Try
            Conn.Open()
            EagleAdapter.Fill(EagleData)
            RaiseEvent MaximumChanged(EagleData.Tables(0).Rows.Count)
            SuccessOpen = True
        Catch ex As Exception
            MsgBox(ex.Message)
            Try
                Conn.Close()
            Catch ex2 As Exception
                ' We don't care about this exception
            End Try
        End Try
        Dim Count As Integer
        If Not SuccessOpen Then Return False
        Try
            Count = 0
            For Each Row As DataRow In EagleData.Tables(0).Rows
                Count += 1
                RaiseEvent ProgressUpdate(Count)
                If Not VerifyImportLine(Row) Then
                    result = False
                    Exit For
                End If
            Next Row
        Catch ex As Exception
            result = False
            Throw
        Finally
            Conn.Close()
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Column positions in the SELECT lists used by both Import and VerifyEagleBalances.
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
        Released = 9
    End Enum

    ''' <summary>
    ''' Values of the row being processed, overwritten by each call to ProcessImportLine.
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
    ''' Matches the row to a resident by ResidentIDString, creating one if none exists, then copies
    ''' the fields; a new resident is opened with its positive balance and billed any debt, while an
    ''' existing one is saved and gets a cash receipt for the difference to the file balance.
    ''' </summary>
    Protected Function ProcessImportLine(ByVal row As DataRow, ByVal LineNumber As Integer) As String
        Dim db As Database = GlobalSettings.Database
        Dim ResidentEntities As New FinancialEntityList
        Dim FinancialEntity As FinancialEntity
        Dim AmountInCents As Integer = 0

        ' With the option on, the arrest_no column becomes ResidentIDString and other_id becomes
        ' BookingID; with it off the roles are reversed.
        If GlobalSettings.UserOptions.SwapGoldenEagleIDs Then
            _ID = DBToString(row(EagleFormat.BookingID)) 'original = item.ID, NOW: item.BookingID = original.ID
            _BookingID = DBToString(row(EagleFormat.ID))
        Else
            _ID = DBToString(row(EagleFormat.ID))
            _BookingID = DBToString(row(EagleFormat.BookingID))
        End If
        If DBToString(row(EagleFormat.LastName)).Length = 0 Then
            _LastName = "Anonymous"
        Else
            _LastName = DBToString(row(EagleFormat.LastName))
        End If
        _FirstName = DBToString(row(EagleFormat.FirstName))
        _MiddleName = DBToString(row(EagleFormat.MiddleName))
        _Birthday = DBToDate(row(EagleFormat.Birthday))
        _Balance = DBToDouble(row(EagleFormat.Balance))
        _Location1 = DBToString(row(EagleFormat.Location1))
        _Location2 = DBToString(row(EagleFormat.Location2))
        ' A blank or whitespace-only ID skips the row entirely, with no entity created or changed.
        If _ID.Trim.Length > 0 Then ' Make sure there's an ID
            ' Check for this resident in the database
            ResidentEntities.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, _ID.Trim)
            If ResidentEntities.Count < 1 Then
                FinancialEntity = ResidentEntities.NewEntity
            Else
                FinancialEntity = ResidentEntities.Item(0)
            End If
            ' Set defaults
            FinancialEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident
            FinancialEntity.Comment = "IMPORTED " & DateNow.ToLongDateString
            FinancialEntity.FirstName = _FirstName.Trim
            FinancialEntity.LastName = _LastName.Trim
            FinancialEntity.MiddleName = _MiddleName.Trim
            Dim WasInactive As Boolean = False
            ' Captured before IsActive is overwritten below; it is True only for an existing
            ' inactive entity whose row is not marked released, and BeforeImport has already
            ' cleared IsActive for entities in group 4.
            If Not FinancialEntity.IsNew AndAlso Not FinancialEntity.IsActive AndAlso row(EagleFormat.Released) = False Then
                WasInactive = True
            End If
            FinancialEntity.IsActive = Not row(EagleFormat.Released)
            FinancialEntity.PrivilegeLevel = 5
            FinancialEntity.Location1 = _Location1.Trim
            FinancialEntity.Location2 = _Location2.Trim
            FinancialEntity.ResidentIDString = _ID
            FinancialEntity.BookingID = _BookingID
            ' A Date equal to Nothing is DateTime.MinValue, which is what an empty birthdate gives
            ' here; the stored Birthday then stays unchanged.
            If _Birthday = Nothing Then
                ' Do nothing
            Else
                FinancialEntity.Birthday = _Birthday
            End If

            ' Splits the balance into cents: 12.34 gives AmountInCents 1234 and no debt, while
            ' -5.50 gives AmountInCents 0 and DebtInCents 550. CInt rounds halves to even.
            Dim DebtInCents As Integer = 0
            If IsNumeric(_Balance) Then
                AmountInCents = CInt(_Balance * 100)
                If _Balance >= 0 Then
                    AmountInCents = CInt(_Balance * 100)
                Else
                    DebtInCents = CInt(_Balance * -100)
                    AmountInCents = 0
                End If
            Else
                AmountInCents = 0
            End If
            If FinancialEntity.IsNew Then
                FinancialEntity.OpenEntity( _
                    db, _
                    AmountInCents, _
                    Transaction.AddTypeEnum.Import, _
                    "IMPORTED " & Date.Now, _
                    False, _
                    Date.Now, _
                    Date.Now, _
                    "", _
                    0, _
                    0, _
                    False _
                )
                ' If they have debt, add this information as a bill
                If Not _DebtFund Is Nothing AndAlso DebtInCents > 0 Then
                    FinancialEntity.BillInternal( _
                                        Nothing, _
                                        _DebtFund, _
                                        DebtInCents, _
                                        "Imported Debt", _
                                        Transaction.BillTypeEnum.SalesFees, _
                                        0, _
                                        0, _
                                        Date.Now, _
                                        Date.Now, _
                                        "", _
                                        0, _
                                        0, _
                                        0, _
                                        False, _
                                        0, _
                                        False, _
                                        False, _
                                        Nothing, _
                                        0)
                End If
                ' Close the entity here if necessary
                If row(EagleFormat.Released) = True Then
                    FinancialEntity.CloseEntity(Nothing)
                End If

            Else
                FinancialEntity.DBUpdate(Nothing)
                ' Now open it if it's inactive
                If WasInactive Then
                    FinancialEntity.ReopenEntity(False, False)
                End If
                ' Brings the primary account to the file balance. For example, a file balance of
                ' 20.00 and a stored balance of 1500 cents posts a receipt of 500. A negative file
                ' balance gives AmountInCents 0, so a stored 1500 posts -1500, and no debt bill is
                ' made for existing residents.
                Dim DifferenceInCents As Long = AmountInCents - FinancialEntity.GetPrimaryAccountBalance
                If DifferenceInCents <> 0 Then
                    FinancialEntity.CashReceipt( _
                        db, _
                        Nothing, _
                        DifferenceInCents, _
                        FinancialEntity.Comment, _
                        Transaction.AddTypeEnum.Import, _
                        DateNow(), _
                        DateNow(), _
                        "", _
                        0, _
                        0, _
                        False, _
                        Nothing, _
                        "", _
                        0, _
                        Nothing, _
                        0 _
                    )
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' Uses the same column choice as ProcessImportLine and returns False when no resident matches;
    ''' a negative file balance is expected as 0 cents, matching how Import stores it.
    ''' </summary>
    Private Function VerifyImportLine(ByVal row As DataRow) As Boolean
        Dim result As Boolean = False
        ' Look for a entity that matches this line
        Dim ResidentEntities As New FinancialEntityList
        If GlobalSettings.UserOptions.SwapGoldenEagleIDs Then
            ResidentEntities.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, row(EagleFormat.BookingID))
        Else
            ResidentEntities.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, row(EagleFormat.ID))
        End If
        If ResidentEntities.Count > 0 Then
            Dim FileBalance As Double = DBToDouble(row(EagleFormat.Balance))
            Dim ExpectedCents As Long = 0
            If FileBalance >= 0 Then ExpectedCents = CInt(FileBalance * 100)
            If ResidentEntities.Item(0).GetPrimaryAccountBalance = ExpectedCents Then
                result = True
            End If
        End If
        Return result
    End Function

    ''' <summary>
    ''' Closes the current cash drawer over every uncounted import transaction found for it, using
    ''' their total, then raises ImportComplete.
    ''' </summary>
    Protected Function AfterImport() As String
        Dim Transactions As New TransactionList
        ' Cash out all checks
        Transactions.DBFind( _
            True, _
            TransactionList.DBFindEnum.UncountedImportsByDrawer, _
            GlobalSettings.CashDrawer.CashDrawerID)
        If Transactions.Count > 0 Then
            GlobalSettings.CashDrawer.CloseDrawer( _
                            Transactions, _
                            Transactions.TotalCashDrawerAmount, _
                            "IMPORT " & DateNow, _
                            DateNow, _
                            DateNow, _
                            "")
        End If
        RaiseEvent ImportComplete()
    End Function

    ''' <summary>
    ''' Sets PrivilegeLevel to -1 and IsActive to 0 for every entity in group 4 inside the import
    ''' transaction; rows in the file then set their residents back to level 5 and, unless released,
    ''' active.
    ''' </summary>
    Protected Function BeforeImport() As String
        ' Set every resident to inactive
        GlobalSettings.Database.SQLNonQuery("UPDATE Entities SET PrivilegeLevel = -1 WHERE EntityGroup = " & 4)
        GlobalSettings.Database.SQLNonQuery("UPDATE Entities SET IsActive = 0 WHERE EntityGroup = " & 4)

    End Function

    ''' <summary>
    ''' Raised by AfterImport once all rows are processed.
    ''' </summary>
    Public Event ImportComplete()
    Public Event MaximumChanged(ByVal Max As Long)
    Public Event ProgressUpdate(ByVal Value As Long)

End Class
