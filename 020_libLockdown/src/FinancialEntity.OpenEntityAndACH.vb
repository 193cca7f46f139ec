' Opens new financial entities, records allowance, ACH and cash-receipt transactions against them,
' and decides whether restrictions block a task. Each money-moving method joins the caller's
' database transaction, builds and saves a Transaction, posts it, and commits; on any failure it
' rolls back and rethrows. Optional TransactionDetail rows carry booking IDs, remote entity IDs,
' gross amounts and subtypes. The ACHReceipt overloads all funnel into the widest one, which may
' hand the receipt to a site fund when a resident matches the ATM collection restriction.
' Deductions are billed to their funds before the remaining amount is allocated.
Imports clDatabase
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports System.Text
Imports libDebitCards.DebitCard

Partial Public Class FinancialEntity
    Inherits TableBase
    Implements ISecurityItem


    ''' <summary>
    ''' Saves this entity together with an OpenEntity transaction, then optionally records an
    ''' initial receipt and admit-kit sales, all inside one database transaction. Returns the new
    ''' transaction ID; on failure it rolls back and rethrows, so the caller never gets a result.
    ''' </summary>
    Public Function OpenEntity(ByVal Database As Database, ByVal InitialAdd As Long, ByVal AddType As Transaction.AddTypeEnum, ByVal IntakeComment As String, _
                               ByVal AdmitKit As Boolean, ByVal DateWritten As Date, ByVal DatePosted As Date, _
                               ByVal GUIDReference As String, ByVal ReissueNumber As Long, ByVal OrigTransactionID As Long, ByVal AddItemNumber As String, _
                               ByVal UseEntityID As Boolean, ByVal SecondAdmitKit As Boolean) As Long

        Dim TList As New TransactionList
        Dim T As Transaction
        Dim TransID As Long
        Dim TotalAmount As Long
        Dim TotalMethod As String
        Dim ItemNumber As String
        Dim myEntityID As Long = Me.EntityID

        Try
            ' Validation runs before joining the transaction, so a validation failure still
            ' reaches the catch block and its rollback.
            Validate()
            Database.JoinTransaction()
            ' Refuses to open while another process is releasing this resident, which stops two
            ' processes changing the same record at once.
            If IsReleasing() Then Throw New Exception("Resident can not be opened while currently being released by another process")
            ' The opening transaction carries zero amounts and is saved before the entity row
            ' exists, so its PrimaryEntityID can only be filled in after the entity is inserted
            ' further down.
            T = TList.NewTransaction
            T.Type = Transaction.TransactionType.OpenEntity
            T.CommentOrig = "OPENING ACCOUNT"
            T.WriteAmount = 0
            T.ClrAmount = 0
            T.DateWritten = DateWritten
            T.DatePosted = DatePosted
            T.ReissueNumber = ReissueNumber
            T.OrigTransactionID = OrigTransactionID
            ' An empty GUID reference leaves the transaction's own GUIDReference untouched.
            If GUIDReference.Length > 0 Then
                T.GUIDReference = GUIDReference
            End If
            T.IsPosted = True
            T.DBNew()
            ' Keeps the opening transaction on the entity so later calls in this method can refer
            ' to it.
            Transaction = T

            If IsNothing(GlobalSettings.CashDrawer) = False Then
                LogToLog4Net("Opening entity " & Me.ResidentIDString & " " & Me.Name & " with cash drawer " & GlobalSettings.CashDrawer.CashDrawerID & " that has bankaccount ID " & GlobalSettings.CashDrawer.BankAccountID, EventLogType.Debug, New LogWrapper(Me.GetType))
                If GlobalSettings.UserOptions.DebugLogEnabled Then GlobalSettings.Log.WriteEntry("Opening entity " & Me.ResidentIDString & " " & Me.Name & " with cash drawer " & GlobalSettings.CashDrawer.CashDrawerID & " that has bankaccount ID " & GlobalSettings.CashDrawer.BankAccountID)
            End If
            ' Residents draw both their primary and savings bank account from the current cash
            ' drawer's bank account.
            If EntityGroup = EntityGroupEnum.Resident Then
                PrimaryBankAccountID = GlobalSettings.CashDrawer.BankAccountID
                PrimarySavingsBankAccountID = PrimaryBankAccountID
                If GlobalSettings.UserOptions.DisplayBookingID AndAlso GlobalSettings.UserOptions.RequireBookingID Then
                End If
            End If

            ' Random PINs are drawn between the configured minimum passcode and the largest value
            ' that fits in the configured passcode length.
            Dim PZeroFillMin As Integer = GlobalSettings.UserOptions.MinimumPasscode
            Dim PZeroFillDigits As Integer = GlobalSettings.UserOptions.PasscodeLength
            Dim PZeroFillMax As Integer = GetMaxValueForDigitLength(PZeroFillDigits)

            ' PIN rules in order: a random PIN if that option is on; otherwise a fixed 9999 when
            ' that interface option is on; otherwise, when the birthdate option is on, the
            ' birthday as month and day. A PIN that is already set is kept only on the birthdate
            ' path.
            If GlobalSettings.UserOptions.AssignRandomPIN Then
                PhonePassword = SecureRandomNext(PZeroFillMin, PZeroFillMax)
                ' Uniqueness is enforced only in these interface setups: the Calbemex interface or
                ' web debit service is enabled, or the Calbemex debit interface is enabled without
                ' appending the phone order ID.
                If Not (GlobalSettings.UserOptions.CalbemexInterfaceEnabled = False AndAlso GlobalSettings.UserOptions.CalbemexWebDebitServiceEnabled = False) OrElse
                    ((GlobalSettings.UserOptions.CalbemexDebitInterfaceEnabled AndAlso Not GlobalSettings.UserOptions.CalbemexSCPAppendPhoneOrderID)) Then

                    'Bug #32358 - Ensure that the random pin is not already used by another entity.
                    Dim DupeEntities As New FinancialEntityList
                    Dim FoundDupe As Boolean = False
                    PhonePassword = SecureRandomNext(PZeroFillMin, PZeroFillMax)
                    ' Keeps drawing until a lookup by phone ID finds no entity using the PIN, so
                    ' the PIN chosen here is unused by other entities at the moment of the lookup.
                    Do Until FoundDupe

                        DupeEntities.DBFind(True, FinancialEntityList.DBFindEnum.ByPhoneID, PhonePassword)
                        If DupeEntities.Count = 0 Then
                            FoundDupe = True
                        Else
                            'Dupe found, so we need a new pin.
                            PhonePassword = SecureRandomNext(PZeroFillMin, PZeroFillMax)
                        End If
                    Loop
                End If
            Else
                If GlobalSettings.UserOptions.RentaNexInterfaceEnabled Then
                    PhonePassword = 9999
                ElseIf GlobalSettings.UserOptions.PhonePINSetBirthdateOnBookin() Then
                    If Me.PhonePassword = 0 Then
                        If Me.Birthday > New Date(1900, 1, 1) Then
                            Me.PhonePassword = Me.Birthday.ToString("MMdd")
                        End If
                    End If
                End If
            End If


            ' UseEntityID selects the insert that keeps the entity ID already set on this object
            ' instead of the plain insert.
            If UseEntityID Then
                Me.DBNewInsertEntityID()
            Else
                Me.DBNew()
            End If
            LogToLog4Net("After DBNew, entity has primarybankaccountID " & Me.PrimaryBankAccountID, EventLogType.Debug, New LogWrapper(Me.GetType))
            LogToLog4Net("After DBNew, entity has bookingID " & Me.BookingID, EventLogType.Debug, New LogWrapper(Me.GetType))
            If GlobalSettings.UserOptions.DebugLogEnabled Then
                GlobalSettings.Log.WriteEntry("After DBNew, entity has primarybankaccountID " & Me.PrimaryBankAccountID)
                GlobalSettings.Log.WriteEntry("After DBNew, entity has bookingID " & Me.BookingID)
            End If
            ' Now that the entity has its ID, the opening transaction is updated to point at it.
            T.PrimaryEntityID = Me.EntityID
            T.DBUpdate()
            TransID = T.TransactionID

            ' With both booking ID options on, a resident's trimmed booking ID is stored on the
            ' opening transaction's detail row; the "NonResident" value is skipped. No numeric
            ' check is made here, unlike the ACH methods.
            If GlobalSettings.UserOptions.RequireBookingID AndAlso GlobalSettings.UserOptions.DisplayBookingID Then
                If Me.EntityGroup = EntityGroupEnum.Resident Then
                    If Me.BookingID <> "NonResident" Then
                        Dim TD As New TransactionDetail
                        TD.TransactionID = CInt(TransID)
                        TD.BookingID = Me.BookingID.Trim
                        TD.DBUpdate()
                    End If
                End If
            End If

            ' VB treats any nonzero Long as True, so any nonzero initial amount, including a
            ' negative one, records a receipt.
            If InitialAdd Then
                TotalAmount = InitialAdd
                ItemNumber = ""

                ' Cash adds no item line; checks and money orders both add a "Check# " line ahead
                ' of the receipt text. Other add types leave TotalMethod empty.
                Select Case AddType
                    Case Transaction.AddTypeEnum.Cash
                        TotalMethod = "Cash"
                    Case Transaction.AddTypeEnum.Check
                        TotalMethod = "Check"
                        ItemNumber = "Check# " & AddItemNumber & vbNewLine
                    Case Transaction.AddTypeEnum.MoneyOrder
                        TotalMethod = "Money Order"
                        ItemNumber = "Check# " & AddItemNumber & vbNewLine
                End Select
                ' For example, a check numbered 123 with intake comment "from family" gives
                ' "Check# 123", a line break, then "Initial Check Receipt : from family"; cash
                ' with an empty comment gives "Initial Cash Receipt".
                Dim SepSpacer As String = ""
                If IntakeComment.Trim.Length > 0 Then SepSpacer = " : "
                ' The initial receipt is made a child of the opening transaction and passes
                ' AddItemNumber as well as the formatted item text.
                Me.CashReceipt(Database, T, InitialAdd, ItemNumber & "Initial " & TotalMethod & " Receipt" & SepSpacer & IntakeComment, AddType, DateWritten, DatePosted, GUIDReference, 0, 0, False, Nothing, "", Nothing, Nothing, AddItemNumber, True, 0)
            End If

            If AdmitKit Then
                ' The kit fund is looked up among the site funds by the configured kit sale entity
                ' ID.
                Dim FundKit As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.AdmitKitSaleEntityID)
                If FundKit Is Nothing Then
                    ' If the kit fund is not found, the kit is skipped without error.
                ElseIf GlobalSettings.UserOptions.TaxableAdmitKits Then
                    ' The taxable overload takes the price in a later argument and also passes the
                    ' fund's tax-in-price flag and tax percent, so tax is worked out from the kit
                    ' fund's own settings.
                    BillInternal(T, FundKit, 0, GlobalSettings.UserOptions.AdmitKitSalePrice, GlobalSettings.UserOptions.AdmitKitComment,
                             Transaction.BillTypeEnum.SalesFees, 0, 0, DateNow, DateNow, "", 0, 0, 0, True,
                             0, False, False, FundKit.SalesTaxInPrice, FundKit.SalesTaxPercent, 0, False, False, Nothing, 0, 0)
                Else
                    BillInternal(T, FundKit, GlobalSettings.UserOptions.AdmitKitSalePrice, GlobalSettings.UserOptions.AdmitKitComment,
                             Transaction.BillTypeEnum.SalesFees, 0, 0, DateNow, DateNow, "", 0, 0, 0, True,
                             0, False, False, Nothing, 0, 0)
                End If
            End If

            ' The second kit follows the same rules as the first: a missing fund is skipped and
            ' the taxable setting picks the billing overload.
            If SecondAdmitKit Then
                Dim AddFundKit As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.SecondAdmitKitSaleEntityID)
                If AddFundKit IsNot Nothing Then
                    If GlobalSettings.UserOptions.TaxableAdmitKits Then
                        BillInternal(T, AddFundKit, 0, GlobalSettings.UserOptions.SecondAdmitKitSalePrice, GlobalSettings.UserOptions.SecondAdmitKitComment,
                             Transaction.BillTypeEnum.SalesFees, 0, 0, DateNow, DateNow, "", 0, 0, 0, True,
                             0, False, False, AddFundKit.SalesTaxInPrice, AddFundKit.SalesTaxPercent, 0, False, False, Nothing, 0, 0)
                    Else
                        BillInternal(T, AddFundKit, GlobalSettings.UserOptions.SecondAdmitKitSalePrice, GlobalSettings.UserOptions.SecondAdmitKitComment,
                             Transaction.BillTypeEnum.SalesFees, 0, 0, DateNow, DateNow, "", 0, 0, 0, True,
                             0, False, False, Nothing, 0, 0)
                    End If
                End If

            End If

            ' Any exception from auto-billing restriction payments is caught and dropped, so it
            ' does not roll back the opening.
            Try
                If EntityGroup = EntityGroupEnum.Resident Then
                    If GlobalSettings.UserOptions.AutoBillOnBookin Then
                        CheckRestrictionPayments()
                    End If
                End If
            Catch ex As Exception

            End Try

            Database.CommitTransaction()
            ' An onsite commissary fund collects all four taxes into itself at 100 percent.
            If IsOnsiteCommissaryFund Then
                TaxCollectionFundID = EntityID
                Tax2CollectionFundID = EntityID
                Tax3CollectionFundID = EntityID
                Tax4CollectionFundID = EntityID
                CollectPercent = 100
            End If

            ' Reloads the matching global lists so a newly opened site fund, bond fund, vendor,
            ' customer site or inventory location can be found by later lookups.
            If EntityGroup = EntityGroupEnum.SiteFund Then
                GlobalSettings.LoadSiteFunds()
                GlobalSettings.LoadBondFunds()
            End If
            If EntityGroup = EntityGroupEnum.Vendor Then GlobalSettings.LoadSiteVendors()
            If EntityGroup = EntityGroupEnum.CustomerSite Then GlobalSettings.LoadCustomerSites()
            If EntityGroup = EntityGroupEnum.Inventory Then GlobalSettings.LoadInventoryLocations()
        Catch ex As Exception
            ' Undoes the entity insert, the opening transaction and any receipt or kit billing
            ' made above, then rethrows the original exception.
            Database.RollbackTransaction()
            TransID = 0
            Throw


        End Try
        Return TransID
    End Function


    ''' <summary>
    ''' Records a posted collect-allowance add for a resident, with write and clear amounts both
    ''' equal to Amount and a detail row holding RemoteEntityID. Returns the new transaction ID as
    ''' Integer, so CInt throws an overflow if the ID passes the Integer range.
    ''' </summary>
    Public Function CollectAllowanceAdd(ByVal Database As Database, ParentTrans As Transaction, ByVal ResidentEntity As FinancialEntity, _
                                        ByVal DateWritten As Date, ByVal DatePosted As Date, ByVal Amount As Integer, _
                                        ByVal RemoteEntityID As Integer, ByVal Comment As String, ByVal GuidReference As String) As Integer
        Dim MyTrans As Transaction
        Dim T As Transaction
        Dim ATrans As Transaction

        ' Only resident entities can take this transaction type; other groups throw before
        ' anything is written.
        If ResidentEntity.EntityGroup <> EntityGroupEnum.Resident Then Throw New Exception("Entity is not valid for transaction ""Collect Balance Add""")

        T = New Transaction
        T.Type = Transaction.TransactionType.CollectAllowanceAdd
        T.WriteAmount = Amount
        T.ClrAmount = Amount
        T.CommentOrig = Comment
        T.PrimaryEntityID = ResidentEntity.EntityID
        T.DateWritten = DateWritten
        T.DatePosted = DatePosted
        T.IsPosted = True
        ' Both a Nothing and an empty GUID reference leave the transaction's GUIDReference unset.
        If Not GuidReference Is Nothing Then
            If GuidReference.Length > 0 Then T.GUIDReference = GuidReference
        End If
        ' Links the new transaction under the parent so it is grouped with it.
        If ParentTrans IsNot Nothing Then T.ParentTransactionID = ParentTrans.TransactionID

        Try
            Database.JoinTransaction()
            T.DBNew()
            ' The detail row needs the transaction ID, so it is created only after the transaction
            ' row is saved.
            Dim TD As New TransactionDetail
            TD.TransactionID = CInt(T.TransactionID)
            TD.RemoteEntityID = RemoteEntityID
            TD.DBNew()

            ' Posting happens last, after both rows exist, and before the commit so a posting
            ' failure rolls back both.
            T.Post(True)
            Database.CommitTransaction()
        Catch ex As Exception
            Database.RollbackTransaction()
            Throw
        End Try
        Return CInt(T.TransactionID)

    End Function

    ''' <summary>
    ''' Mirrors the allowance add step for step, differing only in the transaction type, so the same
    ''' resident check, detail row and posting order apply.
    ''' </summary>
    Public Function CollectAllowanceDisburse(ByVal Database As Database, ParentTrans As Transaction, ByVal ResidentEntity As FinancialEntity, _
                                        ByVal DateWritten As Date, ByVal DatePosted As Date, ByVal Amount As Integer, _
                                        ByVal RemoteEntityID As Integer, ByVal Comment As String, ByVal GuidReference As String) As Integer
        Dim MyTrans As Transaction
        Dim T As Transaction
        Dim ATrans As Transaction

        ' Only residents are accepted; the message text is the same as the one in the add method.
        If ResidentEntity.EntityGroup <> EntityGroupEnum.Resident Then Throw New Exception("Entity is not valid for transaction ""Collect Balance Add""")

        T = New Transaction
        T.Type = Transaction.TransactionType.CollectAllowanceDisburse
        T.WriteAmount = Amount
        T.ClrAmount = Amount
        T.CommentOrig = Comment
        T.PrimaryEntityID = ResidentEntity.EntityID
        T.DateWritten = DateWritten
        T.DatePosted = DatePosted
        T.IsPosted = True
        If Not GuidReference Is Nothing Then
            If GuidReference.Length > 0 Then T.GUIDReference = GuidReference
        End If
        If ParentTrans IsNot Nothing Then T.ParentTransactionID = ParentTrans.TransactionID

        Try
            Database.JoinTransaction()
            T.DBNew()
            Dim TD As New TransactionDetail
            TD.TransactionID = CInt(T.TransactionID)
            TD.RemoteEntityID = RemoteEntityID
            TD.DBNew()

            T.Post(True)
            Database.CommitTransaction()
        Catch ex As Exception
            Database.RollbackTransaction()
            Throw
        End Try
        Return CInt(T.TransactionID)

    End Function

    ''' <summary>
    ''' Returns the site fund that a resident's receipts go to when the resident matches the
    ''' configured ATM collection restriction, or Nothing otherwise. Non-residents, or a zero fund
    ''' or restriction ID, always give Nothing.
    ''' </summary>
    Private Function CashReceiptFundForRedirection() As FinancialEntity
        Dim DoRedirect As Boolean = False
        Dim RFund As FinancialEntity = Nothing
        If Me.EntityGroup = EntityGroupEnum.Resident Then
            If (GlobalSettings.UserOptions.ATMCollectionFundID > 0) And (GlobalSettings.UserOptions.ATMCollectionRestrictionID > 0) Then
                Dim RC As New RestrictionCheck
                ' Matches the resident's restrictions, taking account of whether the resident is
                ' indigent.
                Dim RList As RestrictionList = RC.RestrictionMatches(Me, Me.IsIndigent)
                For Each Rest As Restriction In RList
                    ' The first restriction whose ID equals the configured one decides; the fund
                    ' lookup can itself return Nothing if the ID is not among the site funds.
                    If (Rest.RestrictionID = GlobalSettings.UserOptions.ATMCollectionRestrictionID) Then
                        RFund = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.ATMCollectionFundID)
                        Exit For
                    End If
                Next
            End If
        End If
        Return RFund
    End Function

    ''' <summary>
    ''' Short form that works out indigence itself; site funds are treated as not indigent without
    ''' calling IsIndigent.
    ''' </summary>
    Public Function IsAllowed(ByVal Task As RestrictableTasks) As Boolean
        Dim RCheck As RestrictionCheck = Nothing
        If Me.EntityGroup <> EntityGroupEnum.SiteFund Then
            Return IsAllowed(Task, RCheck, IsIndigent())
        Else
            Return IsAllowed(Task, RCheck, False)
        End If
    End Function

    ''' <summary>
    ''' Returns False only when a restriction active today forbids the task: money receipts are
    ''' blocked by NoMoneyReceipts and web orders by NoWebOrders. Site funds and any other task
    ''' always return True.
    ''' </summary>
    Public Function IsAllowed(ByVal Task As RestrictableTasks, ByVal Rcheck As RestrictionCheck, ByVal ResIsIndigent As Boolean) As Boolean

        Dim TaskAllowed As Boolean = True

        Dim RList As RestrictionList

        If Me.EntityGroup <> EntityGroupEnum.SiteFund Then
            ' With no check supplied, the check type follows the task: no-money-receipt,
            ' no-web-pack, or basic for any other task.
            If Rcheck Is Nothing Then
                Select Case Task
                    Case RestrictableTasks.MoneyReceipts
                        Rcheck = New RestrictionCheck(RestrictionCheck.RCheckTypeEnum.NoMoneyReceipt, Nothing, Nothing)
                    Case RestrictableTasks.WebOrders
                        Rcheck = New RestrictionCheck(RestrictionCheck.RCheckTypeEnum.NoWebPack, Nothing, Nothing)
                    Case Else
                        Rcheck = New RestrictionCheck(RestrictionCheck.RCheckTypeEnum.Basic, Nothing, Nothing)
                End Select
            End If
            ' A supplied check object is changed here too, since it is a reference: history
            ' checking is turned off and the resident is set to this entity.
            Rcheck.NoHistoryCheck = True


            Rcheck.Resident = Me
            RList = Rcheck.RestrictionMatches(Me, ResIsIndigent)
            ' Restrictions that are not active today are ignored; one blocking match is enough,
            ' and later ones cannot set the result back to True.
            For Each Rest As Restriction In RList
                If Rest.IsActiveToday Then
                    Select Case Task
                        Case RestrictableTasks.MoneyReceipts
                            If Rest.NoMoneyReceipts Then TaskAllowed = False
                        Case RestrictableTasks.WebOrders
                            If Rest.NoWebOrders Then TaskAllowed = False
                    End Select
                End If
            Next
        End If
        Return TaskAllowed
    End Function

    ''' <summary>
    ''' Records an uncleared, posted ACH debit of Amount against this entity on the given bank
    ''' account, then stores the booking ID on its detail row when required. Returns the new
    ''' transaction ID.
    ''' </summary>
    Public Function ACHDebit(ByVal Database As Database, ParentTrans As Transaction, ByVal Type As Transaction.ACHTypes, _
             ByVal BankAccountID As Integer, ByVal Amount As Long, ByVal Comment As String, _
             ByVal DateWritten As Date, ByVal DatePosted As Date, ByVal guidreference As String) As Long
        Dim T As Transaction
        Dim TransactionID As Long

        ' Parsed as (Amount > 0) = False, so zero and negative amounts throw before any
        ' transaction is joined.
        If Amount > 0 = False Then Throw New System.ArgumentException("Amount must be greater than zero")
        Try
            Database.JoinTransaction()

            ' The transaction comes from the shared factory and is handed back to it in the
            ' Finally block, whether or not the method succeeded.
            T = GlobalSettings.TransactionFactory.NewTransaction
            T.PrimaryEntityID = EntityID
            T.Type = Transaction.TransactionType.ACH
            T.ACHType = Type
            T.WriteAmount = Amount
            T.IsCleared = False
            T.CommentOrig = Comment
            T.IsPosted = True
            T.DateWritten = DateWritten
            T.DatePosted = DatePosted
            T.BankAccountID = BankAccountID
            ' An empty GUID reference leaves the transaction's GUIDReference unset.
            If guidreference.Length > 0 Then T.GUIDReference = guidreference
            If ParentTrans IsNot Nothing Then T.ParentTransactionID = ParentTrans.TransactionID
            T.DBNew()
            T.Post(True)
            TransactionID = T.TransactionID

            ' With both booking ID options on, a resident other than "NonResident" must have a
            ' numeric booking ID above zero; otherwise ZeroBookingIDException rolls back the
            ' already posted debit.
            If GlobalSettings.UserOptions.DisplayBookingID AndAlso GlobalSettings.UserOptions.RequireBookingID Then
                If EntityGroup = EntityGroupEnum.Resident Then
                    If BookingID <> "NonResident" Then
                        If IsNumeric(BookingID) AndAlso BookingID > 0 Then
                            Dim TD As New TransactionDetail
                            TD.TransactionID = CInt(TransactionID)
                            TD.BookingID = BookingID.Trim
                            TD.DBUpdate()
                        Else
                            Throw New ZeroBookingIDException(DisplayName)
                        End If
                    End If
                End If
            End If
            Database.CommitTransaction()
        Catch ex As Exception
            Database.RollbackTransaction()
            Throw
        Finally
            GlobalSettings.TransactionFactoryDiscard(T)
        End Try
        Return TransactionID
    End Function

    ''' <summary>
    ''' Overloads from here down each fill in one more default and call the next: receipt type
    ''' AchReceipt, NoSavingsCollection False, ByPassAmount False, an empty deduction list and
    ''' interval table, GrossTotal 0, then SubType 0.
    ''' </summary>
    Public Function ACHReceipt(ByVal Database As Database, ByVal MainTransaction As Transaction, ByVal BankAccountID As Integer,
                            ByVal Amount As Long, ByVal Comment As String, ByVal DateWritten As Date, ByVal DatePosted As Date,
                            ByVal PayOffBillIDs() As Long, ByVal PayOffGUID As String, ByVal GUIDReference As String, ByVal AllowFundRedirection As Boolean) As Long


        Return ACHReceipt(Database, MainTransaction, BankAccountID, Amount, Comment, Transaction.ACHReceiptTypes.AchReceipt, DateWritten, DatePosted,
                             PayOffBillIDs, PayOffGUID, GUIDReference, AllowFundRedirection)

    End Function

    ''' <summary>
    ''' Adds NoSavingsCollection as False.
    ''' </summary>
    Public Function ACHReceipt(ByVal Database As Database, ByVal MainTransaction As Transaction, ByVal BankAccountID As Integer,
                            ByVal Amount As Long, ByVal Comment As String, ByVal Type As Transaction.ACHReceiptTypes, ByVal DateWritten As Date, ByVal DatePosted As Date,
                            ByVal PayOffBillIDs() As Long, ByVal PayOffGUID As String, ByVal GUIDReference As String, ByVal AllowFundRedirection As Boolean) As Long
        Return ACHReceipt(Database, MainTransaction, BankAccountID, Amount, Comment, Type, DateWritten, DatePosted,
                             PayOffBillIDs, PayOffGUID, GUIDReference, AllowFundRedirection, False)

    End Function

    ''' <summary>
    ''' Adds ByPassAmount as False, so zero or negative amounts are rejected.
    ''' </summary>
    Public Function ACHReceipt(ByVal Database As Database, ByVal MainTransaction As Transaction, ByVal BankAccountID As Integer,
                               ByVal Amount As Long, ByVal Comment As String, ByVal Type As Transaction.ACHReceiptTypes, ByVal DateWritten As Date, ByVal DatePosted As Date,
                               ByVal PayOffBillIDs() As Long, ByVal PayOffGUID As String, ByVal GUIDReference As String, ByVal AllowFundRedirection As Boolean,
                               ByVal NoSavingsCollection As Boolean) As Long
        Return ACHReceipt(Database, MainTransaction, BankAccountID, Amount, Comment, Type, DateWritten, DatePosted,
                             PayOffBillIDs, PayOffGUID, GUIDReference, AllowFundRedirection, NoSavingsCollection, False)

    End Function

    ''' <summary>
    ''' Passes no deduction rules, an empty interval table and a gross total of zero, so the
    ''' deduction loop is skipped.
    ''' </summary>
    Public Function ACHReceipt(ByVal Database As Database, ByVal MainTransaction As Transaction, ByVal BankAccountID As Integer,
                             ByVal Amount As Long, ByVal Comment As String, ByVal Type As Transaction.ACHReceiptTypes, ByVal DateWritten As Date, ByVal DatePosted As Date,
                             ByVal PayOffBillIDs() As Long, ByVal PayOffGUID As String, ByVal GUIDReference As String, ByVal AllowFundRedirection As Boolean,
                             ByVal NoSavingsCollection As Boolean, ByVal ByPassAmount As Boolean) As Long

        Return ACHReceipt(Database, MainTransaction, BankAccountID, Amount, Comment, Type, DateWritten, DatePosted,
                     PayOffBillIDs, PayOffGUID, GUIDReference, AllowFundRedirection, NoSavingsCollection, ByPassAmount, New DeductionRuleList, New Hashtable, 0)

    End Function

    ''' <summary>
    ''' Adds a detail subtype of 0.
    ''' </summary>
    Public Function ACHReceipt(ByVal Database As Database, ByVal MainTransaction As Transaction, ByVal BankAccountID As Integer,
                             ByVal Amount As Long, ByVal Comment As String, ByVal Type As Transaction.ACHReceiptTypes, ByVal DateWritten As Date, ByVal DatePosted As Date,
                             ByVal PayOffBillIDs() As Long, ByVal PayOffGUID As String, ByVal GUIDReference As String, ByVal AllowFundRedirection As Boolean,
                             ByVal NoSavingsCollection As Boolean, ByVal ByPassAmount As Boolean, ByVal DeductionRules As DeductionRuleList, ByVal IntervalWorked As Hashtable,
                             ByVal GrossTotal As Integer) As Long
        Return ACHReceipt(Database, MainTransaction, BankAccountID, Amount, Comment, Type, DateWritten, DatePosted,
             PayOffBillIDs, PayOffGUID, GUIDReference, AllowFundRedirection, NoSavingsCollection, ByPassAmount, DeductionRules, IntervalWorked, GrossTotal, 0)
    End Function

    ''' <summary>
    ''' Records an ACH deposit, bills each deduction rule to its fund, and allocates what is left to
    ''' this entity. When the resident matches the ATM collection restriction and redirection is
    ''' allowed, the whole receipt goes to that site fund instead.
    ''' </summary>
    Public Function ACHReceipt(ByVal Database As Database, ByVal MainTransaction As Transaction, ByVal BankAccountID As Integer,
                           ByVal Amount As Long, ByVal Comment As String, ByVal Type As Transaction.ACHReceiptTypes, ByVal DateWritten As Date, ByVal DatePosted As Date,
                           ByVal PayOffBillIDs() As Long, ByVal PayOffGUID As String, ByVal GUIDReference As String, ByVal AllowFundRedirection As Boolean,
                           ByVal NoSavingsCollection As Boolean, ByVal ByPassAmount As Boolean, ByVal DeductionRules As DeductionRuleList, ByVal IntervalWorked As Hashtable,
                           ByVal GrossTotal As Integer, ByVal SubType As TransactionDetail.SubTypeEnum) As Long
        ' ByPassAmount lets a zero or negative amount through; such an amount creates the deposit
        ' but skips the final allocation.
        If Amount <= 0 AndAlso Not ByPassAmount Then Throw New Exception("Invalid ACH receipt amount.")
        If EntityGroup = EntityGroupEnum.Resident Then
            ' Residents need the receive-money right; other entities need the fund receive-money
            ' right and, when AllowedUserID is set, the current user must be that user or belong
            ' to that group.
            If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.ReceiveMoney) = False Then Throw New SecurityException
        Else
            If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.FundReceiveMoney) = False Then Throw New SecurityException
            If AllowedUserID <> 0 And Not (GlobalSettings.CurrentUser.UserID = AllowedUserID Or GlobalSettings.CurrentUser.BelongsToGroup(AllowedUserID)) Then
                Throw New SecurityException
            End If
        End If
        Dim T As Transaction
        Dim TransactionID As Long
        Dim TDetail As TransactionDetail


        ' Looked up even when redirection is not allowed; the result is used only when both it
        ' exists and AllowFundRedirection is True.
        Dim RFund As FinancialEntity = CashReceiptFundForRedirection()
        If RFund IsNot Nothing And AllowFundRedirection Then
            Comment = "Resident #" & Me.DisplayName & " DOC #" & Me.DOCNumber & " : " & Comment
            ' The redirected call uses the short overload, so receipt type, deduction rules, gross
            ' total, subtype and savings options given here are not passed on, and redirection is
            ' turned off for it. The comment is prefixed with the resident's name and DOC number.
            TransactionID = RFund.ACHReceipt(Database, MainTransaction, BankAccountID, Amount, Comment, DateWritten, DatePosted, Nothing, "", GUIDReference, False)
        Else
            Try
                Database.JoinTransaction()

                Dim TotalDeduction As Integer = 0

                T = GlobalSettings.TransactionFactory.NewTransaction
                T.PrimaryEntityID = EntityID
                T.Type = Transaction.TransactionType.ACHDeposit
                T.ACHReceiptType = Type
                T.IsCleared = False
                T.CommentOrig = Comment
                T.IsPosted = True
                T.WriteAmount = Amount
                T.DateWritten = DateWritten
                T.DatePosted = DatePosted
                T.BankAccountID = BankAccountID
                If GUIDReference.Length > 0 Then T.GUIDReference = GUIDReference
                If MainTransaction IsNot Nothing Then T.ParentTransactionID = MainTransaction.TransactionID
                ' The deposit is saved and posted before the detail row and deductions, because
                ' both need its transaction ID and the deductions bill against it.
                T.DBNew()
                T.Post(True)
                TransactionID = T.TransactionID

                TDetail = New TransactionDetail
                TDetail.TransactionID = CInt(TransactionID)


                ' The detail row records the subtype and the gross total, which can differ from
                ' the net Amount received.
                TDetail.SubType = SubType
                TDetail.GrossAmount = GrossTotal
                If GlobalSettings.UserOptions.DisplayBookingID AndAlso GlobalSettings.UserOptions.RequireBookingID Then
                    If EntityGroup = EntityGroupEnum.Resident Then
                        If BookingID <> "NonResident" Then
                            ' A booking ID that is not a number above zero throws
                            ' ZeroBookingIDException, which rolls back the deposit already posted.
                            If IsNumeric(BookingID) AndAlso BookingID > 0 Then
                                TDetail.BookingID = BookingID.Trim
                            Else
                                Throw New ZeroBookingIDException(DisplayName)
                            End If
                        End If
                    End If
                End If
                TDetail.DBUpdate()
                ' Each rule works out its amount from the gross total, the net amount and the
                ' running AmountDeducted. AmountDeducted starts at zero and is not increased in
                ' this loop; the running total of what was cleared is kept in TotalDeduction.
                If DeductionRules.Count > 0 Then
                    Dim AmountDeducted As Integer = 0
                    Dim DeductionAmount As Integer = 0
                    Dim FundList As New FinancialEntityList

                    For Each Deduction As DeductionRule In DeductionRules
                        Dim DeductionTransactionID As Integer = 0
                        Dim TransactionReturnList As New TransactionList
                        Dim DeductionAmountCalculated As Integer = 0
                        Dim DeductionAmountReport As Integer = 0
                        Dim SiteFund As FinancialEntity = Nothing

                        ' Select Case Rule type and process calculation.
                        Select Case Deduction.DeductionRuleType

                            ' Only the interval rule also receives IntervalWorked; the other three
                            ' rule types use the same three-argument call.
                            Case DeductionRule.WRDeductionRuleEnum.Fixed_Amount
                                DeductionAmountCalculated = Deduction.GetCalculateInterface.CalculateDeduction(GrossTotal, Amount, AmountDeducted)
                            Case DeductionRule.WRDeductionRuleEnum.Fixed_Amount_On_Interval
                                DeductionAmountCalculated = Deduction.GetCalculateInterface.CalculateDeduction(GrossTotal, Amount, AmountDeducted, IntervalWorked)
                            Case DeductionRule.WRDeductionRuleEnum.Percentage
                                DeductionAmountCalculated = Deduction.GetCalculateInterface.CalculateDeduction(GrossTotal, Amount, AmountDeducted)
                            Case DeductionRule.WRDeductionRuleEnum.Percentage_With_Minimum
                                DeductionAmountCalculated = Deduction.GetCalculateInterface.CalculateDeduction(GrossTotal, Amount, AmountDeducted)
                        End Select

                        ' Retrieve the fund to post the deduction to.
                        If DeductionAmountCalculated > 0 Then
                            ' A rule that works out to zero or less is skipped without looking up
                            ' its fund.
                            FundList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Deduction.FundID)

                            If FundList.Count > 0 Then
                                SiteFund = FundList.Item(0)


                                ' An inactive or missing fund throws, rolling back the deposit and
                                ' every deduction billed so far.
                                If Not SiteFund.IsActive Then Throw New Exception(SiteFund.Name & " is inactive.  Can not process deduction " & Deduction.Name & ".")

                                ' Post the deduction to the specified site fund.
                                DeductionTransactionID = BillInternal(T, SiteFund, DeductionAmountCalculated, Deduction.DisplayComment, Transaction.BillTypeEnum.SalesFees _
                                                              , T.BankAccountID, 0, DateWritten, DatePosted, GUIDReference, 0, 0, 0, True, 0, False, _
                                                              False, True, Nothing, 0, 0)

                                ' The bill's payments are looked up, and the first payment's clear
                                ' amount is counted, which can be less than the calculated
                                ' deduction.
                                TransactionReturnList.DBFind(True, TransactionList.DBFindEnum.BillPaymentsForBillID, DeductionTransactionID)

                                If TransactionReturnList.Count > 0 Then
                                    ' Up total deduction based on the actual clear amount.
                                    TotalDeduction += TransactionReturnList.Item(0).ClrAmount
                                End If

                            Else
                                Throw New Exception("Missing fund for deduction " & Deduction.Name)
                            End If
                        End If
                    Next
                End If

                ' Only positive amounts are allocated, so a bypassed zero or negative receipt
                ' records the deposit and any deductions but allocates nothing.
                If Amount > 0 Then
                    Dim bNoSavingsCollection As Boolean = False
                    ' Savings are skipped when the payroll-only savings option is on or the caller
                    ' asked for no savings collection.
                    bNoSavingsCollection = If(GlobalSettings.UserOptions.CollectSavingsForPayrollOnly Or NoSavingsCollection = True, True, False)

                    ' Allocates the net amount: for example a 10000 receipt with 1500 cleared in
                    ' deductions allocates 8500 to this entity's bills and balances.
                    IncomingCashAllocation(Database, Amount - TotalDeduction, T, False, PayOffBillIDs, PayOffGUID, bNoSavingsCollection)
                End If

                Database.CommitTransaction()

            Catch ex As Exception
                Database.RollbackTransaction()
                TransactionID = 0
                Throw
            Finally
                ' Hands the factory transaction back on every path; on the redirected path this
                ' line is never reached because that branch is outside the Try.
                GlobalSettings.TransactionFactoryDiscard(T)
            End Try
        End If

        Return TransactionID
    End Function

    ''' <summary>
    ''' Shorter CashReceipt form that forwards every argument, inserting an empty string and True
    ''' before WorkFee in the call to the fuller overload.
    ''' </summary>
    Public Function CashReceipt(ByVal Database As Database, ByVal MainTransaction As Transaction, ByVal Amount As Long, ByVal Comment As String, _
                                ByVal AddType As Transaction.AddTypeEnum, _
                                ByVal DateWritten As Date, ByVal DatePosted As Date, ByVal GUIDReference As String, ByVal ReissueNumber As Long, _
                                ByVal OrigTransactionID As Long, _
                                ByVal NoBillPayment As Boolean, ByVal PayOffBillIDs() As Long, ByVal PayOffGUID As String, _
                                ByVal OverrideCashDrawerID As Integer, ByVal Detail As TransactionDetail, ByVal WorkFee As Long) As Long


        Return CashReceipt(Database, MainTransaction, Amount, Comment, AddType, _
                                    DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, _
                                    NoBillPayment, PayOffBillIDs, PayOffGUID, OverrideCashDrawerID, Detail, "", True, WorkFee)


    End Function

End Class
