' Merges, closes and reopens a financial entity, and records bonds and bond fees against it,
' inside the shared database transaction. Each public operation joins the transaction from
' GlobalSettings.Database, commits on success, and rolls back and rethrows on any exception, so
' nested calls such as MergeResidents → CloseEntity succeed or fail together. Ledger movements are
' made through BillInternal, either on a transaction passed in as parent or as standalone bills.
' Booking IDs are checked and copied onto TransactionDetail rows when the booking-ID options are
' on. Reopening can draw a random PIN from SecureRandomNext.
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Text
Imports System.Collections.Generic
Imports libDebitCards
Imports System.Security.Cryptography
Imports System.Math
Imports System.Web.Mail
Imports ICSharpCode.SharpZipLib.Zip
Imports Xceed.Ftp
Imports Xceed.Zip
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json
Imports libDebitCards.Constants
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient

Partial Public Class FinancialEntity
    Inherits TableBase
    Implements ISecurityItem

#Region " Public Methods "


    ''' <summary>
    ''' Loads this entity's active resident property rows through a fresh list's DBFind;
    ''' ReopenEntity walks the result to release stored credit-card property.
    ''' </summary>
    Public Function GetActiveProperty() As ResidentPropertyList
        Dim rv As New ResidentPropertyList
        rv.DBFind(True, ResidentPropertyList.DBFindEnum.ByEntityIDActive, EntityID, Nothing, 0)
        Return rv
    End Function

    ''' <summary>
    ''' Same lookup as GetActivePropertyByGroup's sibling, narrowed to one property group; note the
    ''' group ID is the first key and EntityID the second.
    ''' </summary>
    Public Function GetActivePropertyByGroup(PropertyGroupID As Integer) As ResidentPropertyList
        Dim rv As New ResidentPropertyList
        rv.DBFind(True, ResidentPropertyList.DBFindEnum.ByGroupAndEntityID, PropertyGroupID, EntityID, 0)
        Return rv
    End Function

    ''' <summary>
    ''' Moves this resident into MergeEntity. In order: validate the target's booking ID, deactivate
    ''' and close this entity, stamp both comments, post a ResidentMerge transaction, transfer
    ''' positive balances to the target, then write off uncleared bills and rebill them to the
    ''' target. Both entities must be residents, otherwise an exception rolls everything back.
    ''' </summary>
    Public Function MergeResidents(ByVal MergeEntity As FinancialEntity, ByVal DateWritten As Date, ByVal DatePosted As Date, ByVal GUIDReference As String) As Int64
        Dim DB As clDatabase.Database = libLockdown.Globals.GlobalSettings.Database
        Dim Trans As Transaction
        Dim rv As Int64 = 0
        Dim LockdownStart As Long
        Dim LockdownEnd As Long
        Dim InvoiceDetails As New InvoiceDetailList
        Dim UseEntity As FinancialEntity
        Dim origbills As Int64
        Dim newbills As Int64
        Dim diffbills As Int64
        Dim BillIDs As Long

        Dim BillList As New TransactionList
        Dim Accounts As New AccountList
        Dim EntityList As FinancialEntityList
        Dim MergeEntityRef As FinancialEntity
        Dim DebtCollectionTransCollection As Hashtable
        Dim DebtCollectionTransList As TransactionList
        Dim BillTrans As Transaction
        Dim TankWriteoffAmount As Integer
        Dim DebtCollectionEntList As FinancialEntityList
        Dim DebtCollectionEntity As FinancialEntity
        Dim WriteoffTrans As Transaction
        Dim WriteoffTransID As Integer
        Dim DebtTRIPTransList As TransactionList


        Try
            DB.JoinTransaction()

            ' The target is reloaded by EntityID. MergeEntityRef is used for the booking check and
            ' for billing, while the passed-in MergeEntity only gets its comment updated.
            EntityList = New FinancialEntityList
            EntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, MergeEntity.EntityID)
            MergeEntityRef = EntityList.Item(0)

            ' With both booking-ID options on, a resident target must have a numeric booking ID of
            ' at least 1 unless it is "NonResident". CDbl throws on non-numeric text, which also
            ' aborts the merge.
            If libLockdown.Globals.GlobalSettings.UserOptions.DisplayBookingID AndAlso libLockdown.Globals.GlobalSettings.UserOptions.RequireBookingID Then
                If MergeEntityRef.EntityGroup = EntityGroupEnum.Resident AndAlso MergeEntityRef.BookingID <> "NonResident" Then
                    If CDbl(MergeEntityRef.BookingID) < 1.0 Then
                        Throw New ZeroBookingIDException(MergeEntityRef.DisplayName)
                    End If
                End If
            End If

            If (EntityGroup = EntityGroupEnum.Resident And MergeEntityRef.EntityGroup = EntityGroupEnum.Resident) Then
                Trans = New Transaction

                'set trans values and dbnew
                Trans.PrimaryEntityID = EntityID
                Trans.Type = libLockdown.Transaction.TransactionType.ResidentMerge
                Trans.CommentOrig = "RESIDENT MERGE"

                'set comment in new ent
                If Comment.Trim.Length = 0 Then
                    Comment = "MERGED TO RESIDENT " & MergeEntity.DisplayName
                Else
                    ' The merge note is prepended, so the newest note stays on the first line of
                    ' the comment.
                    Comment = "MERGED TO RESIDENT " & MergeEntity.DisplayName & vbNewLine & Comment
                End If

                'set merge id, deactivate, reset phone id
                MergeEntityID = MergeEntity.EntityID
                IsActive = False
                PhoneOrderID = ""

                ' This save persists the merge link and inactive flag. The identifiers cleared
                ' just below are saved by the DBUpdate inside CloseEntity.
                DBUpdate()

                'if texas clear sdc numbers
                If libLockdown.Globals.GlobalSettings.UserOptions.TripOrSDCEnabled Then
                    SocialSecurityID = String.Empty
                    DriversLicense = String.Empty
                End If

                'close ent
                Call CloseEntity(Trans)

                'set updated comment  and update
                If MergeEntity.Comment.Trim.Length = 0 Then
                    ' The target's note is prepended in the same way and carries this entity's
                    ' DisplayNameID and today's date.
                    MergeEntity.Comment = "MERGED FROM RESIDENT " & Me.DisplayNameID & " ON " & modMisc.DateNow.ToShortDateString
                Else
                    MergeEntity.Comment = "MERGED FROM RESIDENT " & Me.DisplayNameID & " ON " & modMisc.DateNow.ToShortDateString & vbNewLine & MergeEntity.Comment
                End If
                MergeEntity.DBUpdate()

                Trans.DateWritten = DateWritten
                Trans.DatePosted = DatePosted
                ' An empty GUIDReference leaves the transaction's own value untouched.
                If GUIDReference.Length > 0 Then
                    Trans.GUIDReference = GUIDReference
                End If
                Trans.DBNew()

                ' With both booking-ID options on, a detail row with a blank booking ID is written
                ' for the merge transaction.
                If libLockdown.Globals.GlobalSettings.UserOptions.DisplayBookingID AndAlso libLockdown.Globals.GlobalSettings.UserOptions.RequireBookingID Then
                    Dim TD As New TransactionDetail
                    TD.TransactionID = Trans.TransactionID
                    TD.BookingID = ""
                    TD.DBUpdate()
                End If

                Accounts = GetAccounts()
                For Each cAcct As Account In Accounts
                    With cAcct
                        ' Only resident-balance liability accounts with a positive balance are
                        ' moved. Sub-account keys 1, 2, 5 and 6 map to their own bill types, and
                        ' accounts with any other key stay behind.
                        If .AccountNumber = AccountList.AccountType.LIAB_RESIDENT_BALANCES AndAlso .Balance > 0 Then
                            If .SubAccountKey = 1 Then
                                'main
                                Call BillInternal(Trans, MergeEntityRef, .Balance, "Transfer Main Balance", libLockdown.Transaction.BillTypeEnum.PrimaryBalance, .BankAccountID, 0, DateNow(), DateNow(), "", 0, 0, 0, True, 0, True, True, Nothing, 0, 0)
                            ElseIf .SubAccountKey = 2 Then
                                'savings
                                Call BillInternal(Trans, MergeEntityRef, .Balance, "Transfer Savings Balance", libLockdown.Transaction.BillTypeEnum.SavingsMain, .BankAccountID, 0, DateNow(), DateNow(), "", 0, 0, 0, True, 0, True, True, Nothing, 0, 0)
                            ElseIf .SubAccountKey = 5 Then
                                'voluntary savings
                                Call BillInternal(Trans, MergeEntityRef, .Balance, "Transfer Voluntary Savings Balance", libLockdown.Transaction.BillTypeEnum.SavingsSecond,
                                                      .BankAccountID, 0, DateNow(), DateNow(), "", 0, 0, 0, True, 0, True, True, Nothing, 0, 0)
                            ElseIf .SubAccountKey = 6 Then
                                'Medical savings
                                Call BillInternal(Trans, MergeEntityRef, .Balance, "Transfer Medical Savings Balance", libLockdown.Transaction.BillTypeEnum.SavingsMedical, .BankAccountID, 0, DateNow(), DateNow(), "", 0, 0, 0, True, 0, True, True, Nothing, 0, 0)
                            End If
                        End If
                    End With
                Next

                'Apply any debt certifications if applicable
                DebtCollectionTransCollection = New Hashtable
                ' Uncleared bills owed to the configured debt collection fund are decertified
                ' first. DecertifyTRIPDebt fills DebtCollectionTransCollection, which is later
                ' indexed by transaction ID to pass data to BillWriteoff and CertifyTRIPDebt.
                If libLockdown.Globals.GlobalSettings.UserOptions.TripOrSDCEnabled Then
                    DebtTRIPTransList = New TransactionList
                    DebtTRIPTransList.DBFind(True, TransactionList.DBFindEnum.UnclearedBillsByEntityID, EntityID)
                    DebtTRIPTransList.LoadDetailList()
                    For Each Item As Transaction In DebtTRIPTransList
                        If Item.SecEntityID = libLockdown.Globals.GlobalSettings.UserOptions.DebtCollectionFundID Then
                            Call Item.DecertifyTRIPDebt(Item, Me, DebtCollectionTransCollection)
                        End If
                    Next
                End If

                'Locate debt collection transactions that are uncleared and writeoff remaining balance to Debt Write-off account and charge balance to new resident.
                'Assign primary and sec entities to fund entity of the transaction.

                'Get the uncleared debt collection bills for entity being closed
                DebtCollectionTransList = New TransactionList
                DebtCollectionEntList = New FinancialEntityList
                WriteoffTrans = New Transaction
                ' This list holds every uncleared bill of the closing entity, not only
                ' debt-collection bills. Each one with a remaining amount is written off and
                ' rebilled.
                DebtCollectionTransList.DBFind(True, TransactionList.DBFindEnum.UnclearedBillsByEntityID, EntityID)
                DebtCollectionTransList.LoadDetailList()
                Dim OrigTransHT As TransactionList = New TransactionList
                ' For each original transaction ID referenced by the uncleared bills,
                ' debt-transfer parents payable to the debt collection fund are looked up into
                ' OrigTransHT. That list decides below whether the new bill is certified again.
                If libLockdown.Globals.GlobalSettings.UserOptions.TripOrSDCEnabled Then
                    Dim ParentTxnArr As String() = DebtCollectionTransList.BuildOrigTransactionIDArray
                    For ptCtr As Integer = 0 To ParentTxnArr.Length - 1
                        OrigTransHT.DBFindV2(True, TransactionList.DBFindEnum.DebtTransfersByParentList, ParentTxnArr(ptCtr), libLockdown.Globals.GlobalSettings.UserOptions.DebtCollectionFundID, Nothing, Nothing)
                    Next
                End If
                For Each debttrans As Transaction In DebtCollectionTransList
                    'Check for an outstanding invoice amount for this transaction 
                    TankWriteoffAmount = CInt(debttrans.WriteAmount - debttrans.ClrAmount)
                    ' The remaining amount is written minus cleared, truncated to Integer. For
                    ' example, written 5000 and cleared 1500 gives 3500 to write off and rebill.
                    ' Fully cleared or overpaid bills (zero or negative) are skipped.
                    If TankWriteoffAmount > 0 Then
                        'Get the debt collection fund entity listed on debt collection transaction's sec entity id
                        DebtCollectionEntList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, debttrans.SecEntityID)
                        ' The bill's secondary entity is the payee. If it no longer exists, the
                        ' bill is neither written off nor moved.
                        If DebtCollectionEntList.Count > 0 Then
                            ' BillWriteoff returns the ID of the write-off it creates, and that
                            ' write-off is reloaded so it can parent the new bill on the target.
                            DebtCollectionEntity = DebtCollectionEntList.Item(0)
                            'Write off the old debt on the debt collection fund's account name
                            WriteoffTransID = debttrans.BillWriteoff(debttrans, Trans, "DEBT TRANSFERRED TO " & MergeEntityRef.DisplayName & "  : ",
                                                                     DateNow(),
                                                                     DateNow(),
                                                                     "",
                                                                     DebtCollectionTransCollection(debttrans.TransactionID))
                            'Get the debt writeoff transaction
                            BillList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, WriteoffTransID)
                            WriteoffTrans = BillList.Item(0)

                            ' The new bill on the merge target keeps the original payee, bill type
                            ' and invoice. The outstanding amount is booked as non-taxable, and
                            ' IsMergeBill marks it as produced by a merge.
                            Dim NewBillXferParams As New BillInternalParameters
                            With NewBillXferParams
                                .PayToEntity = DebtCollectionEntity
                                .NonTaxableAmount = TankWriteoffAmount 'invoice as credit (positive) / Charge Positive
                                .Comment = "DEBT TRANSFER FROM " & Me.DisplayName & System.Environment.NewLine & debttrans.CommentOrig
                                .Type = debttrans.BillType
                                .BankAccountID = libLockdown.Globals.GlobalSettings.CashDrawer.BankAccountID
                                .InvoiceID = CInt(debttrans.InvoiceID)
                                .DatePosted = DateNow()
                                .DateWritten = DateNow()
                                .GUIDReference = ""
                                .ReissueNumber = 0
                                .OrigTransactionID = 0
                                .CreditOrigTransID = 0
                                .AttemptCollection = False
                                .AutoTransactionID = 0
                                .FullPayment = False
                                .IgnoreNSF = False
                                .IgnoreMinCommBal = False
                                .IsMergeBill = True
                            End With

                            ' BillInternal runs on the reloaded target and returns the new bill's
                            ' transaction ID, which is needed to re-certify debt below.
                            Dim NewDebtXferBillID As Long = MergeEntityRef.BillInternal(WriteoffTrans, NewBillXferParams)

                            'If the debt collection transaction being written off has a certified debt present, create a new certified debt
                            If OrigTransHT.Count > 0 Then
                                ' Only when the written-off bill's original transaction is among
                                ' the certified debt parents is the new bill certified again,
                                ' using the data collected for that original ID during
                                ' decertification.
                                Dim DebtParentTrans As Transaction = OrigTransHT.Find(debttrans.OrigTransactionID)

                                If Not IsNothing(DebtParentTrans) Then
                                    Dim NewParentTransList As New TransactionList
                                    NewParentTransList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, NewDebtXferBillID)
                                    Dim NewParentTrans As Transaction = NewParentTransList.Item(0)

                                    If Not IsNothing(NewParentTrans) Then
                                        NewParentTrans.CertifyTRIPDebt(NewParentTrans, DebtCollectionTransCollection(debttrans.OrigTransactionID))
                                    End If

                                End If
                            End If

                        End If
                    End If
                Next

            Else
                ' Any non-resident pairing ends here, and the Catch rolls back the work already
                ' joined.
                Throw New Exception("Merge can only be performed for resident accounts.")
            End If

            DB.CommitTransaction()
        Catch ex As Exception
            DB.RollbackTransaction()
            Throw

        End Try

        Return rv

    End Function

    ''' <summary>
    ''' Closes the entity by posting a CloseEntity transaction, setting DateClosed to its posted
    ''' date and clearing IsActive, then removing restrictions and closing bonds in the same
    ''' database transaction. Returns the close transaction's ID. When ReleaseTransaction is given,
    ''' the close transaction is parented to it and its comment names the release.
    ''' </summary>
    Public Function CloseEntity(Optional ByVal ReleaseTransaction As Transaction = Nothing) As Int64
        Dim DB As clDatabase.Database = libLockdown.Globals.GlobalSettings.Database
        Dim Trans As Transaction
        Dim rv As Int64
        Try
            DB.JoinTransaction()

            'create close trans
            Trans = GlobalSettings.TransactionFactory.NewTransaction
            Trans.PrimaryEntityID = EntityID
            Trans.Type = libLockdown.Transaction.TransactionType.CloseEntity
            If ReleaseTransaction Is Nothing Then
                Trans.CommentOrig = "ACCOUNT CLOSED"
            Else
                Trans.CommentOrig = "ACCOUNT CLOSED ON RELEASE"
                Trans.ParentTransactionID = ReleaseTransaction.TransactionID
            End If
            Trans.DBNew()

            'set close date, set inactive
            DateClosed = Trans.DatePosted
            ' DateClosed takes the posted date assigned by DBNew, so the entity's close date
            ' matches the transaction.
            IsActive = False
            Call DBUpdate()

            rv = Trans.TransactionID

            ' With both booking-ID options on, a resident's numeric booking ID above zero is
            ' stored on the close transaction's detail row. A non-numeric booking ID makes CDbl
            ' throw and undoes the close.
            If libLockdown.Globals.GlobalSettings.UserOptions.RequireBookingID AndAlso libLockdown.Globals.GlobalSettings.UserOptions.DisplayBookingID Then
                If EntityGroup = EntityGroupEnum.Resident AndAlso BookingID <> "NonResident" Then
                    If CDbl(BookingID) > 0 Then

                        'Allow the resident's account to release when booking id provided during release but remember the booking id for resident
                        Dim TD As New TransactionDetail
                        TD.TransactionID = rv
                        TD.BookingID = BookingID.Trim
                        TD.DBUpdate()

                    End If
                End If
            End If

            'Remove SIPR restrictions
            RemoveRestrictionsOnRelease()

            'Release or close any bonds associated with this entity
            CloseActiveBondsIfCloseBondsOnRelease(EntityID)

            ' The factory-issued transaction is handed back on both paths, after commit or after
            ' rollback.
            DB.CommitTransaction()
            GlobalSettings.TransactionFactoryDiscard(Trans)
            ' The per-diem call runs only after the commit, so an exception there reaches the
            ' Catch after the close is already saved.
            If GlobalSettings.UserOptions.GardeNixGenericLANDAVELInterfaceEnabled Then
                GardeNixPerDiem()
            End If
        Catch ex As Exception
            DB.RollbackTransaction()
            GlobalSettings.TransactionFactoryDiscard(Trans)
            Throw
        End Try

        Return rv

    End Function

    ''' <summary>
    ''' Shortest overload: delegates with BookInToday set to True.
    ''' </summary>
    Public Function ReopenEntity(Optional AdmitKit As Boolean = False, Optional SecondAdmitKit As Boolean = False) As Int64
        ' Defaults: no admit kits, booked in today, full reopen and no forced date.
        Return ReopenEntity(AdmitKit, SecondAdmitKit, True)
    End Function

    ''' <summary>
    ''' Delegates with a full reopen (OnlyCreateOpenTrans False) and the 1/1/1900 sentinel, which
    ''' means no forced date.
    ''' </summary>
    Public Function ReopenEntity(AdmitKit As Boolean, SecondAdmitKit As Boolean, BookInToday As Boolean) As Int64
        Return ReopenEntity(AdmitKit, SecondAdmitKit, BookInToday, False, #1/1/1900#)
    End Function

    ''' <summary>
    ''' Reopens the entity. Stored credit-card property is released outside the database
    ''' transaction, then an OpenEntity transaction is posted. Unless OnlyCreateOpenTrans is set,
    ''' the entity is reactivated, its PIN is set, admit-kit fees and booking ID are applied, and
    ''' payment-plan and restriction follow-ups run. Returns the open transaction's ID only on a
    ''' full reopen, otherwise 0.
    ''' </summary>
    Public Function ReopenEntity(AdmitKit As Boolean, SecondAdmitKit As Boolean, BookInToday As Boolean, OnlyCreateOpenTrans As Boolean, ForceReopenDate As DateTime) As Int64
        Dim DB As clDatabase.Database = libLockdown.Globals.GlobalSettings.Database
        Dim Trans As Transaction
        Dim rv As Int64
        Dim CurrentDate As DateTime = DateNow()
        ' A single release number groups all card releases made by this reopen.
        Dim ReleaseNumber As Guid = Guid.NewGuid()

        'Release all cards before reopen transactions

        If Not OnlyCreateOpenTrans Then
            Try
                ' Each card-storage property is released separately, and a failure only sends a
                ' support mail. The outer Try swallows any other error, so card cleanup never
                ' blocks the reopen.
                For Each PropertyItem As ResidentProperty In GetActiveProperty()
                    If PropertyItem.PropertyGroupID = libLockdown.Globals.GlobalSettings.UserOptions.CreditCardStoragePropertyGroupID Then
                        Try
                            Call PropertyItem.Release("Credit Card Released on Open", CurrentDate, ReleaseNumber)
                        Catch ex As Exception
                            Call EMail.SendMailTF(libLockdown.Globals.GlobalSettings.UserOptions.TFSupportEmail, "Credit Card Release failure on Open: " & GlobalSettings.Site.Name, _
                                "Imate " & Me.DisplayName & " was reopened with credit card property on the account.  The deletion of that information failed.", False, "")
                        End Try
                    End If
                Next
            Catch ex As Exception
                '  Exception Swallowed
            End Try
        End If


        Try
            DB.JoinTransaction()

            'If the entity is currently releasing, it can not be reopened.
            If IsReleasing() Then
                ' Refusing while another process releases the entity keeps a reopen from racing a
                ' close.
                Throw New Exception("Resident can not be opened while currently being released by another process.")
            End If

            'create open trans
            Trans = GlobalSettings.TransactionFactory.NewTransaction
            ' The open transaction is posted for every entity group, and only residents have their
            ' bank accounts reset and merge link cleared here.
            Trans.PrimaryEntityID = EntityID
            Trans.Type = libLockdown.Transaction.TransactionType.OpenEntity
            If EntityGroup = EntityGroupEnum.Resident Then
                Trans.CommentOrig = "RESIDENT RE-OPEN"
                PrimaryBankAccountID = libLockdown.Globals.GlobalSettings.CashDrawer.BankAccountID
                PrimarySavingsBankAccountID = PrimaryBankAccountID

                'move out of merged state
                MergeEntityID = 0

                If libLockdown.Globals.GlobalSettings.UserOptions.DisplayBookingID AndAlso libLockdown.Globals.GlobalSettings.UserOptions.RequireBookingID Then

                End If

                'cleanup primary cash acct if necessary
                Dim AcctList As New AccountList
                ' The call passes True as its final argument for the main sub-account (key 1) of
                ' the cash drawer's bank account. No result is read from the list.
                AcctList.DBFindAccount(True, AccountList.AccountType.LIAB_RESIDENT_BALANCES, Me, Nothing, 1,
                    PrimaryBankAccountID, True)

            ElseIf EntityGroup = EntityGroupEnum.SiteFund Then
                Trans.CommentOrig = "FUND RE-OPEN"
            ElseIf EntityGroup = EntityGroupEnum.Vendor Then
                Trans.CommentOrig = "VENDOR RE-OPEN"
            ElseIf EntityGroup = EntityGroupEnum.CustomerSite Then
                Trans.CommentOrig = "CUSTOMER SITE RE-OPEN"
            End If

            'set written date as post date if these are backdated
            If OnlyCreateOpenTrans AndAlso ForceReopenDate > #1/1/1900# Then
                ' With OnlyCreateOpenTrans and a date later than the 1/1/1900 sentinel, every date
                ' on the open transaction is backdated to ForceReopenDate and the transaction is
                ' marked posted. Nothing else about the entity changes in that mode.
                Trans.DateWritten = ForceReopenDate
                Trans.DateCleared = ForceReopenDate
                Trans.DatePosted = ForceReopenDate
                Trans.DateVoided = ForceReopenDate
                Trans.DateReclaimed = ForceReopenDate
                Trans.IsPosted = True
            End If

            Trans.DBNew()


            If Not OnlyCreateOpenTrans Then
                'set open date, set active
                DateOpened = Trans.DatePosted
                ' A full reopen sets DateOpened from the transaction's posted date and clears the
                ' merge link again for every entity group.
                IsActive = True

                'move out of merged state if in it (if opened from a merged resident)
                MergeEntityID = 0

                'set booked in date
                If BookInToday Then
                    BookInDate = modMisc.DateNow()
                End If

                'reset release date if reopen date is prior to release date
                If ScheduledReleaseDate <> #1/1/1900# And ScheduledReleaseDate < DateTime.Now Then
                    ScheduledReleaseDate = #1/1/1900#
                End If

                'note: the required digit length is tested while entering the xml from blocks
                Dim minpasscode As Integer = libLockdown.Globals.GlobalSettings.UserOptions.MinimumPasscode
                ' The PIN range starts at MinimumPasscode, and its top comes from the configured
                ' digit length; SecureRandomNext treats that top as exclusive.
                Dim passdigitlength As Integer = libLockdown.Globals.GlobalSettings.UserOptions.PasscodeLength
                Dim maxnumwithlen As Integer = modMisc.GetMaxValueForDigitLength(passdigitlength)

                'if VR (model) then do not require passcode
                If (libLockdown.Globals.GlobalSettings.UserOptions.CalbemexDebitInterfaceEnabled AndAlso libLockdown.Globals.GlobalSettings.UserOptions.CalbemexSCPAppendPhoneOrderID) _
                            And libLockdown.Globals.GlobalSettings.UserOptions.CalbemexExternalPinIntegration Then
                    'set passcode to 0 
                    PhonePassword = 0
                ElseIf libLockdown.Globals.GlobalSettings.UserOptions.AssignRandomPIN Then
                    ' A random PIN is drawn. Under the listed interface options, the loop repeats
                    ' the ByPhoneID lookup and redraws until no entity matches, so the PIN is
                    ' unique among those entities.
                    PhonePassword = SecureRandomNext(minpasscode, maxnumwithlen)
                    If (libLockdown.Globals.GlobalSettings.UserOptions.CalbemexInterfaceEnabled OrElse libLockdown.Globals.GlobalSettings.UserOptions.CalbemexWebDebitServiceEnabled) OrElse _
                        (libLockdown.Globals.GlobalSettings.UserOptions.CalbemexDebitInterfaceEnabled AndAlso (Not libLockdown.Globals.GlobalSettings.UserOptions.CalbemexSCPAppendPhoneOrderID)) Then
                        Dim testagain As New FinancialEntityList
                        'verify random passcode wont overlap, else assign again or pick a list method instead
                        Dim bfound As Boolean = False
                        Do Until bfound
                            testagain.DBFind(True, FinancialEntityList.DBFindEnum.ByPhoneID, PhonePassword)
                            If testagain.Count = 0 Then
                                bfound = True
                            Else
                                PhonePassword = SecureRandomNext(minpasscode, maxnumwithlen)
                            End If
                        Loop
                    End If
                ElseIf libLockdown.Globals.GlobalSettings.UserOptions.RentaNexInterfaceEnabled Then
                    'phone password position in xml document is ignored in the sp so it must be reset to the default here
                    PhonePassword = 9999
                ElseIf libLockdown.Globals.GlobalSettings.UserOptions.PhonePINSetBirthdateOnBookin Then
                    ' The PIN is set from the birthday only when none is set and the birthday is
                    ' after 1/1/1900. For example, a birthday of 7 March gives "0307", and CInt
                    ' turns it into 307, losing the leading zero.
                    If PhonePassword = 0 AndAlso Birthday > New Date(1900, 1, 1) Then
                        PhonePassword = CInt(Birthday.ToString("MMdd"))
                    End If
                End If

                ' The reopened flag is set before DBUpdate so the save can see it.
                _Reopened = True

                DBUpdate()

                'create bookin fee
                If AdmitKit Then
                    ' The first admit kit bills the configured site fund. The taxable branch calls
                    ' the longer BillInternal overload, passing the fund's tax-in-price flag and
                    ' tax percent and zero as the non-taxable amount.
                    Dim UseEnt As FinancialEntity = libLockdown.Globals.GlobalSettings.SiteFunds.Find(libLockdown.Globals.GlobalSettings.UserOptions.AdmitKitSaleEntityID)

                    'create first admit kit charge
                    'could be taxable admit kit
                    If libLockdown.Globals.GlobalSettings.UserOptions.TaxableAdmitKits Then

                        Dim PushAdmitTaxRecordsTo As FinancialEntity = UseEnt

                        'bill admit kit
                        Call BillInternal(Trans, PushAdmitTaxRecordsTo, 0, libLockdown.Globals.GlobalSettings.UserOptions.AdmitKitSalePrice, libLockdown.Globals.GlobalSettings.UserOptions.AdmitKitComment,
                                                libLockdown.Transaction.BillTypeEnum.SalesFees, 0, 0, DateNow(), DateNow(), "", 0, 0, 0, True, 0, False, False, UseEnt.SalesTaxInPrice, UseEnt.SalesTaxPercent, 0, False, False, Nothing, 0, 0)
                    Else
                        'admitkit is nontaxable
                        Call BillInternal(Trans, UseEnt, libLockdown.Globals.GlobalSettings.UserOptions.AdmitKitSalePrice, libLockdown.Globals.GlobalSettings.UserOptions.AdmitKitComment, _
                                      libLockdown.Transaction.BillTypeEnum.SalesFees, 0, 0, DateNow(), DateNow, "", 0, 0, 0, True, 0, False, False, Nothing, 0, 0)
                    End If

                End If

                If SecondAdmitKit Then
                    ' The second admit kit bills its own fund and is skipped silently if that fund
                    ' is not found.
                    Dim UseEnt2 As FinancialEntity = libLockdown.Globals.GlobalSettings.SiteFunds.Find(libLockdown.Globals.GlobalSettings.UserOptions.SecondAdmitKitSaleEntityID)

                    'create second admit kit charge
                    'could be taxable admit kit
                    If Not UseEnt2 Is Nothing Then
                        If libLockdown.Globals.GlobalSettings.UserOptions.TaxableAdmitKits Then

                            Dim PushAdmitTaxRecordsTo As FinancialEntity = UseEnt2

                            'bill admit kit
                            Call BillInternal(Trans, PushAdmitTaxRecordsTo, 0, libLockdown.Globals.GlobalSettings.UserOptions.SecondAdmitKitSalePrice, libLockdown.Globals.GlobalSettings.UserOptions.SecondAdmitKitComment, _
                                                    libLockdown.Transaction.BillTypeEnum.SalesFees, 0, 0, DateNow(), DateNow(), "", 0, 0, 0, True, 0, False, False, UseEnt2.SalesTaxInPrice, UseEnt2.SalesTaxPercent, 0, False, False, Nothing, 0, 0)
                        Else
                            'admitkit is nontaxable
                            Call BillInternal(Trans, UseEnt2, libLockdown.Globals.GlobalSettings.UserOptions.SecondAdmitKitSalePrice, libLockdown.Globals.GlobalSettings.UserOptions.SecondAdmitKitComment, _
                                          libLockdown.Transaction.BillTypeEnum.SalesFees, 0, 0, DateNow(), DateNow, "", 0, 0, 0, True, 0, False, False, Nothing, 0, 0)
                        End If
                    End If

                End If

                ' The returned ID is set only on this full-reopen path.
                rv = Trans.TransactionID

                'assign booking id
                If libLockdown.Globals.GlobalSettings.UserOptions.RequireBookingID Then
                    ' Unlike CloseEntity, only RequireBookingID is checked here. A resident's
                    ' numeric booking ID above zero is copied to the open transaction's detail
                    ' row.
                    If EntityGroup = EntityGroupEnum.Resident AndAlso BookingID <> "NonResident" Then
                        If CDbl(BookingID) > 0 Then
                            Dim TD As New TransactionDetail
                            TD.TransactionID = rv
                            TD.BookingID = BookingID.Trim
                            TD.DBUpdate()
                        End If
                    End If
                End If

                'Deactivate payment plans if no outstanding balance exists
                If libLockdown.Globals.GlobalSettings.UserOptions.PaymentPlansEnabled Then
                    ' Payment plans are handled only when the feature option is on.
                    DeactivatePlansOnReopen()
                End If

                'Post restriction payments should the resident be restricted upon bookin
                Try
                    ' Automatic restriction billing runs only for residents, and its failures are
                    ' swallowed so the reopen still commits.
                    If (EntityGroup = EntityGroupEnum.Resident AndAlso libLockdown.Globals.GlobalSettings.UserOptions.AutoBillOnBookin) Then
                        CheckRestrictionPayments()
                    End If
                Catch ex As Exception
                    ' do not prevent reopen for an automated bill failure
                End Try

                'Create Re-openings for new world starting at level 5 for update from xml
                Try
                    If libLockdown.Globals.GlobalSettings.UserOptions.NewWorldMSDInterfaceEnabled Then
                        PrivilegeLevel = 5
                        ' do not care what the sp returns for a privilege level in this process
                    End If
                Catch ex As Exception
                    ' do not prevent reopen for a new world diversion message failure
                End Try

            End If

            ' The transaction is committed and then the factory transaction is discarded,
            ' mirroring CloseEntity.
            DB.CommitTransaction()
            GlobalSettings.TransactionFactoryDiscard(Trans)
        Catch ex As Exception
            DB.RollbackTransaction()
            GlobalSettings.TransactionFactoryDiscard(Trans)
            Throw
        End Try

        Return rv

    End Function

    ''' <summary>
    ''' Charges the configured bond fee to the site fund named by BondFeeFundID. Returns the new
    ''' bill's ID from BillInternal.
    ''' </summary>
    Public Function ChargeBondFee(ParentTransactionID As Long) As Long
        Dim DB As clDatabase.Database = libLockdown.Globals.GlobalSettings.Database
        Dim Trans As Transaction
        Dim rv As Long = 0

        Try
            DB.JoinTransaction()

            Dim UseEnt As FinancialEntity
            ' A positive ParentTransactionID that resolves to a transaction makes the fee a child
            ' of it. An ID of 0 or an unknown ID falls through to a standalone bill.
            If ParentTransactionID > 0 Then
                Dim BillList As New TransactionList
                BillList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, ParentTransactionID)
                If BillList.Count > 0 Then
                    Trans = BillList.Item(0)
                End If
            End If

            UseEnt = libLockdown.Globals.GlobalSettings.SiteFunds.Find(libLockdown.Globals.GlobalSettings.UserOptions.BondFeeFundID)

            ' A standalone fee is dated now, while a child fee copies the parent's written and
            ' posted dates.
            If Trans Is Nothing Then
                rv = BillInternal(Nothing, UseEnt, libLockdown.Globals.GlobalSettings.UserOptions.BondFee, "Bond Processing Fee", _
                         libLockdown.Transaction.BillTypeEnum.SalesFees, Me.PrimaryBankAccountID, 0, Date.Now, Date.Now, "", 0, 0, 0, True, 0, True, False, Nothing, 0, 0)
            Else
                rv = BillInternal(Trans, UseEnt, libLockdown.Globals.GlobalSettings.UserOptions.BondFee, "Bond Processing Fee", _
                         libLockdown.Transaction.BillTypeEnum.SalesFees, Me.PrimaryBankAccountID, 0, Trans.DateWritten, Trans.DatePosted, "", 0, 0, 0, True, 0, True, False, Nothing, 0, 0)
            End If

            DB.CommitTransaction()
        Catch ex As Exception
            DB.RollbackTransaction()
            Throw
        End Try

        Return rv

    End Function

    ''' <summary>
    ''' Records a bond as an uncleared, posted Bond transaction from this entity to PayToEntity,
    ''' plus a TransactionDetail row with case, court, condition, fee and booking data. Returns the
    ''' new transaction ID. Date parameters left as Nothing default to DateNow(), with DatePosted
    ''' falling back to DateWritten.
    ''' </summary>
    Public Function CreateBond(Optional ParentTrans As Transaction = Nothing, Optional PayToEntity As FinancialEntity = Nothing, Optional Amount As Int64 = 0, Optional BondType As Transaction.BondTypes = Transaction.BondTypes.Cash, _
                               Optional Comment As String = "", Optional CaseNumber As String = "", Optional WarrantNumber As String = "", Optional CitationNumber As String = "", Optional ArrestNumber As String = "", _
                               Optional CauseNumber As String = "", Optional Condition1 As Boolean = False, Optional Condition2 As Boolean = False, Optional Condition3 As Boolean = False, Optional CustomCondition As String = "", _
                               Optional CourtDate As Date = Nothing, Optional Courtroom As String = "", Optional CourtContactID As Integer = 0, Optional ByVal DateWritten As Date = Nothing, Optional ByVal DatePosted As Date = Nothing, _
                               Optional ByVal GUIDReference As String = "", Optional FeeAmount As Integer = 0, Optional SecondFeeAmount As Integer = 0, Optional UsePercentDeposit As Boolean = False, _
                               Optional BondOffenseDate As Date = Nothing) As Int64

        Dim rv As Int64 = -1
        If DateWritten = Nothing Then DateWritten = DateNow()
        If DatePosted = Nothing Then DatePosted = DateWritten
        Dim Trans As Transaction

        ' Only positive amounts are accepted. Zero and negative amounts both raise BondException.
        If Amount > 0 Then
            Try
                libLockdown.Globals.GlobalSettings.Database.JoinTransaction()

                Trans = New Transaction

                If Not ParentTrans Is Nothing Then
                    Trans.ParentTransactionID = ParentTrans.TransactionID
                End If

                ' The GUID reference is copied only when one is supplied and non-empty.
                If Not GUIDReference = Nothing Then
                    If GUIDReference.Length > 0 Then Trans.GUIDReference = GUIDReference
                End If

                'create new trans
                Trans.PrimaryEntityID = EntityID
                Trans.SecEntityID = PayToEntity.EntityID
                Trans.Type = libLockdown.Transaction.TransactionType.Bond
                Trans.BondType = BondType
                Trans.WriteAmount = Amount
                Trans.ClrAmount = 0
                Trans.IsCleared = False
                Trans.CommentOrig = Comment
                Trans.DateWritten = DateWritten
                Trans.DatePosted = DatePosted
                Trans.IsPosted = True
                ' Post(True) runs before DBNew, so the transaction is saved already posted.
                Trans.Post(True)
                Trans.DBNew()

                Dim td As New TransactionDetail
                td.TransactionID = Trans.TransactionID
                td.CaseNumber = CaseNumber
                td.Condition1 = Condition1
                td.Condition2 = Condition2
                td.Condition3 = Condition3
                td.CustomCondition = CustomCondition.Trim
                td.CourtDateTime = CourtDate
                td.Courtroom = Courtroom.Trim
                td.CourtContactID = CourtContactID
                td.WarrantNumber = WarrantNumber
                td.CitationNumber = CitationNumber
                td.ArrestNumber = ArrestNumber
                td.CauseNumber = CauseNumber
                td.BondFeeAmount = FeeAmount
                td.SecondBondFeeAmount = SecondFeeAmount
                td.BondPercentDeposit = UsePercentDeposit
                td.BondOffenseDate = BondOffenseDate

                ' With both booking-ID options on, a resident other than "NonResident" must have a
                ' non-zero booking ID. Zero throws ZeroBookingIDException and rolls back the bond
                ' row already saved. Every other entity gets booking ID "0".
                If EntityGroup = EntityGroupEnum.Resident AndAlso libLockdown.Globals.GlobalSettings.UserOptions.DisplayBookingID AndAlso _
                                        libLockdown.Globals.GlobalSettings.UserOptions.RequireBookingID AndAlso Not BookingID = "NonResident" Then
                    If Not CDbl(BookingID) = 0 Then
                        td.BookingID = BookingID.Trim
                    Else
                        Throw New ZeroBookingIDException(DisplayName)
                    End If
                Else
                    td.BookingID = "0"
                End If

                ' The detail row is saved only after the booking check, so a failed check leaves
                ' no detail row.
                td.DBNew()

                rv = Trans.TransactionID

                libLockdown.Globals.GlobalSettings.Database.CommitTransaction()
            Catch ex As Exception
                libLockdown.Globals.GlobalSettings.Database.RollbackTransaction()
                Throw
            End Try

        Else
            Throw New BondException("Bond amount cannot be zero.")

        End If

        Return rv

    End Function

