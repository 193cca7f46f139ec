' Records money received into a financial entity as a posted add transaction, then takes fees and
' deductions out of it and allocates the rest. The CashReceipt overloads form a chain: each fills
' in defaults for the parameters it lacks and forwards to a longer overload, ending at the full
' version, which does every step inside one database transaction and rolls all of it back if any
' step throws. The full version first checks the amount and the current user's rights. It may hand
' the whole receipt to a redirection entity. Otherwise it posts the receipt against a cash drawer,
' then either holds the funds or charges fees, work fees and rule-based deductions through
' ChargeBankingFee and BillInternal. Whatever is left over goes to normal or payroll allocation,
' and the receipt is exported to at most one deposit interface. The shared CreateCashReceiptDetail
' overloads only supply default arguments to the detail-writing routine.
Imports clDatabase
Imports log4net

Partial Public Class FinancialEntity
    Inherits TableBase
    Implements ISecurityItem
    '********************************************************
    'CashReceipt: This procedure is used to create a cash 
    'receipt transaction. Money taken in by CashEntities request
    'is creates a cash receipt created in this financial entity
    '********************************************************
    ''' <summary>
    ''' The short form the imports call: a cash receipt (today, when the dates are left out) with no
    ''' detail, number, fund redirection or work fee.
    ''' </summary>
    Public Function CashReceipt(ByVal Database As clDatabase.Database, ByVal MainTransaction As Transaction, ByVal Amount As Long, ByVal Comment As String, _
     Optional AddType As Transaction.AddTypeEnum = Transaction.AddTypeEnum.Cash, Optional ByVal DateWritten As Date = Nothing, Optional ByVal DatePosted As Date = Nothing, _
     Optional ByVal GUIDReference As String = "", Optional ByVal ReissueNumber As Long = 0, Optional ByVal OrigTransactionID As Long = 0, _
     Optional ByVal NoBillPayment As Boolean = False, Optional ByVal PayOffBillIDs() As Long = Nothing, Optional ByVal PayOffGUID As String = "", Optional ByVal OverrideCashDrawerID As Integer = 0) As Long
        ' An unset Date parameter holds the default Date value, so comparing it with Nothing
        ' detects an omitted date and replaces it with DateNow(); callers cannot pass the minimum
        ' date on purpose through this overload.
        If DateWritten = Nothing Then DateWritten = DateNow()
        If DatePosted = Nothing Then DatePosted = DateNow()
        ' Forwards with no detail, an empty number, fund redirection off and no work fee. Further
        ' down the chain BankingFee and SecondBankingFee both become True, so the drawer's
        ' configured fees still apply to this short form.
        Return CashReceipt(Database, MainTransaction, Amount, Comment, AddType, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, _
                           NoBillPayment, PayOffBillIDs, PayOffGUID, OverrideCashDrawerID, Nothing, "", False, 0)
    End Function

    ''' <summary>
    ''' Overload that adds detail, number, redirection and work fee; it treats the receipt as not
    ''' being a kiosk unload.
    ''' </summary>
    Public Function CashReceipt(ByVal Database As clDatabase.Database, ByVal MainTransaction As Transaction, ByVal Amount As Long, ByVal Comment As String, _
     AddType As Transaction.AddTypeEnum, ByVal DateWritten As Date, ByVal DatePosted As Date, _
     ByVal GUIDReference As String, ByVal ReissueNumber As Long, ByVal OrigTransactionID As Long, _
     ByVal NoBillPayment As Boolean, ByVal PayOffBillIDs() As Long, ByVal PayOffGUID As String, ByVal OverrideCashDrawerID As Integer, ByVal Detail As TransactionDetail, _
     ByVal Number As String, ByVal AllowFundRedirection As Boolean, ByVal WorkFee As Long) As Long

        ' IsKioskUnload is fixed to False here, so the user permission checks in the full version
        ' are always enforced for callers of this overload.
        Return CashReceipt(Database, MainTransaction, Amount, Comment, AddType, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, _
                           NoBillPayment, PayOffBillIDs, PayOffGUID, OverrideCashDrawerID, Detail, Number, AllowFundRedirection, False, WorkFee)

    End Function


    ''' <summary>
    ''' Overload that adds the kiosk-unload flag.
    ''' </summary>
    Public Function CashReceipt(ByVal Database As clDatabase.Database, ByVal MainTransaction As Transaction, ByVal Amount As Long, ByVal Comment As String, _
     AddType As Transaction.AddTypeEnum, ByVal DateWritten As Date, ByVal DatePosted As Date, _
     ByVal GUIDReference As String, ByVal ReissueNumber As Long, ByVal OrigTransactionID As Long, _
     ByVal NoBillPayment As Boolean, ByVal PayOffBillIDs() As Long, ByVal PayOffGUID As String, ByVal OverrideCashDrawerID As Integer, ByVal Detail As TransactionDetail, _
     Number As String, ByVal AllowFundRedirection As Boolean, ByVal IsKioskUnload As Boolean, ByVal WorkFee As Long) As Long

        ' Forwards with an empty depositor name and address and with BankingFee True, so the
        ' drawer's first banking fee is charged when it is configured.
        Return CashReceipt(Database, MainTransaction, Amount, Comment, AddType, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, _
                           NoBillPayment, PayOffBillIDs, PayOffGUID, OverrideCashDrawerID, Detail, Number, AllowFundRedirection, IsKioskUnload, _
                           String.Empty, String.Empty, True, WorkFee)

    End Function

    ''' <summary>
    ''' Overload that adds depositor details and the banking-fee switch. The redirection branch of
    ''' the full version calls this overload, with 22 arguments.
    ''' </summary>
    Public Function CashReceipt(ByVal Database As clDatabase.Database, ByVal MainTransaction As Transaction, ByVal Amount As Long, ByVal Comment As String, _
      AddType As Transaction.AddTypeEnum, ByVal DateWritten As Date, ByVal DatePosted As Date, _
      ByVal GUIDReference As String, ByVal ReissueNumber As Long, ByVal OrigTransactionID As Long, _
      ByVal NoBillPayment As Boolean, ByVal PayOffBillIDs() As Long, ByVal PayOffGUID As String, ByVal OverrideCashDrawerID As Integer, ByVal Detail As TransactionDetail, _
      Number As String, ByVal AllowFundRedirection As Boolean, ByVal IsKioskUnload As Boolean, ByVal Depositor As String, ByVal DepositorAddress As String, _
      ByVal BankingFee As Boolean, ByVal WorkFee As Long) As Long

        ' Savings collection is not bypassed by default, although the full version can still force
        ' a bypass from the user options.
        Return CashReceipt(Database, MainTransaction, Amount, Comment, AddType, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, _
                           NoBillPayment, PayOffBillIDs, PayOffGUID, OverrideCashDrawerID, Detail, Number, AllowFundRedirection, IsKioskUnload, _
                           Depositor, DepositorAddress, BankingFee, WorkFee, False)

    End Function

    ''' <summary>
    ''' Overload that adds the savings bypass flag.
    ''' </summary>
    Public Function CashReceipt(ByVal Database As clDatabase.Database, ByVal MainTransaction As Transaction, ByVal Amount As Long, ByVal Comment As String, _
      AddType As Transaction.AddTypeEnum, ByVal DateWritten As Date, ByVal DatePosted As Date, _
      ByVal GUIDReference As String, ByVal ReissueNumber As Long, ByVal OrigTransactionID As Long, _
      ByVal NoBillPayment As Boolean, ByVal PayOffBillIDs() As Long, ByVal PayOffGUID As String, ByVal OverrideCashDrawerID As Integer, ByVal Detail As TransactionDetail, _
      Number As String, ByVal AllowFundRedirection As Boolean, ByVal IsKioskUnload As Boolean, ByVal Depositor As String, ByVal DepositorAddress As String, _
      ByVal BankingFee As Boolean, ByVal WorkFee As Long, ByVal ByPassSavings As Boolean) As Long

        ' Forwards with funds not held, so fees, deductions and allocation all run.
        Return CashReceipt(Database, MainTransaction, Amount, Comment, AddType, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, _
                           NoBillPayment, PayOffBillIDs, PayOffGUID, OverrideCashDrawerID, Detail, Number, AllowFundRedirection, IsKioskUnload, _
                           Depositor, DepositorAddress, BankingFee, WorkFee, ByPassSavings, False, 0)

    End Function

    ''' <summary>
    ''' Overload that adds the hold-funds options.
    ''' </summary>
    Public Function CashReceipt(ByVal Database As clDatabase.Database, ByVal MainTransaction As Transaction, ByVal Amount As Long, ByVal Comment As String, _
       AddType As Transaction.AddTypeEnum, ByVal DateWritten As Date, ByVal DatePosted As Date, _
       ByVal GUIDReference As String, ByVal ReissueNumber As Long, ByVal OrigTransactionID As Long, _
       ByVal NoBillPayment As Boolean, ByVal PayOffBillIDs() As Long, ByVal PayOffGUID As String, ByVal OverrideCashDrawerID As Integer, ByVal Detail As TransactionDetail, _
       Number As String, ByVal AllowFundRedirection As Boolean, ByVal IsKioskUnload As Boolean, ByVal Depositor As String, ByVal DepositorAddress As String, _
       ByVal BankingFee As Boolean, ByVal WorkFee As Long, ByVal ByPassSavings As Boolean, ByVal HoldFunds As Boolean, ByVal HoldFundsRemoveDays As Integer) As Long

        ' Passes 27 arguments, so this goes straight to the overload that takes TransferCheck,
        ' with an empty hold GUID and TransferCheck False; it skips the 26-parameter overload.
        Return CashReceipt(Database, MainTransaction, Amount, Comment, AddType, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, _
                           NoBillPayment, PayOffBillIDs, PayOffGUID, OverrideCashDrawerID, Detail, Number, AllowFundRedirection, IsKioskUnload, _
                           Depositor, DepositorAddress, BankingFee, WorkFee, ByPassSavings, HoldFunds, HoldFundsRemoveDays, String.Empty, False)

    End Function

    ''' <summary>
    ''' This is another new version of the method which added a new parameter to avoid making a change to the old code it is replacing.
    ''' </summary>
    ''' <param name="Database"></param>
    ''' <param name="MainTransaction"></param>
    ''' <param name="Amount"></param>
    ''' <param name="Comment"></param>
    ''' <param name="AddType"></param>
    ''' <param name="DateWritten"></param>
    ''' <param name="DatePosted"></param>
    ''' <param name="GUIDReference"></param>
    ''' <param name="ReissueNumber"></param>
    ''' <param name="OrigTransactionID"></param>
    ''' <param name="NoBillPayment"></param>
    ''' <param name="PayOffBillIDs"></param>
    ''' <param name="PayOffGUID"></param>
    ''' <param name="OverrideCashDrawerID"></param>
    ''' <param name="Detail"></param>
    ''' <param name="Number"></param>
    ''' <param name="AllowFundRedirection"></param>
    ''' <param name="IsKioskUnload"></param>
    ''' <param name="Depositor"></param>
    ''' <param name="DepositorAddress"></param>
    ''' <param name="BankingFee"></param>
    ''' <param name="WorkFee"></param>
    ''' <param name="ByPassSavings"></param>
    ''' <param name="HoldFunds"></param>
    ''' <param name="HoldFundsRemoveDays"></param>
    ''' <param name="HoldGUIDReference"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CashReceipt(ByVal Database As clDatabase.Database, ByVal MainTransaction As Transaction, ByVal Amount As Long, ByVal Comment As String, _
          AddType As Transaction.AddTypeEnum, ByVal DateWritten As Date, ByVal DatePosted As Date, _
          ByVal GUIDReference As String, ByVal ReissueNumber As Long, ByVal OrigTransactionID As Long, _
          ByVal NoBillPayment As Boolean, ByVal PayOffBillIDs() As Long, ByVal PayOffGUID As String, ByVal OverrideCashDrawerID As Integer, ByVal Detail As TransactionDetail, _
          Number As String, ByVal AllowFundRedirection As Boolean, ByVal IsKioskUnload As Boolean, ByVal Depositor As String, ByVal DepositorAddress As String, _
          ByVal BankingFee As Boolean, ByVal WorkFee As Long, ByVal ByPassSavings As Boolean, ByVal HoldFunds As Boolean, ByVal HoldFundsRemoveDays As Integer, _
          ByVal HoldGUIDReference As String) As Long

        ' Forwards with TransferCheck False to the overload that adds it.
        Return CashReceipt(Database, MainTransaction, Amount, Comment, AddType, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, _
                           NoBillPayment, PayOffBillIDs, PayOffGUID, OverrideCashDrawerID, Detail, Number, AllowFundRedirection, IsKioskUnload, _
                           Depositor, DepositorAddress, BankingFee, WorkFee, ByPassSavings, HoldFunds, HoldFundsRemoveDays, HoldGUIDReference, False)


    End Function

    ''' <summary>
    ''' Overload that adds the transfer-check flag, which is passed on to IncomingCashAllocation.
    ''' </summary>
    Public Function CashReceipt(ByVal Database As clDatabase.Database, ByVal MainTransaction As Transaction, ByVal Amount As Long, ByVal Comment As String, _
        AddType As Transaction.AddTypeEnum, ByVal DateWritten As Date, ByVal DatePosted As Date, _
        ByVal GUIDReference As String, ByVal ReissueNumber As Long, ByVal OrigTransactionID As Long, _
        ByVal NoBillPayment As Boolean, ByVal PayOffBillIDs() As Long, ByVal PayOffGUID As String, ByVal OverrideCashDrawerID As Integer, ByVal Detail As TransactionDetail, _
        Number As String, ByVal AllowFundRedirection As Boolean, ByVal IsKioskUnload As Boolean, ByVal Depositor As String, ByVal DepositorAddress As String, _
        ByVal BankingFee As Boolean, ByVal WorkFee As Long, ByVal ByPassSavings As Boolean, ByVal HoldFunds As Boolean, ByVal HoldFundsRemoveDays As Integer, _
        ByVal HoldGUIDReference As String, ByVal TransferCheck As Boolean) As Long

        ' SecondBankingFee defaults to True, so a drawer with a second fee above zero charges it
        ' as well as the first fee.
        Return CashReceipt(Database, MainTransaction, Amount, Comment, AddType, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, _
                           NoBillPayment, PayOffBillIDs, PayOffGUID, OverrideCashDrawerID, Detail, Number, AllowFundRedirection, IsKioskUnload, _
                           Depositor, DepositorAddress, BankingFee, WorkFee, ByPassSavings, HoldFunds, HoldFundsRemoveDays, HoldGUIDReference, TransferCheck, True)

    End Function

    ''' <summary>
    ''' Overload that adds the second-fee switch.
    ''' </summary>
    Public Function CashReceipt(ByVal Database As clDatabase.Database, ByVal MainTransaction As Transaction, ByVal Amount As Long, ByVal Comment As String, _
        AddType As Transaction.AddTypeEnum, ByVal DateWritten As Date, ByVal DatePosted As Date, _
        ByVal GUIDReference As String, ByVal ReissueNumber As Long, ByVal OrigTransactionID As Long, _
        ByVal NoBillPayment As Boolean, ByVal PayOffBillIDs() As Long, ByVal PayOffGUID As String, ByVal OverrideCashDrawerID As Integer, ByVal Detail As TransactionDetail, _
        Number As String, ByVal AllowFundRedirection As Boolean, ByVal IsKioskUnload As Boolean, ByVal Depositor As String, ByVal DepositorAddress As String, _
        ByVal BankingFee As Boolean, ByVal WorkFee As Long, ByVal ByPassSavings As Boolean, ByVal HoldFunds As Boolean, ByVal HoldFundsRemoveDays As Integer, _
        ByVal HoldGUIDReference As String, ByVal TransferCheck As Boolean, ByVal SecondBankingFee As Boolean) As Long

        ' Defaults to not paying bonds, so the bond-fee branch in the full version is never taken
        ' from this overload.
        Return CashReceipt(Database, MainTransaction, Amount, Comment, AddType, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, _
                           NoBillPayment, PayOffBillIDs, PayOffGUID, OverrideCashDrawerID, Detail, Number, AllowFundRedirection, IsKioskUnload, _
                           Depositor, DepositorAddress, BankingFee, WorkFee, ByPassSavings, HoldFunds, HoldFundsRemoveDays, HoldGUIDReference, TransferCheck, _
                           SecondBankingFee, BondPaymentActivity.NotPayingBonds)

    End Function

    ''' <summary>
    ''' Overload that adds the bond-payment activity.
    ''' </summary>
    Public Function CashReceipt(ByVal Database As clDatabase.Database, ByVal MainTransaction As Transaction, ByVal Amount As Long, ByVal Comment As String, _
       AddType As Transaction.AddTypeEnum, ByVal DateWritten As Date, ByVal DatePosted As Date, _
       ByVal GUIDReference As String, ByVal ReissueNumber As Long, ByVal OrigTransactionID As Long, _
       ByVal NoBillPayment As Boolean, ByVal PayOffBillIDs() As Long, ByVal PayOffGUID As String, ByVal OverrideCashDrawerID As Integer, ByVal Detail As TransactionDetail, _
       Number As String, ByVal AllowFundRedirection As Boolean, ByVal IsKioskUnload As Boolean, ByVal Depositor As String, ByVal DepositorAddress As String, _
       ByVal BankingFee As Boolean, ByVal WorkFee As Long, ByVal ByPassSavings As Boolean, ByVal HoldFunds As Boolean, ByVal HoldFundsRemoveDays As Integer, _
       ByVal HoldGUIDReference As String, ByVal TransferCheck As Boolean, ByVal SecondBankingFee As Boolean, ByVal BondPayment As FinancialEntity.BondPaymentActivity) As Long

        ' Empty deduction rules and interval table, zero gross total and sub type, and no ATM fees
        ' payment: the deduction loop is skipped and the regular fee path is used unless bonds are
        ' being paid.
        Return CashReceipt(Database, MainTransaction, Amount, Comment, AddType, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, _
                           NoBillPayment, PayOffBillIDs, PayOffGUID, OverrideCashDrawerID, Detail, Number, AllowFundRedirection, IsKioskUnload, _
                           Depositor, DepositorAddress, BankingFee, WorkFee, ByPassSavings, HoldFunds, HoldFundsRemoveDays, HoldGUIDReference, TransferCheck, _
                           SecondBankingFee, BondPayment, New DeductionRuleList(), New Hashtable, 0, 0, False)
    End Function
    ''' <summary>
    ''' This is a new version of the method which added a new paremeter to avoid making a change to the old code it is replacing.
    ''' </summary>
    ''' <param name="Database"></param>
    ''' <param name="MainTransaction"></param>
    ''' <param name="Amount"></param>
    ''' <param name="Comment"></param>
    ''' <param name="AddType"></param>
    ''' <param name="DateWritten"></param>
    ''' <param name="DatePosted"></param>
    ''' <param name="GUIDReference"></param>
    ''' <param name="ReissueNumber"></param>
    ''' <param name="OrigTransactionID"></param>
    ''' <param name="NoBillPayment"></param>
    ''' <param name="PayOffBillIDs"></param>
    ''' <param name="PayOffGUID"></param>
    ''' <param name="OverrideCashDrawerID"></param>
    ''' <param name="Detail"></param>
    ''' <param name="Number"></param>
    ''' <param name="AllowFundRedirection"></param>
    ''' <param name="IsKioskUnload"></param>
    ''' <param name="Depositor"></param>
    ''' <param name="DepositorAddress"></param>
    ''' <param name="BankingFee"></param>
    ''' <param name="WorkFee"></param>
    ''' <param name="ByPassSavings"></param>
    ''' <param name="HoldFunds"></param>
    ''' <param name="HoldFundsRemoveDays"></param>
    ''' <param name="HoldGUIDReference"></param>
    ''' <param name="TransferCheck"></param>
    ''' <param name="SecondBankingFee"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CashReceipt(ByVal Database As clDatabase.Database, ByVal MainTransaction As Transaction, ByVal Amount As Long, ByVal Comment As String, _
        AddType As Transaction.AddTypeEnum, ByVal DateWritten As Date, ByVal DatePosted As Date, _
        ByVal GUIDReference As String, ByVal ReissueNumber As Long, ByVal OrigTransactionID As Long, _
        ByVal NoBillPayment As Boolean, ByVal PayOffBillIDs() As Long, ByVal PayOffGUID As String, ByVal OverrideCashDrawerID As Integer, ByVal Detail As TransactionDetail, _
        Number As String, ByVal AllowFundRedirection As Boolean, ByVal IsKioskUnload As Boolean, ByVal Depositor As String, ByVal DepositorAddress As String, _
        ByVal BankingFee As Boolean, ByVal WorkFee As Long, ByVal ByPassSavings As Boolean, ByVal HoldFunds As Boolean, ByVal HoldFundsRemoveDays As Integer, _
        ByVal HoldGUIDReference As String, ByVal TransferCheck As Boolean, ByVal SecondBankingFee As Boolean, ByVal BondPayment As FinancialEntity.BondPaymentActivity, _
        ByVal DeductionRules As DeductionRuleList, ByVal IntervalWorked As Hashtable, ByVal GrossTotal As Integer, ByVal SubType As TransactionDetail.SubTypeEnum, ByVal IsATMCashFeesPayment As Boolean) As Long

        ' Created by the transaction factory inside the Try block, and handed back to the factory
        ' on both the success path and the failure path.
        Dim oReceiptTransaction As Transaction
        ' Running total of everything taken out of the receipt before allocation: the first
        ' banking or bond or fees-payment fee, plus work fee and deduction payments added later.
        Dim bankingFeePaid As Integer = 0
        Dim secondBankingFeePaid As Integer = 0

        Dim oDrawer As CashDrawer

        'Make sure money is in
        If Amount <= 0 And AddType <> libLockdown.Transaction.AddTypeEnum.Import Then Throw New Exception("Invalid cash receipt amount.")

        ' The entity group decides which user right is needed. Residents need ReceiveMoney; other
        ' entities need FundReceiveMoney, with further exceptions. A kiosk unload skips every one
        ' of these checks.
        If EntityGroup = EntityGroupEnum.Resident Then
            ' Throws only when the user lacks ReceiveMoney and the receipt is not a kiosk unload.
            If Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.ReceiveMoney) And Not IsKioskUnload Then
                Throw New SecurityException
            End If
        Else
            ' And and AndAlso share one precedence level, so this reads left to right. It throws
            ' when the user lacks FundReceiveMoney and this is not a kiosk unload, unless the user
            ' holds PreBooking and this entity is the configured pre-booking fund.
            If Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.FundReceiveMoney) And Not IsKioskUnload AndAlso (Not GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.PreBooking) OrElse EntityID <> GlobalSettings.UserOptions.PreBookingFundID) Then
                Throw New SecurityException
            End If

            'Check to see if entity allows access to this user id
            If AllowedUserID <> 0 And Not (GlobalSettings.CurrentUser.UserID = AllowedUserID Or GlobalSettings.CurrentUser.BelongsToGroup(AllowedUserID)) Then
                ' The entity is restricted to one user or group ID, and the current user is
                ' neither that user nor in that group; kiosk unloads are let through anyway.
                If Not IsKioskUnload Then
                    Throw New SecurityException
                End If
            End If
        End If

        'Check if other receiving entity than main needed; i.e. if the current entity is Savings and the resident wants the money in his spending
        Dim oRedirectTo As FinancialEntity = CashReceiptFundForRedirection()

        ' Redirection needs both a target entity and the caller's permission. The check runs
        ' before JoinTransaction, so nothing is written against this entity when the money goes
        ' elsewhere.
        If Not oRedirectTo Is Nothing And AllowFundRedirection Then
            ' Prefixes the comment with this entity's display name and DOC number, so the receipt
            ' posted on the target entity still shows whose money it was.
            Comment = "Resident #" & DisplayName & " DOC #" & DOCNumber & " : " & Comment
            ' A detail is created on demand so that the originating entity ID can be stored with
            ' the redirected receipt.
            If Detail Is Nothing Then Detail = New TransactionDetail
            Detail.RedirectEntityId = EntityID
            ' The target entity runs the whole receipt, including its own permission checks. Fund
            ' redirection is passed as False, which stops a second hop. Bill payment, payoff IDs,
            ' number, hold funds, deductions and savings bypass all drop to their defaults on the
            ' target.
            Return oRedirectTo.CashReceipt(Database, MainTransaction, Amount, Comment, AddType, DateWritten, DatePosted, GUIDReference, ReissueNumber, OrigTransactionID, _
                                           False, Nothing, "", OverrideCashDrawerID, Detail, "", False, IsKioskUnload, "", "", BankingFee, WorkFee)
        End If

        ' Every write from here to the commit belongs to one database transaction; any exception
        ' rolls it back and is rethrown to the caller.
        Try
            'Start processing
            Database.JoinTransaction()

            'Create and initiate the new transaction
            oReceiptTransaction = GlobalSettings.TransactionFactory.NewTransaction
            ' Write and cleared amounts are both the full receipt amount, and the receipt is
            ' marked posted straight away; fees and allocations are recorded later as separate
            ' transactions.
            oReceiptTransaction.PrimaryEntityID = EntityID
            oReceiptTransaction.Type = Transaction.TransactionType.Add
            oReceiptTransaction.AddType = AddType
            oReceiptTransaction.WriteAmount = Amount
            oReceiptTransaction.ClrAmount = Amount
            oReceiptTransaction.CommentOrig = Comment
            oReceiptTransaction.IsPosted = True
            oReceiptTransaction.ReissueNumber = ReissueNumber
            oReceiptTransaction.OrigTransactionID = OrigTransactionID
            oReceiptTransaction.DateWritten = DateWritten
            oReceiptTransaction.DatePosted = DatePosted

            'Set the cash drawer for the transaction
            'Since this is a cash receipt money must be coming in so the cash
            'drawer from the session carries the money
            If OverrideCashDrawerID >= 1 Then oReceiptTransaction.CashDrawerID = OverrideCashDrawerID

            'Assign cash drawer and bank account
            If oReceiptTransaction.CashDrawerID = GlobalSettings.CashDrawer.CashDrawerID Then
                ' The session's drawer is reused when the IDs match, which avoids a database
                ' lookup.
                oDrawer = GlobalSettings.CashDrawer
            Else
                ' Any other drawer ID, whether set by the override or by the factory, is loaded by
                ' ID, and an unknown ID aborts the receipt.
                Dim CashDrawerList As New CashDrawerList
                CashDrawerList.DBFind(CashDrawerList.DBFindEnum.ByID, oReceiptTransaction.CashDrawerID)
                If CashDrawerList.Count > 0 Then
                    oDrawer = CashDrawerList.Item(0)
                Else
                    Throw New Exception("Cannot find cash drawer.")
                End If
            End If
            ' The receipt's bank account always follows the drawer, and fee and deduction bills
            ' below reuse this account.
            oReceiptTransaction.BankAccountID = oDrawer.BankAccountID

            'Assign the reference GUID and parent transaction
            If GUIDReference.Length > 0 Then oReceiptTransaction.GUIDReference = GUIDReference
            ' Links the receipt under the caller's main transaction when one is given.
            If Not MainTransaction Is Nothing Then oReceiptTransaction.ParentTransactionID = MainTransaction.TransactionID

            'Create the transaction
            oReceiptTransaction.DBNew(Nothing)
            ' The receipt must exist in the database and be posted before the bills below refer to
            ' it as their source transaction.
            oReceiptTransaction.Post()

            'handle holding funds
            If HoldFunds Then

                ' Holding funds records the detail with zero fees, because this branch charges no
                ' banking fee, work fee or deduction and does no allocation. The money is held for
                ' HoldFundsRemoveDays instead.
                If EntityGroup = EntityGroupEnum.Resident Then
                    CreateCashReceiptDetail(Detail, Number, Depositor, DepositorAddress, bankingFeePaid, oReceiptTransaction, secondBankingFeePaid, Me)
                Else
                    CreateCashReceiptDetail(Detail, Number, Depositor, DepositorAddress, bankingFeePaid, oReceiptTransaction, secondBankingFeePaid)
                End If
                ' Only the hold comment differs by receipt type. CInt throws an OverflowException
                ' for amounts above Integer.MaxValue, which rolls back the receipt.
                If AddType = libLockdown.Transaction.AddTypeEnum.Check Then
                    Me.HoldFunds(oReceiptTransaction, CInt(Amount), HoldFundsRemoveDays, "Funds held on check receipt: " & Comment, DateWritten, DatePosted, HoldGUIDReference, CInt(oReceiptTransaction.BankAccountID))
                ElseIf AddType = libLockdown.Transaction.AddTypeEnum.MoneyOrder Then
                    Me.HoldFunds(oReceiptTransaction, CInt(Amount), HoldFundsRemoveDays, "Funds held on MO receipt: " & Comment, DateWritten, DatePosted, HoldGUIDReference, CInt(oReceiptTransaction.BankAccountID))
                Else
                    Me.HoldFunds(oReceiptTransaction, CInt(Amount), HoldFundsRemoveDays, "Funds held on cash receipt: " & Comment, DateWritten, DatePosted, HoldGUIDReference, CInt(oReceiptTransaction.BankAccountID))
                End If

            Else
                'Charge the banking fee
                If BondPayment = FinancialEntity.BondPaymentActivity.PayingBonds AndAlso oDrawer.BondFeeEnabled AndAlso BankingFee Then
                    ' The bond path replaces both regular fees. When the bond fee is zero nothing
                    ' is charged, and the regular branches are not tried.
                    If oDrawer.BondFee > 0 Then
                        bankingFeePaid = ChargeBankingFee(DateWritten, DatePosted, GUIDReference, oDrawer, oReceiptTransaction, FinancialEntity.BankingFeeTypes.BondFee)
                    End If
                ElseIf IsATMCashFeesPayment AndAlso oDrawer.AltFeesFeeEnabled AndAlso BankingFee Then
                    ' The fees-payment fee is charged without a zero check here; ChargeBankingFee
                    ' caps it by both the drawer amount and the receipt amount.
                    bankingFeePaid = ChargeBankingFee(DateWritten, DatePosted, GUIDReference, oDrawer, oReceiptTransaction, FinancialEntity.BankingFeeTypes.FeesPaymentFee)
                Else
                    ' Example: with a drawer BankingFee of 300, SecondBankingFee of 100 and a
                    ' receipt of 5000 above the minimum, the first call returns 300 and the second
                    ' returns 100.
                    If oDrawer.BankingFee > 0 And BankingFee Then
                        bankingFeePaid = ChargeBankingFee(DateWritten, DatePosted, GUIDReference, oDrawer, oReceiptTransaction, FinancialEntity.BankingFeeTypes.FirstBankingFee)
                    End If

                    If oDrawer.SecondBankingFee > 0 And SecondBankingFee Then
                        secondBankingFeePaid = ChargeBankingFee(DateWritten, DatePosted, GUIDReference, oDrawer, oReceiptTransaction, FinancialEntity.BankingFeeTypes.SecondBankingFee)
                    End If
                End If

                ' Entering the cash receipt detail transaction for printing checks and just recording the number of checks which we don't print.
                If EntityGroup = EntityGroupEnum.Resident Then
                    ' Residents pass themselves, the gross total and the sub type, so the detail
                    ' can carry payroll context; other entities pass no resident.
                    CreateCashReceiptDetail(Detail, Number, Depositor, DepositorAddress, bankingFeePaid, oReceiptTransaction, secondBankingFeePaid, Me, GrossTotal, SubType)
                Else
                    CreateCashReceiptDetail(Detail, Number, Depositor, DepositorAddress, bankingFeePaid, oReceiptTransaction, secondBankingFeePaid, Nothing)
                End If
                ' The work fee is billed from the receipt to the fund set in the user options. A
                ' missing fund throws, which rolls back the whole receipt.
                If WorkFee > 0 Then
                    'Work Release fee processing
                    Dim FinancialEntityList As New FinancialEntityList
                    Dim oWorkReleaseTransactionList As New TransactionList
                    Dim nWorkReleaseTransactionId As Integer = 0
                    FinancialEntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, GlobalSettings.UserOptions.WorkReleaseFeeFundID)
                    Dim WorkReleaseFund As FinancialEntity
                    If FinancialEntityList.Count > 0 Then
                        WorkReleaseFund = FinancialEntityList.Item(0)
                    Else
                        Throw New Exception("Missing Work Release fund; please set the fund to collect fees in the program options.")
                    End If
                    ' BillInternal returns the ID of the bill it creates. The payments made
                    ' against that bill are then looked up to learn how much was actually taken
                    ' from the receipt.
                    nWorkReleaseTransactionId = BillInternal(oReceiptTransaction, WorkReleaseFund, WorkFee, "Per Diem Charges", Transaction.BillTypeEnum.SalesFees, CInt(oReceiptTransaction.BankAccountID), 0, DateWritten, DatePosted, GUIDReference, 0, 0, 0, True, 0, True, False, True, Nothing, 0, 0)
                    ' Only the first payment's cleared amount is added to bankingFeePaid, so it is
                    ' subtracted from the amount left for allocation.
                    oWorkReleaseTransactionList.DBFind(True, TransactionList.DBFindEnum.BillPaymentsForBillID, nWorkReleaseTransactionId)
                    If oWorkReleaseTransactionList.Count > 0 Then
                        'Charge Work Release funtion against resident
                        bankingFeePaid = bankingFeePaid + oWorkReleaseTransactionList.Item(0).ClrAmount
                    End If
                End If

                ' Each rule computes its own deduction from the gross total and the receipt
                ' amount, and the same remainder variable is passed to every rule in list order.
                If DeductionRules.Count > 0 Then
                    'Deduction fee processing
                    Dim remainder As Integer = 0

                    ' One list is reused for every rule; each DBFind reloads it with that rule's
                    ' fund.
                    Dim FinancialEntityList As New FinancialEntityList()
                    For Each deductionRule As DeductionRule In DeductionRules

                        Dim nDeductionAmount As Integer = 0
                        Dim nTransactionId As Integer = 0
                        Dim oTransactionList As New TransactionList()
                        Dim DeductionFund As FinancialEntity = Nothing
                        'Determine amount to be deducted via the deduction rule.
                        Select Case deductionRule.DeductionRuleType
                            Case DeductionRule.WRDeductionRuleEnum.Fixed_Amount
                                ' Rule types not listed in this Select leave the deduction at zero
                                ' and are skipped.
                                nDeductionAmount = deductionRule.GetCalculateInterface.CalculateDeduction(GrossTotal, CInt(Amount), remainder)
                            Case DeductionRule.WRDeductionRuleEnum.Fixed_Amount_On_Interval
                                ' Only the interval-based fixed amount also receives the hours or
                                ' intervals worked.
                                nDeductionAmount = deductionRule.GetCalculateInterface.CalculateDeduction(GrossTotal, CInt(Amount), remainder, IntervalWorked)
                            Case DeductionRule.WRDeductionRuleEnum.Percentage
                                nDeductionAmount = deductionRule.GetCalculateInterface.CalculateDeduction(GrossTotal, CInt(Amount), remainder)
                            Case DeductionRule.WRDeductionRuleEnum.Percentage_With_Minimum
                                nDeductionAmount = deductionRule.GetCalculateInterface.CalculateDeduction(GrossTotal, CInt(Amount), remainder)
                        End Select

                        'try to deduct an amount, if applicable.
                        If nDeductionAmount > 0 Then
                            FinancialEntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, deductionRule.FundID)
                            If FinancialEntityList.Count > 0 Then
                                DeductionFund = FinancialEntityList.Item(0)
                                ' An inactive deduction fund aborts and rolls back the entire
                                ' receipt rather than skipping that one rule.
                                If DeductionFund.IsActive = False Then
                                    Throw New Exception(DeductionFund.Name & " is inactive.  Can not process deduction " & deductionRule.Name & ".")
                                End If
                                ' Bills the deduction from the receipt to the rule's fund, under
                                ' the rule's display comment as the bill text.
                                nTransactionId = BillInternal(oReceiptTransaction, DeductionFund, nDeductionAmount, deductionRule.DisplayComment, Transaction.BillTypeEnum.SalesFees, CInt(oReceiptTransaction.BankAccountID), 0, DateWritten, DatePosted, GUIDReference, 0, 0, 0, True, 0, False, False, True, Nothing, 0, 0)
                                ' As with the work fee, the cleared amount of the first payment on
                                ' the new bill is what counts as deducted.
                                oTransactionList.DBFind(True, TransactionList.DBFindEnum.BillPaymentsForBillID, nTransactionId)
                                If oTransactionList.Count > 0 Then
                                    'Charge Deduction function against resident
                                    bankingFeePaid = bankingFeePaid + oTransactionList(0).ClrAmount
                                End If
                            Else
                                Throw New Exception("Missing fund for deduction " & deductionRule.Name)
                            End If
                        End If
                    Next
                End If 'End Deduction Processing 

                'Save savings if deposit is greater than the banking fee
                If ((Amount - bankingFeePaid - secondBankingFeePaid) > 0) AndAlso (AddType <> Transaction.AddTypeEnum.Payroll) Then
                    ' Example: Amount 10000, first fee 300, second fee 100 and a work fee payment
                    ' of 500 leave 9100 to allocate. With CollectSavingsForPayrollOnly on, savings
                    ' are bypassed for every non-payroll receipt whatever the caller passed.
                    If GlobalSettings.UserOptions.CollectSavingsForPayrollOnly = True Then
                        ByPassSavings = True
                    End If
                    ' Only a positive remainder is allocated; when fees and deductions use up the
                    ' whole receipt, no allocation happens.
                    IncomingCashAllocation(Database, (Amount - bankingFeePaid - secondBankingFeePaid), oReceiptTransaction, NoBillPayment, PayOffBillIDs, PayOffGUID, ByPassSavings, TransferCheck)
                ElseIf ((Amount - bankingFeePaid - secondBankingFeePaid) > 0) AndAlso (AddType = Transaction.AddTypeEnum.Payroll) Then
                    ' Payroll receipts go through the payroll allocation instead of
                    ' IncomingCashAllocation, so ByPassSavings, NoBillPayment, PayOffBillIDs and
                    ' TransferCheck have no effect on them.
                    WVPayrollAllocation(oReceiptTransaction, (Amount - bankingFeePaid - secondBankingFeePaid), DateWritten, DatePosted, Nothing, True, 0)

                    Dim TransactionList As New TransactionList
                    Dim bCollectSavings As Boolean = False
                    ' Under the WV deduction format, each site fund marked for average-balance
                    ' payroll collection is tried at most once per 20 days per resident.
                    If GlobalSettings.UserOptions.PayrollDeductionFormat = PayrollDeductionFormat.WV Then
                        For Each SiteFund As FinancialEntity In GlobalSettings.SiteFunds
                            If SiteFund.AvgBalancePayrollCollection = True Then
                                ' Loads all bill payments, then filters them in memory to
                                ' non-voided ones from this entity to this site fund, newest
                                ' first.
                                TransactionList.DBFind(True, TransactionList.DBFindEnum.BillPaymentsALL, 0)
                                ' With no earlier payment the date stays at this fixed old value,
                                ' so the day gap is well over 20 and collection happens.
                                Dim dLastChargeForResidentDate As Date = #01/01/1902#
                                TransactionList.ActivateFilter("PrimaryEntityID = " & EntityID & " and SecEntityID = " & SiteFund.EntityID & " and IsVoided = 0", "DateWritten DESC")
                                If TransactionList.Count > 0 Then
                                    dLastChargeForResidentDate = TransactionList.Item(0).DateWritten
                                End If
                                ' Measured from the current clock rather than from DateWritten. A
                                ' payment exactly 20 days old does not allow another collection;
                                ' 21 days does.
                                If Date.Now.Subtract(dLastChargeForResidentDate).Days > 20 Then
                                    bCollectSavings = True
                                Else
                                    bCollectSavings = False
                                End If
                                If bCollectSavings = True Then
                                    ' Pays bills for this site fund from the main balance, using
                                    ' the session drawer's bank account rather than the receipt's.
                                    AttemptBillPayments(oReceiptTransaction, FinancialEntity.BillPaymentTypeEnum.MainBalance, GlobalSettings.CashDrawer.BankAccountID, True, True, False, 0, 0, False, SiteFund, 0, 0)
                                End If
                            End If
                        Next
                    End If
                End If
            End If

            Dim oPrevatekDepositIO As PrevatekDepositIO
            ' At most one deposit interface receives the export, tried in this order. Imported
            ' receipts are never exported. The export runs before the commit, so an export that
            ' throws also rolls back the receipt.
            If GlobalSettings.UserOptions.PrevatekDepositInterfaceEnabled = True And AddType <> Transaction.AddTypeEnum.Import Then
                oPrevatekDepositIO = New PrevatekDepositIO
                oPrevatekDepositIO.Export(oReceiptTransaction)
            ElseIf GlobalSettings.UserOptions.GenericDepositInterfaceEnabled = True And AddType <> Transaction.AddTypeEnum.Import Then
                Dim oDepositIO As New GenericDepositIO
                oDepositIO.Export(oReceiptTransaction)
            ElseIf GlobalSettings.UserOptions.JailTrackerDepositInterfaceEnabled = True And AddType <> Transaction.AddTypeEnum.Import Then
                Dim oDepositIO As New clJailTrackerDepositIO
                oDepositIO.Export(oReceiptTransaction)
            End If

            ' Commits the receipt and every fee, deduction, hold and allocation made above as one
            ' unit.
            Database.CommitTransaction()

            ' The caller gets the new receipt's transaction ID; when the receipt was redirected,
            ' the ID comes from the target entity's receipt instead.
            CashReceipt = oReceiptTransaction.TransactionID

            GlobalSettings.TransactionFactoryDiscard(oReceiptTransaction)
        Catch obException As Exception
            ' On failure the whole receipt is rolled back, the return value is set to zero and the
            ' original exception is rethrown, so callers see the exception rather than the zero.
            Database.RollbackTransaction()
            CashReceipt = 0
            GlobalSettings.TransactionFactoryDiscard(oReceiptTransaction)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Bills one fee from a receipt to the drawer's fee fund for that fee type and returns the
    ''' amount counted against the receipt. FeeType is passed ByRef but is only read.
    ''' </summary>
    Public Function ChargeBankingFee(ByVal DateWritten As Date, ByVal DatePosted As Date, ByVal GUIDReference As String, _
                        ByVal CashDrawer As CashDrawer, ByVal oTransaction As Transaction, ByRef FeeType As FinancialEntity.BankingFeeTypes) As Integer

        Dim FinancialEntityList As New FinancialEntityList
        Dim nBankingFeeID As Integer
        Dim arSkipLink As ArrayList


        ' Each fee type has its own fund on the drawer. A fee type outside these four leaves the
        ' list empty, so the method throws below.
        If FeeType = FinancialEntity.BankingFeeTypes.FirstBankingFee Then
            FinancialEntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, CashDrawer.BankingFeeFundID)
        ElseIf FeeType = FinancialEntity.BankingFeeTypes.SecondBankingFee Then
            FinancialEntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, CashDrawer.SecondBankingFeeFundID)
        ElseIf FeeType = FinancialEntity.BankingFeeTypes.BondFee Then
            FinancialEntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, CashDrawer.BondFeeFundID)
        ElseIf FeeType = FinancialEntity.BankingFeeTypes.FeesPaymentFee Then
            FinancialEntityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, CashDrawer.FeesFeeFundID)
        End If

        Dim BankingFee As FinancialEntity
        If FinancialEntityList.Count > 0 Then
            BankingFee = FinancialEntityList.Item(0)
        Else
            Throw New Exception("Missing fee fund for cash drawer.")
        End If

        Dim nMaxFee As Integer
        Dim nTransType As Integer
        Dim CashDrawers As New CashDrawerList
        Dim oCashDrawer As CashDrawer

        Select Case FeeType
            Case FinancialEntity.BankingFeeTypes.FirstBankingFee
                nMaxFee = CashDrawer.BankingFee
            Case FinancialEntity.BankingFeeTypes.SecondBankingFee
                nMaxFee = CashDrawer.SecondBankingFee
            Case FinancialEntity.BankingFeeTypes.BondFee
                nMaxFee = CashDrawer.BondFee
            Case FinancialEntity.BankingFeeTypes.FeesPaymentFee
                nMaxFee = CashDrawer.AltFeesFee
            Case Else
                Throw New Exception("Invalid fee type specified")
        End Select

        ' Bond fees ignore the drawer's minimum amount. Every other fee needs ClrAmount of at
        ' least MinAmtForBankingFee, or the result is 0.
        If (oTransaction.ClrAmount >= CashDrawer.MinAmtForBankingFee OrElse FeeType = BankingFeeTypes.BondFee) Then
            ' The fee is capped by the receipt. Example: with a fee of 300, a receipt of 2000
            ' returns 300, and with the minimum at 0 a receipt of 200 returns 200.
            If oTransaction.ClrAmount >= nMaxFee Then
                ChargeBankingFee = nMaxFee
            Else
                ChargeBankingFee = oTransaction.ClrAmount
            End If
        Else
            ChargeBankingFee = 0
        End If

        ' Collects the IDs of all booking-kiosk drawers once, without duplicates, to classify this
        ' drawer.
        CashDrawers.DBFind(CashDrawerList.DBFindEnum.AllBookingKiosk, "")

        arSkipLink = New ArrayList
        For Each oCashDrawer In CashDrawers
            If Not arSkipLink.Contains(oCashDrawer.CashDrawerID) Then
                arSkipLink.Add(oCashDrawer.CashDrawerID)
            End If
        Next

        ' A kiosk drawer that is not a booking kiosk bills the kiosk fee types. Bond fees share
        ' the first fee's kiosk type.
        If (CashDrawer.IsKiosk = True) AndAlso (arSkipLink.Contains(CashDrawer.CashDrawerID) = False) Then
            If FeeType = BankingFeeTypes.FirstBankingFee OrElse FeeType = BankingFeeTypes.FeesPaymentFee Then
                nTransType = Transaction.BillTypeEnum.KioskBankingFee
            ElseIf FeeType = BankingFeeTypes.SecondBankingFee Then
                nTransType = Transaction.BillTypeEnum.KioskSecondBankingFee
            ElseIf FeeType = BankingFeeTypes.BondFee Then
                nTransType = Transaction.BillTypeEnum.KioskBankingFee
            End If
        Else
            ' A drawer that is a booking kiosk but not flagged IsKiosk bills the "5" variants of
            ' the kiosk types.
            If (CashDrawer.IsKiosk = False) AndAlso (arSkipLink.Contains(CashDrawer.CashDrawerID) = True) Then
                If FeeType = BankingFeeTypes.FirstBankingFee OrElse FeeType = BankingFeeTypes.FeesPaymentFee Then
                    nTransType = Transaction.BillTypeEnum.KioskBankingFee5
                ElseIf FeeType = BankingFeeTypes.SecondBankingFee Then
                    nTransType = Transaction.BillTypeEnum.KioskSecondBankingFee5
                ElseIf FeeType = BankingFeeTypes.BondFee Then
                    nTransType = Transaction.BillTypeEnum.KioskBankingFee5
                End If
            Else
                ' Every other drawer, including one that is both a kiosk and a booking kiosk,
                ' bills sales fee types; the second fee uses SalesFees3.
                If FeeType = BankingFeeTypes.FirstBankingFee OrElse FeeType = BankingFeeTypes.FeesPaymentFee Then
                    nTransType = Transaction.BillTypeEnum.SalesFees
                ElseIf FeeType = BankingFeeTypes.SecondBankingFee Then
                    nTransType = Transaction.BillTypeEnum.SalesFees3
                ElseIf FeeType = BankingFeeTypes.BondFee Then
                    nTransType = Transaction.BillTypeEnum.SalesFees
                End If
            End If
        End If

        ' No bill is created when the computed charge is zero.
        If ChargeBankingFee > 0 Then
            Dim Fee As Integer = 0
            ' With full cash drawer fee collection on, the bill is for the drawer's whole fee
            ' while the return value stays capped. Example: a receipt of 200 and a fee of 300
            ' bills 300 but returns 200, so the caller subtracts only 200.
            If GlobalSettings.UserOptions.FullCashDrawerFeeCollection AndAlso FeeType = BankingFeeTypes.FirstBankingFee Then
                Fee = CashDrawer.BankingFee
            ElseIf GlobalSettings.UserOptions.FullCashDrawerFeeCollection AndAlso FeeType = BankingFeeTypes.SecondBankingFee Then
                Fee = CashDrawer.SecondBankingFee
            ElseIf GlobalSettings.UserOptions.FullCashDrawerFeeCollection AndAlso FeeType = BankingFeeTypes.BondFee Then
                Fee = CashDrawer.BondFee
            ElseIf GlobalSettings.UserOptions.FullCashDrawerFeeCollection AndAlso FeeType = BankingFeeTypes.FeesPaymentFee Then
                Fee = CashDrawer.AltFeesFee
            Else

                Fee = ChargeBankingFee
            End If
            ' Bills the fee from the receipt transaction to the fee fund on the drawer's bank
            ' account, with the comment "Transaction Fee".
            nBankingFeeID = BillInternal(oTransaction, BankingFee, Fee, "Transaction Fee", nTransType, CashDrawer.BankAccountID, 0, DateWritten, DatePosted, GUIDReference, 0, 0, 0, True, 0, True, False, True, Nothing, 0, 0)
        End If
    End Function

    ''' <summary>
    ''' Shorter overloads of the detail writer; each supplies zero or Nothing for the arguments it
    ''' lacks and forwards to the next overload.
    ''' </summary>
    Private Shared Sub CreateCashReceiptDetail(ByVal Detail As TransactionDetail, ByVal Number As String, ByVal Depositor As String, ByVal DepositorAddress As String, ByVal BankingFee As Integer, ByVal oTransaction As Transaction)
        CreateCashReceiptDetail(Detail, Number, Depositor, DepositorAddress, BankingFee, oTransaction, 0)

    End Sub

    ''' <summary>
    ''' Forwards with no resident, so no resident-specific data is passed on.
    ''' </summary>
    Private Shared Sub CreateCashReceiptDetail(ByVal Detail As TransactionDetail, ByVal Number As String, ByVal Depositor As String, ByVal DepositorAddress As String, _
                    ByVal BankingFee As Integer, ByVal oTransaction As Transaction, ByVal SecondBankingFee As Integer)

        CreateCashReceiptDetail(Detail, Number, Depositor, DepositorAddress, BankingFee, oTransaction, SecondBankingFee, Nothing)

    End Sub
    ''' <summary>
    ''' Forwards with a gross amount of zero.
    ''' </summary>
    Private Shared Sub CreateCashReceiptDetail(ByVal Detail As TransactionDetail, ByVal Number As String, ByVal Depositor As String, ByVal DepositorAddress As String, _
                   ByVal BankingFee As Integer, ByVal oTransaction As Transaction, ByVal SecondBankingFee As Integer, ByVal Resident As FinancialEntity)

        CreateCashReceiptDetail(Detail, Number, Depositor, DepositorAddress, BankingFee, oTransaction, SecondBankingFee, Resident, 0)

    End Sub

    Private Shared Sub CreateCashReceiptDetail(ByVal Detail As TransactionDetail, ByVal Number As String, ByVal Depositor As String, ByVal DepositorAddress As String, _
                   ByVal BankingFee As Integer, ByVal oTransaction As Transaction, ByVal SecondBankingFee As Integer, ByVal Resident As FinancialEntity, ByVal GrossAmount As Integer)

        ' Forwards with a sub type of zero to the full detail-writing routine.
        CreateCashReceiptDetail(Detail, Number, Depositor, DepositorAddress, BankingFee, oTransaction, SecondBankingFee, Resident, GrossAmount, 0)

    End Sub
End Class
