' Represents one journal line, a credit and debit amount against an account within a transaction,
' stored in a row of the typed dsJournal dataset. Each constructor runs the base NewPrep hook
' before the row is attached and NewPost after it. Amounts are exposed both as whole hundredths
' (Long) and as the stored Decimal. The DBNewPost override looks up the entry's account and shifts
' that account's balance by the entry's debit and credit.
Imports clDatabase
Imports System.Data.SqlClient

Public Class JournalEntry
    Inherits TableBase

#Region "Constructors"
    ''' <summary>
    ''' returns a new journal entry
    ''' </summary>
    Public Sub New()
        NewPrep()
        Dim ds As New dsJournal

        NewData(ds)
        NewPost()

    End Sub
    ''' <summary>
    ''' Creates a new instance of the class using a datarow
    ''' </summary>
    ''' <param name="row">The datarow to use</param>
    Public Sub New(ByRef row As dsJournal.JournalRow)
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()
    End Sub
    Public Sub New(ByRef ds As dsJournal)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub
#End Region
    Protected _row As dsJournal.JournalRow
    ''' <summary>
    ''' Creates a new row and adds it to the DataTable
    ''' </summary>
    ''' <param name="ds">DataSet</param>
    Private Sub NewData(ByRef ds As dsJournal)
        _row = ds.Journal.NewJournalRow
        _Baserow = _row

        ' TransactionID and AccountID default to 0, which Validate rejects, so both must be set
        ' before saving.
        _row.TransactionID = 0
        _row.AccountID = 0
        _row.CRAmount = 0
        _row.DBAmount = 0
        _row.DatePosted = DateNow()

        ds.Journal.AddJournalRow(_row)
    End Sub
#Region "Properties"
    Public Property EntryID() As Long
        Get
            Return _row.EntryID
        End Get
        Set(ByVal Value As Long)
            _row.EntryID = Value
        End Set
    End Property
    Public Property TransactionID() As Long
        Get
            Return _row.TransactionID
        End Get
        Set(ByVal Value As Long)
            _row.TransactionID = Value
        End Set
    End Property
    Public Property AccountID() As Long

        Get
            Return _row.AccountID
        End Get
        Set(ByVal Value As Long)
            _row.AccountID = Value
        End Set
    End Property
    Public Property CRAmount() As Long
        Get
            ' The Long view is in hundredths: setting 1250 stores 12.50, and reading 12.50 gives
            ' 1250. A stored value with more decimals is rounded on conversion, so 12.345 reads as
            ' 1234.
            Return _row.CRAmount * 100
        End Get
        Set(ByVal Value As Long)
            ' CDec before the division keeps the cents as a Decimal, so 1250 becomes 12.50.
            _row.CRAmount = CDec(Value) / 100
        End Set
    End Property
    Public Property CRAmountPrecise() As Decimal
        Get
            Return _row.CRAmount
        End Get
        Set(ByVal Value As Decimal)
            _row.CRAmount = Value
        End Set
    End Property
    Public ReadOnly Property DisplayCRAmount() As String
        Get
            ' MoneyFormat receives the amount in hundredths from CRAmount, not the Decimal.
            Return MoneyFormat(Me.CRAmount)
        End Get
    End Property

    Public Property DBAmount() As Long
        Get
            Return _row.DBAmount * 100
        End Get
        Set(ByVal Value As Long)
            _row.DBAmount = CDec(Value) / 100
        End Set
    End Property
    Public Property DBAmountPrecise() As Decimal
        Get
            Return _row.DBAmount
        End Get
        Set(ByVal Value As Decimal)
            _row.DBAmount = Value
        End Set
    End Property
    Public ReadOnly Property DisplayDBAmount() As String
        Get
            Return MoneyFormat(Me.DBAmount)
        End Get
    End Property

    Public Property DatePosted() As DateTime
        Get
            Return _row.DatePosted
        End Get
        Set(ByVal Value As DateTime)
            _row.DatePosted = Value
        End Set
    End Property
    Public Property Comment() As String
        Get
            Return ""
        End Get
        Set(ByVal Value As String)
        End Set
    End Property
#End Region
#Region "DBSave and Validate methods"
    Protected Overrides Sub Validate()
        ' Both ids must be 1 or more; the 0 defaults from NewData fail here.
        If _row.TransactionID < 1 Then
            Throw New ArgumentException("Transaction Number must be specified.")
        End If
        If _row.AccountID < 1 Then
            Throw New ArgumentException("Account must be specified.")
        End If
    End Sub
    ''' <summary>
    ''' Updates the database to match the current state of the row
    ''' </summary>
    Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)
        DBSaveHandler(GlobalSettings.Database.TableAdapters.Journal.DataAdapter, rows)
    End Sub
#End Region
    ''' <summary>
    ''' Loads the entry's account into the pooled account list, throws if none is found, then
    ''' adjusts the account's balance. The Finally block empties the list and clears PoolLock
    ''' whether or not an exception was thrown.
    ''' </summary>
    Protected Overrides Sub DBNewPost()
        Dim AccountS As AccountList
        Dim Account As Account
        AccountS = GlobalSettings.GetAccountList
        Dim db As Database = GlobalSettings.Database
        Try
        AccountS.DBFind(True, AccountList.DBFindEnum.AccountID, AccountID)
        If AccountS.Count > 0 Then
            ' When several accounts match, the first one is used.
            Account = AccountS.Item(0)
        Else
            ' Major error...can happen for many reasons. Account numbers should never expire. 
            ' But displaying a msgbox may not be correct place to do it.
            AccountS.Clear()
            Throw New Exception("Can't find account for journal entry.")

        End If

        UpdateAccountBalance(Account)


        Finally
            AccountS.Clear() : AccountS.PoolLock = False
        End Try
    End Sub
    Private Sub UpdateAccountBalance(ByVal Acct As Account)
        ' A debit-balance account at 100.00, with DB 25.00 and CR 10.00, becomes 115.00; a
        ' credit-balance account with the same entry becomes 85.00.
        If Acct.IsDebitBalance = True Then
            ' Debit increases, credit decreases
            Acct.BalancePrecise += DBAmountPrecise
            Acct.BalancePrecise -= CRAmountPrecise

        Else
            ' Debit decreases, credit increases
            Acct.BalancePrecise -= DBAmountPrecise
            Acct.BalancePrecise += CRAmountPrecise

        End If
        Acct.DBUpdate(Nothing)
    End Sub
End Class
