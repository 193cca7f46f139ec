''' <summary>
''' The change of account balances since a date, summed from the Journal, in cents. A balance as
''' it stood on SinceDate is the current balance less GetBalanceChangeByID. With UseEndDate only
''' the entries up to EndDate count. Each Load replaces the changes it reads and keeps the rest,
''' so several loads can fill one instance.
''' </summary>
Public Class AccountChanges

    ''' <summary>Until set, every change from 1900 on counts.</summary>
    Public Property SinceDate As Date = #1/1/1900#
    Public Property EndDate As Date = Date.Now
    Public Property UseEndDate As Boolean
    ''' <summary>
    ''' With a SinceDate that is not inclusive, entries posted at SinceDate itself still count when
    ''' their transaction is later than this one.
    ''' </summary>
    Public Property SinceTransactionID As Integer

    Private _DateInclusive As Boolean
    ' Credit and debit sums of an account, by AccountID.
    Private ReadOnly _ByID As New Dictionary(Of Integer, Decimal())
    ' Credit and debit sums by "AccountNumber|EntityID|SubAccountKey".
    Private ReadOnly _ByNumber As New Dictionary(Of String, Decimal())

    ''' <summary>
    ''' Loads the changes of one account, or with AccountID 0 of all accounts; a Type, AccountNumber
    ''' or EntityID other than 0 narrows them to the accounts with that value.
    ''' </summary>
    Public Sub LoadChangesByAccountID(ByVal Database As Database, Optional ByVal DateInclusive As Boolean = False, Optional ByVal AccountID As Integer = 0, Optional ByVal Type As Integer = 0, Optional ByVal AccountNumber As Integer = 0, Optional ByVal EntityID As Integer = 0)
        _DateInclusive = DateInclusive
        Dim filter As New Text.StringBuilder
        Dim prms As New List(Of SqlClient.SqlParameter)
        If AccountID <> 0 Then AddFilter(filter, prms, "j.AccountID", AccountID)
        If Type <> 0 Then AddFilter(filter, prms, "a.Type", Type)
        If AccountNumber <> 0 Then AddFilter(filter, prms, "a.AccountNumber", AccountNumber)
        If EntityID <> 0 Then AddFilter(filter, prms, "a.EntityID", EntityID)
        For Each row As Object() In Sums(Database, DateInclusive, "j.AccountID", filter.ToString, prms)
            _ByID(CInt(row(0))) = New Decimal() {Amount(row(1)), Amount(row(2))}
        Next
    End Sub

    ''' <summary>
    ''' Loads the changes of all accounts by account number, resident and sub-account, with the
    ''' date rule of the last LoadChangesByAccountID.
    ''' </summary>
    Public Sub LoadChangesByAccountNumber(ByVal Database As Database)
        LoadByNumber(Database, _DateInclusive, "", New List(Of SqlClient.SqlParameter))
    End Sub

    ''' <summary>Loads the changes of every resident's account with this number and sub-account.</summary>
    Public Sub LoadAccountChangesByNumberEntityIDAndSubAccount(ByVal Database As Database, ByVal DateInclusive As Boolean, ByVal AccountNumber As Integer, ByVal SubAccountKey As Integer)
        Dim filter As New Text.StringBuilder
        Dim prms As New List(Of SqlClient.SqlParameter)
        AddFilter(filter, prms, "a.AccountNumber", AccountNumber)
        AddFilter(filter, prms, "a.SubAccountKey", SubAccountKey)
        LoadByNumber(Database, DateInclusive, filter.ToString, prms)
    End Sub

    ''' <summary>The change in cents, on the account's normal side: debits less credits for a debit balance.</summary>
    Public Function GetBalanceChangeByID(ByVal AccountID As Integer, ByVal IsDebitBalance As Boolean) As Long
        Dim sums As Decimal() = Nothing
        If Not _ByID.TryGetValue(AccountID, sums) Then Return 0
        Return CLng(Change(sums, IsDebitBalance) * 100)
    End Function

    ''' <summary>The same change in currency units rather than cents.</summary>
    Public Function GetBalanceChangeByIDPrecise(ByVal AccountID As Integer, ByVal IsDebitBalance As Boolean) As Decimal
        Dim sums As Decimal() = Nothing
        If Not _ByID.TryGetValue(AccountID, sums) Then Return 0
        Return Change(sums, IsDebitBalance)
    End Function

    Public Function GetBalanceChangeByAccountNumberAndSubAccount(ByVal AccountNumber As Integer, ByVal EntityID As Integer, ByVal SubAccountKey As Integer, ByVal IsDebitBalance As Boolean) As Long
        Dim sums As Decimal() = Nothing
        If Not _ByNumber.TryGetValue(AccountNumber & "|" & EntityID & "|" & SubAccountKey, sums) Then Return 0
        Return CLng(Change(sums, IsDebitBalance) * 100)
    End Function

    ''' <summary>The transactions whose journal entries make up the account's change, as "(1,2,3)".</summary>
    Public Function GetTransactionIDsForAccountChangesByAccountID(ByVal Database As Database, ByVal DateInclusive As Boolean, ByVal AccountID As Integer, ByVal Type As Integer) As String
        Dim filter As New Text.StringBuilder
        Dim prms As New List(Of SqlClient.SqlParameter)
        AddFilter(filter, prms, "j.AccountID", AccountID)
        If Type <> 0 Then AddFilter(filter, prms, "a.Type", Type)
        Dim ids As New List(Of String)
        For Each row As Object() In Query(Database, "SELECT DISTINCT j.TransactionID" & From(DateInclusive) & filter.ToString & " ORDER BY j.TransactionID", prms)
            ids.Add(CStr(row(0)))
        Next
        If ids.Count = 0 Then ids.Add("0")
        Return "(" & String.Join(",", ids) & ")"
    End Function

    Private Sub LoadByNumber(ByVal Database As Database, ByVal DateInclusive As Boolean, ByVal Filter As String, ByVal Prms As List(Of SqlClient.SqlParameter))
        For Each row As Object() In Sums(Database, DateInclusive, "a.AccountNumber, a.EntityID, a.SubAccountKey", Filter, Prms)
            _ByNumber(CStr(row(0)) & "|" & CStr(row(1)) & "|" & CStr(row(2))) = New Decimal() {Amount(row(3)), Amount(row(4))}
        Next
    End Sub

    Private Shared Function Change(ByVal Sums As Decimal(), ByVal IsDebitBalance As Boolean) As Decimal
        If IsDebitBalance Then
            Return Sums(1) - Sums(0)
        Else
            Return Sums(0) - Sums(1)
        End If
    End Function

    Private Shared Function Amount(ByVal Value As Object) As Decimal
        If IsDBNull(Value) Then Return 0
        Return CDec(Value)
    End Function

    Private Shared Sub AddFilter(ByVal Filter As Text.StringBuilder, ByVal Prms As List(Of SqlClient.SqlParameter), ByVal Column As String, ByVal Value As Integer)
        Dim name As String = "@P" & Prms.Count
        Filter.Append(" AND " & Column & " = " & name)
        Prms.Add(New SqlClient.SqlParameter(name, Value))
    End Sub

    ''' <summary>The Journal entries of the period: after SinceDate (or from it, when inclusive) and, with UseEndDate, up to EndDate.</summary>
    Private Function From(ByVal DateInclusive As Boolean) As String
        Dim sql As String = " FROM Journal j INNER JOIN Accounts a ON a.AccountID = j.AccountID WHERE "
        If DateInclusive Then
            sql &= "j.DatePosted >= @SinceDate"
        ElseIf SinceTransactionID <> 0 Then
            sql &= "(j.DatePosted > @SinceDate OR (j.DatePosted = @SinceDate AND j.TransactionID > @SinceTransactionID))"
        Else
            sql &= "j.DatePosted > @SinceDate"
        End If
        If UseEndDate Then sql &= " AND j.DatePosted <= @EndDate"
        Return sql
    End Function

    Private Function Sums(ByVal Database As Database, ByVal DateInclusive As Boolean, ByVal GroupBy As String, ByVal Filter As String, ByVal Prms As List(Of SqlClient.SqlParameter)) As List(Of Object())
        Return Query(Database, "SELECT " & GroupBy & ", SUM(j.CRAmount), SUM(j.DBAmount)" & From(DateInclusive) & Filter & " GROUP BY " & GroupBy, Prms)
    End Function

    Private Function Query(ByVal Database As Database, ByVal Sql As String, ByVal Prms As List(Of SqlClient.SqlParameter)) As List(Of Object())
        Dim rows As New List(Of Object())
        Dim cmd As IDbCommand = Database.GetCommand()
        Try
            cmd.CommandText = Sql
            cmd.Parameters.Add(New SqlClient.SqlParameter("@SinceDate", SinceDate))
            cmd.Parameters.Add(New SqlClient.SqlParameter("@SinceTransactionID", SinceTransactionID))
            cmd.Parameters.Add(New SqlClient.SqlParameter("@EndDate", EndDate))
            For Each prm As SqlClient.SqlParameter In Prms
                cmd.Parameters.Add(prm)
            Next
            Using rdr As IDataReader = cmd.ExecuteReader()
                While rdr.Read()
                    Dim values(rdr.FieldCount - 1) As Object
                    rdr.GetValues(values)
                    rows.Add(values)
                End While
            End Using
        Finally
            Database.CloseConnection()
        End Try
        Return rows
    End Function
End Class