#End Region

    ''' <summary>
    ''' Returns a uniformly distributed integer from minValue inclusive to maxValue exclusive, using
    ''' the cryptographic RNG. Equal bounds return minValue, and a reversed range throws.
    ''' </summary>
    Private Shared Function SecureRandomNext(ByVal minValue As Integer, ByVal maxValue As Integer) As Integer
        If minValue > maxValue Then Throw New ArgumentOutOfRangeException("minValue")
        If minValue = maxValue Then Return minValue
        ' Long arithmetic keeps maxValue − minValue from overflowing when the bounds span most of
        ' the Integer range.
        Dim range As Long = CLng(maxValue) - minValue
        ' Rejection sampling: limit is the largest multiple of range that fits in 2^32. For
        ' example, with range 9000, limit = 477218 × 9000 = 4,294,962,000. The 5,296 highest
        ' 32-bit values are redrawn, so the Mod below has no bias.
        Dim limit As Long = (4294967296L \ range) * range
        Dim bytes(3) As Byte
        Dim value As Long
        Using rng As New RNGCryptoServiceProvider
            ' Four random bytes are read as an unsigned 32-bit value, and the read repeats until
            ' it falls below limit.
            Do
                rng.GetBytes(bytes)
                value = BitConverter.ToUInt32(bytes, 0)
            Loop While value >= limit
        End Using
        ' value Mod range lies from 0 to range − 1, so the result never reaches maxValue.
        Return CInt(minValue + (value Mod range))
    End Function

End Class
