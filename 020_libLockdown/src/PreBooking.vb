''' <summary>
''' Wraps one pre-booking row with typed properties, a display name and a balance computed from
''' receipt and disbursement transactions. Merge bills the pre-booking balance through the
''' configured pre-booking fund to a resident, marks the pre-booking Finalized and records a
''' PreBookingDetail that links the new transaction. Void voids the receipt transactions found for
''' this pre-booking. FinalizeDisbursement records details for disbursement transactions and
''' finalizes once the balance is at or below zero. Each of these three runs its database work
''' between JoinTransaction and CommitTransaction, rolling back on any exception, and
''' PreBookingDetail is the link row they write.
''' </summary>
Public Class PreBooking
    Inherits TableBase

    Protected _row As clDatabase.dsPreBookings.PreBookingsRow
    Protected _ParentList As PreBookingList

    Public Enum Statuses
        NewPreBooking = 0
        AgeWarningDisplayed = 4
        Finalized = 5
        Voided = 6 'Voided
    End Enum

    ''' <summary>
    ''' Makes a fresh data set and parent list of its own. NewData runs between NewPrep and NewPost,
    ''' so the row exists before NewPost.
    ''' </summary>
    Public Sub New()
        NewPrep()
        Dim ds As New clDatabase.dsPreBookings
        _ParentList = New PreBookingList
        NewData(ds)
        NewPost()
    End Sub


    ''' <summary>
    ''' Wraps an existing row without adding anything to a table.
    ''' </summary>
    Public Sub New(ByRef row As clDatabase.dsPreBookings.PreBookingsRow, ParentList As PreBookingList)

        NewPrep()
        _row = row
        _Baserow = _row

        _ParentList = ParentList
        NewPost()
    End Sub
    Public Sub New(ByRef ds As clDatabase.dsPreBookings, ParentList As PreBookingList)

        NewPrep()
        NewData(ds)
        _ParentList = ParentList
        NewPost()
    End Sub

    ''' <summary>
    ''' Creates the row with defaults for every column set here, then adds it to the table at once.
    ''' ID 0 and Status 0 (NewPreBooking) mark a new record, and the DateOfBirth text "1/1/1900" is
    ''' converted to a Date on assignment.
    ''' </summary>
    Public Sub NewData(ByRef ds As clDatabase.dsPreBookings)

        _row = ds.PreBookings.NewPreBookingsRow

        _Baserow = _row
        _row.DateCreated = DateNow()
        _row.FirstName = String.Empty
        _row.LastName = String.Empty
        _row.MiddleName = String.Empty
        _row.DateOfBirth = "1/1/1900"
        _row.ID = 0
        _row.Status = 0
        _row.Suffix = String.Empty
        ds.PreBookings.AddPreBookingsRow(_row)
    End Sub

    Public Sub New(ByRef row As clDatabase.dsPreBookings.PreBookingsRow)
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()
    End Sub

    Public ReadOnly Property PreBookingID As Long
        Get
            Return _row.PreBookingID
        End Get
    End Property
    Public Property DateOfBirth As Date
        Get
            Return _row.DateOfBirth
        End Get
        Set
            _row.DateOfBirth = Value
        End Set
    End Property
    Public Property DateCreated As Date
        Get
            Return _row.DateCreated
        End Get
        Set
            _row.DateCreated = Value
        End Set
    End Property
    Public Property FirstName As String
        Get
            Return _row.FirstName
        End Get
        Set
            _row.FirstName = Value
        End Set
    End Property
    Public Property MiddleName As String
        Get
            Return _row.MiddleName
        End Get
        Set
            _row.MiddleName = Value
        End Set
    End Property
    Public Property LastName As String
        Get
            Return _row.LastName
        End Get
        Set
            _row.LastName = Value
        End Set
    End Property
    Public Property Suffix As String
        Get
            Return _row.Suffix
        End Get
        Set
            _row.Suffix = Value
        End Set
    End Property
    Public Property ID As Long
        Get
            Return _row.ID
        End Get
        Set
            _row.ID = Value
        End Set
    End Property
    Public Property Status As Statuses
        Get
            ' The stored column value is converted to and from the Statuses enum.
            Return _row.Status
        End Get
        Set
            _row.Status = Value
        End Set
    End Property
    ''' <summary>
    ''' Formats the name as Last [Suffix],  First [middle initial], with two spaces after the comma,
    ''' and trims every part. First "Ann", Middle "Beth", Last "Carr" and Suffix "II" give "Carr II,
    ''' Ann B". An empty middle name or suffix is left out together with its leading space.
    ''' </summary>
    Public ReadOnly Property Name As String
        Get
            Dim _sFirst, _sLast, _sMiddle, _sSuffix As String
            _sFirst = _row.FirstName.Trim
            _sLast = _row.LastName.Trim
            If _row.MiddleName.Trim.Length > 0 Then
                _sMiddle = " " & _row.MiddleName.Trim.Substring(0, 1)
            Else
                _sMiddle = ""
            End If
            If _row.Suffix.Trim.Length > 0 Then
                _sSuffix = " " & _row.Suffix.Trim
            Else
                _sSuffix = ""
            End If
            Return _sLast & _sSuffix & ",  " & _sFirst & _sMiddle
        End Get
    End Property
    Public ReadOnly Property Balance As String
        Get
            ' Recomputed with fresh database queries on every read, then formatted as money text.
            Return MoneyFormat(GetTotalBalance())
        End Get
    End Property
    Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)

        ' Saves the given rows through the PreBookings table adapter.
        DBSaveHandler(GlobalSettings.Database.TableAdapters.PreBookings.DataAdapter, rows)
    End Sub

    Public Sub Merge(Resident As FinancialEntity)
        Merge(Resident, String.Empty)
    End Sub

    ''' <summary>
    ''' Throws before anything else if no pre-booking fund ID of 1 or more is configured. When
    ''' Resident is Nothing, it only commits the joined transaction. Every Throw inside the Try,
    ''' such as a missing fund or a non-positive Result, reaches the Catch, which rolls back and
    ''' rethrows with the full inner exception text.
    ''' </summary>
    Public Sub Merge(Resident As FinancialEntity, GUIDRef As String)
        Try
            GlobalSettings.Database.JoinTransaction()
            If GlobalSettings.UserOptions.PreBookingFundID("") < 1 Then Throw New Exception("Pre-Booking Fund Not Set")
            If Not Resident Is Nothing Then

                Dim oList As New FinancialEntityList
                oList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, GlobalSettings.UserOptions.PreBookingFundID(""))
                If oList.Count > 0 Then
                    Dim oFund As FinancialEntity = oList(0)
                    Dim Result As Long
                    ' A positive Result is treated as the new transaction's ID and is stored on
                    ' the detail row below.
                    Result = oFund.BillInternal(Nothing, Resident, Balance * 100, "Pre-Booking Receipt", Transaction.BillTypeEnum.PreBookingMerge, 0, 0, DateNow, DateNow, GUIDRef, 0, 0, 0, True, 0, True, True, Nothing, 0)
                    If Result > 0 Then
                        Status = Statuses.Finalized
                        ' Saves the Finalized status before the detail row is inserted, and both
                        ' happen inside the same joined transaction.
                        DBUpdate(Nothing)
                        Dim pbd As New PreBookingDetail
                        pbd.TransactionID = Result
                        pbd.PreBookingID = PreBookingID
                        pbd.DBNew(Nothing)
                        GlobalSettings.Database.CommitTransaction()
                    Else
                        Throw New Exception("Pre-Booking transfer failed")
                    End If
                Else
                    Throw New Exception("Pre-Booking Fund Not Found")
                End If

            Else
                GlobalSettings.Database.CommitTransaction()
            End If
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            Throw New Exception("Error merging pre-booking with resident account: " & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Voids each receipt transaction for this pre-booking, prefixing the comment with a fixed
    ''' heading line. This method does not change Status.
    ''' </summary>
    Public Sub Void(Comment As String)
        Try
            GlobalSettings.Database.JoinTransaction()
            Dim tlist As New TransactionList
            tlist.DBFind(True, TransactionList.DBFindEnum.ReceiptsByPreBookingID, PreBookingID)
            For Each t As Transaction In tlist
                t.Void(Nothing, "PRE-BOOKING VOIDED" & vbCrLf & Comment, False, DateNow(), DateNow(), String.Empty, False, Nothing)
            Next
            GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            Throw New Exception("Error voiding pre-booking: " & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Adds ClrAmount for each non-voided receipt, less both banking fees from its detail, then
    ''' subtracts qualifying non-voided disbursements. A receipt of 10000 with fees of 150 and 50
    ''' gives 9800, and a 3000 bill to a non-forfeiture entity leaves 6800.
    ''' </summary>
    Public Function GetTotalBalance() As Long
        Dim total As Long = 0
        Dim trans As New TransactionList
        trans.DBFind(True, TransactionList.DBFindEnum.ReceiptsByPreBookingID, PreBookingID)
        trans.LoadDetailList()
        For Each t In trans
            'Only clear transactions
            If Not t.IsVoided Then
                total += t.ClrAmount

                ' Only one detail is looked up per transaction. With no detail found, the fees are
                ' not subtracted.
                Dim ClrDetail = trans.Details.Find(TransactionDetailList.FindEnum.ByTransactionID, t.TransactionID)
                If Not ClrDetail Is Nothing Then
                    'Subtract out any bank fees
                    total -= (ClrDetail.BankingFee + ClrDetail.SecondBankingFee)
                End If
            End If
        Next
        Dim trans2 As New TransactionList
        trans2.DBFind(True, TransactionList.DBFindEnum.DisbursementsByPreBookingID, PreBookingID)
        trans2.LoadDetailList()
        For Each t In trans2
            If Not t.IsVoided Then
                'Do not include any forfeiture from the pre-booking balance
                'Also include any release debits to the pre-booking balance
                If (t.Type = Transaction.TransactionType.Bill AndAlso t.SecEntityID <> GlobalSettings.UserOptions.ForfeitureEntityID("")) OrElse t.BillType = Transaction.BillTypeEnum.DebitRelease Then
                    total -= t.ClrAmount
                End If
            End If
        Next
        Return total
    End Function

    ''' <summary>
    ''' Drops zero IDs from the caller's own list, which changes that list. If none remain, it does
    ''' nothing. Unlike Merge and Void, the Catch rethrows the original exception unchanged.
    ''' </summary>
    Public Sub FinalizeDisbursement(TransactionIDs As List(Of Long))
        Dim Total As Long
        TransactionIDs.RemoveAll(Function(L As Long) L = 0)

        If TransactionIDs.Count > 0 Then
            Try
                GlobalSettings.Database.JoinTransaction()
                For Each l As Long In TransactionIDs
                    Dim pbd As New PreBookingDetail
                    pbd.TransactionID = l
                    pbd.PreBookingID = PreBookingID
                    pbd.DBNew(Nothing)
                Next
                ' The balance is read after the new detail rows are inserted, inside the same
                ' transaction. A balance of 0 or less finalizes the pre-booking.
                Total = GetTotalBalance()
                If Total <= 0 Then
                    Status = Statuses.Finalized
                    DBUpdate(Nothing)
                End If
                GlobalSettings.Database.CommitTransaction()
            Catch ex As Exception
                GlobalSettings.Database.RollbackTransaction()
                Throw
            End Try
        End If

    End Sub
