' Implements the test-script steps for price lists, period close, bank reconciliation, fund setup,
' settlements, debit-card ACH batches and resident property, together with lookup helpers that
' turn script tokens into database records. Each Parse step takes the tokenized script line, reads
' its arguments from index 1 onward, and reports its outcome through LogSuccess rather than
' through a return value. The settlement steps share _SettlementBalances and the two bank-account
' IDs set by ParseCreateSettlementStep, so a script must create a settlement, then add residents,
' then pay it. The debit-card steps share the cleared and voided release lists between the begin,
' add and end steps. The property steps filter the shared _PropertyItems list by item description.
Imports clDatabase.Database
Imports Newtonsoft
Imports System.Collections.Generic
Partial Public Class UnitTest
    Implements IDisposable


    ''' <summary>
    ''' Maps each resident EntityID to a three-slot ArrayList of dollar amounts: slot 0 is the
    ''' primary balance, slot 1 is the savings sub-account with key 2, and slot 2 is the other
    ''' savings sub-account. A slot holds either the computed Double or the caller's token string.
    ''' ParseCreateSettlementStep replaces the table, ParseAddToSettlementStep fills it, and
    ''' ParsePaySettlementStep reads it.
    ''' </summary>
    Private _SettlementBalances As Collections.Hashtable

    ''' <summary>
    ''' Token 1 names the entity and token 2 the price list. The customer detail row is reused if
    ''' one exists and created otherwise, so the step can be repeated to move an entity to a
    ''' different price list.
    ''' </summary>
    Private Function ParsePriceListAssignStep(ByVal sTokens() As String) As Boolean
        Dim myPriceList As New PriceListList
        Dim myPricelistItem As PriceList
        Dim myEntities As New FinancialEntityList
        Dim myEntity As FinancialEntity
        Dim myCustomerDetails As New CustomerDetailList
        Dim myCustomerDetail As CustomerDetail

        Try

            'Get PriceList
            myPriceList.DBFind(PriceListList.DBFindEnum.ByName, sTokens(2))
            ' Only the first price list returned for the name is used.
            If myPriceList.Count > 0 Then
                myPricelistItem = myPriceList.Item(0)

                'Find Entity
                myEntity = FindEntity(sTokens(1)) 'assume Entity Exists
                If Not myEntity Is Nothing Then


                    myCustomerDetails.DBFind(CustomerDetailList.DBFindEnum.ByEntityID, myEntity.EntityID)
                    If myCustomerDetails.Count > 0 Then
                        ' Only the first customer detail row for the entity is updated.
                        myCustomerDetail = myCustomerDetails.Item(0)
                    Else
                        myCustomerDetail = myCustomerDetails.NewCustomerDetail
                    End If

                    myCustomerDetail.PriceListID = myPricelistItem.PriceListID
                    myCustomerDetail.EntityID = myEntity.EntityID

                    ' IsNew decides between insert and update for the find-or-create row, so one
                    ' code path serves both cases.
                    If myCustomerDetail.IsNew Then
                        myCustomerDetail.DBNew()
                    Else
                        myCustomerDetail.DBUpdate()
                    End If
                    LogSuccess()
                Else
                    LogSuccess(False, "Cannot find customer.")
                End If
            Else
                LogSuccess(False, "Cannot find pricelist.")
            End If

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Passes tokens 1 to 4 straight through to the site's PeriodClose, together with Nothing and
    ''' two zero arguments.
    ''' </summary>
    Private Function ParsePeriodCloseStep(ByVal sTokens() As String) As Boolean

        Try
            ' Any exception from PeriodClose becomes a logged failure instead of stopping the
            ' script.
            Globals.GlobalSettings.Site.PeriodClose(Globals.GlobalSettings.Database, Nothing, sTokens(1), sTokens(2), sTokens(3), sTokens(4), 0, 0)
            LogSuccess()
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try


    End Function

    ''' <summary>
    ''' Token 1 is the statement date, tokens 2, 3, 4 and 6 are dollar amounts, and tokens 5, 7 and
    ''' 8 are comments. The record is keyed by statement date plus the cash drawer's bank account,
    ''' so rerunning the step for the same date updates that record rather than adding another.
    ''' </summary>
    Private Function ParseReconcileStep(ByVal sTokens() As String) As Boolean

        Try
            Dim myReconcile As Reconcile

            Dim myReconcileList As New ReconcileList
            myReconcileList.DBFind(ReconcileList.DBFindEnum.ByStatementDate, sTokens(1), Globals.GlobalSettings.CashDrawer.BankAccountID)
            If myReconcileList.Count > 0 Then
                myReconcile = myReconcileList.Item(0)
            Else
                myReconcile = myReconcileList.NewReconcile
            End If

            myReconcile.StatementDate = sTokens(1)
            ' Amounts are entered in dollars and stored in cents. For example, "125.40" becomes
            ' 12540.
            myReconcile.StartBalanceStatement = CDbl(sTokens(2)) * 100
            myReconcile.EndBalanceStatement = CDbl(sTokens(3)) * 100
            myReconcile.AmountAdditions = CDbl(sTokens(4)) * 100
            myReconcile.AdditionComment = sTokens(5)
            myReconcile.AmountDeductions = CDbl(sTokens(6)) * 100
            myReconcile.DeductionComment = sTokens(7)
            myReconcile.ReconcileComment = sTokens(8)
            myReconcile.BankAccountID = Globals.GlobalSettings.CashDrawer.BankAccountID

            If myReconcile.IsNew Then
                myReconcile.DBNew()
            Else
                myReconcile.DBUpdate()
            End If

            ' Imported items are cleared only after the record has been inserted or updated, and
            ' the cleared state is then saved by a second DBUpdate.
            myReconcile.ClearImportedItems()
            myReconcile.DBUpdate()

            LogSuccess()
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try


    End Function

    ''' <summary>
    ''' Token 1 identifies the entity that becomes the default sale entity.
    ''' </summary>
    Private Function ParseSaleFundStep(ByVal sTokens() As String) As Boolean

        Try
            Dim Entity As FinancialEntity
            Entity = FindEntity(sTokens(1)) 'Assume Entity Exists
            If Not Entity Is Nothing Then
                Globals.GlobalSettings.UserOptions.DefaultSaleEntityID() = Entity.EntityID
                ' Links the entity to the first configured inventory location, so at least one
                ' location must exist before this step runs.
                Entity.InventoryID = Globals.GlobalSettings.InventoryLocations.Item(0).EntityID
                Entity.DBUpdate()
                LogSuccess()
            Else
                LogSuccess(False, "Can't find entity to assign sales duties.")
            End If
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try


    End Function

    ''' <summary>
    ''' Token 1 becomes both the InventoryID and the name suffix, token 2 the CustomerID, and
    ''' optional token 3 the ResidentIDString. For example, tokens "3" and "7" give "Inventory
    ''' Location 3" with InventoryID 3 and CustomerID 7.
    ''' </summary>
    Private Function ParseCreateInventoryLocationStep(ByVal sTokens() As String) As Boolean

        Try
            Dim mEntities As New FinancialEntityList
            Dim mEntity As FinancialEntity
            mEntity = mEntities.NewEntity
            mEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Inventory
            mEntity.Name = "Inventory Location " & sTokens(1)
            mEntity.InventoryID = CInt(sTokens(1))
            mEntity.CustomerID = CInt(sTokens(2))
            ' When no ResidentIDString token is supplied, a fixed GUID literal is used in "N"
            ' format (32 hex digits without hyphens). Every location created this way therefore
            ' gets the same ResidentIDString.
            If sTokens.Length > 3 Then
                mEntity.ResidentIDString = sTokens(3).ToString
            Else
                Dim myNewID As Guid = New Guid("dddddddddddddddddddddddddddddddd")
                mEntity.ResidentIDString = myNewID.ToString("N")
            End If
            ' The entity is inserted and then updated again in the same step.
            mEntity.DBNew()
            mEntity.DBUpdate()
            LogSuccess()
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
        

    End Function

    ''' <summary>
    ''' Unlike most finders here, a miss is logged as a failure before Nothing is returned.
    ''' </summary>
    Private Function FindUser(ByVal UserName As String) As User

        Dim myUserList As New UserList
        myUserList.DBFind(UserList.DBFindEnum.ByUserName, UserName)
        If myUserList.Count > 0 Then
            Return myUserList.Item(0)
        Else
            LogSuccess(False, "Could Not Find User with Name " & UserName)
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Returns the first tag with the name, or Nothing without logging.
    ''' </summary>
    Public Function FindTag(ByVal Tagname As String) As Tag
        Dim myTagList As New TagList
        myTagList.DBFind(TagList.DBFindEnum.ByName, Tagname)
        If myTagList.Count > 0 Then
            Return myTagList.Item(0)
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Demands exactly one auto transaction per comment: none or several both throw, so the
    ''' caller's Try turns either case into a logged failure.
    ''' </summary>
    Private Function FindAutoTransaction(ByVal Comment As String) As AutoTransaction

        Dim myAutoTransactionList As New AutoTransactionList
        myAutoTransactionList.DBFind(AutoTransactionList.DBFindEnum.ByComment, Comment)
        If myAutoTransactionList.Count = 0 Then
            Throw New Exception("Could not find auto transaction with Comment " & Comment)
        Else
            If myAutoTransactionList.Count > 1 Then
                Throw New Exception("Multiple auto transactions found with the same comment.")
            Else
                Return myAutoTransactionList.Item(0)
            End If
        End If
    End Function
    ''' <summary>
    ''' Tries the booking-ID path quietly first, then retries with the same value as both ID and
    ''' name, and logs only if the second attempt fails and SkipLogging is False.
    ''' </summary>
    Private Function FindEntity(ByVal EntityID As String, Optional ByVal SkipLogging As Boolean = False) As FinancialEntity
        ' Passes 0 as BookingID. Because "0" is numeric, the ResidentIDString lookup runs in
        ' booking-ID mode. If nothing is found, the search is repeated with EntityID as BookingID
        ' so the name search uses EntityID.
        Return If(FindEntity(EntityID, 0, True), FindEntity(EntityID, EntityID, SkipLogging))
    End Function

    ''' <summary>
    ''' Runs a two-stage lookup. The first stage is an ID search whose kind depends on the
    ''' booking-ID options. The second stage is a name search, used only when the first returns
    ''' nothing.
    ''' </summary>
    Private Function FindEntity(ByVal EntityID As String, ByVal BookingID As String, Optional ByVal SkipLogging As Boolean = False) As FinancialEntity

        Dim myFinancialEntityList As New FinancialEntityList

        ' When booking IDs are both required and displayed, EntityID is treated as a
        ' ResidentIDString, and the search runs only if BookingID is numeric. Otherwise EntityID
        ' is searched as a booking ID, but only if it is numeric itself.
        If Globals.GlobalSettings.UserOptions.RequireBookingID() AndAlso Globals.GlobalSettings.UserOptions.DisplayBookingID() Then

            If IsNumeric(BookingID) Then
                myFinancialEntityList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, EntityID)
            End If

        Else
            If IsNumeric(EntityID) Then
                myFinancialEntityList.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, EntityID)
            End If
        End If

        If myFinancialEntityList.Count > 0 Then
            Return myFinancialEntityList.Item(0)
        Else
            ' The name search uses BookingID when booking IDs are required and EntityID otherwise.
            ' For example, FindEntity("Smith") with both options off skips the ID search because
            ' "Smith" is not numeric, then searches by the name "Smith".
            If Globals.GlobalSettings.UserOptions.RequireBookingID() Then
                myFinancialEntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityName, BookingID)
            Else
                myFinancialEntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityName, EntityID)
            End If

            If myFinancialEntityList.Count > 0 Then
                Return myFinancialEntityList.Item(0)
            Else
                ' The logged message names EntityID even when BookingID was the value used for the
                ' name search.
                If Not SkipLogging Then LogSuccess(False, "Can't find Booking ID " & EntityID)
                Return Nothing
            End If
        End If

    End Function
    ''' <summary>
    ''' Returns the first job found for the name, with 0 as the second search argument.
    ''' </summary>
    Private Function FindJob(ByVal Name As String) As ResidentWorkerJob

        Dim myResidentWorkerJobList As New ResidentWorkerJobList
        myResidentWorkerJobList.DBFind(True, ResidentWorkerJobList.DBFindEnum.ByName, Name, 0)
        Return myResidentWorkerJobList.Item(0)

    End Function
    ''' <summary>
    ''' The finders below share one pattern: search a fresh list and return its first row, or
    ''' Nothing when the list is empty, without logging.
    ''' </summary>
    Private Function FindFacility(ByVal Name As String) As Facility

        Dim myFacilitylist As New FacilityList
        myFacilitylist.DBFind(FacilityList.DBFindEnum.ByName, Name)
        If myFacilitylist.Count > 0 Then
            Return myFacilitylist.Item(0)
        Else
            Return Nothing
        End If

    End Function

    Private Function FindBankAccount(ByVal Number As String) As BankAccount

        Dim myBankAccountList As New BankAccountList
        myBankAccountList.DBFind(BankAccountList.DBFindEnum.ByAccountNumber, Number)
        If myBankAccountList.Count > 0 Then
            Return myBankAccountList.Item(0)
        Else
            Return Nothing
        End If

    End Function
    Private Function FindBankAccount(ByVal BankAccountID As Integer) As BankAccount

        Dim myBankAccountList As New BankAccountList
        myBankAccountList.DBFind(BankAccountList.DBFindEnum.ByID, BankAccountID)
        If myBankAccountList.Count > 0 Then
            Return myBankAccountList.Item(0)
        Else
            Return Nothing
        End If

    End Function

    Private Function FindRestriction(ByVal Name As String) As Restriction

        Dim myRestrictionList As New RestrictionList
        myRestrictionList.DBFind(RestrictionList.DBFindEnum.ByName, Name)
        If myRestrictionList.Count > 0 Then
            Return myRestrictionList.Item(0)
        Else
            Return Nothing
        End If

    End Function
    ''' <summary>
    ''' The GUID reference is trimmed before searching, so padding from the script tokens does not
    ''' cause a miss.
    ''' </summary>
    Private Function FindPaymentPlan(ByVal GUIDRef As String) As PaymentPlan

        Dim myPaymentPlanList As New PaymentPlanList
        myPaymentPlanList.DBFind(True, PaymentPlanList.DBFindEnum.ByGUIDRef, GUIDRef.Trim)
        If myPaymentPlanList.Count > 0 Then
            Return myPaymentPlanList.Item(0)
        Else
            Return Nothing
        End If

    End Function
    ''' <summary>
    ''' Trims the GUID reference in the same way as FindPaymentPlan.
    ''' </summary>
    Private Function FindContact(ByVal GUIDRef As String) As Contact

        Dim myContactList As New ContactList
        myContactList.DBFind(True, ContactList.DBFindEnum.ByGUIDRef, GUIDRef.Trim)
        If myContactList.Count > 0 Then
            Return myContactList.Item(0)
        Else
            Return Nothing
        End If

    End Function
    Private Function FindPropertyGroup(ByVal Name As String) As PropertyGroup

        Dim myPropertyGroupList As New PropertyGroupList
        myPropertyGroupList.DBFind(PropertyGroupList.DBFindEnum.ByGroupName, Name)
        If myPropertyGroupList.Count > 0 Then
            Return myPropertyGroupList.Item(0)
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Starts a new settlement. Token 1 is the target bank account number and token 2 the source
    ''' account number, and any previous balances table is discarded.
    ''' </summary>
    Private Function ParseCreateSettlementStep(ByVal sTokens() As String) As Object

        Try
            _SettlementBalances = New Collections.Hashtable
            _SettlementBalances.Clear()
            ' If an account number is not found, FindBankAccount returns Nothing and reading
            ' BankAccountID throws. The catch then logs the failure and leaves the IDs from any
            ' earlier settlement unchanged.
            _TargetBankAccountID = FindBankAccount(sTokens(1)).BankAccountID
            _FromBankAccountID = FindBankAccount(sTokens(2)).BankAccountID
            LogSuccess()

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try


    End Function

    ''' <summary>
    ''' Token 1 identifies the resident, token 2 the primary amount, token 3 the key-2 savings
    ''' amount, and optional token 4 the other savings amount. Each amount defaults to the matching
    ''' balance in the source account and is replaced by the token only when the token does not
    ''' exceed that balance.
    ''' </summary>
    Private Function ParseAddToSettlementStep(ByVal sTokens() As String) As Object

        Try
            Dim myAmountList As New ArrayList
            Dim myEntity As FinancialEntity
            Dim myEntities As New FinancialEntityList
            Dim myAccountList As AccountList
            Dim i As Integer = 0
            Dim myPrimaryBalance As Long = 0
            Dim mySBalance As Long = 0

            myAmountList = New ArrayList

            myAmountList.Clear()
            myEntities.Clear()
            Dim lastItem As Integer = 0
            Dim sBal As Double = 0
            Dim psBal As Double = 0

            ' With both booking-ID options on, the resident is found by an SSNAdvanced search on
            ' the trimmed token; otherwise by booking ID.
            If Globals.GlobalSettings.UserOptions.DisplayBookingID() AndAlso Globals.GlobalSettings.UserOptions.RequireBookingID() Then
                myEntities.DBFind(True, FinancialEntityList.DBFindEnum.SSNAdvanced, sTokens(1).Trim)
            Else
                myEntities.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, sTokens(1))
            End If

            If myEntities.Count > 0 Then
                myEntity = myEntities.Item(0)

                ' The resident qualifies only if its primary or primary savings bank account is
                ' the settlement's target account; otherwise the step throws.
                If myEntity.PrimaryBankAccountID = FindBankAccount(_TargetBankAccountID).BankAccountID OrElse myEntity.PrimarySavingsBankAccountID = FindBankAccount(_TargetBankAccountID).BankAccountID Then
                    myAmountList.Add(0)
                    myAmountList.Add(0)
                    myAmountList.Add(0)

                    ' Slot 0 starts as the primary account balance in the source bank account,
                    ' converted from cents to dollars.
                    myAmountList.Item(0) = myEntity.GetPrimaryAccountBalance(_FromBankAccountID) / 100

                    ' Only savings accounts held at the source bank account fill slots 1 and 2. If
                    ' several accounts map to the same slot, the last one read wins.
                    myAccountList = myEntity.GetAllResidentSavingsAccounts(False)
                    If Not myAccountList Is Nothing Then
                        For Each myAccount As Account In myAccountList
                            If myAccount.BankAccountID = _FromBankAccountID Then
                                If i < 3 Then
                                    If myAccount.SubAccountKey = 2 Then
                                        i = 1
                                        ' sBal and psBal are Double, so the dollar value keeps
                                        ' its cents. A balance of 1250 cents gives 12.5. The
                                        ' token caps below compare against this value.
                                        sBal = myAccount.Balance / 100
                                    Else
                                        i = 2
                                        psBal = myAccount.Balance / 100
                                    End If
                                    myAmountList.Item(i) = myAccount.Balance / 100
                                End If
                            End If
                        Next
                    End If
                Else
                    Throw New Exception("Incorrect primary bank account.")
                End If
            Else
                Throw New Exception("No Resident Found")
            End If

            ' Overrides apply only to non-empty numeric tokens within the balance. For example,
            ' with a primary balance of 5000 cents, token "30" stores "30" in slot 0, while "60"
            ' is ignored and slot 0 stays 50.
            If sTokens(2) <> "" AndAlso IsNumeric(sTokens(2)) Then
                If CDbl(sTokens(2)) <= (myEntity.GetPrimaryAccountBalance(_FromBankAccountID) / 100) Then
                    myAmountList.Item(0) = sTokens(2)
                End If
            End If

            If sTokens(3) <> "" AndAlso IsNumeric(sTokens(3)) Then
                ' The cap is sBal, which stays 0 when the resident has no key-2 savings account at
                ' the source bank. In that case only a zero or negative amount can replace slot 1.
                If CDbl(sTokens(3)) <= sBal Then
                    myAmountList.Item(1) = sTokens(3)
                End If
            End If

            ' Token 4 is optional, so its length is checked before it is read, and it is capped by
            ' psBal in the same way as token 3.
            If sTokens.Length > 4 AndAlso (sTokens(4) <> "" AndAlso IsNumeric(sTokens(4))) Then
                If CDbl(sTokens(4)) <= psBal Then
                    myAmountList.Item(2) = sTokens(4)
                End If

            End If

            ' Hashtable.Add throws on a duplicate key, so any earlier entry is removed first.
            ' Adding the same resident again therefore replaces its amounts.
            If _SettlementBalances.Contains(myEntity.EntityID) Then
                _SettlementBalances.Remove(myEntity.EntityID)
            End If
            _SettlementBalances.Add(myEntity.EntityID, myAmountList)
            LogSuccess()
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try
    End Function


    ''' <summary>
    ''' Token 1 is the booking ID of the fund entity that issues the settlement. Tokens 2, 3 and 4
    ''' are passed to CreateSettlement, optional token 6 is the title, and optional token 7 is the
    ''' settlement type.
    ''' </summary>
    Private Function ParsePaySettlementStep(ByVal sTokens() As String) As Object

        Try
            Dim myKeyID As Long = 0
            Dim myEntity As FinancialEntity
            Dim myEntities As New FinancialEntityList
            Dim myEntitiesToPay As New FinancialEntityList
            Dim mySettlementTransactions As New TransactionList

            Dim mySettlementType As Transaction.SettlementTypeEnum = Transaction.SettlementTypeEnum.Check

            Dim mySettlementNum As Integer

            Dim mySettlementTranID As Long

            ' The settlement number defaults to the next check number for the source bank account.
            ' For example, if the last check was 1041, the number is 1042.
            mySettlementNum = Globals.GlobalSettings.UserOptions.CheckNumberLast(_FromBankAccountID) + 1

            myEntities.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, sTokens(1))
            myEntitiesToPay.Clear()

            If myEntities.Count > 0 Then

                ' Each EntityID key in _SettlementBalances is loaded into myEntitiesToPay, which
                ' CreateSettlement then receives together with the balances table itself.
                For Each myKeyID In _SettlementBalances.Keys
                    myEntitiesToPay.DBFind(False, FinancialEntityList.DBFindEnum.EntityID, myKeyID)
                Next
                Dim mySettlementTitle As String = ""
                If sTokens.Length > 6 Then
                    mySettlementTitle = sTokens(6)
                End If
                If sTokens.Length > 7 Then
                    ' Token 7 is converted to the settlement-type enum. An ACH settlement uses
                    ' number 0 instead of a check number.
                    mySettlementType = CInt(sTokens(7))
                    Select Case mySettlementType
                        Case Transaction.SettlementTypeEnum.Ach

                            mySettlementNum = 0

                    End Select
                End If

                ' The first matched fund entity is both the target of the call and the paying
                ' entity argument.
                mySettlementTranID = myEntities.Item(0).CreateSettlement(myEntitiesToPay, myEntities.Item(0), _SettlementBalances, sTokens(3), sTokens(2), _FromBankAccountID, sTokens(4), mySettlementTitle, _TargetBankAccountID, mySettlementNum, mySettlementType)
                LogSuccess()

            Else
                Throw New Exception("Unable to find fund.")
            End If
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Token 1 is the settlement's GUID reference and token 2 is passed to ReceiveSettlement. For a
    ''' check settlement, the check number is read from the check linked to the settlement.
    ''' </summary>
    Private Function ParseSettlementReceiptStep(ByVal sTokens() As String) As Object

        Dim mySettlements As New TransactionList
        Dim myCheckList As New TransactionList
        Dim myCheck As Transaction
        Dim myReceiptID As Long = 0
        Dim myCheckNum As Long = 0

        Try

            mySettlements.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, sTokens(1))

            If mySettlements.Count > 0 Then
                ' For settlement types other than Check, myCheckNum stays 0 when it is passed to
                ' ReceiveSettlement.
                If mySettlements.Item(0).SettlementType = Transaction.SettlementTypeEnum.Check Then
                    myCheckList.DBFind(True, TransactionList.DBFindEnum.SettlementCheckBySettlement, mySettlements.Item(0).TransactionID)
                    If myCheckList.Count > 0 Then
                        myCheck = myCheckList.Item(0)
                        myCheckNum = myCheck.CheckNumber
                    Else
                        Throw New Exception("Unable to find check.")
                    End If
                End If
                myReceiptID = FinancialEntity.ReceiveSettlement(myCheckNum, sTokens(2), mySettlements.Item(0).TransactionID)
                ' Loads the receipt transaction returned by ReceiveSettlement into myCheckList.
                myCheckList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, myReceiptID)
                LogSuccess()
            Else
                Throw New Exception("Unable to find settlement.")
            End If

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try


    End Function

    ''' <summary>
    ''' Token 1 identifies the fund and token 2 the user. If either lookup returns Nothing, the
    ''' resulting exception is logged as a failure by the catch.
    ''' </summary>
    Private Sub ParseFundAllowedUserStep(ByVal sTokens() As String)
        Try
            Dim myEntity As FinancialEntity
            Dim myUser As User

            myEntity = FindEntity(sTokens(1))
            myUser = FindUser(sTokens(2))

            myEntity.AllowedUserID = myUser.UserID
            myEntity.DBUpdate()
            LogSuccess()
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Empties the cleared-release list so a new ACH batch starts clean before any
    ''' ParseAddDebitCardStep calls.
    ''' </summary>
    Private Sub ParseBeginACHTransactionStep(ByVal sTokens() As String)

        Try
            _ClearedDebitCardReleases.Clear()
            LogSuccess()
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Token 1 is the card value and token 2 the dollar amount; a positive amount clears a release
    ''' and a negative one voids it. The match hash is built from the card value joined to the
    ''' amount in cents, so "1234" with "12.5" hashes the text "12341250".
    ''' </summary>
    Private Sub ParseAddDebitCardStep(ByVal sTokens() As String)

        Dim myDebitRelease As New DebitRelease
        Dim myFindSucceeded As Boolean = False
        Dim myDebitCardHash As String = ""

        myDebitCardHash = DebitReleaseList.ComputeHashValue(sTokens(1) & (CDbl(sTokens(2)) * 100))
        ' Positive amounts scan all uncleared releases, while zero or negative amounts load
        ' releases by card hash. Both paths still compare each release's hash in the loop below.
        If CDbl(sTokens(2)) > 0 Then
            _DebitCardReleases.DBFind(True, DebitReleaseList.DBFindEnum.AllUncleared, 0)
        Else
            _DebitCardReleases.DBFind(True, DebitReleaseList.DBFindEnum.ByCardHash, myDebitCardHash)

        End If


        For Each myDebitRelease In _DebitCardReleases

            If myDebitRelease.CardHash = myDebitCardHash Then

                Dim myTransactionList As New TransactionList
                myTransactionList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, myDebitRelease.TransactionID)

                ' A release matches when its transaction's cleared amount in dollars equals the
                ' token, or equals the negated token on a voided transaction. For example, token
                ' "-12.5" matches a voided transaction whose ClrAmount is 1250.
                If myTransactionList.Count > 0 AndAlso
                    ((myTransactionList.Item(0).ClrAmount / 100 = CDbl(sTokens(2))) OrElse (myTransactionList.Item(0).ClrAmount / 100 = -1 * CDbl(sTokens(2)) AndAlso myTransactionList.Item(0).IsVoided)) Then
                    'make sure that the debit card release is not already in the list
                    If _ClearedDebitCardReleases.Find(myDebitRelease.DebitReleaseID) Is Nothing AndAlso CDbl(sTokens(2)) > 0 Then
                        ' A positive match is added to the cleared list only if its DebitReleaseID
                        ' is not already there. A negative match is always added to the voided
                        ' list. A zero amount adds to neither list but still counts as a match.
                        _ClearedDebitCardReleases.AddRow(myDebitRelease.DataRow)
                    ElseIf CDbl(sTokens(2)) < 0 Then
                        _VoidedDebitCardReleases.AddRow(myDebitRelease.DataRow)
                    End If

                    myFindSucceeded = True
                End If

            End If

        Next

        ' The step fails only when no release matched; the message reports how many releases were
        ' examined.
        If myFindSucceeded Then
            LogSuccess(myFindSucceeded, "")
        Else
            LogSuccess(myFindSucceeded, "Out of " & _DebitCardReleases.Count & " releases, no matching debit card was found.")
        End If


    End Sub

    ''' <summary>
    ''' Builds one debit-card ACH transaction from the accumulated cleared and voided releases.
    ''' Token 1 is passed both before and after the current date, and the step fails when both lists
    ''' are empty.
    ''' </summary>
    Private Sub ParseEndACHTransactionStep(ByVal sTokens() As String)
        Try
            Dim myTransactionList As New TransactionList
            If _ClearedDebitCardReleases.Count > 0 Or _VoidedDebitCardReleases.Count > 0 Then
                myTransactionList.CreateDebitCardACHTransaction(_ClearedDebitCardReleases, _VoidedDebitCardReleases, sTokens(1), DateNow, sTokens(1))
                LogSuccess()
            Else
                LogSuccess(False, "No Cleared Debit Releases")
            End If

        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Token 1 is the item description, token 2 the property group name (the group is created if it
    ''' is missing), and token 3 an optional resident ResidentIDString to assign the item to.
    ''' </summary>
    Private Sub ParseCreatePropertyStep(ByVal sTokens() As String)


        Dim myNewResidentProperty As ResidentProperty = _PropertyItems.NewResidentProperty
        Dim myEntityList As New FinancialEntityList()
        Dim myPropertyGroupList As New PropertyGroupList
        Dim myPropertyGroup As PropertyGroup

        myPropertyGroupList.DBFind(PropertyGroupList.DBFindEnum.ByGroupName, sTokens(2))
        If myPropertyGroupList.Count > 0 Then

            myNewResidentProperty.PropertyGroupID = myPropertyGroupList.Item(0).PropertyGroupID

        Else
            myPropertyGroup = myPropertyGroupList.NewPropertyGroup
            myPropertyGroup.GroupName = sTokens(2)
            myPropertyGroup.PreBuiltLocations = False
            myPropertyGroup.DBNew()
            myNewResidentProperty.PropertyGroupID = myPropertyGroup.PropertyGroupID
        End If

        myNewResidentProperty.IsActive = True
        myNewResidentProperty.ItemDescription = sTokens(1)
        myNewResidentProperty.DateFacilityReceived = DateNow
        ' Each created item gets its own receive-batch GUID.
        myNewResidentProperty.GUIDFacilityReceiveBatch = Guid.NewGuid.ToString

        ' The item is inserted before any assignment is attempted.
        myNewResidentProperty.DBNew()

        ' An empty token 3 leaves the item unassigned. A resident that cannot be found also leaves
        ' the item unassigned without any failure being logged.
        If sTokens(3).Length > 0 Then
            myEntityList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, sTokens(3))
            If myEntityList.Count > 0 Then
                myNewResidentProperty.Assign(myEntityList.Item(0).EntityID, DateNow, "", Guid.NewGuid)
            End If
        End If

        LogSuccess()

    End Sub

    ''' <summary>
    ''' Token 1 is the property group name, token 2 the product order code, token 3 the inventory
    ''' location's ResidentIDString, and optional token 4 the allow-duplicates flag. The step links
    ''' the inventory product to the group, creating the group if needed.
    ''' </summary>
    Private Sub ParseSetProperty(ByVal sTokens() As String)


        Try
            Dim myProductList As New ProductList
            Dim myProduct As Product

            myProductList.DBFind(True, ProductList.DBFindEnum.ByOrderCode, sTokens(2))
            myProduct = myProductList.Item(0)

            Dim myInventoryProductList As New InventoryProductList
            Dim myInventoryProduct As InventoryProduct
            ' The inventory location is resolved from the in-memory InventoryLocations list, not
            ' from the database.
            Dim myFinancialEntity As FinancialEntity = Globals.GlobalSettings.InventoryLocations.Find(FinancialEntityList.FindEnum.ByResidentIDString, sTokens(3))
            myInventoryProductList.DBFind(True, InventoryProductList.MultiParameterDBFindEnum.ByInventoryAndProductIDs, myFinancialEntity.EntityID, myProduct.ProductID)
            myInventoryProduct = myInventoryProductList.Item(0)

            Dim myEntityList As New FinancialEntityList()
            Dim myPropertyGroupList As New PropertyGroupList
            Dim myPropertyGroup As PropertyGroup

            myPropertyGroupList.DBFind(PropertyGroupList.DBFindEnum.ByGroupName, sTokens(1))
            If myPropertyGroupList.Count > 0 Then

                myInventoryProduct.PropertyGroupID = myPropertyGroupList.Item(0).PropertyGroupID

            Else
                myPropertyGroup = myPropertyGroupList.NewPropertyGroup
                myPropertyGroup.GroupName = sTokens(1)
                ' The allow-duplicates flag is applied only when a new group is created; an
                ' existing group is left as it is.
                If sTokens.Length > 4 Then
                    Dim bAllowDuplicates As Boolean = CBool(sTokens(4))
                    If bAllowDuplicates Then
                        myPropertyGroup.AllowDuplicates = True
                    End If


                End If
                myPropertyGroup.PreBuiltLocations = False
                myPropertyGroup.DBNew()
                myInventoryProduct.PropertyGroupID = myPropertyGroup.PropertyGroupID
            End If
            myInventoryProduct.DBUpdate()

            ' After the update, the inventory product is reloaded from the database into the local
            ' variables.
            myInventoryProductList = New InventoryProductList
            myInventoryProductList.DBFind(True, InventoryProductList.MultiParameterDBFindEnum.ByInventoryAndProductIDs, myFinancialEntity.EntityID, myProduct.ProductID)
            myInventoryProduct = myInventoryProductList.Item(0)

            LogSuccess()
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Token 1 is the item description. Release is called only when exactly one item in
    ''' _PropertyItems matches.
    ''' </summary>
    Private Sub ParseReleasePropertyStep(ByVal sTokens() As String)
        Dim myResidentPropertyList As ResidentPropertyList = _PropertyItems

        ' Single quotes are doubled so a description containing an apostrophe still forms a valid
        ' filter literal.
        myResidentPropertyList.ActivateFilter("ItemDescription = '" & sTokens(1).Replace("'", "''") & "'")

        If myResidentPropertyList.Count > 0 Then
            If myResidentPropertyList.Count = 1 Then
                myResidentPropertyList.Item(0).Release("", DateNow, Guid.NewGuid)
                LogSuccess()
            Else
                LogSuccess(False, "More than one property item found with this description.")
            End If

        Else
            LogSuccess(False, "Property item not found!")
        End If

    End Sub

    ''' <summary>
    ''' Uses the same exact-one-match rule as ParseReleasePropertyStep, but calls Unassign instead
    ''' of Release.
    ''' </summary>
    Private Sub ParseUnassignPropertyStep(ByVal sTokens() As String)
        Dim myResidentPropertyList As ResidentPropertyList = _PropertyItems

        myResidentPropertyList.ActivateFilter("ItemDescription = '" & sTokens(1).Replace("'", "''") & "'")

        If myResidentPropertyList.Count > 0 Then
            If myResidentPropertyList.Count = 1 Then
                myResidentPropertyList.Item(0).Unassign()
                LogSuccess()
            Else
                LogSuccess(False, "More than one property item found with this description.")
            End If

        Else
            LogSuccess(False, "Property item not found!")
        End If

    End Sub


    ''' <summary>
    ''' Token 2 is the expected resident's ResidentIDString. An empty value or "0" means the item is
    ''' expected to have no entity assigned.
    ''' </summary>
    Private Sub ParseVerifyPropertyStep(ByVal sTokens() As String)

        Dim myResidentPropertyList As ResidentPropertyList = _PropertyItems
        myResidentPropertyList.ActivateFilter("ItemDescription = '" & sTokens(1).Replace("'", "''") & "'")

        If myResidentPropertyList.Count > 0 Then
            If myResidentPropertyList.Count = 1 Then

                Dim myEntityList As New FinancialEntityList
                ' An EntityID greater than 0 means the item is assigned. In that case the step
                ' passes only when token 2 names the same entity.
                If myResidentPropertyList.Item(0).EntityID > 0 Then
                    If sTokens(2).Length > 0 AndAlso sTokens(2) <> "0" Then
                        myEntityList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, sTokens(2))
                        If myEntityList.Count > 0 Then
                            If myEntityList.Item(0).EntityID <> myResidentPropertyList.Item(0).EntityID Then
                                LogSuccess(False, "This entity is not assigned the property item.")
                            Else
                                LogSuccess()
                            End If
                        End If
                    Else
                        LogSuccess(False, "This property has an entity assigned.")
                    End If
                Else
                    If sTokens(2).Length > 0 AndAlso sTokens(2) <> "0" Then
                        LogSuccess(False, "This property does not have an entity assigned.")
                    Else
                        LogSuccess()
                    End If

                End If
            Else
                LogSuccess(False, "More than one property item found with this description.")
            End If

        Else
            LogSuccess(False, "Property item not found!")
        End If

    End Sub
    ''' <summary>
    ''' Token 1 is the item description and token 2 the resident's ResidentIDString. The step passes
    ''' when any of the resident's released items has exactly that description.
    ''' </summary>
    Private Sub ParseVerifyPropertyReleased(ByVal sTokens() As String)
        Dim myEntityList As New FinancialEntityList()
        Dim myResidentProperyList As New ResidentPropertyList()
        Dim myEntity As FinancialEntity
        Dim myPropertyFound As Boolean = False

        myEntityList.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, sTokens(2))
        If myEntityList.Count > 0 Then
            myEntity = myEntityList.Item(0)
            myResidentProperyList.DBFind(True, ResidentPropertyList.DBFindEnum.ByEntityIDReleased, myEntity.EntityID, 0, 0)
            If myResidentProperyList.Count > 0 Then
                For Each myResidentProperty As ResidentProperty In myResidentProperyList
                    ' The comparison uses VB string equality, so case and spacing must match the
                    ' stored description exactly.
                    If myResidentProperty.ItemDescription = sTokens(1) Then myPropertyFound = True
                Next

                If myPropertyFound Then
                    LogSuccess()
                Else
                    LogSuccess(False, String.Format("Resident does not have {0} in released items", sTokens(1)))
                End If
            Else
                LogSuccess(False, "No Released property found for resident.")
            End If
        Else
            LogSuccess(False, String.Format("Resident {0} not found in system.", sTokens(2)))
        End If


    End Sub

    ''' <summary>
    ''' Token 1 identifies the entity and token 2 is the new per-diem type, written to the entity's
    ''' first customer detail row. Success is not logged here; only an exception is reported.
    ''' </summary>
    Private Sub ParseSetPerdiemTypeStep(ByVal sTokens() As String)

        Try
            Dim myEntity As FinancialEntity
            myEntity = FindEntity(sTokens(1)) 'assume entity exists
            Dim myCustomerDetailList As New CustomerDetailList
            myCustomerDetailList.DBFind(CustomerDetailList.DBFindEnum.ByEntityID, myEntity.EntityID)

            Dim myCustomerDetail As CustomerDetail
            myCustomerDetail = myCustomerDetailList.Item(0)
            myCustomerDetail.PerdiemType = CInt(sTokens(2))
            myCustomerDetail.DBUpdate()
            Return
        Catch ex As Exception
            LogSuccess(False, ex.Message)
        End Try

    End Sub

    Private Sub ParseDeleteDatabaseTransactionsStep(ByVal sTokens() As String)
        'not supported
        Return

    End Sub

End Class
