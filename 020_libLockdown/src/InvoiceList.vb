''' <summary>
''' Holds invoice rows in a typed dataset owned by this list and exposes them as Invoice objects
''' through indexing and enumeration. The DBFind overloads load rows from the database. Each one
''' clears the table when asked, queues criteria on the shared GlobalSettings.Database object
''' through AddSelectParameter, AddJoinParameter and AddSelectGroup, and then runs DBSelectQuery
''' into _ds with the Invoices adapter. The shorter DBFind overloads all funnel into the one that
''' takes ClearRecords, so every single-value search passes through one Select Case. Find looks only
''' at rows already loaded, and the three list builders turn those loaded rows into parenthesised ID
''' lists. Enumerators either read the live table at each step or work from a snapshot taken when
''' they are created.
''' </summary>
Public Class InvoiceList
    Inherits TableCollectionBase(Of Invoice)


    ''' <summary>
    ''' Search modes for Find, which filters only the rows already held in _table and never queries
    ''' the database.
    ''' </summary>
    Public Enum FindTypeEnum
        ByID = 1
        ByPostingID = 2
    End Enum

    ''' <summary>
    ''' Count modes for the shared DBCount; it has a single member.
    ''' </summary>
    Public Enum DBCountEnum
        WithCommissionPercent = 1
    End Enum

    ''' <summary>
    ''' Search modes for the DBFind overloads. The two-value overload handles only
    ''' AllReferenceRange, the four ...ListAndReference members,
    ''' AllNonCollectAfterInvoiceDateWithProductCode and the phone card member. Every other member
    ''' goes through the single-value path. The last two members have no explicit value, so they
    ''' take 73 and 74, following 72.
    ''' </summary>
    Public Enum DBFindEnum
        ByInvoiceID = 1
        OrdersNotFinalized = 10
        OrdersFinalized = 11
        CreditsNotFinalized = 20
        CreditsFinalized = 21
        AllNotFinalized = 30
        AllFinalized = 31
        OrdersFinalizedWithEntity = 40
        OrdersandCreditsFinalizedWithEntity = 41
        ByReference = 42
        OrdersNotFinalizedHandheldIndigent = 43
        All = 44
        AllReferenceRange = 45
        AllNotFinalizedWithBankAccountID = 46
        AllNotFinalizedWithCustomerSiteID = 47
        OrdersWithEntity = 48
        OrdersandCreditsWithEntity = 49
        ByMultipleInvoiceIDs = 50
        AllByCustomerSiteID = 51
        LatestOrder = 52
        LastestOrderForCustomer = 53
        OrdersForCreditInvoiceID = 54
        ByPostingID = 55
        ByTransactionID = 56
        AllowancesByPostingIDList = 57
        WebOrdersByPostingIDList = 58
        AllowanceAndWebPackCreditsByPostingIDList = 59
        AllowanceAndWebPackOrdersAndCreditsByPostingIDList = 60
        AllowanceAndWebPackOrdersAndCreditsByPostingIDListAndReference = 61
        AllowanceOrdersByPostingIDListAndReference = 62
        WebOrdersByPostingIDListAndReference = 63
        AllowanceAndWebCreditsByPostingIDListAndReference = 64
        ByInvoiceIDList = 65
        AllCollectOrders = 66
        ByGUID = 67
        LatestOrderAndTotalGreaterThanZero = 68
        AllVendingOrdersNoCreditNotFinalizedWithCustomerSiteID = 69
        AllVendingOrdersNotFinalizedWithCustomerSiteID = 70
        AllNotFinalizedNotVending = 71
        AllNonCollectAfterInvoiceDateWithProductCode = 72
        CalbemexSCPPhonecard
        Find_AllByDetailIDList
    End Enum

    ''' <summary>
    ''' Typed dataset owned by this list; the constructor also hands it to the base class, so base
    ''' members and this class share the same storage.
    ''' </summary>
    Protected _ds As clDatabase.dsInvoices
    ''' <summary>
    ''' The Invoices table of _ds. All row access, Find, Add, Remove and the enumerators go through
    ''' this table.
    ''' </summary>
    Protected _table As clDatabase.dsInvoices.InvoicesDataTable

    Public Sub New()
        MyBase.New()
        ' instantiate the list's table for data storage
        _ds = New clDatabase.dsInvoices
        _table = _ds.Invoices
        ' Only the first auto-increment column found is changed, because of the Exit For. Rows
        ' created locally then get keys -1, -2, -3 and so on, which stay apart from the positive
        ' IDs loaded from the database.
        Dim column As System.Data.DataColumn
        ' Keep lower values for autoincrmented values since
        ' the database table used -1 for its first value
        For Each column In _ds.Tables(0).Columns
            If column.AutoIncrement Then
                column.AutoIncrementSeed = -1
                column.AutoIncrementStep = -1
                Exit For
            End If
        Next
        ' The base class is given the same dataset and table objects, so filtering and counting in
        ' the base act on the rows this class loads.
        MyBase._Baseds = CType(_ds, DataSet)
        MyBase.Basetable = CType(_table, DataTable)
    End Sub

    ''' <summary>
    ''' The invoice is built against this list's dataset with its SaleEntityID set. This method does
    ''' not call Add, so the caller decides whether it joins the table.
    ''' </summary>
    Public Function NewInvoice(ByVal SaleEntityID As Integer) As Invoice
        Dim invoice As New Invoice(_ds)
        invoice.SaleEntityID = SaleEntityID
        Return invoice
    End Function

    ''' <summary>
    ''' Shortcut for a ByID lookup among the loaded rows.
    ''' </summary>
    Public Overloads Function Find(ByVal InvoiceID As Long) As Invoice
        Return Find(FindTypeEnum.ByID, InvoiceID)
    End Function

    Public Overloads Function Find(ByVal FindType As FindTypeEnum, ByVal Value As Object) As Invoice
        Dim InvoiceRows() As clDatabase.dsInvoices.InvoicesRow

        Select Case (FindType)
            Case FindTypeEnum.ByID
                ' The value is placed straight into a DataTable filter expression, so it must be
                ' text that the expression parser accepts as a number.
                InvoiceRows = CType(CType(_table, DataTable).Select("InvoiceID = " & Value), clDatabase.dsInvoices.InvoicesRow())
            Case FindTypeEnum.ByPostingID
                InvoiceRows = CType(CType(_table, DataTable).Select("PostingID = " & Value), clDatabase.dsInvoices.InvoicesRow())
        End Select
        ' GetUpperBound is one less than the row count. One match gives 0 and passes, two or more
        ' give at least 1 and throw, and no match gives -1, which leads to Nothing below.
        If InvoiceRows.GetUpperBound(0) > 0 Then Throw New Exception("Multiple invoices found with the same identifiers.")
        If InvoiceRows.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            ' The single matching row is wrapped in a new Invoice object.
            Return New Invoice(InvoiceRows(0))
        End If
    End Function

    ''' <summary>
    ''' Counts invoices through the Transactions adapter rather than the Invoices one. For
    ''' WithCommissionPercent it counts InvoiceID where CommissionPercent is greater than 0. Any
    ''' other type skips the Select Case and returns 0.
    ''' </summary>
    Public Shared Function DBCount(ByVal Type As DBCountEnum, ByVal Value1 As Object) As Integer
        Dim da As System.Data.IDbDataAdapter = GlobalSettings.Database.TableAdapters.Transactions.DataAdapter
        Dim db As clDatabase.Database = GlobalSettings.Database
        Dim iReturn As Integer
        Select Case Type
            Case DBCountEnum.WithCommissionPercent
                db.AddSelectParameter("CommissionPercent", 0, clDatabase.SearchParameter.ParamTestEnum.GreaterThan)
                iReturn = db.DBCountQuery(da, "InvoiceID")
        End Select
        Return iReturn
    End Function
    ''' <summary>
    ''' Two-value search. When Value2 is Nothing the call goes to the single-value path with Value1.
    ''' Otherwise the table is always cleared and the cursor reset before the query. A type with no
    ''' case here leaves the list empty.
    ''' </summary>
    Public Overloads Sub DBFind(ByVal Type As DBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object)
        If Value2 Is Nothing Then
            DBFind(Type, Value1)
        Else
            Dim db As clDatabase.Database = GlobalSettings.Database
            Dim da As System.Data.IDbDataAdapter = GlobalSettings.Database.TableAdapters.Invoices.DataAdapter
            Clear()
            _iCurrentRow = 0

            Select Case Type
                Case DBFindEnum.AllReferenceRange
                    ' Both bounds are inclusive. With Value1 100 and Value2 200, References 100
                    ' through 200 are loaded.
                    db.AddSelectParameter("Reference", Value1, clDatabase.SearchParameter.ParamTestEnum.GreaterThanOrEqual)
                    db.AddSelectParameter("Reference", Value2, clDatabase.SearchParameter.ParamTestEnum.LessThanOrEqual)
                    db.DBSelectQuery(True, _ds, da)
                ' Value1 is a PostingID list for the InList test and Value2 an exact Reference.
                ' All collect invoices match, whether orders or credits.
                Case DBFindEnum.AllowanceAndWebPackOrdersAndCreditsByPostingIDListAndReference
                    db.AddSelectParameter("Invoices.PostingID", Value1, clDatabase.SearchParameter.ParamTestEnum.InList)
                    db.AddSelectParameter("Invoices.Reference", Value2, clDatabase.SearchParameter.ParamTestEnum.Equal)
                    db.AddSelectParameter("Invoices.IsCollect", True, clDatabase.SearchParameter.ParamTestEnum.Equal)
                    db.DBSelectQuery(True, _ds, da)
                Case DBFindEnum.WebOrdersByPostingIDListAndReference
                    db.AddSelectParameter("Invoices.PostingID", Value1, clDatabase.SearchParameter.ParamTestEnum.InList)
                    db.AddSelectParameter("Invoices.Reference", Value2, clDatabase.SearchParameter.ParamTestEnum.Equal)
                    db.AddSelectParameter("Invoices.IsCollect", True, clDatabase.SearchParameter.ParamTestEnum.Equal)
                    db.AddSelectParameter("Invoices.IsCredit", False, clDatabase.SearchParameter.ParamTestEnum.Equal)
                    ' A passthrough condition is inserted as raw SQL. It keeps invoices that have
                    ' at least one detail with IsWebOrder = 1, so an invoice mixing web and
                    ' non-web details also matches the allowance variant below.
                    db.AddSelectParameter("InvoiceID IN (SELECT InvoiceID From InvoiceDetails WHERE IsWebOrder = 1)", 0, clDatabase.SearchParameter.ParamTestEnum.Passthrough)
                    db.DBSelectQuery(True, _ds, da)
                Case DBFindEnum.AllowanceOrdersByPostingIDListAndReference
                    db.AddSelectParameter("Invoices.PostingID", Value1, clDatabase.SearchParameter.ParamTestEnum.InList)
                    db.AddSelectParameter("Invoices.Reference", Value2, clDatabase.SearchParameter.ParamTestEnum.Equal)
                    db.AddSelectParameter("Invoices.IsCollect", True, clDatabase.SearchParameter.ParamTestEnum.Equal)
                    db.AddSelectParameter("Invoices.IsCredit", False, clDatabase.SearchParameter.ParamTestEnum.Equal)
                    ' Same as the web order case, except the subquery needs a detail with
                    ' IsWebOrder = 0.
                    db.AddSelectParameter("InvoiceID IN (SELECT InvoiceID From InvoiceDetails WHERE IsWebOrder = 0)", 0, clDatabase.SearchParameter.ParamTestEnum.Passthrough)
                    db.DBSelectQuery(True, _ds, da)
                ' Collect credits only, with no split on web orders.
                Case DBFindEnum.AllowanceAndWebCreditsByPostingIDListAndReference
                    db.AddSelectParameter("Invoices.PostingID", Value1, clDatabase.SearchParameter.ParamTestEnum.InList)
                    db.AddSelectParameter("Invoices.Reference", Value2, clDatabase.SearchParameter.ParamTestEnum.Equal)
                    db.AddSelectParameter("Invoices.IsCollect", True, clDatabase.SearchParameter.ParamTestEnum.Equal)
                    db.AddSelectParameter("Invoices.IsCredit", True, clDatabase.SearchParameter.ParamTestEnum.Equal)
                    db.DBSelectQuery(True, _ds, da)
                Case DBFindEnum.AllNonCollectAfterInvoiceDateWithProductCode
                    ' CLng on Value2 throws before any query when the product code is not numeric.
                    ' Value1 must convert to Date and is written as month-day-year text. Only
                    ' invoices that have a detail with CreditInvoiceID below 1, the given product
                    ' code and a DateFinalized after that date are kept.
                    db.AddSelectParameter(" InvoiceID IN (SELECT DISTINCT InvoiceID FROM InvoiceDetails WHERE CreditInvoiceID < 1 AND ProductOrderCode = " & CLng(Value2) & " AND DateFinalized > '" & CType(Value1, Date).ToString("MM-dd-yyyy") & "') ", 0, clDatabase.SearchParameter.ParamTestEnum.Passthrough)
                    ' DateFinalized must not be "0", and it sets ascending order, so the oldest
                    ' finalized invoices come first.
                    db.AddSelectParameter("DateFinalized", "0", clDatabase.SearchParameter.ParamTestEnum.NotEqual, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
                    ' Restricts this search to non-collect invoices, the reverse of the
                    ' posting-list cases.
                    db.AddSelectParameter("IsCollect", 0, clDatabase.SearchParameter.ParamTestEnum.Equal)
                    db.DBSelectQuery(True, _ds, da)
                Case DBFindEnum.CalbemexSCPPhonecard
                    ' Value1 is the start date and Value2 the comma-separated product order codes
                    ' of the phone card items. The codes are rebuilt by ToInvoiceIDList, so only
                    ' parsed numbers reach the IN clause.
                    db.AddSelectParameter("DateFinalized", Value1, clDatabase.SearchParameter.ParamTestEnum.GreaterThanOrEqual)
                    db.AddSelectParameter("InvoiceID IN (SELECT InvoiceID FROM InvoiceDetails WHERE ProductOrderCode IN (" & ToInvoiceIDList(Value2) & "))", 0, clDatabase.SearchParameter.ParamTestEnum.Passthrough)
                    db.DBSelectQuery(True, _ds, da)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Date-bounded search with no bank account restriction; it passes False to the overload below.
    ''' </summary>
    Public Overloads Function DBFind(ByVal type As DBFindEnum, ByVal Value As Object, ByVal StartDate As DateTime, ByVal EndDate As DateTime) As Object
        Dim Val As Object = DBFind(type, Value, StartDate, EndDate, False)

    End Function
    Public Overloads Function DBFind(ByVal type As DBFindEnum, ByVal Value As Object, ByVal StartDate As DateTime, ByVal EndDate As DateTime, ByVal AddBankAccountRestriction As Boolean) As Object
        Dim db As clDatabase.Database = GlobalSettings.Database
        ' Both date bounds are queued on the shared database object before the inner call adds its
        ' own criteria and runs the query. The range is inclusive at both ends.
        db.AddSelectParameter("DateFinalized", EndDate, clDatabase.SearchParameter.ParamTestEnum.LessThanOrEqual)
        db.AddSelectParameter("DateFinalized", StartDate, clDatabase.SearchParameter.ParamTestEnum.GreaterThanOrEqual)
        ' This inner call clears the table and runs the Select Case with the date criteria already
        ' queued.
        Dim Val As Object = DBFind(type, Value, AddBankAccountRestriction)
    End Function

    ''' <summary>
    ''' Single-value search with no bank account restriction. Value may be omitted for modes that
    ''' need none, such as All or AllNotFinalized.
    ''' </summary>
    Public Overloads Function DBFind(ByVal Type As DBFindEnum, Optional ByVal Value As Object = Nothing) As Object
        Dim Val As Object = DBFind(Type, Value, False)

    End Function
    Public Overloads Function DBFind(ByVal Type As DBFindEnum, ByVal Value As Object, ByVal AddBankAccountRestriction As Boolean) As Object
        ' Always clears the loaded rows first by passing True for ClearRecords.
        Return DBFind(True, Type, Value, AddBankAccountRestriction)
    End Function
    ''' <summary>
    ''' Main single-value search. ClearRecords decides whether Clear runs and is also passed to
    ''' DBSelectQuery, so a False value lets results be gathered into rows already loaded. The
    ''' cursor is reset to 0 in either case.
    ''' </summary>
    Public Overloads Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object, ByVal AddBankAccountRestriction As Boolean) As Object
        Dim db As clDatabase.Database = GlobalSettings.Database
        Dim da As System.Data.IDbDataAdapter = GlobalSettings.Database.TableAdapters.Invoices.DataAdapter

        If ClearRecords Then Clear()
        _iCurrentRow = 0
        ' This condition is queued before the Select Case, so it joins whichever criteria the
        ' chosen case adds. For example, user 7 in group 3 sees invoices whose bank account has
        ' AllowedUserID 0, 7 or 3.
        If AddBankAccountRestriction Then db.AddSelectParameter(" BankAccountID IN (SELECT BankAccountID FROM BankAccounts WHERE AllowedUserID = 0 OR AllowedUserID = " & GlobalSettings.CurrentUser.UserID & " OR AllowedUserID IN (SELECT GroupID FROM UserGroupAssignments WHERE UserID = " & GlobalSettings.CurrentUser.UserID.ToString & "))", 0, clDatabase.SearchParameter.ParamTestEnum.Passthrough)
        Select Case Type
            Case DBFindEnum.ByTransactionID
                ' Joins Transactions so the match is on a transaction of the Invoice type with the
                ' given TransactionID, not on a column of Invoices.
                db.AddJoinParameter("Invoices.InvoiceID", "Transactions.InvoiceID")
                db.AddSelectParameter("Transactions.TransactionType", Transaction.TransactionType.Invoice)
                db.AddSelectParameter("Transactions.TransactionID", Value)
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.OrdersNotFinalized
                db.AddSelectParameter("IsFinalized", "0")
                db.AddSelectParameter("IsCredit", "0")
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.OrdersFinalized
                db.AddSelectParameter("IsFinalized", "1")
                db.AddSelectParameter("IsCredit", "0")
                db.DBSelectQuery(ClearRecords, _ds, da)
            ' Unfinalized orders, not credits, that are both handheld and indigent.
            Case DBFindEnum.OrdersNotFinalizedHandheldIndigent
                ' Note Confidence in product prices required
                db.AddSelectParameter("IsFinalized", "0")
                db.AddSelectParameter("IsCredit", "0")
                db.AddSelectParameter("IsHandheld", "1")
                db.AddSelectParameter("IsIndigent", "1")
                db.DBSelectQuery(ClearRecords, _ds, da)

            Case DBFindEnum.AllNotFinalized
                db.AddSelectParameter("IsFinalized", "0")
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.AllNotFinalizedNotVending 'NOT Vending
                db.AddSelectParameter("IsFinalized", "0")
                ' Creates group 1 with an OR operation. The final argument 1 on the next two
                ' parameters puts both IsVending tests in that group, so a row passes when
                ' IsVending is 0 or null, and it must still be unfinalized.
                db.AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                db.AddSelectParameter("IsVending", 0, clDatabase.SearchParameter.ParamTestEnum.Equal, 0, False, 1)

                db.AddSelectParameter("IsVending", Nothing, clDatabase.SearchParameter.ParamTestEnum.Null, 0, False, 1)

                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.AllFinalized
                db.AddSelectParameter("IsFinalized", "1")
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.All
                ' The InvoiceID >= 0 test carries the ascending sort on InvoiceID for a search
                ' that otherwise has no criteria.
                db.AddSelectParameter("InvoiceID", 0, clDatabase.SearchParameter.ParamTestEnum.GreaterThanOrEqual, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.AllByCustomerSiteID
                db.AddSelectParameter("InvoiceID", 0, clDatabase.SearchParameter.ParamTestEnum.GreaterThanOrEqual)
                db.AddSelectParameter("CustomerSiteID", Value)
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.ByInvoiceID
                ' This DBSelectQuery overload takes the column and value directly instead of a
                ' queued parameter.
                db.DBSelectQuery(ClearRecords, _ds, da, "InvoiceID", Value)
            Case DBFindEnum.CreditsNotFinalized
                db.AddSelectParameter("IsFinalized", "0")
                db.AddSelectParameter("IsCredit", "1")
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.CreditsFinalized
                db.AddSelectParameter("IsFinalized", "1")
                db.AddSelectParameter("IsCredit", "1")
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.OrdersFinalizedWithEntity
                ' CLng throws on a non-numeric Value before the query runs. The subquery keeps
                ' invoices that have a finalized detail with CreditInvoiceID below 1 for the given
                ' OrderEntityID. Results are sorted newest DateFinalized first, with "0" dates
                ' left out.
                db.AddSelectParameter(" InvoiceID IN (SELECT DISTINCT InvoiceID FROM InvoiceDetails WHERE IsFinalized = 1 AND CreditInvoiceID < 1 AND OrderEntityID = " & CLng(Value) & ") ", 0, clDatabase.SearchParameter.ParamTestEnum.Passthrough)
                db.AddSelectParameter("DateFinalized", "0", clDatabase.SearchParameter.ParamTestEnum.NotEqual, clDatabase.SearchParameter.OrderCriteriaEnum.Descending)
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.OrdersWithEntity
                ' Like OrdersFinalizedWithEntity but without the finalized test on the details.
                db.AddSelectParameter(" InvoiceID IN (SELECT DISTINCT InvoiceID FROM InvoiceDetails WHERE CreditInvoiceID < 1 AND OrderEntityID = " & CLng(Value) & ") ", 0, clDatabase.SearchParameter.ParamTestEnum.Passthrough)
                db.AddSelectParameter("DateFinalized", "0", clDatabase.SearchParameter.ParamTestEnum.NotEqual, clDatabase.SearchParameter.OrderCriteriaEnum.Descending)
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.OrdersandCreditsFinalizedWithEntity
                ' Drops the CreditInvoiceID test, so details already tied to a credit invoice also
                ' qualify.
                db.AddSelectParameter(" InvoiceID IN (SELECT DISTINCT InvoiceID FROM InvoiceDetails WHERE IsFinalized = 1 AND OrderEntityID = " & CLng(Value) & ") ", 0, clDatabase.SearchParameter.ParamTestEnum.Passthrough)
                db.AddSelectParameter("DateFinalized", "0", clDatabase.SearchParameter.ParamTestEnum.NotEqual, clDatabase.SearchParameter.OrderCriteriaEnum.Descending)
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.OrdersandCreditsWithEntity
                ' Widest entity search: any detail for the entity qualifies, sorted by
                ' DateFinalized descending.
                db.AddSelectParameter(" InvoiceID IN (SELECT DISTINCT InvoiceID FROM InvoiceDetails WHERE OrderEntityID = " & CLng(Value) & ") ", 0, clDatabase.SearchParameter.ParamTestEnum.Passthrough)
                db.AddSelectParameter("DateFinalized", "0", clDatabase.SearchParameter.ParamTestEnum.NotEqual, clDatabase.SearchParameter.OrderCriteriaEnum.Descending)
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.ByReference
                db.DBSelectQuery(ClearRecords, _ds, da, "Reference", Value)
            Case DBFindEnum.AllNotFinalizedWithBankAccountID
                db.AddSelectParameter("BankAccountID", Value)
                db.AddSelectParameter("IsFinalized", "0")
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.AllNotFinalizedWithCustomerSiteID
                ' Unfinalized invoices for the customer site, with the same IsVending 0-or-null
                ' grouping as AllNotFinalizedNotVending.
                db.AddSelectParameter("IsFinalized", 0)
                db.AddSelectParameter("CustomerSiteID", Value)
                'NOT Vending
                db.AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                db.AddSelectParameter("IsVending", 0, clDatabase.SearchParameter.ParamTestEnum.Equal, 0, False, 1)
                db.AddSelectParameter("IsVending", Nothing, clDatabase.SearchParameter.ParamTestEnum.Null, 0, False, 1)
                db.DBSelectQuery(ClearRecords, _ds, da)
            ' The reverse of the previous case: vending invoices only, and with IsCredit 0 also
            ' excluding credits.
            Case DBFindEnum.AllVendingOrdersNoCreditNotFinalizedWithCustomerSiteID
                db.AddSelectParameter("IsFinalized", 0)
                db.AddSelectParameter("CustomerSiteID", Value)
                db.AddSelectParameter("IsVending", 1)
                db.AddSelectParameter("IsCredit", 0)

                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.AllVendingOrdersNotFinalizedWithCustomerSiteID
                db.AddSelectParameter("IsFinalized", 0)
                db.AddSelectParameter("CustomerSiteID", Value)
                db.AddSelectParameter("IsVending", 1)
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.ByMultipleInvoiceIDs
                ' Value is a comma-separated ID string. ToInvoiceIDList rebuilds it from parsed
                ' numbers before it becomes raw SQL, so a bad entry throws before the query.
                db.AddSelectParameter("InvoiceID IN (" & ToInvoiceIDList(Value) & ")", 0, clDatabase.SearchParameter.ParamTestEnum.Passthrough, 0)
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.ByInvoiceIDList
                ' Here Value goes to the InList test unchanged, unlike ByMultipleInvoiceIDs, which
                ' parses and rebuilds the list first.
                db.AddSelectParameter("InvoiceID", Value, clDatabase.SearchParameter.ParamTestEnum.InList, 0)
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.Find_AllByDetailIDList
                ' Invoices holding any of the invoice detail IDs in Value, a comma-separated list
                ' rebuilt by ToInvoiceIDList so only parsed numbers reach the IN clause.
                db.AddSelectParameter("InvoiceID IN (SELECT InvoiceID FROM InvoiceDetails WHERE InvoiceDetailID IN (" & ToInvoiceIDList(Value) & "))", 0, clDatabase.SearchParameter.ParamTestEnum.Passthrough, 0)
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.LatestOrder
                ' Orders are sorted newest DateFinalized first, and invoices whose DateFinalized
                ' is 0 are left out. The DBSelectQuery call adds the IsCredit = 0 test with its
                ' own extra arguments.
                db.AddSelectParameter("DateFinalized", 0, clDatabase.SearchParameter.ParamTestEnum.NotEqual, clDatabase.SearchParameter.OrderCriteriaEnum.Descending)
                db.DBSelectQuery(ClearRecords, _ds, da, "IsCredit", "0", clDatabase.SearchParameter.ParamTestEnum.Equal, 1)
            Case DBFindEnum.LatestOrderAndTotalGreaterThanZero
                ' Same as LatestOrder, with the added rule that TotalAmount is above 0.
                db.AddSelectParameter("TotalAmount", 0, clDatabase.SearchParameter.ParamTestEnum.GreaterThan)
                db.AddSelectParameter("DateFinalized", 0, clDatabase.SearchParameter.ParamTestEnum.NotEqual, clDatabase.SearchParameter.OrderCriteriaEnum.Descending)
                db.DBSelectQuery(ClearRecords, _ds, da, "IsCredit", "0", clDatabase.SearchParameter.ParamTestEnum.Equal, 1)
            ' Same ordering and credit test as LatestOrder, limited to one CustomerSiteID.
            Case DBFindEnum.LastestOrderForCustomer
                db.AddSelectParameter("DateFinalized", 0, clDatabase.SearchParameter.ParamTestEnum.NotEqual, clDatabase.SearchParameter.OrderCriteriaEnum.Descending)
                db.AddSelectParameter("CustomerSiteID", Value)
                db.DBSelectQuery(ClearRecords, _ds, da, "IsCredit", "0", clDatabase.SearchParameter.ParamTestEnum.Equal, 1)
            Case DBFindEnum.OrdersForCreditInvoiceID
                ' Loads the invoices named by the CreditInvoiceID values on the details of invoice
                ' Value. If invoice 50's details point to 12 and 14, invoices 12 and 14 are
                ' loaded. CLng throws on a non-numeric Value.
                db.AddSelectParameter("InvoiceID IN (SELECT CreditInvoiceID From InvoiceDetails WHERE InvoiceID = " & CLng(Value) & ")", 0, clDatabase.SearchParameter.ParamTestEnum.Passthrough, 0)
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.ByPostingID
                db.AddSelectParameter("PostingID", Value)
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.WebOrdersByPostingIDList
                ' Joins InvoiceDetails so the IsWebOrder test applies to detail rows. An invoice
                ' matches when any of its details is a web order.
                db.AddJoinParameter("Invoices.InvoiceID", "InvoiceDetails.InvoiceID")
                db.AddSelectParameter("Invoices.PostingID", Value, clDatabase.SearchParameter.ParamTestEnum.InList)
                db.AddSelectParameter("Invoices.IsCollect", True, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("Invoices.IsCredit", False, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("InvoiceDetails.IsWebOrder", True, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.AllowancesByPostingIDList
                ' Same join as the web order list, but it needs a detail with IsWebOrder False.
                db.AddJoinParameter("Invoices.InvoiceID", "InvoiceDetails.InvoiceID")
                db.AddSelectParameter("Invoices.PostingID", Value, clDatabase.SearchParameter.ParamTestEnum.InList)
                db.AddSelectParameter("Invoices.IsCollect", True, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("Invoices.IsCredit", False, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("InvoiceDetails.IsWebOrder", False, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.DBSelectQuery(ClearRecords, _ds, da)
            ' Every collect invoice in the posting list, orders and credits alike.
            Case DBFindEnum.AllowanceAndWebPackOrdersAndCreditsByPostingIDList
                db.AddSelectParameter("Invoices.PostingID", Value, clDatabase.SearchParameter.ParamTestEnum.InList)
                db.AddSelectParameter("Invoices.IsCollect", True, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.AllowanceAndWebPackCreditsByPostingIDList
                db.AddSelectParameter("Invoices.PostingID", Value, clDatabase.SearchParameter.ParamTestEnum.InList)
                db.AddSelectParameter("Invoices.IsCollect", True, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("Invoices.IsCredit", True, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.DBSelectQuery(ClearRecords, _ds, da)

            Case DBFindEnum.AllCollectOrders
                db.AddSelectParameter("Invoices.IsCollect", True, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.ByGUID
                ' Exact match on the GUID column.
                db.AddSelectParameter("Invoices.GUID", Value)
                db.DBSelectQuery(ClearRecords, _ds, da)
        End Select

    End Function
    ''' <summary>
    ''' Shared helper used by the phone card, ByMultipleInvoiceIDs and Find_AllByDetailIDList
    ''' searches to rebuild a comma-separated list from parsed numbers.
    ''' </summary>
    Private Shared Function ToInvoiceIDList(ByVal Value As Object) As String
        Dim ids As New List(Of String)
        ' Every comma-separated part must parse as a whole number, or a FormatException is thrown
        ' before any query runs. Only a leading sign is accepted after trimming spaces and quotes,
        ' so " 12, -3,'+7'" becomes "12,-3,7". An empty or Nothing value yields a single empty part
        ' and throws.
        For Each part As String In CStr(Value).Split(","c)
            ' Spaces inside the quotes survive the trimming and make the parse fail: "' 5'"
            ' becomes " 5", and AllowLeadingSign does not accept leading white space. A number
            ' beyond the Long range throws an OverflowException.
            ids.Add(Long.Parse(part.Trim().Trim("'"c), System.Globalization.NumberStyles.AllowLeadingSign, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture))
        Next
        Return String.Join(",", ids)
    End Function
    Public Function BuildInvoiceIDList() As String
        ' The list starts with -1, so an empty list still gives the valid "(-1)". Invoices 5 and 9
        ' give "(-1,5,9)".
        Dim sze As String = "(-1"
        ' The loop goes through GetEnumerator, so an active filter limits the IDs collected.
        ' Repeated IDs are kept as they are.
        For Each inv As Invoice In Me
            sze &= "," & inv.InvoiceID
        Next
        sze &= ")"
        Return sze
    End Function
    Public Function BuildPostingIDList() As String
        ' Same pattern as BuildInvoiceIDList, using PostingID. Invoices that share a posting add
        ' that ID more than once.
        Dim sze As String = "(-1"
        For Each inv As Invoice In Me
            sze &= "," & inv.PostingID
        Next
        sze &= ")"
        Return sze
    End Function
    Public Function BuildCustomerSiteIDList() As String
        ' Same pattern again for CustomerSiteID. Many invoices can share a site, so repeats are
        ' common.
        Dim sze As String = "(-1"
        For Each inv As Invoice In Me
            sze &= "," & inv.CustomerSiteID
        Next
        sze &= ")"
        Return sze
    End Function
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            ' Lets the base class reach items through the typed indexer below, so the same filter
            ' rules apply.
            Return Item(index)
        End Get
    End Property
#Region " IList Implementation "

    Default Public Shadows Property Item(ByVal index As Integer) As Invoice
        Get
            ' With no filter active, the index counts raw table rows. With a filter active, it
            ' counts only FilteredRows, so the same index can point at different invoices.
            If Not _bFilterActive Then
                Dim Row As clDatabase.dsInvoices.InvoicesRow = _table.Item(index)
                ' A new Invoice wrapper is built on every read, so two reads of one index give two
                ' distinct objects over the same row.
                Return New Invoice(Row)
            Else
                Return New Invoice(FilteredRows.Item(index))
            End If
        End Get
        Set(ByVal Value As Invoice)
            ' Can't Add a row to an existing table
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    Public Overloads Overrides Sub Add(ByVal value As Invoice)
        'Can do, only when correct datayype is passed for it is a typed Dataset
        If value.GetType Is GetType(Invoice) Then
            _table.AddInvoicesRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    ''' <summary>
    ''' Untyped overload; a value that is not an Invoice fails in the CType conversion.
    ''' </summary>
    Public Overloads Overrides Sub Remove(ByVal value As Object)
        Me.Remove(CType(value, Invoice))
    End Sub

    ''' <summary>
    ''' Removes the first loaded row whose InvoiceID matches, and returns False when none does. It
    ''' is refused while a filter is active.
    ''' </summary>
    Public Overloads Overrides Function Remove(ByVal value As Invoice) As Boolean
        ' It is best not to allow remove methods on tables where
        ' deletion date is being saved instead
        ' Removal from the database should happen ONLY when archiving!
        If _bFilterActive Then Throw New Exception("Remove attempted with filter active")
        Dim o As clDatabase.dsInvoices.InvoicesRow
        For Each o In _table.Rows
            If o.InvoiceID = value.InvoiceID Then
                ' Rows.Remove takes the row out of the table instead of marking it deleted, so a
                ' later adapter update will not delete it from the database. Returning at once is
                ' needed because the loop would fail if it went on over the changed collection.
                _table.Rows.Remove(o)
                Return True
            End If
        Next
        Return False
    End Function


    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of Invoice)
        ' Unlocked enumerator. It ignores the filter and sort strings and reads the parent list
        ' live at each step.
        Return New InvoicesEnumerator(_table, Me, Me._sCurrentFilter, Me._sCurrentSort, False)
    End Function
    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of Invoice)
        ' Locked enumerator. It takes a snapshot of the rows that match the current filter and
        ' sort, so later changes to the table do not affect the iteration.
        Return New InvoicesEnumerator(_table, Me, Me._sCurrentFilter, Me._sCurrentSort, True)
    End Function

    Public Class InvoicesEnumerator
        Implements System.Collections.Generic.IEnumerator(Of Invoice)

        ''' <summary>
        ''' Starts at -1 so the first MoveNext lands on index 0. Reading Current before that fails.
        ''' </summary>
        Private _iCurrentRow As Integer = -1
        Private _ParentList As InvoiceList
        ''' <summary>
        ''' Snapshot rows, filled only for a locked enumerator and Nothing otherwise.
        ''' </summary>
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean
        Public Sub Dispose() Implements System.IDisposable.Dispose
            'nothing to dispose
        End Sub
        Public Sub New(ByVal table As clDatabase.dsInvoices.InvoicesDataTable, ByVal ParentList As InvoiceList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
            If IsLocked Then
                ' CurrentRows leaves out rows already marked deleted. The sort string sets the
                ' order of the snapshot.
                Me._rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub
        Private ReadOnly Property IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Me.Current
            End Get
        End Property

        Public ReadOnly Property Current() As Invoice Implements System.Collections.Generic.IEnumerator(Of Invoice).Current
            Get
                ' A locked enumerator reads the snapshot. An unlocked one checks the parent's
                ' filter state again at each read, so toggling the filter during a loop changes
                ' which rows are returned.
                If _IsLocked Then
                    Dim rowfiltered As clDatabase.dsInvoices.InvoicesRow = CType(_rows.Item(_iCurrentRow), clDatabase.dsInvoices.InvoicesRow)
                    Return New Invoice(rowfiltered)
                Else
                    If _ParentList.IsFilterActive Then
                        Dim rowfiltered As clDatabase.dsInvoices.InvoicesRow = CType(_ParentList.FilteredRows.Item(_iCurrentRow), clDatabase.dsInvoices.InvoicesRow)
                        Return New Invoice(rowfiltered)
                    Else
                        Dim Row As clDatabase.dsInvoices.InvoicesRow = _ParentList._table.Item(_iCurrentRow)
                        Return New Invoice(Row)
                    End If
                End If
            End Get
        End Property


        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1
            If _IsLocked Then
                ' The bound is the snapshot size, fixed when the enumerator was made.
                If _iCurrentRow > _rows.Count - 1 Then Return False
            Else
                ' The bound is the parent's Count, read again on every step, so adding or removing
                ' rows during the loop moves the end point.
                If _iCurrentRow > _ParentList.Count - 1 Then Return False
            End If
            Return True
        End Function

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            ' Only the position is reset. A locked enumerator replays the same snapshot and does
            ' not take a new one.
            _iCurrentRow = -1
        End Sub
    End Class

#End Region

End Class