End Class
''' <summary>
''' Link row that ties one pre-booking to one transaction. Its constructors follow the same NewPrep,
''' row setup and NewPost order as PreBooking's.
''' </summary>
Public Class PreBookingDetail
    Inherits TableBase

    Protected _row As clDatabase.dsPreBookingDetails.PreBookingDetailsRow
    Protected _ParentList As PreBookingDetailList

    Public Sub New()
        NewPrep()
        Dim ds As New clDatabase.dsPreBookingDetails
        _ParentList = New PreBookingDetailList
        NewData(ds)
        NewPost()
    End Sub


    Public Sub New(ByRef row As clDatabase.dsPreBookingDetails.PreBookingDetailsRow, ParentList As PreBookingDetailList)

        NewPrep()
        _row = row
        _Baserow = _row

        _ParentList = ParentList
        NewPost()
    End Sub
    Public Sub New(ByRef ds As clDatabase.dsPreBookingDetails, ParentList As PreBookingDetailList)

        NewPrep()
        NewData(ds)
        _ParentList = ParentList
        NewPost()
    End Sub

    ''' <summary>
    ''' Both IDs default to 0. Merge and FinalizeDisbursement set both before calling DBNew.
    ''' </summary>
    Public Sub NewData(ByRef ds As clDatabase.dsPreBookingDetails)

        _row = ds.PreBookingDetails.NewPreBookingDetailsRow

        _Baserow = _row
        _row.PreBookingID = 0
        _row.TransactionID = 0

        ds.PreBookingDetails.AddPreBookingDetailsRow(_row)
    End Sub

    Public ReadOnly Property PreBookingDetailID As Long
        Get
            Return _row.PreBookingDetailID
        End Get
    End Property
    Public Property PreBookingID As Long
        Get
            Return _row.PreBookingID
        End Get
        Set
            _row.PreBookingID = Value
        End Set
    End Property
    Public Property TransactionID As Long
        Get
            Return _row.TransactionID
        End Get
        Set
            _row.TransactionID = Value
        End Set
    End Property
    Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)

        ' Saves the given rows through the PreBookingDetails table adapter.
        DBSaveHandler(GlobalSettings.Database.TableAdapters.PreBookingDetails.DataAdapter, rows)
    End Sub
End Class
