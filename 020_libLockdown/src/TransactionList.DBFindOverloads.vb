Imports clDatabase.SearchParameter
Imports clDatabase
Partial Public Class TransactionList
    Inherits TableCollectionBase(Of Transaction)

    ''' <summary>
    ''' Always clears existing records first, then applies the same user, date and search-type
    ''' filtering as the full overload.
    ''' </summary>
    Public Overloads Function DBFind(ByVal type As DBFindEnum, ByVal Value As Object, ByVal UserID As Long, ByVal StartDate As Date, ByVal EndDate As Date)
        DBFind(True, type, Value, UserID, StartDate, EndDate)
    End Function

    Public Overloads Sub DBFind(ByVal ClearRecords As Boolean, ByVal type As DBFindEnum, ByVal Value As Object, ByVal UserID As Long, ByVal StartDate As Date, ByVal EndDate As Date)
        DBFind(ClearRecords, type, Value, UserID, StartDate, EndDate, -1, -1)
    End Sub

    Public Overloads Sub DBFind(ByVal ClearRecords As Boolean, ByVal type As DBFindEnum, ByVal Value As Object, ByVal UserID As Long, ByVal StartDate As Date, ByVal EndDate As Date, ByVal Top As Integer, ByVal TopTransactionID As Integer)
        DBFind(ClearRecords, type, Value, UserID, StartDate, EndDate, Top, TopTransactionID, Nothing)
    End Sub

    Public Overloads Sub DBFind(ByVal ClearRecords As Boolean, ByVal type As DBFindEnum, ByVal Value As Object, ByVal UserID As Long, ByVal StartDate As Date, ByVal EndDate As Date, ByVal Top As Integer, ByVal TopTransactionID As Integer, ByVal BankAccountList As BankAccountList)
        DBFind(ClearRecords, type, Value, UserID, StartDate, EndDate, Top, TopTransactionID, BankAccountList, -1)
    End Sub

    ''' <summary>
    ''' UserID is filtered only when positive, and a null or empty BankAccountList adds no account
    ''' filter. TagID is filtered when zero or above, so -1 disables it but 0 matches Tag = 0. The
    ''' date column used depends on the search type, and Top decides which search routine runs.
    ''' </summary>
    Public Overloads Sub DBFind(ByVal ClearRecords As Boolean, ByVal type As DBFindEnum, ByVal Value As Object, ByVal UserID As Long, ByVal StartDate As Date, ByVal EndDate As Date, ByVal Top As Integer, ByVal TopTransactionID As Integer, ByVal BankAccountList As BankAccountList, ByVal TagID As Integer)

        With GlobalSettings.Database
            If UserID > 0 Then
                .AddSelectParameter("UserID", UserID, ParamTestEnum.Equal, OrderCriteriaEnum.None, False, 0)
            End If
            If BankAccountList IsNot Nothing AndAlso BankAccountList.Count > 0 Then
                .AddSelectParameter("BankAccountID", BankAccountList.MakeBankAccountListString, ParamTestEnum.InList, OrderCriteriaEnum.None, False, 0)
            End If
            If Not TagID < 0 Then
                .AddSelectParameter("Tag", TagID, ParamTestEnum.Equal, OrderCriteriaEnum.None, False, 0)
            End If

            ' Cleared-state and bonds-paid searches bound DateCleared, both ends inclusive,
            ' instead of DatePosted.
            If type = DBFindEnum.BondsPaid Or type = DBFindEnum.IsBankClearedNotCleared Or type = DBFindEnum.IsBankClearedNotClearedByBankAccountID Then
                .AddSelectParameter("DateCleared", EndDate, ParamTestEnum.LessThanOrEqual, OrderCriteriaEnum.None, False, 0)
                .AddSelectParameter("DateCleared", StartDate, ParamTestEnum.GreaterThanOrEqual, OrderCriteriaEnum.None, False, 0)
            ElseIf type = DBFindEnum.VoidedChecksByVoidDate Then
                .AddSelectParameter("DateVoided", EndDate, ParamTestEnum.LessThanOrEqual, OrderCriteriaEnum.None, False, 0)
                .AddSelectParameter("DateVoided", StartDate, ParamTestEnum.GreaterThanOrEqual, OrderCriteriaEnum.None, False, 0)
                ' The search type is rewritten after the DateVoided range is queued. The later
                ' search therefore runs as a normal VoidedChecks search with that extra date
                ' window.
                type = DBFindEnum.VoidedChecks
            ElseIf type = DBFindEnum.AllTransactionsNoSkippedIDs Then
                ' The range is by ID, not by date. If the first transaction written on or after
                ' StartDate has ID 120, and the last written on or before EndDate has ID 180,
                ' every ID from 120 to 180 is kept, whatever its own DateWritten.
                .AddSelectParameter("TransactionID", .SQLScalar("SELECT MIN(TransactionID) FROM Transactions where DateWritten >= @StartDate", {New SqlClient.SqlParameter("@StartDate", StartDate)}), ParamTestEnum.GreaterThanOrEqual, OrderCriteriaEnum.None, False, 0)
                .AddSelectParameter("TransactionID", .SQLScalar("SELECT MAX(TransactionID) FROM Transactions where DateWritten <= @EndDate", {New SqlClient.SqlParameter("@EndDate", EndDate)}), ParamTestEnum.LessThanOrEqual, OrderCriteriaEnum.None, False, 0)
                ' Adds the ascending TransactionID sort, so results come back in ID order.
                .AddSelectParameter("TransactionID", 0, ParamTestEnum.GreaterThan, OrderCriteriaEnum.Ascending, False, 0)
            Else
                .AddSelectParameter("DatePosted", EndDate, ParamTestEnum.LessThanOrEqual, OrderCriteriaEnum.None, False, 0)
                .AddSelectParameter("DatePosted", StartDate, ParamTestEnum.GreaterThanOrEqual, OrderCriteriaEnum.None, False, 0)
            End If


            ' The -1 defaults from the shorter overloads fall through to the plain search. Only a
            ' positive Top uses DBFindTop, which also receives TopTransactionID.
            If Top > 0 Then
                DBFindTop(ClearRecords, type, Value, Top, TopTransactionID)
            Else
                DBFind(ClearRecords, type, Value)
            End If
        End With
    End Sub


    ''' <summary>
    ''' Bounds DateWritten from StartDate only, with no upper limit, and always clears existing
    ''' records.
    ''' </summary>
    Public Overloads Function DBFind(ByVal type As DBFindEnum, ByVal Value As Object, ByVal UserID As Long, ByVal StartDate As Date)
        With GlobalSettings.Database
            If UserID > 0 Then
                .AddSelectParameter("UserID", UserID, ParamTestEnum.Equal, OrderCriteriaEnum.None, False, 0)
            End If
            .AddSelectParameter("DateWritten", StartDate, ParamTestEnum.GreaterThanOrEqual, OrderCriteriaEnum.None, False, 0)
        End With
        DBFind(True, type, Value)
    End Function


    ''' <summary>
    ''' Queues an inclusive DatePosted range, then runs the three-value search with the caller's
    ''' ClearRecords choice.
    ''' </summary>
    Public Overloads Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object, ByVal Value3 As Object, ByVal StartDate As Date, ByVal EndDate As Date)
        With GlobalSettings.Database
            .AddSelectParameter("DatePosted", EndDate, ParamTestEnum.LessThanOrEqual, OrderCriteriaEnum.None, False, 0)
            .AddSelectParameter("DatePosted", StartDate, ParamTestEnum.GreaterThanOrEqual, OrderCriteriaEnum.None, False, 0)
            DBFind(ClearRecords, Type, Value1, Value2, Value3)
        End With
    End Function

    ''' <summary>
    ''' The one-value search that most callers use.
    ''' </summary>
    Public Overloads Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, Optional ByVal Value As Object = Nothing)
        ' Unused value slots are passed to DBFindV2 as Nothing.
        Return DBFindV2(ClearRecords, Type, Value, Nothing, Nothing, Nothing)
    End Function

    Public Overloads Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object)
        DBFindV2(ClearRecords, Type, Value1, Value2, Nothing, Nothing)
    End Function

    ''' <summary>
    ''' Passes all three values to DBFindV2; the fourth slot stays Nothing.
    ''' </summary>
    Public Overloads Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object, ByVal Value3 As Object)
        DBFindV2(ClearRecords, Type, Value1, Value2, Value3, Nothing)
    End Function
End Class
