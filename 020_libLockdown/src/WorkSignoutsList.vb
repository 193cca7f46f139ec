''' <summary>
''' Holds a typed dataset of work signout rows and exposes them as WorkSignouts objects, with
''' database searches, in-memory lookups, enumeration and a payment routine. Each database search
''' first stages its filter and sort parameters on the shared GlobalSettings.Database. It then runs
''' a select through the WorkSignouts table adapter into this list's own dataset, so the staging
''' calls must come before the query. Payment reads employer details for the loaded signouts, works
''' out a fee and deduction intervals, and records a cash or ACH receipt. Inside one database
''' transaction it stamps that receipt's ID as BillTransactionID on every loaded signout, which the
''' paid and unpaid searches later compare against zero.
''' </summary>
Public Class WorkSignoutsList
    Inherits TableCollectionBase(Of WorkSignouts)

#Region "Member Variables"
    ''' <summary>
    ''' Typed dataset owned by this list; the constructor also hands it to the base class, so both
    ''' work on the same rows.
    ''' </summary>
    Protected _ds As clDatabase.dsWorkSignouts
    Protected _table As clDatabase.dsWorkSignouts.WorkSignoutsDataTable

#End Region

#Region "Enums"
    ''' <summary>
    ''' Selects which column the in-memory Find matches; EntityID takes the value 2 after
    ''' ByWorkSignoutID = 1.
    ''' </summary>
    Public Enum FindEnum
        ByWorkSignoutID = 1
        EntityID
    End Enum

    ''' <summary>
    ''' Restricts the search to signouts whose DateOut lies between StartDate and EndDate, both
    ''' inclusive, and optionally to one user. The extra parameters are staged on the shared
    ''' database object before the three-argument DBFind adds its own and runs the query, so they
    ''' combine with whatever type-specific filter it adds.
    ''' </summary>
    Public Sub DBFind(ByVal ClearRecords As Boolean, ByVal type As libLockdown.WorkSignoutsList.DBFindEnum, ByVal Value As Object, ByVal UserID As Long, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim database As clDatabase.Database = GlobalSettings.Database

        ' A UserID of zero or less leaves the search open to all users.
        If UserID > 0 Then database.AddSelectParameter("UserID", UserID, clDatabase.SearchParameter.ParamTestEnum.Equal)

        ' EndDate is compared as given, so if it carries a midnight time, signouts later on that
        ' day fall outside the range, unlike the Paid overload below.
        database.AddSelectParameter("DateOut", EndDate, clDatabase.SearchParameter.ParamTestEnum.LessThanOrEqual)
        database.AddSelectParameter("DateOut", StartDate, clDatabase.SearchParameter.ParamTestEnum.GreaterThanOrEqual)

        DBFind(ClearRecords, type, Value)
    End Sub

    ''' <summary>
    ''' Same date and user filtering as the overload above, plus a paid/unpaid test and ordering by
    ''' the entity's last name through a join to Entities.
    ''' </summary>
    Public Sub DBFind(ByVal ClearRecords As Boolean, ByVal type As libLockdown.WorkSignoutsList.DBFindEnum, ByVal Value As Object, ByVal UserID As Long, ByVal StartDate As Date, ByVal EndDate As Date, ByVal Paid As Boolean)
        Dim database As clDatabase.Database = GlobalSettings.Database

        ' A signout counts as paid once Payment has stamped a transaction ID on it, so paid means
        ' BillTransactionID > 0 and unpaid means it is still 0.
        If Paid = True Then
            database.AddSelectParameter("BillTransactionID", 0, clDatabase.SearchParameter.ParamTestEnum.GreaterThan)
        Else
            database.AddSelectParameter("BillTransactionID", 0, clDatabase.SearchParameter.ParamTestEnum.Equal)
        End If

        If UserID > 0 Then database.AddSelectParameter("UserID", UserID, clDatabase.SearchParameter.ParamTestEnum.Equal)

        database.AddJoinParameter("WorkSignouts.EntityID", "Entities.EntityID")
        ' NoTest adds no condition; the parameter exists only to sort the results by last name
        ' ascending.
        database.AddSelectParameter("Entities.LastName", 0, clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
        ' Adding a day makes the end date inclusive for timed values: an end date at midnight
        ' becomes midnight of the next day, so a signout at 2 PM on the end date still matches.
        database.AddSelectParameter("DateOut", EndDate.AddDays(1), clDatabase.SearchParameter.ParamTestEnum.LessThanOrEqual)
        database.AddSelectParameter("DateOut", StartDate, clDatabase.SearchParameter.ParamTestEnum.GreaterThanOrEqual)

        DBFind(ClearRecords, type, Value)
    End Sub

#End Region

#Region "Create, Read, Update, Find, Delete"

    ''' <summary>
    ''' Builds an empty list with its own dataset and prepares it so that newly added rows can be
    ''' told apart from stored ones.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        _ds = New clDatabase.dsWorkSignouts()
        _table = _ds.WorkSignouts

        ' Make sure the Autoincrement values are set to -1, to mark that it is a 
        ' new record (thus, to set the default value)

        For Each dc As DataColumn In _ds.Tables(0).Columns
            ' Only the first auto-increment column is changed; with seed -1 and step -1, new rows
            ' receive -1, -2, -3 and so on, which cannot collide with the positive IDs of stored
            ' rows.
            If dc.AutoIncrement = True Then
                dc.AutoIncrementSeed = -1
                dc.AutoIncrementStep = -1
                Exit For
            End If
        Next

        ' The base collection works through these references, so they must point to the same
        ' dataset and table this class fills.
        _Baseds = _ds
        Basetable = _table
    End Sub

    ''' <summary>
    ''' The new signout is created against this list's dataset. It is not placed in the table here;
    ''' Add does that.
    ''' </summary>
    Public Function NewWorkSignouts() As WorkSignouts
        Return New WorkSignouts(_ds)
    End Function

    ''' <summary>
    ''' Runs the search selected by Type, together with any parameters already staged on
    ''' GlobalSettings.Database, and loads the matches into this list's dataset. ClearRecords
    ''' empties the list first and is also passed on to the query. No value is assigned to the
    ''' result, so callers receive Nothing.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object) As Object
        Dim database As clDatabase.Database = GlobalSettings.Database
        Dim adapter As System.Data.IDbDataAdapter
        adapter = GlobalSettings.Database.TableAdapters.WorkSignouts.DataAdapter

        If ClearRecords Then Clear()

        ' Resets the base class's row cursor so that navigation after a reload starts at the first
        ' row.
        _iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.ByWorkSignoutID
                ' This form passes the column, value and test directly to the query instead of
                ' staging them first.
                database.DBSelectQuery(ClearRecords, _ds, adapter, "WorkSignoutID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)
            Case DBFindEnum.ByEntityID
                database.AddSelectParameter("EntityID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)
                database.DBSelectQuery(ClearRecords, _ds, adapter)
            Case DBFindEnum.ByEntityIDUnpaid
                ' The column is qualified with the table name, so the condition still resolves
                ' when a caller has already staged a join, as the Paid overload does.
                database.AddSelectParameter("Worksignouts.EntityID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)
                database.AddSelectParameter("BillTransactionID", 0, clDatabase.SearchParameter.ParamTestEnum.Equal)
                ' Orders unpaid signouts by DateOut ascending, so the oldest appears first; NoTest
                ' adds no condition.
                database.AddSelectParameter("DateOut", 0, clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
                database.DBSelectQuery(ClearRecords, _ds, adapter)
            Case DBFindEnum.ByBillTransactionID
                database.AddSelectParameter("BillTransactionID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)
                database.DBSelectQuery(ClearRecords, _ds, adapter)
            Case DBFindEnum.All, DBFindEnum.dbfindByDateRange
                ' WorkSignoutID greater than 0 matches every stored row (of the DateOut range the
                ' longer overloads stage, for dbfindByDateRange).
                database.DBSelectQuery(ClearRecords, _ds, adapter, "WorkSignoutID", "0", clDatabase.SearchParameter.ParamTestEnum.GreaterThan)
        End Select

    End Function

    ''' <summary>
    ''' Searches only rows already loaded in memory, without a database call. It returns Nothing
    ''' when no row matches, a new WorkSignouts wrapper when exactly one row matches, and throws
    ''' when several match.
    ''' </summary>
    Public Function Find(ByVal Type As FindEnum, ByVal Value As Object) As WorkSignouts
        Dim rows() As clDatabase.dsWorkSignouts.WorkSignoutsRow

        Select Case Type
            Case FindEnum.ByWorkSignoutID
                ' The value is concatenated into a DataTable filter expression, so it must be
                ' something that ToString turns into a valid numeric literal.
                rows = _table.Select("WorkSignoutID = " & Value.ToString)
            Case FindEnum.EntityID
                rows = _table.Select("EntityID = " & Value.ToString)
        End Select

        ' GetUpperBound(0) is the row count minus one: 0 rows gives -1 and returns Nothing, 1 row
        ' gives 0 and returns it, 2 rows give 1 and throw.
        If rows.GetUpperBound(0) > 0 Then
            Throw New System.Exception("Multiple work signouts found with the same identifier.")
        ElseIf rows.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New WorkSignouts(rows(0))
        End If
    End Function

    ''' <summary>
    ''' Selects the database search; dbfindByDateRange follows ByBillTransactionID and so takes 6.
    ''' </summary>
    Public Enum DBFindEnum
        ByWorkSignoutID = 1
        All = 2
        ByEntityID = 3
        ByEntityIDUnpaid = 4
        ByBillTransactionID = 5
        dbfindByDateRange
    End Enum

    Public Enum DBDeleteEnum
        ByWorkSignoutID = 1
    End Enum

#End Region

#Region "Public Methods"
    ''' <summary>
    ''' Records one receipt for the work covered by the signouts loaded in this list and returns its
    ''' transaction ID. It returns Nothing without recording anything when closed residents are
    ''' blocked and the entity is inactive. Total is the amount received and GrossTotal the amount
    ''' the fee percentage applies to. OverrideFeePercent is a whole percent, or -1 to use the
    ''' employers' highest commission rate.
    ''' </summary>
    Public Function Payment(Employers As FinancialEntityList, Entity As FinancialEntity, AddNumber As String, AddType As Transaction.AddTypeEnum, PayOffBillIDs() As Long, ChargeFee As Boolean, Total As Long, GrossTotal As Integer, GuidReference As String, OverrideFeePercent As Integer, ByVal DeductionRules As DeductionRuleList, PayDebt As Boolean, IntervalWorked As Decimal, Optional Comment_ucAdd1 As String = "") As Object
        Dim TransactionID As Long
        Dim FeeTotal As Long = 0
        Dim FeePercent As Double = 0

        ' Holds two kinds of entries: the key "CommissionRate" for the highest employer commission
        ' percent, and one short-date key per work day for that day's highest per diem rate. With
        ' a fee charged, the per diem entries are summed into the fee.
        Dim WorkerFeeRates As New Hashtable()
        Dim CDetailList As New CustomerDetailList()
        Dim CD As CustomerDetail
        Dim WS As WorkSignouts
        ' Maps each deduction interval type to the amount worked under it. It is filled only when
        ' deductions are enabled and is passed on to the receipt call with the deduction rules.
        Dim PayRateIntervals As New Hashtable()

        If GlobalSettings.UserOptions.WorkReleaseDeductionsEnabled("") Then
            PayRateIntervals.Add(IDeductionRule.IntervalTypeEnum.Hour, 0)
            PayRateIntervals.Add(IDeductionRule.IntervalTypeEnum.Day, 0)
            PayRateIntervals.Add(IDeductionRule.IntervalTypeEnum.Week, 0)
            PayRateIntervals.Add(IDeductionRule.IntervalTypeEnum.Month, 0)
        End If

        If GlobalSettings.UserOptions.DisableTransactionsOnClosedResidents("") AndAlso Entity.IsActive = False Then
            Exit Function
        End If

        ' Loads customer details for every employer in the list in a single query; each of the
        ' three branches below reads from these.
        CDetailList.DBFind(CustomerDetailList.DBFindEnum.ByEntityIDList, Employers.BuildEntityIDListString())

        ' With simple paychecks and deductions both on, IntervalWorked is added once for each
        ' employer detail, under that employer's deduction interval type; no fee rates are
        ' collected in this branch.
        If GlobalSettings.UserOptions.WorkReleaseSimplePaychecksEnabled("") AndAlso GlobalSettings.UserOptions.WorkReleaseDeductionsEnabled("") Then
            ' In this mode, the work pay rate should be zero, essentially def't wages.

            For Each CD In CDetailList
                Select Case CD.DeductionRuleIntervalType
                    Case IDeductionRule.IntervalTypeEnum.Hour
                        PayRateIntervals(IDeductionRule.IntervalTypeEnum.Hour) += IntervalWorked

                    Case IDeductionRule.IntervalTypeEnum.Day
                        PayRateIntervals(IDeductionRule.IntervalTypeEnum.Day) += IntervalWorked

                    Case IDeductionRule.IntervalTypeEnum.Week
                        PayRateIntervals(IDeductionRule.IntervalTypeEnum.Week) += IntervalWorked

                    Case IDeductionRule.IntervalTypeEnum.Month
                        PayRateIntervals(IDeductionRule.IntervalTypeEnum.Month) += IntervalWorked
                End Select
            Next
        ElseIf GlobalSettings.UserOptions.WorkReleaseSimplePaychecksEnabled("") AndAlso GlobalSettings.UserOptions.WorkReleaseDeductionsEnabled("") = False Then
            ' In this mode, everything is done ala "hourly/wages".  we have a specific work day and only worry about work pay rate

            'Loop through the employers to get the commission rate and pay rate


            For Each CD In CDetailList
                If WorkerFeeRates.Contains("CommissionRate") Then
                    ' Keeps the highest commission percent among employers; for example, rates of
                    ' 10 and 15 leave 15.
                    If CD.CommissionRatePercent > WorkerFeeRates("CommissionRate") Then
                        WorkerFeeRates.Remove("CommissionRate")
                        WorkerFeeRates.Add("CommissionRate", CD.CommissionRatePercent)
                    End If
                Else
                    WorkerFeeRates.Add("CommissionRate", CD.CommissionRatePercent)
                End If

                If WorkerFeeRates.Contains(modMisc.DateNow.ToShortDateString()) Then
                    If WorkerFeeRates(modMisc.DateNow.ToShortDateString()) < CD.PerDiemRate Then
                        WorkerFeeRates.Remove(modMisc.DateNow.ToShortDateString())
                        WorkerFeeRates.Add(modMisc.DateNow.ToShortDateString(), CD.PerDiemRate)
                    End If
                Else
                    WorkerFeeRates.Add(modMisc.DateNow.ToShortDateString(), CD.PerDiemRate)
                End If
            Next

        Else
            ' In this mode, the hours are the selected "hours working".


            'Loop through the employers to get the commission rate and pay rate
            For Each CD In CDetailList
                ' Each signout is matched to its employer, so a signout whose employer has no
                ' customer detail contributes no rate and no hours.
                For Each WS In Me
                    If WS.EmployerEntityID = CD.EntityID Then
                        If WorkerFeeRates.Contains("CommissionRate") Then
                            If CD.CommissionRatePercent > WorkerFeeRates("CommissionRate") Then
                                WorkerFeeRates.Remove("CommissionRate")
                                WorkerFeeRates.Add("CommissionRate", CD.CommissionRatePercent)
                            End If
                        Else
                            WorkerFeeRates.Add("CommissionRate", CD.CommissionRatePercent)
                        End If

                        ' Several signouts on the same day share one key and keep only the largest
                        ' per diem, so a day is charged once; for example, rates of 8 and 12 on
                        ' one date leave 12.
                        If WorkerFeeRates.Contains(WS.DateOut.ToShortDateString()) Then
                            If WorkerFeeRates(WS.DateOut.ToShortDateString()) < CD.PerDiemRate Then
                                WorkerFeeRates.Remove(WS.DateOut.ToShortDateString())
                                WorkerFeeRates.Add(WS.DateOut.ToShortDateString(), CD.PerDiemRate)
                            End If
                        Else
                            WorkerFeeRates.Add(WS.DateOut.ToShortDateString(), CD.PerDiemRate)
                        End If

                        ' The hours of each matched signout are added under its employer's
                        ' interval type; the four keys exist because the same option filled them
                        ' at the start of the method.
                        If GlobalSettings.UserOptions.WorkReleaseDeductionsEnabled("") Then
                            Select Case CD.DeductionRuleIntervalType
                                Case IDeductionRule.IntervalTypeEnum.Hour
                                    PayRateIntervals(IDeductionRule.IntervalTypeEnum.Hour) += WS.Hours
                                Case IDeductionRule.IntervalTypeEnum.Day
                                    PayRateIntervals(IDeductionRule.IntervalTypeEnum.Day) += WS.Hours
                                Case IDeductionRule.IntervalTypeEnum.Week
                                    PayRateIntervals(IDeductionRule.IntervalTypeEnum.Week) += WS.Hours
                                Case IDeductionRule.IntervalTypeEnum.Month
                                    PayRateIntervals(IDeductionRule.IntervalTypeEnum.Month) += WS.Hours
                            End Select
                        End If
                    End If
                Next
            Next
        End If

        ' An override replaces the commission rate: 5 becomes 0.05. Removing the commission entry
        ' keeps it out of the per diem sum below.
        If OverrideFeePercent <> -1 Then
            FeePercent = OverrideFeePercent / 100
            If WorkerFeeRates.Contains("CommissionRate") Then WorkerFeeRates.Remove("CommissionRate")
        End If

        Dim EmployersName As String = ""
        ' The employer name for the comment comes from the first loaded signout. With simple
        ' paychecks and no signout employer, the first employer is used.
        If Count > 0 AndAlso (Item(0).EmployerEntityID) > 0 Then
            EmployersName = (Employers.Find(Item(0).EmployerEntityID).Name)
        ElseIf GlobalSettings.UserOptions.WorkReleaseSimplePaychecksEnabled("") = True Then
            'only one employer
            EmployersName = Employers.Item(0).Name
        Else
            EmployersName = ""
        End If

        Dim Comment As String = ""

        ' The comment carries the payment type and number, a tab, the employer name, then a new
        ' line and the caller's comment.
        If AddType = Transaction.AddTypeEnum.Check Then
            Comment = Comment & "Type: Check# " & AddNumber & vbTab & "Employer: " & EmployersName
        ElseIf AddType = Transaction.AddTypeEnum.MoneyOrder Then
            Comment = Comment & "Type: MO# " & AddNumber & vbTab & "Employer: " & EmployersName
        ElseIf AddType = Transaction.AddTypeEnum.ACH Then
            Comment = Comment & "Type: ACH Deposit" & vbTab & "Employer: " & EmployersName
        Else 'must be cash
            Comment = Comment & "Type: Cash Deposit" & vbTab & "Employer: " & EmployersName
        End If

        Comment = Comment & ControlChars.NewLine & "Comment: " & Comment_ucAdd1

        If ChargeFee Then
            ' Without an override, the commission becomes the fee percentage. Its entry is removed
            ' so that only per diem entries remain to be summed.
            If OverrideFeePercent = -1 Then
                If WorkerFeeRates.Contains("CommissionRate") Then
                    FeePercent = WorkerFeeRates("CommissionRate")
                    WorkerFeeRates.Remove("CommissionRate")
                End If
            End If

            'Add the pay rates 
            For Each key As String In WorkerFeeRates.Keys
                FeeTotal += WorkerFeeRates(key)
            Next

            ' The summed per diem is capped at the percentage of the gross, and in that case also
            ' at the amount received. For example, per diems of 10 and 12 give 22; with a gross of
            ' 500 at 0.03 the cap is 15, so the fee is 15, and with Total 10 it drops to 10.
            If FeeTotal > (GrossTotal * FeePercent) Then
                FeeTotal = GrossTotal * FeePercent

                If FeeTotal > Total Then FeeTotal = Total
            End If
        Else
            If DeductionRules.Count > 0 Then
                FeeTotal = 0
            Else
                FeeTotal = 0
            End If
        End If

        Dim cd2 As CashDrawer
        ' Non-ACH receipts use the work-release drawer when that option is on, otherwise the
        ' general drawer; the ACH branch always takes its bank account from the general drawer.
        If GlobalSettings.UserOptions.WorkReleaseCashDrawerEnabled Then
            cd2 = GlobalSettings.WorkReleaseCashDrawer
        Else
            cd2 = GlobalSettings.CashDrawer
        End If

        Try
            ' The receipt and all signout updates share one database transaction, so a failure at
            ' any point rolls back both the receipt and the stamping.
            GlobalSettings.Database.JoinTransaction()
            If AddType <> Transaction.AddTypeEnum.ACH Then
                TransactionID = Entity.CashReceipt(
                    GlobalSettings.Database,
                    Nothing,
                    Total,
                    Comment,
                    AddType,
                    Date.Now,
                    Date.Now,
                    GuidReference,
                    0,
                    0,
                    Not PayDebt,
                    PayOffBillIDs,
                    "",
                    cd2.CashDrawerID,
                    Nothing,
                    AddNumber,
                    True,
                    False,
                    "",
                    "",
                    False,
                    FeeTotal,
                    False,
                    False,
                    0,
                    String.Empty,
                    False,
                    True,
                    FinancialEntity.BondPaymentActivity.NotPayingBonds,
                    DeductionRules, PayRateIntervals,
                    GrossTotal, 1, False)
            Else
                TransactionID = Entity.ACHReceipt(
                        GlobalSettings.Database,
                        Nothing,
                        GlobalSettings.CashDrawer.BankAccountID,
                        Total,
                        Comment,
                        Transaction.ACHReceiptTypes.AchReceipt,
                        Date.Now,
                        Date.Now,
                        PayOffBillIDs,
                        "",
                        "",
                        True,
                        False,
                        False,
                        DeductionRules, PayRateIntervals,
                        GrossTotal, 1)
            End If

            'Add this transaction number to all of the work signouts in this list.
            For Each WS In Me
                WS.BillTransactionID = TransactionID
                WS.DBUpdate(Nothing)
            Next
            GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            GlobalSettings.Database.RollbackTransaction()
            ' The exception is rethrown after the rollback so that the caller still sees the
            ' failure.
            Throw
        End Try

        Return TransactionID
    End Function
#End Region

#Region "Base Overloads"

    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Each read wraps the row in a new WorkSignouts object, so two reads of the same index return
    ''' different objects over the same row. With a filter active, the index counts filtered rows.
    ''' </summary>
    Public Overloads Property Item(ByVal index As Integer) As WorkSignouts
        Get
            If _bFilterActive = False Then
                Return New WorkSignouts(_table.Item(index))
            Else
                Return New WorkSignouts(FilteredRows(index))
            End If
        End Get
        Set(ByVal Value As WorkSignouts)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    Public Overrides Sub Add(ByVal value As WorkSignouts)
        ' Requires the exact type, so instances of derived classes are rejected; the wrapped row
        ' itself goes into the table.
        If value.GetType Is GetType(WorkSignouts) Then
            _table.AddWorkSignoutsRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        Me.Remove(CType(value, WorkSignouts))
    End Sub

    ''' <summary>
    ''' Deletes from the table every row whose WorkSignoutID matches the given signout, and refuses
    ''' to run while a filter is active, because filtered positions would not match table positions.
    ''' </summary>
    Public Overrides Function Remove(ByVal value As WorkSignouts) As Boolean
        If _bFilterActive Then
            Throw New Exception("Remove attempted with filter active")
        Else
            Try
                For Each row As clDatabase.dsWorkSignouts.WorkSignoutsRow In _table.Rows
                    If row.WorkSignoutID = value.WorkSignoutID Then
                        _table.Rows.Remove(row)
                        Remove = True
                    End If
                Next
            Catch exp As System.InvalidOperationException
            End Try

        End If
    End Function

#End Region

#Region "IEnumerable Overrides"

    ''' <summary>
    ''' Walks the list one index at a time. A locked enumerator reads a fixed array of rows taken
    ''' when it is created. An unlocked one reads the parent's live table or filtered rows on each
    ''' step, so its bound moves with the parent's Count.
    ''' </summary>
    Public Class WorkSignoutsEnumerator
        Implements System.Collections.Generic.IEnumerator(Of WorkSignouts)

#Region "Class Level Variables"
        Private _iCurrentRow As Integer = -1
        Private _ParentList As WorkSignoutsList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean
#End Region

#Region "Constructors And Dispose"

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        Public Sub New(ByVal table As clDatabase.dsWorkSignouts.WorkSignoutsDataTable, ByVal ParentList As WorkSignoutsList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean, ByVal View As System.Data.DataViewRowState)
            If IsLocked Then
                ' The snapshot uses the filter, sort and row-state view given here; an unlocked
                ' enumerator ignores all three and follows the parent's own filter state instead.
                _rows = New List(Of DataRow)(table.Select(filter, sort, View))
                _IsLocked = IsLocked
            End If

            _ParentList = ParentList
        End Sub

#End Region

#Region "IEnumerator Implementations"
        Private ReadOnly Property IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public ReadOnly Property Current() As WorkSignouts Implements System.Collections.Generic.IEnumerator(Of WorkSignouts).Current
            Get
                If _IsLocked Then
                    Return New WorkSignouts(CType(_rows(_iCurrentRow), clDatabase.dsWorkSignouts.WorkSignoutsRow))
                Else
                    If _ParentList.IsFilterActive Then
                        Return New WorkSignouts(CType(_ParentList.FilteredRows(_iCurrentRow), clDatabase.dsWorkSignouts.WorkSignoutsRow))
                    Else
                        Return New WorkSignouts(_ParentList._table.Item(_iCurrentRow))
                    End If
                End If
            End Get
        End Property

        ''' <summary>
        ''' The position starts at -1, so the first call moves to row 0. It returns False once the
        ''' position passes the last row of the snapshot or of the parent list.
        ''' </summary>
        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1

            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            Else
                If _iCurrentRow > _ParentList.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            End If
        End Function

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub

#End Region

    End Class

    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of WorkSignouts)
        ' Unlocked: adding or removing rows during the loop changes what later steps see.
        Return New WorkSignoutsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False, DataViewRowState.CurrentRows)
    End Function

    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of WorkSignouts)
        ' Locked: the rows are fixed when the enumerator is created, so the table can be changed
        ' during the loop without shifting positions.
        Return New WorkSignoutsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, DataViewRowState.CurrentRows)
    End Function

    ''' <summary>
    ''' Like the locked enumerator, but the caller picks the row states to include, such as deleted
    ''' or modified rows.
    ''' </summary>
    Public Function GetLockedEnumeratorView(ByVal View As DataViewRowState) As System.Collections.IEnumerator
        Return New WorkSignoutsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, View)
    End Function

#End Region

End Class
