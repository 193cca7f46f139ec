' Loads transaction rows into this collection's dataset by adding filter, grouping and ordering
' parameters to the shared GlobalSettings.Database object, then running a single DBSelectQuery
' through the Transactions table adapter. Each method optionally clears the collection, resets the
' row cursor, adds its parameters and runs the query last, so every parameter must be added before
' the DBSelectQuery call. DBFindTop works out the entity and TransactionID filters from a
' DBFindEnum value and passes Top on as a row limit.
Imports System.Data
Imports System.Data.SqlClient
Imports libLockdown.Transaction
Imports clDatabase
Imports clDatabase.Database
Imports clDatabase.SearchParameterGroup
Imports libLockdown.Globals

Partial Public Class TransactionList
    Inherits TableCollectionBase(Of Transaction)

#Region "Database Methods"

    ''' <summary>
    ''' Loads posted, non-voided customer invoices whose DatePosted falls within StartDate and
    ''' EndDate, both ends inclusive, for any customer in CustomerIDs. CustomerIDs is handed to an
    ''' InList test as a ready-made string. The status cases in DBFindTop build theirs as a
    ''' parenthesised, comma-separated list.
    ''' </summary>
    Public Sub DBFindInvoicesByCustomerIDList(ClearRecords As Boolean, StartDate As DateTime, EndDate As DateTime, CustomerIDs As String)
        With GlobalSettings.Database
            Dim adapter As IDbDataAdapter = GlobalSettings.Database.TableAdapters.Transactions.DataAdapter

            If ClearRecords Then Clear()

            ' Puts the row cursor back to the first record, because the collection's contents are
            ' about to change.
            Me._iCurrentRow = 0

            'Dates inverted on purpose.

            .AddSelectParameter("DatePosted", EndDate, SearchParameter.ParamTestEnum.LessThanOrEqual, SearchParameter.OrderCriteriaEnum.None)
            ' Together with the line above, this bounds DatePosted on both sides. EndDate is the
            ' upper limit (<=) and StartDate the lower (>=), so a row posted exactly at either
            ' instant is included.
            .AddSelectParameter("DatePosted", StartDate, SearchParameter.ParamTestEnum.GreaterThanOrEqual, SearchParameter.OrderCriteriaEnum.None)

            ' Joins TransactionDetails on TransactionID. Under normal join rules, a transaction
            ' with several detail rows can come back once per detail row.
            .AddJoinParameter("Transactions.TransactionID", "TransactionDetails.TransactionID")

            .AddSelectParameter("TransactionType", Transaction.TransactionType.CustomerInvoice, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None)
            .AddSelectParameter("IsVoided", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None)
            .AddSelectParameter("IsPosted", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None)
            .AddSelectParameter("PrimaryEntityID", CustomerIDs, SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None)

            ' The adapter is cast to SqlDataAdapter, so an adapter of any other type raises an
            ' InvalidCastException here.
            .DBSelectQuery(ClearRecords, _ds, CType(adapter, SqlDataAdapter))

        End With
    End Sub

    ''' <summary>
    ''' Single-value overload: Value2 is Nothing and the TransactionID cap is sorted descending.
    ''' This suits the PhoneTransactionList and FindByPrimaryIDNotVoided cases, which read only
    ''' Value1.
    ''' </summary>
    Public Sub DBFindTop(ClearRecords As Boolean, Type As TransactionList.DBFindEnum, Value As Object, Top As Integer, TopTransactionID As Integer)
        DBFindTop(ClearRecords, Type, Value, Nothing, Top, TopTransactionID, True)
    End Sub

    ''' <summary>
    ''' Value1 and Value2 mean different things per Type: an entity ID for the phone and primary-ID
    ''' cases, or a TransactionID bound plus an entity ID for the status cases. Top is both the row
    ''' limit handed to DBSelectQuery and the switch for the TransactionID cap.
    ''' </summary>
    Public Sub DBFindTop(ClearRecords As Boolean, Type As TransactionList.DBFindEnum, Value1 As Object, Value2 As Object, Top As Integer, TopTransactionID As Integer, OrderByTransID As Boolean)
        With GlobalSettings.Database
            Dim adapter As IDbDataAdapter = GlobalSettings.Database.TableAdapters.Transactions.DataAdapter

            If ClearRecords Then Clear()

            Me._iCurrentRow = 0

            ' When Top is zero or negative, no TransactionID filter or ordering is added at all,
            ' and TopTransactionID and OrderByTransID are ignored.
            If Top > 0 Then
                ' A TopTransactionID of 0 means no cap. For example, Top=20 with
                ' TopTransactionID=0 becomes TransactionID <= 2147483647, which every ID passes.
                If TopTransactionID = 0 Then TopTransactionID = Integer.MaxValue
                If OrderByTransID Then
                    .AddSelectParameter("TransactionID", TopTransactionID, SearchParameter.ParamTestEnum.LessThanOrEqual, SearchParameter.OrderCriteriaEnum.Descending)
                Else
                    .AddSelectParameter("TransactionID", TopTransactionID, SearchParameter.ParamTestEnum.LessThanOrEqual, SearchParameter.OrderCriteriaEnum.None)
                End If

            End If

            Select Case Type
                Case TransactionList.DBFindEnum.PhoneTransactionList
                    ' Opens group 1 with OR logic. The two entity tests below pass 1 as their
                    ' group number, so a row matches when either PrimaryEntityID or SecEntityID
                    ' equals Value1. The remaining parameters carry no group number.
                    .AddSelectGroup(1, 0, SearchParameterGroup.LogicalOperationEnum.OrOperation)
                    .AddSelectParameter("PrimaryEntityID", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 1)
                    .AddSelectParameter("SecEntityID", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 1)
                    ' Leaves out these four account-lifecycle types, so the phone list shows only
                    ' the other transaction types.
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.OpenEntity, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None)
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.OpenChildAccount, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None)
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.CloseEntity, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None)
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.ResidentRelease, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None)
                    ' NoTest with a dummy value of 0 adds ordering only. The newest postings come
                    ' first, so Top keeps the most recent rows.
                    .AddSelectParameter("DatePosted", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Descending)

                    .DBSelectQuery(ClearRecords, _ds, CType(adapter, SqlDataAdapter), Top)

                Case TransactionList.DBFindEnum.MostRecentStatusTransactionsAfterTransID

                    'This finds a list of all transactions for a resident, with the most recent status transaction that is more recent than the TransactionID
                    'It does this by finding the closest order direction descending change transaction prior to TransID,
                    'Then finds all order direction ascending status change transaction, creates a union between them
                    'And decending orders the results by transactiontype so that order direction change will be at the top,

                    Dim sb = New Text.StringBuilder()
                    ' The leading -1 means every real entry can be added with a comma in front of
                    ' it. The result has the form (-1,x,y,...), where each entry is a
                    ' TransactionType value.
                    sb.Append("(-1")
                    sb.Append("," & Transaction.TransactionType.CloseEntity)
                    sb.Append("," & Transaction.TransactionType.ClosePhoneAccount)
                    sb.Append("," & Transaction.TransactionType.OpenEntity)
                    sb.Append("," & Transaction.TransactionType.OpenPhoneAccount)
                    sb.Append("," & Transaction.TransactionType.ResidentRelease)
                    sb.Append("," & Transaction.TransactionType.ResidentReturn)
                    sb.Append("," & Transaction.TransactionType.NewMedia)
                    sb.Append("," & Transaction.TransactionType.OldMedia)
                    sb.Append(")")


                    'NOTE: PrimaryEntityID and SeconaryEntityID are a pair. They are both set to the person ID of a Person or Phone/Finance account. One of these two fields hold one person, 
                    'another field might be determined by a type, ie CustomerReference holds the "company/customer" who we are providing service for.
                    'By putting a person id in both sides of this Or link, we catch all transactions related to that person or finance account

                    .AddSelectParameter("TransactionID", Value1, SearchParameter.ParamTestEnum.GreaterThan, SearchParameter.OrderCriteriaEnum.None)
                    ' Here Value1 is a TransactionID that the results must be strictly above, and
                    ' Value2 is the entity ID tested against both entity columns within OR group
                    ' 1.
                    .AddSelectGroup(1, 0, SearchParameterGroup.LogicalOperationEnum.OrOperation)
                    .AddSelectParameter("PrimaryEntityID", Value2, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 1)
                    .AddSelectParameter("SecEntityID", Value2, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 1)
                    .AddSelectParameter("TransactionType", sb.ToString(), SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None)
                    ' Ascending DatePosted means that, with Top, the earliest status changes after
                    ' Value1 are kept.
                    .AddSelectParameter("DatePosted", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)

                    .DBSelectQuery(ClearRecords, _ds, CType(adapter, SqlDataAdapter), Top)


                ' This builds the same status-type list as the after-case. A change to one list
                ' has to be copied into the other, or the two searches will disagree.
                Case TransactionList.DBFindEnum.MostRecentStatusTransactionsBeforeTransID
                    Dim sb = New Text.StringBuilder()
                    sb.Append("(-1")
                    sb.Append("," & Transaction.TransactionType.CloseEntity)
                    sb.Append("," & Transaction.TransactionType.ClosePhoneAccount)
                    sb.Append("," & Transaction.TransactionType.OpenEntity)
                    sb.Append("," & Transaction.TransactionType.OpenPhoneAccount)
                    sb.Append("," & Transaction.TransactionType.ResidentRelease)
                    sb.Append("," & Transaction.TransactionType.ResidentReturn)
                    sb.Append("," & Transaction.TransactionType.NewMedia)
                    sb.Append("," & Transaction.TransactionType.OldMedia)
                    sb.Append(")")

                    ' This uses less-than-or-equal, so the given transaction itself can be
                    ' returned. The after-case above uses strict greater-than and leaves it out.
                    .AddSelectParameter("TransactionID", Value1, SearchParameter.ParamTestEnum.LessThanOrEqual, SearchParameter.OrderCriteriaEnum.None)
                    .AddSelectGroup(1, 0, SearchParameterGroup.LogicalOperationEnum.OrOperation)
                    .AddSelectParameter("PrimaryEntityID", Value2, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 1)
                    .AddSelectParameter("SecEntityID", Value2, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 1)
                    .AddSelectParameter("TransactionType", sb.ToString(), SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None)
                    ' Descending DatePosted means Top=1 returns the latest status transaction at
                    ' or before Value1 for the entity in Value2.
                    .AddSelectParameter("DatePosted", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Descending)

                    .DBSelectQuery(ClearRecords, _ds, CType(adapter, SqlDataAdapter), Top)


                Case TransactionList.DBFindEnum.FindByPrimaryIDNotVoided
                    ' The entity's most recent live transactions, newest first.
                    .AddSelectParameter("PrimaryEntityID", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None)
                    ' Adds the not-voided test. This case has no OR group, so only PrimaryEntityID
                    ' is matched and SecEntityID is never checked.
                    .AddSelectParameter("IsVoided", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None)
                    .AddSelectParameter("DatePosted", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Descending)

                    .DBSelectQuery(ClearRecords, _ds, CType(adapter, SqlDataAdapter), Top)

                ' This branch is reached after Clear and the cursor reset have already run. With
                ' ClearRecords set, the collection is empty by the time the exception is raised.
                Case Else
                    Throw New Exception("Unhandled Top Query")
            End Select
        End With
    End Sub

#End Region

End Class
