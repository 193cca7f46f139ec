' Wraps a typed dataset's transactions table as a collection of Transaction objects, and builds
' parenthesized ID lists from the loaded rows for use in IN clauses. Indexing and enumeration turn
' rows into Transaction wrappers, attaching matching detail records when a detail list is loaded,
' and both follow any active filter and sort. The constructor must run first: it makes the table's
' auto-increment column count down from -1 and hands the dataset and table to the base class,
' whose DBFind, filter and CopyInto calls then work on them. Shared routines build debit-card and
' direct-deposit ACH transactions, trace hold releases back to real hold transactions, and
' backfill remittance links and scheduled dates on tagged bills.
Imports libDebitCards.libDebitCards.Util.AppDebugLogger
Imports System.DirectoryServices.Protocols
Imports System.DirectoryServices.ActiveDirectory
Imports System.DirectoryServices

Imports Xceed.Ftp
Imports Newtonsoft.Json


Partial Public Class TransactionList
    Inherits TableCollectionBase(Of Transaction)

    ''' <summary>
    ''' Dataset owned by this list; the constructor also registers it with the base class as
    ''' _Baseds.
    ''' </summary>
    Protected _ds As New clDatabase.dsTransactions
    ''' <summary>
    ''' Points at the Transactions table inside _ds, so Item, Add, Remove and the enumerators all
    ''' read and change the same rows the base class searches and filters.
    ''' </summary>
    Protected _table As clDatabase.dsTransactions.TransactionsDataTable = _ds.Transactions

    ''' <summary>
    ''' Enumerates through GetEnumerator, so only rows passing the current filter count. The list
    ''' always starts with -1 and 0, so it is never empty, and each PrimaryEntityID appears once:
    ''' IDs 5, 5, 7 give "(-1,0,5,7)" and an empty list gives "(-1,0)".
    ''' </summary>
    Public Function BuildPrimaryEntityIDListIncludeNone() As String
        Dim IDList As String = "(-1,0"
        Dim trans As Transaction
        Dim UsedIDs As New ArrayList

        For Each trans In Me
            If Not UsedIDs.Contains(trans.PrimaryEntityID) Then
                UsedIDs.Add(trans.PrimaryEntityID)
                IDList = IDList & "," & trans.PrimaryEntityID
            End If
        Next
        IDList &= ")"
        Return IDList
    End Function

    ''' <summary>
    ''' Merges the distinct PrimaryEntityIDs of this list and of transList, in first-seen order,
    ''' behind a leading -1. For example, this list holding 3 and transList holding 3 and 4 gives
    ''' "(-1,3,4)".
    ''' </summary>
    Public Function BuildPrimaryEntityIDList(ByVal transList As TransactionList) As String
        Dim IDList As String = "(-1"
        Dim UsedIDs As New ArrayList
        Dim trans As Transaction

        For Each trans In Me
            If Not UsedIDs.Contains(trans.PrimaryEntityID) Then
                UsedIDs.Add(trans.PrimaryEntityID)
                IDList = IDList & "," & trans.PrimaryEntityID
            End If
        Next
        For Each otherTrans As Transaction In transList
            If Not UsedIDs.Contains(otherTrans.PrimaryEntityID) Then
                UsedIDs.Add(otherTrans.PrimaryEntityID)
                IDList = IDList & "," & otherTrans.PrimaryEntityID
            End If
        Next
        IDList &= ")"
        Return IDList
    End Function

    ''' <summary>
    ''' Unlike the entity lists, this does not remove duplicates: two transactions with job
    ''' assignment 9 give "(-1,9,9)".
    ''' </summary>
    Public Function BuildJobAssignmentIDList() As String
        Dim IDList As String = "(-1"
        Dim trans As Transaction

        For Each trans In Me
            IDList = IDList & "," & trans.JobAssignmentID
        Next
        IDList &= ")"
        Return IDList
    End Function

    ''' <summary>
    ''' Collects primary, secondary and third entity IDs of every transaction into one distinct set
    ''' before writing any of them. A row with entities 4, 0, 4 followed by a row with 6, 4, 0 gives
    ''' "(-1,4,0,6)"; zero IDs are kept if present.
    ''' </summary>
    Public Function BuildInvolvedEntityIDList() As String
        Dim IDList As String = "(-1"
        Dim trans As Transaction
        Dim UsedIDs As New ArrayList

        For Each trans In Me
            If Not UsedIDs.Contains(trans.PrimaryEntityID) Then UsedIDs.Add(trans.PrimaryEntityID)
            If Not UsedIDs.Contains(trans.SecEntityID) Then UsedIDs.Add(trans.SecEntityID)
            If Not UsedIDs.Contains(trans.ThirdEntityID) Then UsedIDs.Add(trans.ThirdEntityID)
        Next
        For Each EntityID As Integer In UsedIDs
            IDList = IDList & "," & EntityID
        Next
        IDList &= ")"
        Return IDList
    End Function

    ''' <summary>
    ''' Each InvoiceID is appended as is, repeats and zeros included.
    ''' </summary>
    Public Function BuildInvoiceIDList() As String
        Dim IDList As String = "(-1"
        Dim trans As Transaction

        For Each trans In Me
            IDList = IDList & "," & trans.InvoiceID
        Next
        IDList &= ")"
        Return IDList
    End Function

    ''' <summary>
    ''' Maps each TransactionID to its reconcile-cleared hash. Dictionary.Add throws
    ''' ArgumentException if two enumerated transactions share an ID, so the list must hold each ID
    ''' once.
    ''' </summary>
    Public Function BuildReconcileClearedTransHash() As Dictionary(Of Integer, String)
        Dim HashList As New Dictionary(Of Integer, String)

        For Each trans As Transaction In Me
            HashList.Add(CInt(trans.TransactionID), trans.GetReconcileClearedTransHash)
        Next
        Return HashList
    End Function

    ''' <summary>
    ''' Lets the base class reach items through the same wrapping logic as the typed indexer.
    ''' </summary>
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Builds a new Transaction on every read, so two reads of one index give two distinct objects.
    ''' With a filter active, index is a position in FilteredRows, not in _table.
    ''' </summary>
    Default Public Overridable Property Item(ByVal index As Integer) As Transaction
        Get
            If Not _bFilterActive Then
                If _Details Is Nothing Then
                    Return New Transaction(_table(index))
                Else
                    ' When details are loaded, the detail whose TransactionID matches the row is
                    ' passed to the wrapper with it.
                    Return New Transaction(_table(index), _Details.Find(TransactionDetailList.FindEnum.ByTransactionID, _table(index).TransactionID))
                End If
            Else
                If _Details Is Nothing Then
                    Return New Transaction(FilteredRows(index))
                Else
                    Return New Transaction(CType(FilteredRows(index), clDatabase.dsTransactions.TransactionsRow), _Details.Find(TransactionDetailList.FindEnum.ByTransactionID, FilteredRows(index)("TransactionID")))
                End If
            End If
        End Get
        Set(ByVal Value As Transaction)
            ' Assignment by index is not supported and always throws.
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    ''' <summary>
    ''' Accepts only objects whose runtime type is exactly Transaction, because the comparison is
    ''' against GetType of a plain instance; subclasses are rejected with "Bad data type".
    ''' </summary>
    Public Overrides Sub Add(ByVal value As Transaction)
        Dim trans As New Transaction

        If value.GetType Is trans.GetType Then
            trans = value
            ' ImportRow copies the row into this list's table instead of attaching the caller's
            ' row.
            _table.ImportRow(value.DataRow)
            ' Only when a detail list is loaded: if the transaction brings no detail, or its
            ' detail is not yet in _Details, the detail is fetched from the database by
            ' TransactionID.
            If Not _Details Is Nothing AndAlso (trans.Detail Is Nothing OrElse (Not trans.Detail Is Nothing AndAlso _Details.Find(TransactionDetailList.FindEnum.ByTransactionID, trans.Detail.TransactionID) Is Nothing)) Then
                _Details.DBFind(False, TransactionDetailList.DBFindEnum.ByTransactionID, trans.TransactionID)
            End If
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        Remove(CType(value, Transaction))
    End Sub

    ''' <summary>
    ''' Refuses to run under a filter and removes only the first row whose TransactionID matches. It
    ''' returns False when no row matches.
    ''' </summary>
    Public Overrides Function Remove(ByVal value As Transaction) As Boolean
        If _bFilterActive Then
            Throw New Exception("Remove attempted with filter active")
        End If

        Dim Removed As Boolean
        Dim row As clDatabase.dsTransactions.TransactionsRow

        For Each row In _table.Rows
            If row.TransactionID = value.TransactionID Then
                _table.Rows.Remove(row)
                Removed = True
                ' Leaving the loop right after Rows.Remove is needed, since changing the rows
                ' collection invalidates the For Each enumerator.
                Exit For
            End If
        Next
        Return Removed
    End Function

    ''' <summary>
    ''' Returns Nothing rather than an empty array when Count is 0. Items go into the array in
    ''' enumeration order, so the current filter and sort apply.
    ''' </summary>
    Public Function ToArray() As Transaction()
        Dim TransArray As Transaction()
        Dim trans As Transaction
        Dim idx As Integer

        If Count > 0 Then
            ReDim TransArray(Count - 1)
            For Each trans In Me
                TransArray(idx) = trans
                idx = idx + 1
            Next
        End If
        Return TransArray
    End Function

    ''' <summary>
    ''' The enumerator is handed the table, this list and the current filter and sort text; the last
    ''' argument marks it as not locked.
    ''' </summary>
    Public Overrides Function GetEnumerator() As IEnumerator(Of Transaction)
        Return New TransactionList.TransactionsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function

    Public Overrides Function GetLockedEnumerator() As IEnumerator(Of Transaction)
        ' Same as GetEnumerator except that True requests the locked variant.
        Return New TransactionList.TransactionsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function

    ''' <summary>
    ''' Makes the first auto-increment column of the first table use seed -1 and step -1, so rows
    ''' created locally get IDs -1, -2, -3 and so on. It then passes the dataset and table to the
    ''' base class, which needs them before any find or filter.
    ''' </summary>
    Public Sub New()
        Dim col As DataColumn

        For Each col In _ds.Tables(0).Columns
            If col.AutoIncrement Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next
        _Baseds = _ds
        Basetable = _table
    End Sub

    ''' <summary>
    ''' Must be called on DB before its select runs. When a user is signed in with a positive UserID
    ''' and enforcement is requested, it adds a passthrough clause. That clause keeps cash drawers
    ''' open to everyone (AllowedUserID 0), allowed to this user, or allowed to one of the user's
    ''' groups.
    ''' </summary>
    Public Sub AddUserRestriction(ByVal DB As clDatabase.Database, ByVal EnforceUserRestricton As Boolean)

        'Apply User Restriction to cash drawers unless OverRide is entered 

        If Not GlobalSettings.CurrentUser Is Nothing AndAlso GlobalSettings.CurrentUser.UserID > 0 AndAlso EnforceUserRestricton = True Then
            DB.AddSelectParameter(" CashDrawerID IN " & _
                                "(SELECT CashDrawerID FROM CashDrawers where AllowedUserID = 0 OR AllowedUserID = " & _
                                GlobalSettings.CurrentUser.UserID & " OR AllowedUserID IN " & _
                                "(SELECT GroupID FROM UserGroupAssignments WHERE UserID = " & GlobalSettings.CurrentUser.UserID.ToString & ")) ", 0, clDatabase.SearchParameter.ParamTestEnum.Passthrough, 0, False, 0)
        End If
    End Sub

    ''' <summary>
    ''' Works like AddUserRestriction but for inventory. Rows with InventoryID 0 always pass; other
    ''' rows must belong to an inventory-group entity that is open to everyone, to the user, or to
    ''' one of the user's groups.
    ''' </summary>
    Private Sub AddInventoryRestriction(ByVal DB As clDatabase.Database, ByVal EnforceUserRestricton As Boolean)

        'Apply User Restriction to inventory unless OverRide is entered 

        If Not GlobalSettings.CurrentUser Is Nothing AndAlso GlobalSettings.CurrentUser.UserID > 0 AndAlso EnforceUserRestricton = True Then
            DB.AddSelectParameter(" (InventoryID = 0 OR InventoryID IN " & _
                                "(SELECT EntityID FROM Entities WHERE EntityGroup = " & FinancialEntity.EntityGroupEnum.Inventory & _
                                " AND (AllowedUserID = 0 OR AllowedUserID = " & GlobalSettings.CurrentUser.UserID & " OR AllowedUserID IN " & _
                                "(SELECT GroupID FROM UserGroupAssignments WHERE UserID = " & GlobalSettings.CurrentUser.UserID.ToString & ")) )" & _
                                ")", 0, clDatabase.SearchParameter.ParamTestEnum.Passthrough, 0, False, 0)
        End If
    End Sub


    ''' <summary>
    ''' Walks from hold releases to their originals, then to the originals' parents, and returns the
    ''' releases whose parent is a genuine hold. An empty input, or a missing link at any step,
    ''' returns an empty list.
    ''' </summary>
    Public Shared Function GetHoldReleasesForMoneyReceipts(ByVal HoldReleaseList As TransactionList, ByVal StartDate As Date, ByVal EndDate As Date) As TransactionList
        Dim ReturnList As New TransactionList
        Dim OriginalList As New TransactionList
        Dim ParentList As New TransactionList
        Dim ParentDetailList As TransactionList

        ParentDetailList = New TransactionList

        If HoldReleaseList.Count > 0 Then
            'get Hold Releases for Original Hold Transaction
            OriginalList.DBFind(True, DBFindEnum.TransactionIDInList, HoldReleaseList.BuildOrigTransactionIDList)
            'Now find the original Hold Transactions from those
            OriginalList.ActivateFilter("ParentTransactionID > 0", "", DataViewRowState.CurrentRows)

            If OriginalList.Count > 0 Then
                ' Loads the parents of only those originals that have a ParentTransactionID above
                ' 0, as the filter above leaves them.
                ParentList.DBFind(True, DBFindEnum.TransactionIDInList, OriginalList.BuildParentTransIDList)
                'Remove the ones not really Hold Transactions
                ParentList.ActivateFilter("TransactionType = " & Transaction.TransactionType.HeldFundsXFER & _
                                          " OR (TransactionType = " & Transaction.TransactionType.Add & " AND AddType = " & Transaction.AddTypeEnum.HoldMoney & ")", "", DataViewRowState.CurrentRows)

                If ParentList.Count > 0 Then
                    ' Copies just the rows that pass the hold test (a held-funds transfer, or an
                    ' Add with AddType HoldMoney) into a separate list. Its ID list then names
                    ' only real hold parents.
                    ParentList.CopyInto(ParentDetailList.BaseDataset, "TransactionType = " & Transaction.TransactionType.HeldFundsXFER & _
                                          " OR (TransactionType = " & Transaction.TransactionType.Add & " AND AddType = " & Transaction.AddTypeEnum.HoldMoney & ")", DataViewRowState.CurrentRows)
                    'Find the Original Transactions for the Parent Transactions
                    OriginalList.ActivateFilter("ParentTransactionID IN " & ParentDetailList.BuildTransactionIDList, "", DataViewRowState.CurrentRows)
                    'Now find The Hold Releases for those Original transactions
                    HoldReleaseList.CopyInto(ReturnList.BaseDataset, "OrigTransactionID IN " & OriginalList.BuildTransactionIDList, DataViewRowState.CurrentRows)
                End If
            End If
        End If

        Return ReturnList
    End Function

    ''' <summary>
    ''' Creates one ACH transaction whose amount is the net of all releases: release and
    ''' work-release load amounts are added, void and unload amounts are subtracted. For example,
    ''' releases of 5000 and 2500 with a void of 1000 give 6500.
    ''' </summary>
    Public Sub CreateDebitCardACHTransaction(ByVal ReleaseList As DebitReleaseList, ByVal VoidList As DebitReleaseList, ByVal ACHNumber As String, ByVal PostDate As Date, _
                                             Optional ByVal GUIDReference As String = "", Optional ByVal WRLoadList As DebitReleaseList = Nothing, _
                                              Optional ByVal WRUnloadList As DebitReleaseList = Nothing)
        Dim tlist As New TransactionList
        Dim trans As Transaction
        Dim myRelease As DebitRelease
        Dim ACHAmount As Long = 0

        trans = NewTransaction()
        trans.Type = Transaction.TransactionType.ACH
        trans.DateWritten = Date.Now()
        trans.CommentOrig = "ACH #" & ACHNumber & " posted on " & PostDate.ToShortDateString & "."
        trans.CheckNumber = ACHNumber.Trim
        If Not ReleaseList Is Nothing Then
            For Each myRelease In ReleaseList
                ' Each lookup reloads tlist with the single transaction behind the release, so
                ' Item(0) is always the one just looked up.
                tlist.DBFind(True, DBFindEnum.TransactionByID, myRelease.TransactionID)
                ACHAmount = ACHAmount + tlist.Item(0).WriteAmount
            Next
        End If
        If Not VoidList Is Nothing Then
            For Each myRelease In VoidList
                tlist.DBFind(True, DBFindEnum.TransactionByID, myRelease.TransactionID)
                ACHAmount = ACHAmount - tlist.Item(0).WriteAmount
            Next
        End If
        If Not WRLoadList Is Nothing Then
            For Each myRelease In WRLoadList
                tlist.DBFind(True, DBFindEnum.TransactionByID, myRelease.TransactionID)
                ACHAmount = ACHAmount + tlist.Item(0).WriteAmount
            Next
        End If
        If Not WRUnloadList Is Nothing Then
            For Each myRelease In WRUnloadList
                tlist.DBFind(True, DBFindEnum.TransactionByID, myRelease.TransactionID)
                ACHAmount = ACHAmount - tlist.Item(0).WriteAmount
            Next
        End If

        If GUIDReference.Trim.Length > 0 Then
            trans.GUIDReference = GUIDReference
        End If
        ' The primary entity comes from the SecEntityID of the last transaction looked up in the
        ' loops above.
        trans.PrimaryEntityID = tlist.Item(0).SecEntityID
        trans.WriteAmount = ACHAmount
        trans.ClrAmount = ACHAmount
        ' The ACH transaction is saved and posted before the release records are touched, because
        ' they need its TransactionID.
        trans.DBNew(Nothing)
        trans.Post(True)

        If Not ReleaseList Is Nothing Then
            For Each myRelease In ReleaseList
                myRelease.ACHTransactionID = trans.TransactionID
                myRelease.DBUpdate(Nothing)
            Next
        End If
        If Not VoidList Is Nothing Then
            For Each myRelease In VoidList
                ' A void that is also in ReleaseList is reloaded by ID before VoidACHTransID is
                ' set, so the update starts from the record as saved above with its
                ' ACHTransactionID.
                If Not ReleaseList Is Nothing AndAlso Not ReleaseList.Find(myRelease.DebitReleaseID) Is Nothing Then
                    Dim tVoid As New DebitReleaseList
                    tVoid.DBFind(True, DebitReleaseList.DBFindEnum.ByID, myRelease.DebitReleaseID)
                    tVoid.Item(0).VoidACHTransID = trans.TransactionID
                    tVoid.Item(0).DBUpdate(Nothing)
                Else
                    myRelease.VoidACHTransID = trans.TransactionID
                    myRelease.DBUpdate(Nothing)
                End If
            Next
        End If

        If Not WRLoadList Is Nothing Then
            For Each myRelease In WRLoadList
                myRelease.ACHTransactionID = trans.TransactionID
                myRelease.DBUpdate(Nothing)
            Next
        End If
        If Not WRUnloadList Is Nothing Then
            For Each myRelease In WRUnloadList
                myRelease.ACHTransactionID = trans.TransactionID
                myRelease.DBUpdate(Nothing)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Sums the signed amounts of all keys into one ACH deposit, whose primary entity is the
    ''' configured direct-deposit card fund, then saves and posts it. Each key is then moved through
    ''' BillInternal against that transaction. For example, {"12": 3000, "15": -500} gives a 2500
    ''' deposit; key 12 is billed 3000 from WRFund, and key 15's card bills 500 back to WRFund.
    ''' </summary>
    Public Shared Sub CreateCaldenexDepositCardACH(ByVal ImportItems As Dictionary(Of String, Long), ByVal ACHNumber As String, ByVal WRFund As FinancialEntity)
        Dim trans As New Transaction
        Dim ACHAmount As Long
        Dim [Property] As ResidentProperty
        Dim PropertyList As ResidentPropertyList
        Dim Amount As Long
        Dim EntityID As String
        Dim toAccount As FinancialEntity
        Dim FromAccount As FinancialEntity


        trans.Type = Transaction.TransactionType.ACHDeposit
        trans.DateWritten = DateNow()
        trans.CommentOrig = String.Format("Caldenex Direct Deposit ACH #{0} posted on {1}.", ACHNumber, trans.DateWritten)
        trans.CheckNumber = ACHNumber.Trim

        ' With a null or empty dictionary no transaction is saved at all.
        If Not ImportItems Is Nothing AndAlso ImportItems.Count > 0 Then
            ACHAmount = 0
            For Each EntityID In ImportItems.Keys
                ACHAmount = ACHAmount + ImportItems.Item(EntityID)
            Next

            trans.PrimaryEntityID = GlobalSettings.UserOptions.WorkReleaseDirectDepositDebitCardFundID("")
            trans.WriteAmount = ACHAmount
            trans.ClrAmount = ACHAmount
            trans.ACHType = Transaction.ACHTypes.DirectDepositCardTransfer
            trans.DBNew(Nothing)
            trans.Post(True)

            PropertyList = New ResidentPropertyList
            ' Loads resident properties assigned to the configured property group once. Each key
            ' is then looked up in that list and its EntityID used to load the card's financial
            ' entity.
            PropertyList.DBFind(True, ResidentPropertyList.DBFindEnum.ByGroupIDAssigned, GlobalSettings.UserOptions.WorkReleaseDirectDepositCardPropertyGroupID(""), Nothing, 0)
            For Each EntityID In ImportItems.Keys
                Amount = ImportItems.Item(EntityID)
                [Property] = PropertyList.Find(EntityID)
                Dim ToCardList As New FinancialEntityList()
                ToCardList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, [Property].EntityID)
                toAccount = ToCardList.Item(0)
                FromAccount = WRFund
                ' The sign decides the direction and the bill type. A negative amount is negated
                ' so BillInternal always gets a positive value, and zero moves nothing.
                If Amount > 0 Then
                    FromAccount.BillInternal(trans, toAccount, Amount, "Money Received from Direct Deposit Card", Transaction.BillTypeEnum.WRDirectDepositCardUnload, 0, 0, modMisc.DateNow, modMisc.DateNow(), "", 0, 0, 0, True, 0, True, True, Nothing, 0)
                ElseIf Amount < 0 Then
                    toAccount.BillInternal(trans, FromAccount, -Amount, "Money Moved Back To Direct Deposit Card", Transaction.BillTypeEnum.WRDirectDepositCardLoad, 0, 0, modMisc.DateNow, modMisc.DateNow(), "", 0, 0, 0, True, 0, True, True, Nothing, 0)
                End If
            Next
        End If
    End Sub


    ''' <summary>
    ''' For every tagged or scheduled bill, ensures it has a detail record, copies that detail's
    ''' RemittanceTransID onto the details of all its payments, and sets a scheduled payment date.
    ''' Bills and payments, with their details, are loaded in bulk before the loop, which then only
    ''' filters and looks up in memory.
    ''' </summary>
    Public Shared Sub FixTaggedTransactions()


        Dim TransactionsList As New TransactionList
        Dim BillsList As New TransactionList
        Dim BillDetailList As New TransactionDetailList
        Dim BillsDetailList As New TransactionDetailList
        Dim Detail As TransactionDetail
        Dim starttime As Date = Date.Now
        Dim regex As System.Text.RegularExpressions.Regex
        Dim x As Integer
        Dim j As Integer
        Dim oldtime As Date
        Dim match As System.Text.RegularExpressions.Match
        Dim loadcounter As Integer
        Dim sPayment As TransactionDetail
        Dim HasPayment As Boolean
        Dim CurrentTransaction As Transaction
        Dim currentbill As Transaction
        Dim TransStart As Date
        Dim DetailsStart, DetailsEnd, ScheduledStart As Date

        Try

            TransactionsList.DBSaveReload = False
            BillDetailList.DBSaveReload = False
            BillsList.DBSaveReload = False
            BillsDetailList.DBSaveReload = False

            ' Matches one or more spaces, then a month 1 to 12, a day 1 to 31 and a four-digit
            ' year. Each part may be split by a hyphen, space, slash or dot, and month and day may
            ' carry a leading zero.
            regex = New System.Text.RegularExpressions.Regex(" +([1-9]|0[1-9]|1[012])[- /.]([1-9]|0[1-9]|[12][0-9]|3[01])[- /.][0-9]{4}")

            TransactionsList.DBFind(True, DBFindEnum.TaggedAndScheduledBills, 0, 0, 0)
            TransactionsList.LoadDetailList()
            BillDetailList = TransactionsList.Details()

            ' Loads the payments that point at these bills, so the loop can filter them by
            ' OrigTransactionID.
            BillsList.LoadBillPayments(TransactionsList)
            BillsList.LoadDetailList()
            BillsDetailList = BillsList.Details()


            x = 0
            j = 0
            oldtime = Date.Now

            For Each CurrentTransaction In TransactionsList
                If x Mod 1000 = 0 AndAlso x > 0 Then
                    j = j + 1
                    oldtime = Date.Now()
                End If
                TransStart = Date.Now()
                ' Narrows the payments list to those made against the current bill; the inner loop
                ' enumerates only these.
                BillsList.ActivateFilter("OrigTransactionID = " & CurrentTransaction.TransactionID, "", DataViewRowState.CurrentRows)
                DetailsStart = Date.Now
                Detail = BillDetailList.Find(TransactionDetailList.FindEnum.ByTransactionID, CurrentTransaction.TransactionID)
                HasPayment = False

                ' A bill without a detail gets a new one with RemittanceTransID 0, and HasPayment
                ' records that it was created here.
                If Detail Is Nothing Then
                    DetailsEnd = Date.Now
                    HasPayment = True
                    Detail = New TransactionDetail
                    Detail.TransactionID = CurrentTransaction.TransactionID
                    Detail.RemittanceTransID = 0
                    Detail.DBNew(Nothing)

                End If

                loadcounter = 0
                For Each currentbill In BillsList
                    ' Each payment's detail is updated in place, or created if missing, so that it
                    ' carries the bill's RemittanceTransID.
                    sPayment = BillsDetailList.Find(TransactionDetailList.FindEnum.ByTransactionID, currentbill.TransactionID)
                    If Not sPayment Is Nothing Then
                        sPayment.RemittanceTransID = Detail.RemittanceTransID
                        sPayment.DBUpdate(Nothing)
                    Else
                        sPayment = New TransactionDetail
                        sPayment.TransactionID = currentbill.TransactionID
                        sPayment.RemittanceTransID = Detail.RemittanceTransID
                        sPayment.DBNew(Nothing)
                    End If
                    loadcounter = loadcounter + 1
                Next
                ' For a detail that already existed, its RemittanceTransID has been copied to the
                ' payments above and is then set to 0. That change reaches the database only
                ' through one of the DBUpdate calls below.
                If Not HasPayment Then
                    Detail.RemittanceTransID = 0
                End If

                ScheduledStart = Date.Now
                match = regex.Match(CurrentTransaction.CommentOrig)
                ' A date taken from the comment is used only for automatic transactions
                ' (AutoTransactionID above 0). Every other bill, or a comment with no match, gets
                ' DatePosted instead.
                If match.Value.Length > 0 AndAlso CurrentTransaction.AutoTransactionID > 0 Then
                    ' The regex allows values such as day 31 in a 30-day month, so IsDate screens
                    ' them out. The match includes the leading spaces, hence the Trim before
                    ' conversion.
                    If IsDate(match.Value) Then
                        Detail.ScheduledPaymentDate = CType(match.Value.Trim, Date)
                        Detail.DBUpdate(Nothing)
                    End If
                Else

                    Detail.ScheduledPaymentDate = CurrentTransaction.DatePosted

                    Detail.DBUpdate(Nothing)

                End If
                x = x + 1
            Next
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Uses the BillPayments search type by default.
    ''' </summary>
    Public Sub LoadBillPayments(ByVal Transactions As TransactionList)
        LoadBillPayments(Transactions, BillPaymentsFindEnum.BillPayments)
    End Sub
    ''' <summary>
    ''' Searches the widest date range: from the start of 1900 to the bound modMisc.MaxDayDate
    ''' returns for the current date.
    ''' </summary>
    Public Sub LoadBillPayments(ByVal Transactions As TransactionList, ByVal Type As BillPaymentsFindEnum)
        LoadBillPayments(Transactions, Type, Nothing, Nothing, #1/1/1900#, modMisc.MaxDayDate(DateNow))
    End Sub
End Class
